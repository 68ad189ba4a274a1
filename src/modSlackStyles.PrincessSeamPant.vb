' Draws a princess-seam pant pattern, front and back, into the active CAD drawing. Each routine
' first fills the shared points and measurements through GetPantDimensions, the pant-length and
' knee-line helpers and a single dart-point calculation. It then draws a center piece on one layer
' and a side piece on the next. A vertical line from the dart point down to the side-seam hem
' level forms the seam between them. Crotch, waist and knee lengths are stored in globals as the
' outlines are drawn, and seam allowances and piece separation come last, so they act on finished
' layers.
Imports cyneRia.modCalc
Imports cyneRia.modConstants
Imports cyneRia.modErrorCodes
Imports cyneRia.modFunctionCalls
Imports cyneRia.modGlobals
Imports cyneRia.modLayerConstants
Imports cyneRia.modMarkings
Imports cyneRia.modStructures
Imports cyneRia.modText
Imports cyneRia.modWaistlines
Imports cyneRia.modPantLengths
Imports cyneRia.modCalcPantDarts

Partial Module modSlackStyles

#Region "Point variables"

    'Other points

#End Region

#Region "Measurement variables"

    'Pant waist measurements are in these variables

    'Figure measurements are in these variables

    'Style variables

    'pant ease measurements are in these variables

    'Hem sizes are in these variables

    'Dart measurements are in these variables

    'Crotch extension measurements are in these variables

    'Other calculated variables

    'points to hold the side seam and inseam hem points

#End Region


    Friend Sub PrincessSeamPantFront()
        Try
            ' The points are filled in place and reused by every later call, so this order
            ' matters: GetFrontKneeLine needs the Ss and Inseam that SlackFrontPantLength sets,
            ' and the dart point is computed after both.
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

            ' Waist style 3 removes the waist dart and shaping. Both dart legs move onto the dart
            ' point's X so the dart has no intake, the center front waist goes to X = 0, and the
            ' side waist lines up over the side hip, which is why the side seam below is straight
            ' for this style.
            If udtStyle.LWaist = 3 Then
                RDart1.X = DartPt1.X
                LDart1.X = DartPt1.X
                CfWaistPt.X = 0
                FSideWaist.X = FSideHip.X
            End If

            'Draw the front center outline
            'First set front center layer
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' The center piece takes the right dart leg and the side-front piece takes the left,
            ' so the dart becomes the princess seam between the two pieces.
            AddLineBP(CfWaistPt, RDart1)
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' LegLength is scratch here, holding the crotch arc length that is added to the
            ' straight center front below.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' Closure 9 draws the center front as markings instead of a cut line, and
            ' CutOnFlyFront is called for the same closure near the end.
            Select Case udtStyle.LClosure
            Case 9    'cut on fly
                DrawMarkings(CfWaistPt, FMidHip)
            Case Else
                AddLineBP(CfWaistPt, FMidHip)
            End Select

            ' Front crotch length is the straight waist-to-mid-hip line plus the crotch arc, e.g.
            ' a 7-unit line and a 5.5-unit arc give 12.5.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            dpP1.X = DartPt1.X
            dpP1.Y = FSideHip.Y
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            ' Drops a vertical line from the dart point to the side-seam hem level Ss.Y as the
            ' center piece's princess-seam edge; the side layer draws the same line again so each
            ' piece is a closed outline.
            AddLineBP(DartPt1, dpP1)

            'Draw the front knee line
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' The knee line is drawn only when the finished length exceeds knee depth minus
                ' crotch depth, e.g. with KneeDepth 22 and gdCrotchDepth 10, a PantsFinLength of
                ' 12 skips it and 13 draws it. Its seam point sits at side-waist Y less knee depth
                ' plus SsDrop.
                dpP0.X = DartPt1.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(InseamAtKnee, dpP0)
                ' gdFKneeWidth is assigned here and the side piece adds its share later, so this
                ' must run first.
                gdFKneeWidth = LINELENGTH(InseamAtKnee, dpP0)
            End If

            'The front grain line
            dpP0.X = FSideHip.X + (FGrain + 2)
            ' The two front grain lines sit 2 units either side of the FGrain offset from the side
            ' hip (+2 for the center piece, -2 for the side piece). Each runs from hip depth below
            ' the center front waist to 2 units above the hem level.
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain + 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' For a seated figure, a dart center line and two markings 0.5 above and below the hip
            ' line are added between mid-hip and the dart point.
            If udtMeas.SeatedFigure Then
                dpP0.X = FMidHip.X
                dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X
                dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)

                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = FMidHip.X
                dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)

                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = FMidHip.X
                dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1)
            End If

            '-----------------------------------FRONT SIDE PIECE-----------------------------------------------------
            'set front side piece layer
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            ' Everything from here until seams are added lands on the side-front layer.
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            AddLineBP(LDart1, FSideWaist)
            LegLength = LINELENGTH(CfWaistPt, RDart1)
            ' Waist length leaves out the dart intake by summing center-front-to-right-leg and
            ' left-leg-to-side-waist.
            gdFWaistLength = LegLength + LINELENGTH(LDart1, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25

            ' Style 3 gets a straight side seam, drawn as markings for side-button closure 21.
            ' Other styles curve through a point 0.25 above the side hip, at the hip's X.
            Select Case udtStyle.LWaist
            Case 3
                Select Case udtStyle.LClosure
                Case 21
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
                End Select
            Case Else
                AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select

            dpP0.X = LDart1.X
            dpP0.Y = FSideHip.Y
            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            ' A short line runs down from the side hip by 1 plus HipShape, e.g. HipShape 0.5 gives
            ' 1.5 units.
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            'Draw the front knee line
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP1, SsAtKnee)
                ' Adds the side piece's knee segment to the center piece's, giving the whole front
                ' knee width.
                gdFKneeWidth += LINELENGTH(SsAtKnee, dpP1)
            End If

            'The front grain line
            dpP0.X = FSideHip.X + (FGrain - 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' The dart point is passed for both princess-seam arguments, so the side seam and
            ' inseam routine starts both edges from the same point.
            DrawPrincessPantsFrontSSInseam(DartPt1, DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            ' Only leg styles 1, 2 and 5 get the drawn hemline.
            Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                DrawPrincessPantsFrontHemline(DartPt1, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
            Case Else
            End Select

            dpP0.X = FSideHip.X + (FGrain + 0.5)
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            ' gsPieceName is global state read by the text routines, so it is set just before each
            ' call.
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Side Front"
            DrawText(dpP0, 109)

            ' Seated-figure shaping adds a crotch tuck and a front hip dart on top of the finished
            ' outlines.
            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(DartPt1, FSideHip)
            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)

            'add the front fly closure
            If udtStyle.LClosure = 21 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

            ' Seam allowances are added only when SeamAll is positive, after every line is on its
            ' layer.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            ' For garment type 5 the front piece is shifted down by the center-front waist Y, plus
            ' 3 for ULength 1 or 7 for ULength 2, e.g. CfWaistPt.Y 10 with ULength 2 moves it by
            ' -17. The waist Y is kept in gdSloperYOffset.
            Select Case giGarmentType
            Case 5
                Select Case udtStyle.ULength
                Case 1
                    dpP0.X = 0
                    dpP0.Y = -(CfWaistPt.Y + 3)
                Case 2
                    dpP0.X = 0
                    dpP0.Y = -(CfWaistPt.Y + 7)
                Case Else
                    dpP0.X = 0
                    dpP0.Y = -CfWaistPt.Y
                End Select
                SeparatePieces(108, dpP0)
                gdSloperYOffset = CfWaistPt.Y
            End Select

            ' The side-front piece gets the same vertical shift for type 5 and is always moved 3
            ' units left; for other types only the left move applies and the center piece stays
            ' put.
            Select Case giGarmentType
            Case 5
                Select Case udtStyle.ULength
                Case 1
                    dpP0.X = -3
                    dpP0.Y = -(CfWaistPt.Y + 3)
                Case 2
                    dpP0.X = -3
                    dpP0.Y = -(CfWaistPt.Y + 7)
                Case Else
                    dpP0.X = -3
                    dpP0.Y = -CfWaistPt.Y
                End Select
            Case Else
                dpP0.X = -3
                dpP0.Y = 0
            End Select
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            ' Errors are reported with this method's name; lines already drawn stay in the
            ' drawing.
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the back center and side-back pieces in the same order as the front, mirrored: the
    ''' left dart leg goes with the center piece and the right leg with the side piece. There is no
    ''' exception handler, so errors go to the caller.
    ''' </summary>
    Friend Sub PrincessSeamPantBack()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

        ' Waist styles 3 and 4 remove the back dart intake, put center back at X = -gdBodyWidth
        ' and line up the side waist over the side hip.
        If udtStyle.LWaist = 3 Or udtStyle.LWaist = 4 Then
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X
            CbWaistPt.X = -gdBodyWidth
            BSideWaist.X = BSideHip.X
        End If

        'The back center portion-----draw back center layer first
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' For a wild cut, LinePt is given each point's current distance from BSideHip and the
        ' negated wild-cut angle, and writes the result back into that point. The later curve,
        ' crotch-length and waist-length steps use the moved points.
        If udtStyle.WildCut Then
            ' dAngle is set only here and reused for RDart1 and BSideWaist in the side piece, so
            ' this block must run before that one; both blocks depend on the same WildCut flag.
            dAngle = DEG2RAD(gdWildCutAngle)
            LegLength = LINELENGTH(BSideHip, CbWaistPt)
            LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
            LegLength = LINELENGTH(BSideHip, LDart1)
            LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
            LegLength = LINELENGTH(BSideHip, DartPt1)
            LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)

            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            AddLineBP(CbWaistPt, LDart1)
        Else
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            AddLineBP(CbWaistPt, LDart1)
        End If

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)

        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        dpP1.X = LDart1.X
        dpP1.Y = BSideHip.Y

        'Draw the back knee line
        Dim dBKneeY As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        ' dBKneeY is computed once so both back knee segments meet at the same height;
        ' gdBKneeWidth sums them as on the front.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP1.X = DartPt1.X
            dpP1.Y = dBKneeY
            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        ' Back crotch length is the center-back line plus the crotch arc, taken after any wild-cut
        ' move of CbWaistPt.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        'The back grain line
        dpP0.X = BSideHip.X - (BGrain + 2)
        ' Back grain lines are offset left of the side hip by BGrain plus or minus 2, and start at
        ' hip level rather than hip depth below the waist as on the front.
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain + 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        '-----------------------------------BACK SIDE PIECE-----------------------------------------------------
        'set back side piece layer
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        ' With a wild cut the side seam is always straight, as a line or closure-21 markings. The
        ' curve through a point 0.25 above the hip is used only without a wild cut and outside
        ' waist styles 3 and 4.
        If udtStyle.WildCut Then
            LegLength = LINELENGTH(BSideHip, RDart1)
            LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
            LegLength = LINELENGTH(BSideHip, BSideWaist)
            LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

            AddLineBP(RDart1, BSideWaist)
            ' Back waist length sums center-back-to-left-leg and right-leg-to-side-waist, leaving
            ' out the dart intake.
            gdBWaistLength = LINELENGTH(CbWaistPt, LDart1)
            gdBWaistLength += LINELENGTH(RDart1, BSideWaist)

            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            Select Case udtStyle.LClosure
            Case 21
                DrawMarkings(BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, BSideHip)
            End Select
        Else
            AddLineBP(RDart1, BSideWaist)
            gdBWaistLength = LINELENGTH(CbWaistPt, LDart1)
            gdBWaistLength += LINELENGTH(RDart1, BSideWaist)
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            Select Case udtStyle.LWaist
            Case 3, 4
                Select Case udtStyle.LClosure
                Case 21
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
                End Select
            Case Else
                AddArcBP(BSideHip, dpP1, BSideWaist)
            End Select
        End If

        dpP0.X = RDart1.X
        dpP0.Y = BSideHip.Y
        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        ' Same hip line as the front: 1 plus HipShape below the side hip.
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)

        'Draw the back knee line
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = DartPt1.X
            dpP0.Y = dBKneeY
            DrawBackKneeline(dpP0, SsAtKnee)
            gdBKneeWidth += LINELENGTH(dpP0, SsAtKnee)
        End If

        'The back grain line
        dpP0.X = BSideHip.X - (BGrain - 2)
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain - 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'add the back side closure
        If udtStyle.LClosure = 21 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        ' As on the front, the dart point serves as both princess-seam starts, and only leg styles
        ' 1, 2 and 5 get the drawn hemline.
        DrawPrincessPantsBackSSInseam(DartPt1, DartPt1, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        Select Case udtStyle.PantLegStyle
        Case 1, 2, 5
            DrawPrincessPantsBackHemline(DartPt1, Ss, Inseam, BSideHip)
        Case Else
        End Select

        If udtMeas.SeatedFigure Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        ' Labels sit 4 units below the center back waist, 1 and 4 units in from -gdBodyWidth.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Side Back"
        DrawText(dpP0, 113)

        ' The back pieces are placed from front values that GetPantDimensions refills at the start
        ' of this routine. Center back goes to FSideHip.X - 3 and side back to FSideHip.X. For
        ' type 5 they also get the same vertical shift as the front pieces.
        Select Case giGarmentType
        Case 5
            Select Case udtStyle.ULength
            Case 1
                dpP0.X = FSideHip.X - 3
                dpP0.Y = -(CfWaistPt.Y + 3)
            Case 2
                dpP0.X = FSideHip.X - 3
                dpP0.Y = -(CfWaistPt.Y + 7)
            Case Else
                dpP0.X = FSideHip.X - 3
                dpP0.Y = -CfWaistPt.Y
            End Select
            SeparatePieces(112, dpP0)

            Select Case udtStyle.ULength
            Case 1
                dpP0.X = FSideHip.X
                dpP0.Y = -(CfWaistPt.Y + 3)
            Case 2
                dpP0.X = FSideHip.X
                dpP0.Y = -(CfWaistPt.Y + 7)
            Case Else
                dpP0.X = FSideHip.X
                dpP0.Y = -CfWaistPt.Y
            End Select
            SeparatePieces(113, dpP0)
        ' Other garment types place the back pieces at the same X values with no vertical shift.
        Case Else
            dpP0.X = FSideHip.X - 3
            dpP0.Y = 0
            SeparatePieces(112, dpP0)
            dpP0.X = FSideHip.X
            dpP0.Y = 0
            SeparatePieces(113, dpP0)
        End Select
    End Sub

End Module
