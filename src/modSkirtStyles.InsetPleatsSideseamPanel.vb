' Drafts skirt pattern pieces for inset-pleat styles. In the side-seam variants, a front routine
' and then a back routine each cut the side off at a vertical line below dPanelHeight and record
' its horizontal length in FInsetLength or BInsetLength. The back routine then moves its piece
' clear and calls SideseamInsetPanel, which draws a separate pleated panel from those two lengths.
' That panel reuses module-level state (dPanelHeight, FInsetLength, BInsetLength, DartPt1), so a
' side-seam front routine must run before its back routine. The last two routines split the front
' and back at a single dart into centre and side pieces.
Imports System.Drawing.Drawing2D
Imports System.Math
Imports cyneRia.modCalc
Imports cyneRia.modDrawHemAllowances
Imports cyneRia.modFunctionCalls
Imports cyneRia.modGlobals
Imports cyneRia.modLayerConstants
Imports cyneRia.modMarkings
Imports cyneRia.modSeamAllowances
Imports cyneRia.modStructures
Imports cyneRia.modText

Partial Module modSkirtStyles

    '/-------------------------------------------------------------------------------------------------------/

    ''' <summary>
    ''' Draws front skirt with single pleat as overlap
    ''' </summary>
    ''' 
    Friend Sub InsetPleatsSkirtSideFront()

        ' Any exception in the front draft is reported through GeneralError with this method's
        ' name, so a failure does not propagate to the caller.
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            ' Fills the waist, hip and centre-width points used below; every later coordinate is
            ' relative to these.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' LWaist 8 takes the elastic dart routine. Any other value draws one, two or three
            ' darts by NumFWaistDarts, and a count outside 1 to 3 draws no darts.
            Select Case udtStyle.LWaist
                Case 8
                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    If udtStyle.NumFWaistDarts = 1 Then
                        DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        DrawThreeFrontSkirtDarts()
                    End If
            End Select

            ' The panel height is capped at the side hip level so the inset never rises above the
            ' hip. For example, KickPleatHeight 10 with FSideHip.Y 7 gives 7.
            dPanelHeight = udtSetting.KickPleatHeight
            If dPanelHeight > FSideHip.Y Then dPanelHeight = FSideHip.Y

            'Draw front panel
            DartPt1.X = -(FCwd + FDart)

            ' The side curve is a three-point arc from the side waist through a point 0.25 above
            ' the hip at the same X, giving a slight bulge before the straight drop. DartPt1.X is
            ' the panel edge; for example, FCwd 4 and FDart 1 put it at X = -5.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            ' The side seam now drops straight from the hip to the panel top, then turns
            ' horizontally to the panel edge.
            AddLineBP(FSideHip, dpP0)

            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = dPanelHeight
            AddLineBP(dpP0, dpP1)
            ' FInsetLength holds the front's share of the panel width that SideseamInsetPanel
            ' uses, and it also sizes the back's separation offset.
            FInsetLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = DartPt1.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' FSideHem is overwritten here so the hemline and straight hem allowance end at the
            ' panel edge rather than at the original side hem.
            FSideHem.X = DartPt1.X
            FSideHem.Y = 0
            DrawHemline(FSideHem, CfHem)
            gdHemLength = LINELENGTH(FSideHem, CfHem)

            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            ' The hem allowance and seam allowances for piece 108 are added only when a seam
            ' allowance is set.
            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemline(FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

            'Print piece name
            dpP0.X = -4
            ' The label is placed 4 units below the waist, and DrawStyleText adds the style text
            ' for piece 108.
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    '/-------------------------------------------------------------------------------------------------------/

    ''' <summary>
    ''' Draws back skirt with single pleat as underlap
    ''' </summary>
    ''' 
    Friend Sub InsetPleatsSkirtSideBack()

        ' This routine has no Try block, so exceptions reach its caller. It also reads
        ' dPanelHeight and FInsetLength without setting them, taking them from the front routine
        ' that ran before it.
        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        ' Mirrors the front dart selection using NumBWaistDarts, and an unmatched count draws no
        ' darts.
        Select Case udtStyle.LWaist
            Case 8
                DrawElasticBackSkirtDarts(BSideWaist)
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        DrawOneBackSkirtDart()
                    Case 2
                        DrawTwoBackSkirtDarts()
                    Case 3
                        DrawThreeBackSkirtDarts()
                End Select
        End Select

        ' Back panel edge. For example, gdBodyWidth 20, BCwd 6 and BDart 2 give -(20 - 7) = -13.
        BDartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2.0))

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)

        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        AddLineBP(BSideHip, dpP0)

        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = dPanelHeight
        AddLineBP(dpP0, dpP1)
        ' BInsetLength is the back's share of the panel width, measured at the same panel height
        ' as the front.
        BInsetLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Like the front, the side hem point moves to the panel edge so the hemline stops there.
        BSideHem.X = BDartPt1.X
        BSideHem.Y = 0
        DrawHemline(CbHem, BSideHem)
        ' The stored back hemline length includes the extension in gdBHemlineExt.
        gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            DrawStraightBackHemline(BSideHem)
            AddSeams(112, colLBack, True)
        End If

        ' Garment type 3 decides the back kick pleat by BClosure 1, and every other type by
        ' LClosure 4. Both cases also need HemlineTreatment 0 and BKickPleat set.
        Select Case giGarmentType
            Case 3
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    DrawBackKickPleat(0)
                End If
        End Select

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        'Separate the two sides before drawing the overlapping pleat panel
        dpP0.X = -(FInsetLength + (udtSetting.PleatWidth * 7)) : dpP0.Y = 0
        ' Shifts piece 112 left by the front inset plus seven pleat widths before the panel is
        ' drawn. For example, FInsetLength 3 and PleatWidth 1 move it to X = -10.
        SeparatePieces(112, dpP0)

        ' The panel is built from the inset lengths recorded above, so it must come after both the
        ' front and back drafts.
        SideseamInsetPanel()

    End Sub

    '/-------------------------------------------------------------------------------------------------------/

    ''' <summary>
    ''' Draws front skirt with single pleat as overlap
    ''' </summary>
    ''' 
    Friend Sub ElasticInsetPleatsSkirtSideFront()

        ' This routine is the same as InsetPleatsSkirtSideFront except for the waist, which is
        ' straight with no darts.
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Pulling the side waist onto the hip's X makes the side edge one vertical line from
            ' the waist down to the panel top, with no hip curve.
            FSideWaist.X = FSideHip.X
            DartPt1.X = -(FCwd + FDart)

            dPanelHeight = udtSetting.KickPleatHeight
            If dPanelHeight > FSideHip.Y Then dPanelHeight = FSideHip.Y

            AddLineBP(CfWaistPt, FSideWaist)
            ' The waist length is the straight CF-to-side distance because no darts are drawn on
            ' this piece.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            'draw front panel
            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            AddLineBP(dpP0, FSideWaist)

            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = dPanelHeight
            AddLineBP(dpP0, dpP1)
            ' FInsetLength is set as in the darted variant, and the panel routine and back
            ' separation read it.
            FInsetLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = DartPt1.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' FSideHem is moved to the panel edge so the hemline and hem allowance stop there.
            FSideHem.X = DartPt1.X
            FSideHem.Y = 0
            DrawHemline(FSideHem, CfHem)
            gdHemLength = LINELENGTH(FSideHem, CfHem)

            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            ' Here the kick pleat is drawn before the seam allowances, whereas the darted front
            ' draws it after them.
            If udtStyle.FKickPleat Then DrawFrontKickPleat(0)
            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemline(FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            'print piece name
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    '/-------------------------------------------------------------------------------------------------------/

    ''' <summary>
    ''' Draws back skirt with single pleat as underlap
    ''' </summary>
    ''' 
    Friend Sub ElasticInsetPleatsSkirtSideBack()

        ' This routine has no Try block and relies on dPanelHeight and FInsetLength from the
        ' elastic front routine.
        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        BDartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2.0))
        ' The side waist is aligned with the hip so the side edge drops straight from the waist,
        ' as on the elastic front.
        BSideWaist.X = BSideHip.X
        AddLineBP(CbWaistPt, BSideWaist)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        'draw back panel
        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        AddLineBP(BSideWaist, dpP0)

        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = dPanelHeight
        AddLineBP(dpP0, dpP1)
        ' BInsetLength is the back's share of the pleated panel width.
        BInsetLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        BSideHem.X = BDartPt1.X
        BSideHem.Y = 0
        DrawHemline(CbHem, BSideHem)
        ' As on the darted back, the stored hemline length includes gdBHemlineExt.
        gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            DrawStraightBackHemline(BSideHem)
            AddSeams(112, colLBack, True)
        End If

        ' Back kick pleat selection matches the darted back routine.
        Select Case giGarmentType
            Case 3
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    DrawBackKickPleat(0)
                End If
        End Select

        'print piece name
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' This offset uses five pleat widths where the darted back uses seven. For example,
        ' FInsetLength 3 and PleatWidth 1 give X = -8.
        dpP0.X = -(FInsetLength + (udtSetting.PleatWidth * 5)) : dpP0.Y = 0
        SeparatePieces(112, dpP0)

        SideseamInsetPanel()

    End Sub

    '/-------------------------------------------------------------------------------------------------------/

    ''' <summary>
    ''' Draws the side piece required to complete front and back skirt panel pieces
    ''' </summary>
    ''' 
    Friend Sub SideseamInsetPanel()

        ' Every panel coordinate is derived from DartPt1.X, FInsetLength and BInsetLength as left
        ' by the front and back routines.
        Dim dPleatWidth As Double
        Dim DartPleatRectCenter As modStructures.Point2d
        Dim dNumPleats As Integer
        Dim dPleatTotal As Double
        Dim dInsetCenter As Double
        Dim dLength As Double

        DartPleatRectCenter = New Point2d

        ' The panel is drawn on layer 7 and carries piece number 109.
        GetLayer(iLayerNum, colLayerColor, 7)

        ' The same cap as the front is reapplied, so the panel top matches the inset line on both
        ' pieces.
        dPanelHeight = udtSetting.KickPleatHeight
        If dPanelHeight > FSideHip.Y Then dPanelHeight = FSideHip.Y

        ' Five pleats: one at the centre, two on the front side and two on the back side.
        dNumPleats = 5
        dPleatWidth = udtSetting.PleatWidth
        ' Total panel width is both inset lengths plus five pleat widths. For example,
        ' FInsetLength 3, BInsetLength 4 and PleatWidth 1 give 12.
        dPleatTotal = (FInsetLength + BInsetLength) + (dNumPleats * dPleatWidth)
        ' The centre pleat sits past the front inset plus half the pleat allowance. With the
        ' figures above this is 3 + 2.5 = 5.5.
        dInsetCenter = FInsetLength + (dNumPleats * dPleatWidth / 2.0)
        dLength = BInsetLength + (dNumPleats * dPleatWidth / 2.0)
        ' With DartPt1.X at -10 the centre pleat is at -15.5, and the panel's far edge BDartPt1.X
        ' is at -22.
        DartPleatRectCenter.X = DartPt1.X - dInsetCenter
        DartPleatRectCenter.Y = dPanelHeight
        ' BDartPt1 is overwritten here with the panel's far edge, replacing the back routine's
        ' value.
        BDartPt1.X = DartPt1.X - dPleatTotal

        ' These lines draw three sides of the panel outline: front edge, top at dPanelHeight, and
        ' back edge down to the hem at Y 0.
        dpP0.X = DartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = DartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = DartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = dPanelHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Hemline
        dpP0.X = DartPt1.X
        dpP0.Y = 0
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        DrawHemline(dpP0, dpP1)
        ' The stored front hemline length is the panel's full hem width plus gdFHemlineExt.
        gdFHemline = LINELENGTH(dpP0, dpP1) + gdFHemlineExt

        '/---- Draw Front Center Pleat ----/

        dpP1.X = DartPleatRectCenter.X
        dpP1.Y = 0
        ' Each pleat is a centre line from panel top to hem with a leg line half a pleat width on
        ' either side.
        DrawPleatCenter(DartPleatRectCenter, dpP1)

        dpP0.X = DartPleatRectCenter.X + dPleatWidth / 2.0
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X + dPleatWidth / 2.0
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X - dPleatWidth / 2.0
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X - dPleatWidth / 2.0
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        '/---- Draw Front Left Pleat ----/

        dpP0.X = DartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X
        dpP1.Y = dPanelHeight
        ' LegLength is the span from the front edge to the centre pleat, which equals
        ' dInsetCenter, 5.5 in the example.
        LegLength = LINELENGTH(dpP0, dpP1)

        ' The two front-side pleats fall at one third and two thirds of that span from the centre.
        ' In the example that is -15.5 + 1.83 = -13.67 and -15.5 + 3.67 = -11.83.
        dpP0.X = DartPleatRectCenter.X + (LegLength / 3.0)
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X + (LegLength / 3.0)
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X + (LegLength / 3.0) - dPleatWidth / 2.0
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X + (LegLength / 3.0) - dPleatWidth / 2.0
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X + (LegLength / 3.0) + dPleatWidth / 2.0
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X + (LegLength / 3.0) + dPleatWidth / 2.0
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X + (LegLength / 3.0 * 2.0)
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X + (LegLength / 3.0 * 2.0)
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X + (LegLength / 3.0 * 2.0) - dPleatWidth / 2.0
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X + (LegLength / 3.0 * 2.0) - dPleatWidth / 2.0
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X + (LegLength / 3.0 * 2.0) + dPleatWidth / 2.0
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X + (LegLength / 3.0 * 2.0) + dPleatWidth / 2.0
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        '/---- Draw Back Right Pleat ----/

        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X
        dpP1.Y = dPanelHeight
        ' The span is recomputed toward the back edge: 12 - 5.5 = 6.5 in the example.
        LegLength = LINELENGTH(dpP0, dpP1)

        ' The back-side pleats are placed left of centre at thirds of that span, at -17.67 and
        ' -19.83 in the example.
        dpP0.X = DartPleatRectCenter.X - (LegLength / 3.0)
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X - (LegLength / 3.0)
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X - (LegLength / 3.0) - dPleatWidth / 2.0
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X - (LegLength / 3.0) - dPleatWidth / 2.0
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X - (LegLength / 3.0) + dPleatWidth / 2.0
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X - (LegLength / 3.0) + dPleatWidth / 2.0
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X - (LegLength / 3.0 * 2.0)
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X - (LegLength / 3.0 * 2.0)
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X - (LegLength / 3.0 * 2.0) - dPleatWidth / 2.0
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X - (LegLength / 3.0 * 2.0) - dPleatWidth / 2.0
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = DartPleatRectCenter.X - (LegLength / 3.0 * 2.0) + dPleatWidth / 2.0
        dpP0.Y = dPanelHeight
        dpP1.X = DartPleatRectCenter.X - (LegLength / 3.0 * 2.0) + dPleatWidth / 2.0
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        ' The hem allowance box sits one seam allowance outside each panel edge and reaches
        ' HemWidth below the hemline.
        If udtSetting.SeamAll > 0 Then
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
            ' The seam pass for piece 109 is called with False, while the front and back pieces
            ' use True.
            AddSeams(109, colLSFront, False)
        End If

        ' The label sits 3 left of the front edge and 2 below the panel top.
        dpP0.X = DartPt1.X - 3
        dpP0.Y = dPanelHeight - 2
        gsPieceName = "Pleated Panel"
        DrawText(dpP0, 109)

        dpP0.X = -4 : dpP0.Y = -2
        ' Moves the finished panel by (-4, -2).
        SeparatePieces(109, dpP0)

    End Sub

    '/-------------------------------------------------------------------------------------------------------/

    ''' <summary>
    ''' Draws front skirt with single pleat as overlap
    ''' </summary>
    ''' 
    Friend Sub InsetPleatsSkirtFront()

        ' Splits the front at one dart into a centre front piece 108 on layer 1 and a side front
        ' piece 109 on layer 7, drawn on top of each other and then separated.
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' The centre front waist runs level at the CF waist height out to the dart's right leg
            ' X.
            dpP1.X = RDart1.X : dpP1.Y = CfWaistPt.Y
            AddLineBP(CfWaistPt, dpP1)

            AddLineBP(RDart1, DartPt1)

            dpP1.X = DartPt1.X : dpP1.Y = 0
            AddLineBP(DartPt1, dpP1)

            'Draw the top of the front pleat of the overlap and show fold with short line above fold line
            dpP0.X = DartPt1.X : dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            ' The marking sits on the fold line at the front dart length below the waist.
            FilledRectangleMarking(dpP0)

            dpP1.X = DartPt1.X : dpP1.Y = 0
            DrawHemline(CfHem, dpP1)

            If udtMeas.SeatedFigure Then
                ' For a seated figure, a centre line at hip level runs from CF to the dart line,
                ' with markings 0.5 above and below it.
                dpP0.X = CfWaistPt.X : dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X : dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)

                dpP0.X = DartPt1.X : dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X : dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)

                dpP0.X = DartPt1.X : dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X : dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1)
            End If

            'Draw the under-fold of the front pleat, which is hidden but shows on the pattern lay
            GetLayer(iLayerNum, colLayerColor, 7)
            ' The side piece shares the dart point and the vertical fold line with the centre
            ' piece, so the two overlap there.
            AddLineBP(LDart1, DartPt1)

            dpP1.X = DartPt1.X
            dpP1.Y = 0
            AddLineBP(DartPt1, dpP1)
            FilledRectangleMarking(DartPt1)

            'Draw the waist arc of the overlap panel
            dpP1.X = LDart1.X - 0.25
            ' The arc's middle point is 0.25 left of and 0.01 below the left dart leg, so the
            ' waist bends just past the dart.
            dpP1.Y = LDart1.Y - 0.01
            AddArcBP(LDart1, dpP1, FSideWaist)
            ' The front waist length is the centre width plus the side piece's waist arc, covering
            ' both pieces.
            gdFWaistLength = FCwd + LENGTHOFARC(LDart1, dpP1, FSideWaist)

            'Draw the side seam curve from the waist to the hip
            dpP1.X = FSideHip.X
            ' Like the side-seam fronts, this side curve bulges through a point 0.25 above the
            ' hip.
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            'Draw the outside edge of the front overlap
            FSideHem.X = FSideHip.X
            ' The side front edge drops straight from the hip to the hem at Y 0.
            FSideHem.Y = 0
            AddLineBP(FSideHip, FSideHem)

            FilledRectangleMarking(FSideHip)

            'Mark the level of the bottom of the front overlap panel completing the full half front hemline
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            DrawHemline(FSideHem, dpP1)

            'Draw condenced fullness in the drop from the pleated waist to the highest point on the hip
            If udtMeas.SeatedFigure Then
                ' The crotch tuck here starts at the dart point rather than the CF waist, since it
                ' sits on the side piece.
                DrawSkirtCrotchTuck(DartPt1, FSideHip)
            End If

            ' Seams are added for both pieces, with the side piece's straight hem allowance drawn
            ' between them.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
                DrawStraightSideFrontHemline(DartPt1.X, FSideHip, 0)
                AddSeams(109, colLSFront, True)
            End If

            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109) 'add style text % piece name

            'Separate the two pieces then exit sub
            GetSeparatePiecesFrontOffset(dpP0)
            ' GetSeparatePiecesFrontOffset fills dpP0 with the offset, and only piece 109 moves.
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    '/-------------------------------------------------------------------------------------------------------/

    ''' <summary>
    ''' Draws back skirt with single pleat as underlap
    ''' </summary>
    ''' 
    Friend Sub InsetPleatsSkirtBack()

        ' Splits the back at one dart into a centre back piece 112 on layer 2 and a side back
        ' piece 113 on layer 8. The centre piece stops at KickPleatHeight, and BackInsetPanel
        ' finishes the draft after separation.
        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        ' LClosure 4 draws the CB as a plain line, and any other closure uses DrawCB.
        dpP1.X = CbWaistPt.X : dpP1.Y = udtSetting.KickPleatHeight

        Select Case udtStyle.LClosure
            Case 4
                AddLineBP(CbWaistPt, dpP1)
            Case Else
                DrawCB(CbWaistPt, dpP1)
        End Select

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)

        ' The centre back piece closes at KickPleatHeight: a vertical from the dart point, then a
        ' horizontal back to CB.
        dpP0.X = DartPt1.X : dpP0.Y = udtSetting.KickPleatHeight
        AddLineBP(dpP0, DartPt1)
        FilledRectangleMarking(DartPt1)

        dpP0.X = DartPt1.X : dpP0.Y = udtSetting.KickPleatHeight
        dpP1.X = CbWaistPt.X : dpP1.Y = udtSetting.KickPleatHeight
        AddLineBP(dpP0, dpP1)

        ' With a seam allowance, CB extension lines at X = -gdBodyWidth run SeamAll above the
        ' waist and SeamAll below the kick pleat height.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = -gdBodyWidth : dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
            DrawCB(CbWaistPt, dpP1)

            dpP0.X = -gdBodyWidth : dpP0.Y = udtSetting.KickPleatHeight
            dpP1.X = -gdBodyWidth : dpP1.Y = udtSetting.KickPleatHeight - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)
        End If

        ' Unlike the centre back, the side back runs the full length from the dart point down to
        ' the hem at Y 0.
        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(DartPt1, RDart1)

        dpP1.X = DartPt1.X
        dpP1.Y = 0
        AddLineBP(DartPt1, dpP1)
        FilledRectangleMarking(DartPt1)

        ' The arc's middle point is 0.25 right of the right dart leg and 0.01 below the CB waist
        ' level.
        dpP1.X = RDart1.X + 0.25
        dpP1.Y = CbWaistPt.Y - 0.01
        AddArcBP(RDart1, dpP1, BSideWaist)
        ' The back waist length adds the CB width to the side piece's arc.
        gdBWaistLength = BCwd + LENGTHOFARC(RDart1, dpP1, BSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)

        BSideHem.X = BSideHip.X
        BSideHem.Y = 0
        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)

        dpP1.X = DartPt1.X
        dpP1.Y = 0
        DrawHemline(BSideHem, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
            ' Seams for pieces 112 and 113 bracket the side back straight hem allowance.
            DrawStraightSideBackHemline(DartPt1.X, BSideHip, 0)
            AddSeams(113, colLSBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - (BCwd + (BDart / 2.0) + 1))
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113) 'add style text % piece name

        'Separate the two pieces then do the overlapping panel at the Underlap Side Seam ...
        GetSeparatePiecesBackOffset(dpP0)
        ' Piece 113 is moved by the offset from GetSeparatePiecesBackOffset.
        SeparatePieces(113, dpP0)
        ' Piece 112 is moved to 3 units left of that X, with Y reset to 0, so the centre back sits
        ' beyond the side back.
        dpP0.X = dpP0.X - 3 : dpP0.Y = 0
        SeparatePieces(112, dpP0)
        ' Called last so the inset panel is drawn after both back pieces have been moved.
        BackInsetPanel()

    End Sub

End Module
