Module modSkirtsYoked
    ''' <summary>
    ''' Shared measures. GetSkirtDimensions refills FCwd, BCwd, the waist values and the dart values
    ''' at the start of each drawing routine, and SkirtYokeFrontSeams later overwrites FCwd wherever
    ''' it runs. dAngle and LegLength are scratch values for the dart-closing rotation.
    ''' </summary>
    Private FDart, BDart, FCwd, BCwd, dAngle, LegLength, FWaist, BWaist As Double
    ''' <summary>
    ''' Scratch point reused in turn as an arc guide point, a label position and a piece offset. Its
    ''' coordinates are set again before each use so that one role does not leak into the next.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    ''' <summary>
    ''' Guide point for curved side seams, placed 0.25 above the lower end of the seam (hem or hip)
    ''' at that end's X.
    ''' </summary>
    Private dpP1 As modStructures.Point2d
    ''' <summary>
    ''' Guide point for the dartless and chevron front side seams. It starts 0.25 above the side hem
    ''' and is then rotated together with the rest of the side.
    ''' </summary>
    Private FMidHip As modStructures.Point2d
    Private BMidHip As modStructures.Point2d
    Private CfHem As modStructures.Point2d
    Private CbHem As modStructures.Point2d
    Private CfWaistPt As modStructures.Point2d
    Private CbWaistPt As modStructures.Point2d
    Private FSideWaist As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private FSideHip As modStructures.Point2d
    Private BSideHip As modStructures.Point2d
    Private FSideHem As modStructures.Point2d
    Private BSideHem As modStructures.Point2d
    ''' <summary>
    ''' Dart points filled by the modCalcSkirtDarts calls that receive them. DartPt1 is also read as
    ''' a height threshold in the darted routines, where it holds whatever the last call that wrote
    ''' it left behind.
    ''' </summary>
    Private LDart1 As modStructures.Point2d
    Private DartPt1 As modStructures.Point2d
    Private RDart1 As modStructures.Point2d
    Private RDart2 As modStructures.Point2d
    Private LDart2 As modStructures.Point2d
    Private DartPt2 As modStructures.Point2d
    ''' <summary>
    ''' Starts at -1 until GetLayer fills it. Each piece asks GetLayer for its own index: 9 and 10
    ''' for front and back, 11 and 12 for the gored side pieces.
    ''' </summary>
    Private iLayerNum As Integer = -1
    Private colLayerColor As System.Drawing.Color

    ''' <summary>
    ''' The order of steps matters. Dimensions come first because the hemline reads FSideHip. The
    ''' centre seams come next because they may raise CfWaistPt and reset FCwd. The waist treatment
    ''' then uses those updated values.
    ''' </summary>
    Friend Sub DartedSkirtYokeFront()
        Try
            ' Selects the front yoke layer and colour before anything is drawn.
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 9)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
            Call SkirtYokeFrontSeams(CfWaistPt, CfHem)

            ' The waist treatment is chosen by lower waist style. Styles not named in any case
            ' draw neither a waist arc nor darts here.
            Select Case udtStyle.LWaist
                Case modEnumerations.LWaistStyle.ELASTIC
                    Call modCalcSkirtDarts.DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                Case modEnumerations.LWaistStyle.FLAT, modEnumerations.LWaistStyle.TWO_POINT_NOTCH, _
                    modEnumerations.LWaistStyle.FULL_ELASTIC, modEnumerations.LWaistStyle.HIGH_CURVED, _
                    modEnumerations.LWaistStyle.TWO_BOX_PLEAT, modEnumerations.LWaistStyle.POLO, _
                    modEnumerations.LWaistStyle.WAISTBAND
                    ' Only counts of 1, 2 or 3 draw darts; any other count leaves the front waist
                    ' without them.
                    If (udtStyle.NumFWaistDarts = 1) Then
                        Call modCalcSkirtDarts.DrawOneFrontSkirtDart()
                    ElseIf (udtStyle.NumFWaistDarts = 2) Then
                        Call modCalcSkirtDarts.DrawTwoFrontSkirtDarts()
                    ElseIf (udtStyle.NumFWaistDarts = 3) Then
                        Call modCalcSkirtDarts.DrawThreeFrontSkirtDarts()
                    End If

                Case modEnumerations.LWaistStyle.ARC_GATHERED
                    ' The guide point lies FCwd out from centre front and 0.01 below the waist, so
                    ' the waist arc bends only slightly. FCwd was just recomputed by
                    ' SkirtYokeFrontSeams: chest 36 with ease 4 gives 40 / 4 / 3 = 3.333, so the
                    ' point sits at X -3.333.
                    dpP0.X = -FCwd
                    dpP0.Y = CfWaistPt.Y - 0.01
                    Call modFunctionCalls.AddArcBP(CfWaistPt, dpP0, FSideWaist)
                    ' The measured arc length is stored in the global front waist length so it is
                    ' still available after this routine returns.
                    gdFWaistLength = modCalc.LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)
            End Select

            ' Four-way choice of how the side seam reaches the hem, comparing heights (the hem has
            ' a smaller Y than the waist). In this routine only the ELASTIC branch call is handed
            ' DartPt1, so for other styles the first test uses the value an earlier routine left.
            If (FSideHem.Y > DartPt1.Y) Then
                ' Levels the side hem with the centre hem, which GetSkirtYokeFrontHemline may have
                ' clamped to 0.5 below the waist.
                FSideHem.Y = CfHem.Y
                ' Only BASICFIT and FITTEDNEW may curve the side seam; every other fitting method
                ' gets a straight seam.
                If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                    ' The seam is straight when the side waist has a smaller X than the hem end,
                    ' or when the two are within 0.1 of each other. Otherwise it is an arc bent
                    ' through a point 0.25 above the hem. Example: waist X -9.0 with hem X -9.05
                    ' differs by 0.05, giving a straight line; with hem X -9.5 it gives an arc.
                    If (FSideWaist.X < FSideHem.X) Then
                        Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                    Else
                        If (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    End If
                Else
                    Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                End If
                ' Marks the lower end of the side seam.
                Call modMarkings.FilledRectangleMarking(FSideHem)
            ElseIf (FSideHem.Y = (CfWaistPt.Y - udtSetting.HipDepth)) Then
                FSideHem.Y = CfHem.Y
                If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                    If (FSideWaist.X < FSideHem.X) Then
                        Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                    Else
                        If (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    End If
                Else
                    Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                End If
                Call modMarkings.FilledRectangleMarking(FSideHem)
            ElseIf (FSideHem.Y > (CfWaistPt.Y - udtSetting.HipDepth)) Then
                If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                    If (FSideWaist.X < FSideHem.X) Then
                        Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                    Else
                        If (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    End If
                Else
                    Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                End If
                Call modMarkings.FilledRectangleMarking(FSideHem)
            Else
                FSideHem.Y = CfHem.Y
                ' Guide point 0.25 above the side hip, used only if the upper part of the seam
                ' curves.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                    ' The test still uses the hem's X, which GetSkirtYokeFrontHemline copied from
                    ' FSideHip.X, so it effectively compares waist against hip.
                    If (FSideWaist.X < FSideHem.X) Then
                        Call modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
                    Else
                        If (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            Call modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
                        Else
                            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip)
                        End If
                    End If
                Else
                    Call modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
                End If
                Call modFunctionCalls.AddLineBP(FSideHip, FSideHem)
                Call modMarkings.FilledRectangleMarking(FSideHip)
            End If
            ' The hem is a straight line from centre front to the side hem in all four branches.
            Call modFunctionCalls.AddLineBP(CfHem, FSideHem)

            ' Seam allowances are added only for a positive SeamAll; zero leaves just the cut
            ' lines.
            If (udtSetting.SeamAll > 0.0) Then Call modMarkings.AddSeams(131, modLayerConstants.colYFront, True)
            ' The label sits 4 left of centre front and 2 below the waist, which may already have
            ' been raised by SkirtYokeFrontSeams.
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Yoke Front"
            Call modText.DrawStyleText(dpP0, 131)
            ' X is reset so the label position does not carry into the piece offset, which is (0,
            ' 4) here.
            dpP0.X = 0.0
            dpP0.Y = 4.0
            Call modMarkings.SeparatePieces(131, dpP0)
            ' The back is drawn inside this Try, so an error in the back routine is caught here
            ' and reported under this routine's name.
            Call DartedSkirtYokeBack()
        Catch exErr As Exception
            ' The routine name is taken at run time for the error report.
            Dim sFuncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call modErrorCodes.GeneralError(sFuncName, exErr)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of DartedSkirtYokeFront. The style grouping differs from the front:
    ''' FULL_ELASTIC gets the waist arc here and ARC_GATHERED gets darts, the opposite of the front.
    ''' </summary>
    Friend Sub DartedSkirtYokeBack()
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 10)
        ' Refilling restores every shared point, discarding the front's changes such as a raised
        ' CfWaistPt or a levelled FSideHem.
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)
        ' The back seams routine may draw a centre back line, depending on garment type and
        ' closure.
        Call SkirtYokeBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LWaist
            Case modEnumerations.LWaistStyle.ELASTIC
                Call modCalcSkirtDarts.DrawElasticBackSkirtDarts(BSideWaist)

            Case modEnumerations.LWaistStyle.FLAT, modEnumerations.LWaistStyle.TWO_POINT_NOTCH, _
                modEnumerations.LWaistStyle.HIGH_CURVED, modEnumerations.LWaistStyle.TWO_BOX_PLEAT, _
                modEnumerations.LWaistStyle.ARC_GATHERED, modEnumerations.LWaistStyle.POLO, _
                modEnumerations.LWaistStyle.WAISTBAND
                ' Counts outside 1 to 3 draw no back darts.
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        Call modCalcSkirtDarts.DrawOneBackSkirtDart()
                    Case 2
                        Call modCalcSkirtDarts.DrawTwoBackSkirtDarts()
                    Case 3
                        Call modCalcSkirtDarts.DrawThreeBackSkirtDarts()
                End Select

            Case modEnumerations.LWaistStyle.FULL_ELASTIC
                ' The guide point lies BCwd to the right of centre back and 0.01 below the waist.
                ' BCwd is the value from GetSkirtDimensions, because nothing in the back path
                ' recomputes it.
                dpP0.X = CbWaistPt.X + BCwd
                dpP0.Y = CbWaistPt.Y - 0.01
                Call modFunctionCalls.AddArcBP(CbWaistPt, dpP0, BSideWaist)
                ' The measured back waist arc length is stored in the global back waist length.
                gdBWaistLength = modCalc.LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)
        End Select

        ' Same four-way split as the front, tested against the back's own centre waist and hem. No
        ' call in this routine is handed DartPt1, so the first test uses whatever value an earlier
        ' routine left.
        If (BSideHem.Y > DartPt1.Y) Then
            BSideHem.Y = CbHem.Y
            If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                ' Mirror of the front test: the seam is straight when the side waist has a greater
                ' X than the hem end, or when they are within 0.1 of each other.
                If (BSideWaist.X > BSideHem.X) Then
                    Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                Else
                    If (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        Call modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            End If
            Call modMarkings.FilledRectangleMarking(BSideHem)
        ElseIf (BSideHem.Y = (CbWaistPt.Y - udtSetting.HipDepth)) Then
            BSideHem.Y = CbHem.Y
            If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                If (BSideWaist.X > BSideHem.X) Then
                    Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                Else
                    If (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        Call modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            End If
            Call modMarkings.FilledRectangleMarking(BSideHem)
        ElseIf (BSideHem.Y > (CbWaistPt.Y - udtSetting.HipDepth)) Then
            BSideHem.Y = CbHem.Y
            If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                If (BSideWaist.X > BSideHem.X) Then
                    Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                Else
                    If (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        Call modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            End If
            Call modMarkings.FilledRectangleMarking(BSideHem)
        Else
            BSideHem.Y = CbHem.Y
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                ' dpP1.X equals BSideHip.X here, so this compares the waist position against the
                ' hip position.
                If (BSideWaist.X > dpP1.X) Then
                    Call modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
                Else
                    Call modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)
                End If
            Else
                Call modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
            End If
            Call modFunctionCalls.AddLineBP(BSideHip, BSideHem)
            Call modMarkings.FilledRectangleMarking(BSideHip)
        End If
        Call modFunctionCalls.AddLineBP(CbHem, BSideHem)

        If (udtSetting.SeamAll > 0.0) Then Call modMarkings.AddSeams(132, modLayerConstants.colYBack, True)
        ' The label sits 2 in from -gdBodyWidth and 2 below the back waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Yoke Back"
        Call modText.DrawText(dpP0, 132)
        ' Whatever X this call leaves in dpP0 is kept, while Y is forced to 4 for the offset.
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = 4.0
        Call modMarkings.SeparatePieces(132, dpP0)
    End Sub

    ''' <summary>
    ''' Same flow as DartedSkirtYokeFront, except the darts come from the dress bodice dart routine
    ''' for every waist style, and the waist is one straight line from centre front to the side.
    ''' </summary>
    Friend Sub DressDartedSkirtYokeFront()
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 9)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
            Call SkirtYokeFrontSeams(CfWaistPt, CfHem)
            ' The dress dart routine replaces the style-based dart selection, so the waist style
            ' does not affect the darts here.
            Call modSheathWaistDarts.DressFrontWaistDarts()
            Call modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)
            ' The side seam branching matches DartedSkirtYokeFront, including the above-hip branch
            ' that keeps FSideHem.Y unlevelled.
            If (FSideHem.Y > DartPt1.Y) Then
                FSideHem.Y = CfHem.Y
                If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                    If (FSideWaist.X < FSideHem.X) Then
                        Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                    Else
                        If (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    End If
                Else
                    Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                End If
                Call modMarkings.FilledRectangleMarking(FSideHem)
            ElseIf (FSideHem.Y = (CfWaistPt.Y - udtSetting.HipDepth)) Then
                FSideHem.Y = CfHem.Y
                If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                    If (FSideWaist.X < FSideHem.X) Then
                        Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                    Else
                        If (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    End If
                Else
                    Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                End If
                Call modMarkings.FilledRectangleMarking(FSideHem)
            ElseIf (FSideHem.Y > (CfWaistPt.Y - udtSetting.HipDepth)) Then
                If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                    If (FSideWaist.X < FSideHem.X) Then
                        Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                    Else
                        If (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    End If
                Else
                    Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                End If
                Call modMarkings.FilledRectangleMarking(FSideHem)
            Else
                FSideHem.Y = CfHem.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                    If (FSideWaist.X < FSideHem.X) Then
                        Call modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
                    Else
                        If (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            Call modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
                        Else
                            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip)
                        End If
                    End If
                Else
                    Call modFunctionCalls.AddLineBP(FSideWaist, FSideHip)
                End If
                Call modFunctionCalls.AddLineBP(FSideHip, FSideHem)
                Call modMarkings.FilledRectangleMarking(FSideHip)
            End If
            Call modFunctionCalls.AddLineBP(CfHem, FSideHem)

            If (udtSetting.SeamAll > 0.0) Then Call modMarkings.AddSeams(131, modLayerConstants.colYFront, True)
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Yoke Front"
            Call modText.DrawStyleText(dpP0, 131)
            dpP0.X = 0.0
            dpP0.Y = 4.0
            Call modMarkings.SeparatePieces(131, dpP0)
            ' The dress back is drawn inside this handler, so its errors are reported under this
            ' routine's name.
            Call DressDartedSkirtYokeBack()
        Catch exErr As Exception
            Dim sFuncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call modErrorCodes.GeneralError(sFuncName, exErr)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the dress front. It uses the dress back darts, a straight waist line and
    ''' the same side seam branching as DartedSkirtYokeBack.
    ''' </summary>
    Friend Sub DressDartedSkirtYokeBack()
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 10)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)
        Call SkirtYokeBackSeams(CbWaistPt, CbHem)
        Call modSheathWaistDarts.DressBackWaistDarts()
        Call modFunctionCalls.AddLineBP(CbWaistPt, BSideWaist)
        ' As in the other back routines, DartPt1 is not set by any call here, so the first test
        ' uses a value left by earlier drawing.
        If (BSideHem.Y > DartPt1.Y) Then
            BSideHem.Y = CbHem.Y
            If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                If (BSideWaist.X > BSideHem.X) Then
                    Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                Else
                    If (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        Call modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            End If
            Call modMarkings.FilledRectangleMarking(BSideHem)
        ElseIf (BSideHem.Y = (CbWaistPt.Y - udtSetting.HipDepth)) Then
            BSideHem.Y = CbHem.Y
            If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                If (BSideWaist.X > BSideHem.X) Then
                    Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                Else
                    If (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        Call modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            End If
            Call modMarkings.FilledRectangleMarking(BSideHem)
        ElseIf (BSideHem.Y > (CbWaistPt.Y - udtSetting.HipDepth)) Then
            BSideHem.Y = CbHem.Y
            If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                If (BSideWaist.X > BSideHem.X) Then
                    Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                Else
                    If (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        Call modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            End If
            Call modMarkings.FilledRectangleMarking(BSideHem)
        Else
            BSideHem.Y = CbHem.Y
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            If (udtStyle.WaistFit = modEnumerations.WaistFittingMethod.BASICFIT Or udtStyle.WaistFit = modEnumerations.WaistFittingMethod.FITTEDNEW) Then
                If (BSideWaist.X > dpP1.X) Then
                    Call modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
                Else
                    Call modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)
                End If
            Else
                Call modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
            End If
            Call modFunctionCalls.AddLineBP(BSideHip, BSideHem)
            Call modMarkings.FilledRectangleMarking(BSideHip)
        End If
        Call modFunctionCalls.AddLineBP(CbHem, BSideHem)

        If (udtSetting.SeamAll > 0.0) Then Call modMarkings.AddSeams(132, modLayerConstants.colYBack, True)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Yoke Back"
        Call modText.DrawText(dpP0, 132)
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = 4.0
        Call modMarkings.SeparatePieces(132, dpP0)
    End Sub

    ''' <summary>
    ''' Closes the single front dart by rotating the side part of the yoke about a dart apex moved
    ''' down to the yoke hem. The result is a curved waist with no dart and a hem arc through the
    ''' apex.
    ''' </summary>
    Friend Sub DartlessSkirtYokeFront()
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 9)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
            Call SkirtYokeFrontSeams(CfWaistPt, CfHem)
            ' Computes the dart's apex and legs only; nothing is drawn by this call.
            Call modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            ' Moves the apex to the yoke hem height, so the rotation pivots on the hem and the hem
            ' arc passes through it.
            DartPt1.Y = CfHem.Y

            ' The dart's opening angle at the apex, measured between its two legs.
            dAngle = modCalc.CalcAngle(DartPt1, RDart1, LDart1)
            ' The side waist is recomputed from the apex at its own distance, using the negated
            ' dart angle. It therefore swings about the apex by the dart's opening and closes it.
            LegLength = modCalc.LINELENGTH(DartPt1, FSideWaist)
            Call modCalc.LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            ' The waist arc is drawn after the rotation so that it ends at the moved side waist.
            dpP0.X = -FCwd
            dpP0.Y = CfWaistPt.Y - 0.01
            Call modFunctionCalls.AddArcBP(CfWaistPt, dpP0, FSideWaist)
            gdFWaistLength = modCalc.LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)

            ' The guide point is taken 0.25 above the side hem before that hem moves, then turned
            ' by the same angle so it keeps its place relative to the seam.
            FMidHip.X = FSideHem.X
            FMidHip.Y = FSideHem.Y + 0.25
            LegLength = modCalc.LINELENGTH(DartPt1, FMidHip)
            Call modCalc.LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)

            ' The side hem is rotated last, because FMidHip had to be derived from its old
            ' position.
            LegLength = modCalc.LINELENGTH(DartPt1, FSideHem)
            Call modCalc.LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)

            ' Same straight-or-curved rule as the darted routines, now applied to the rotated
            ' points.
            If (FSideWaist.X < FSideHem.X) Then
                Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
            Else
                If (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                    Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                Else
                    Call modFunctionCalls.AddArcBP(FSideWaist, FMidHip, FSideHem)
                End If
            End If
            ' The side length is measured along the arc even when the seam is drawn straight, and
            ' written back into LYokeDepth. Later hemline calculations and the gored routine read
            ' this new value.
            udtSetting.LYokeDepth = modCalc.LENGTHOFARC(FSideWaist, FMidHip, FSideHem)

            ' The hem arc runs from centre front through the lowered apex to the rotated side hem.
            Call modFunctionCalls.AddArcBP(CfHem, DartPt1, FSideHem)

            If (udtSetting.SeamAll > 0.0) Then Call modMarkings.AddSeams(131, modLayerConstants.colYFront, True)
            ' Labels and offsets sit lower here than in the darted routines: 4 below the waist,
            ' with an offset Y of 6.
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Yoke Front"
            Call modText.DrawStyleText(dpP0, 131)
            dpP0.X = 0.0
            dpP0.Y = 6.0
            Call modMarkings.SeparatePieces(131, dpP0)
            ' FULL_ELASTIC styles pair this front with the rectangular full elastic back; every
            ' other style uses the dartless back.
            Select Case udtStyle.LWaist
                Case modEnumerations.LWaistStyle.FULL_ELASTIC
                    Call FullElasticSkirtYokeBack()
                Case Else
                    Call DartlessSkirtYokeBack()
            End Select
        Catch exErr As Exception
            Dim sFuncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call modErrorCodes.GeneralError(sFuncName, exErr)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the dartless front. It closes the back dart by the same rotation about
    ''' an apex placed on the back yoke hem.
    ''' </summary>
    Friend Sub DartlessSkirtYokeBack()
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 10)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)
        Call SkirtYokeBackSeams(CbWaistPt, CbHem)

        ' The back legs are received in L, R order and the angle is measured from LDart1 to
        ' RDart1, the reverse of the front. The same negated angle is then applied.
        Call modCalcSkirtDarts.CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        DartPt1.Y = CbHem.Y

        dAngle = modCalc.CalcAngle(DartPt1, LDart1, RDart1)
        LegLength = modCalc.LINELENGTH(DartPt1, BSideWaist)
        Call modCalc.LinePt(DartPt1, BSideWaist, LegLength, -dAngle, BSideWaist)

        ' The guide point lies BCwd right of centre back and 0.01 below the waist, as in the
        ' darted back.
        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y - 0.01
        Call modFunctionCalls.AddArcBP(CbWaistPt, dpP0, BSideWaist)
        gdBWaistLength = modCalc.LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)

        ' The guide point is derived before the side hem is rotated, so both turn by the same
        ' angle.
        BMidHip.X = BSideHem.X
        BMidHip.Y = BSideHem.Y + 0.25
        LegLength = modCalc.LINELENGTH(DartPt1, BMidHip)
        Call modCalc.LinePt(DartPt1, BMidHip, LegLength, -dAngle, BMidHip)

        LegLength = modCalc.LINELENGTH(DartPt1, BSideHem)
        Call modCalc.LinePt(DartPt1, BSideHem, LegLength, -dAngle, BSideHem)

        If (BSideWaist.X > BSideHem.X) Then
            Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
        Else
            If (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            Else
                Call modFunctionCalls.AddArcBP(BSideWaist, BMidHip, BSideHem)
            End If
        End If
        ' The back side length is written into BYokeDepth, again measured along the arc whatever
        ' was drawn.
        udtSetting.BYokeDepth = modCalc.LENGTHOFARC(BSideWaist, BMidHip, BSideHem)

        ' The hem arc passes through the apex, which sits at the centre back hem height.
        Call modFunctionCalls.AddArcBP(CbHem, DartPt1, BSideHem)

        If (udtSetting.SeamAll > 0.0) Then Call modMarkings.AddSeams(132, modLayerConstants.colYBack, True)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Yoke Back"
        Call modText.DrawText(dpP0, 132)
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = 6.0
        Call modMarkings.SeparatePieces(132, dpP0)
    End Sub

    ''' <summary>
    ''' Closes the front dart like the dartless yoke, but drops the centre front hem 4 below the
    ''' side hem height and draws the hem straight. The lower edge therefore slopes from the side
    ''' down to centre front.
    ''' </summary>
    Friend Sub ChevronSkirtYokeFront()
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 9)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
            ' Example: waist Y 0, LYokeDepth 5 and CfDrop 1 give a hemline of -4, which becomes -8
            ' here, while FSideHem stays at -4 before rotation. If the hemline had been clamped to
            ' -0.5, the result is -4.5.
            CfHem.Y = CfHem.Y - 4
            ' Seams are drawn after the drop so the centre front line reaches the lowered point.
            Call SkirtYokeFrontSeams(CfWaistPt, CfHem)
            Call modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            ' The apex follows the lowered centre hem, so the rotation pivots 4 below the side hem
            ' height.
            DartPt1.Y = CfHem.Y
            dAngle = modCalc.CalcAngle(DartPt1, RDart1, LDart1)
            LegLength = modCalc.LINELENGTH(DartPt1, FSideWaist)
            Call modCalc.LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
            dpP0.X = -FCwd
            dpP0.Y = CfWaistPt.Y - 0.01
            Call modFunctionCalls.AddArcBP(CfWaistPt, dpP0, FSideWaist)
            gdFWaistLength = modCalc.LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)

            FMidHip.X = FSideHem.X
            FMidHip.Y = FSideHem.Y + 0.25
            LegLength = modCalc.LINELENGTH(DartPt1, FMidHip)
            Call modCalc.LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)

            LegLength = modCalc.LINELENGTH(DartPt1, FSideHem)
            Call modCalc.LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)

            If (FSideWaist.X < FSideHem.X) Then
                Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
            Else
                If (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                    Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
                Else
                    Call modFunctionCalls.AddArcBP(FSideWaist, FMidHip, FSideHem)
                End If
            End If
            ' The side length is written into LYokeDepth, as in the dartless front.
            udtSetting.LYokeDepth = modCalc.LENGTHOFARC(FSideWaist, FMidHip, FSideHem)

            ' A straight hem from the lowered centre front to the rotated side hem forms the
            ' slope.
            Call modFunctionCalls.AddLineBP(CfHem, FSideHem)

            If (udtSetting.SeamAll > 0.0) Then Call modMarkings.AddSeams(131, modLayerConstants.colYFront, True)
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Yoke Front"
            Call modText.DrawStyleText(dpP0, 131)
            dpP0.X = 0.0
            dpP0.Y = 6.0
            Call modMarkings.SeparatePieces(131, dpP0)
            ' The chevron back is drawn inside this handler.
            Call ChevronSkirtYokeBack()
        Catch exErr As Exception
            Dim sFuncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call modErrorCodes.GeneralError(sFuncName, exErr)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the chevron front, with the centre back hem dropped by the same 4.
    ''' </summary>
    Friend Sub ChevronSkirtYokeBack()
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 10)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)
        ' The drop is applied before the back seams and the apex placement, so both use the
        ' lowered point.
        CbHem.Y = CbHem.Y - 4
        Call SkirtYokeBackSeams(CbWaistPt, CbHem)

        Call modCalcSkirtDarts.CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        DartPt1.Y = CbHem.Y

        dAngle = modCalc.CalcAngle(DartPt1, LDart1, RDart1)
        LegLength = modCalc.LINELENGTH(DartPt1, BSideWaist)
        Call modCalc.LinePt(DartPt1, BSideWaist, LegLength, -dAngle, BSideWaist)

        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y - 0.01
        Call modFunctionCalls.AddArcBP(CbWaistPt, dpP0, BSideWaist)
        gdBWaistLength = modCalc.LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)

        BMidHip.X = BSideHem.X
        BMidHip.Y = BSideHem.Y + 0.25
        LegLength = modCalc.LINELENGTH(DartPt1, BMidHip)
        Call modCalc.LinePt(DartPt1, BMidHip, LegLength, -dAngle, BMidHip)

        LegLength = modCalc.LINELENGTH(DartPt1, BSideHem)
        Call modCalc.LinePt(DartPt1, BSideHem, LegLength, -dAngle, BSideHem)

        If (BSideWaist.X > BSideHem.X) Then
            Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
        Else
            If (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            Else
                Call modFunctionCalls.AddArcBP(BSideWaist, BMidHip, BSideHem)
            End If
        End If
        ' The back side length is written into BYokeDepth.
        udtSetting.BYokeDepth = modCalc.LENGTHOFARC(BSideWaist, BMidHip, BSideHem)

        Call modFunctionCalls.AddLineBP(CbHem, BSideHem)

        If (udtSetting.SeamAll > 0.0) Then Call modMarkings.AddSeams(132, modLayerConstants.colYBack, True)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Yoke Back"
        Call modText.DrawText(dpP0, 132)
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = 6.0
        Call modMarkings.SeparatePieces(132, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a front yoke whose bottom is straight across at CfHem height. No hemline call runs
    ''' here, so CfHem holds whatever the last routine that set it left in the module field.
    ''' </summary>
    Friend Sub DartedSkirtElasticYokeFront()
        Dim tempp0 As New modStructures.Point2d
        Dim tempp1 As New modStructures.Point2d

        Try
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            ' SkirtYokeFrontSeams sets layer 131 itself, so it can run before GetLayer.
            Call SkirtYokeFrontSeams(CfWaistPt, CfHem)
            ' Moves the side hip to the yoke bottom, so the side arc ends on the straight lower
            ' edge.
            FSideHip.Y = CfHem.Y
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 9)
            Select Case udtStyle.LClosure
                ' Open-left closures draw centre front at X 0 from the yoke bottom to the waist
                ' and tag it as a mirror line.
                Case LClosureStyle.ZIPPER_OPEN_LEFT, LClosureStyle.BUTTONS_OPEN_LEFT
                    tempp0.X = 0.0
                    tempp0.Y = FSideHip.Y
                    tempp1.X = 0.0
                    tempp1.Y = CfWaistPt.Y
                    Call modMarkings.DrawCF(tempp0, tempp1)
                    ' Last fetches the newest entity's handle, so it must directly follow DrawCF
                    ' for the tag to land on the centre front line.
                    Call gActiveCAD.Last(glEHandle0)
                    Call modAAConvertXData.SetMirrorLineXData(glEHandle0)

                ' Zipper open right draws a plain centre front line; the other closures draw none
                ' here.
                Case LClosureStyle.ZIPPER_OPEN_RIGHT
                    tempp0.X = 0.0
                    tempp0.Y = FSideHip.Y
                    tempp1.X = 0.0
                    tempp1.Y = CfWaistPt.Y
                    Call modFunctionCalls.AddLineBP(tempp0, tempp1)
            End Select

            Call modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)                  'center to dart
            ' The straight waist length overwrites FDart from GetSkirtDimensions and also becomes
            ' the front waist length.
            FDart = modCalc.LINELENGTH(CfWaistPt, FSideWaist)
            gdFWaistLength = FDart
            ' Guide point 0.25 above the moved side hip, bending the side seam from waist to yoke
            ' bottom.
            tempp1.X = FSideHip.X
            tempp1.Y = FSideHip.Y + 0.25
            Call modFunctionCalls.AddArcBP(FSideWaist, tempp1, FSideHip)

            ' The yoke bottom returns to centre front at X 0 on the side hip's height.
            tempp1.X = 0.0
            tempp1.Y = FSideHip.Y
            Call modFunctionCalls.AddLineBP(FSideHip, tempp1)
            If (udtSetting.SeamAll > 0.0) Then Call modMarkings.AddSeams(131, modLayerConstants.colYFront, True)
            tempp0.X = -4
            tempp0.Y = CfWaistPt.Y - 4
            gsPieceName = "Yoke Front"
            Call modText.DrawStyleText(tempp0, 131)
            tempp0.X = 0.0
            tempp0.Y = 4.0
            Call modMarkings.SeparatePieces(131, tempp0)

            ' FULL_ELASTIC pairs with the elastic back below; other styles use the darted back.
            Select Case udtStyle.LWaist
                Case modEnumerations.LWaistStyle.FULL_ELASTIC
                    Call DartedSkirtElasticYokeBack()
                Case Else
                    Call DartedSkirtYokeBack()
            End Select
        Catch exErr As Exception
            Dim sFuncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call modErrorCodes.GeneralError(sFuncName, exErr)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the elastic front. No hemline call runs here, so BSideHip keeps its
    ''' height from GetSkirtDimensions and the bottom runs straight across from it to centre back at
    ''' -gdBodyWidth.
    ''' </summary>
    Friend Sub DartedSkirtElasticYokeBack()
        Dim tempp0 As New modStructures.Point2d
        Dim tempp1 As New modStructures.Point2d
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 10)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' Fills the shared dart fields for two back darts; nothing is drawn by this call.
        Call modCalcSkirtDarts.CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        Call SkirtYokeBackSeams(CbWaistPt, CbHem)
        ' The waist guide point here sits 0.05 below the waist, rather than the 0.01 used
        ' elsewhere.
        tempp1.X = CbWaistPt.X + BCwd
        tempp1.Y = CbWaistPt.Y - 0.05
        Call modFunctionCalls.AddArcBP(CbWaistPt, tempp1, BSideWaist)
        gdBWaistLength = modCalc.LENGTHOFARC(CbWaistPt, tempp1, BSideWaist)
        ' Guide point 0.25 above the back side hip for the side seam arc.
        tempp1.X = BSideHip.X
        tempp1.Y = BSideHip.Y + 0.25
        Call modFunctionCalls.AddArcBP(BSideWaist, tempp1, BSideHip)
        tempp1.X = -gdBodyWidth
        tempp1.Y = BSideHip.Y
        Call modFunctionCalls.AddLineBP(BSideHip, tempp1)
        If (udtSetting.SeamAll > 0.0) Then Call modMarkings.AddSeams(132, modLayerConstants.colYBack, True)
        tempp0.X = -(gdBodyWidth - 2)
        tempp0.Y = CbWaistPt.Y - 4
        gsPieceName = "Yoke Back"
        Call modText.DrawText(tempp0, 132)
        Call modMarkings.GetSeparatePiecesBackOffset(tempp0)
        tempp0.Y = 4.0
        Call modMarkings.SeparatePieces(132, tempp0)
    End Sub


    ''' <summary>
    ''' Draws a rectangular full elastic front yoke. The side is squared straight above the hip, and
    ''' the cutting outline is a rectangle widened by a closure extension.
    ''' </summary>
    Friend Sub FullElasticSkirtYoke()
        Dim FrontPoint As New modStructures.Point2d
        Dim BackPoint As New modStructures.Point2d
        Dim InterfaceAdj As Double
        Dim YokeDepth As Double

        Dim ButtonWidth As Double
        ' The interface allowance is 0.25 for button widths below 0.75 and 0.5 at or above it.
        InterfaceAdj = 0.0
        If (udtSetting.ButtonWidth < 0.75) Then InterfaceAdj = 0.25
        If (udtSetting.ButtonWidth >= 0.75) Then InterfaceAdj = 0.5
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 9)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' This hemline call reads FSideHip, so it must follow GetSkirtDimensions.
        Call GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)

        ' The side waist is moved straight above the side hip, so the side seam is vertical.
        FSideWaist.X = FSideHip.X
        FSideWaist.Y = CfWaistPt.Y

        ' Deep top allowance for these styles. Example: waistband width 1 with SeamAll 0.5 gives 1
        ' * 2 + 0.5 + 0.125 = 2.625; other styles use just SeamAll.
        If (udtStyle.LWaist = modEnumerations.LWaistStyle.ONE_POINT_NOTCH Or _
            udtStyle.LWaist = modEnumerations.LWaistStyle.ARC_GATHERED Or _
            udtStyle.LWaist = modEnumerations.LWaistStyle.FULL_ELASTIC) Then
                YokeDepth = (udtSetting.WaistbandWidth * 2.0) + udtSetting.SeamAll + 0.125
        Else
            YokeDepth = udtSetting.SeamAll
        End If

        Select Case udtStyle.LClosure
            ' Example: button width 1 (adjustment 0.5) with SeamAll 0.5 gives 0.5 + 0.5 + 0.5 =
            ' 1.5 for garment type 3. For other types it gives (0.5 + 0.5) * 2 + 2 + 0.5 = 4.5.
            Case LClosureStyle.ZIPPER_OPEN_LEFT, LClosureStyle.BUTTONS_OPEN_RIGHT
                If giGarmentType = 3 Then
                    ButtonWidth = (udtSetting.ButtonWidth / 2.0) + InterfaceAdj + udtSetting.SeamAll
                Else
                    ButtonWidth = ((udtSetting.ButtonWidth / 2.0) + InterfaceAdj) * 2.0 + 2.0 + udtSetting.SeamAll
                End If
            Case LClosureStyle.BUTTONS_OPEN_LEFT
                ' FCwd here is the value from GetSkirtDimensions, since SkirtYokeFrontSeams does
                ' not run in this routine. Example: FCwd 3 gives 8.
                ButtonWidth = (FCwd * 2.0) + 2.0
            Case LClosureStyle.ZIPPER_OPEN_RIGHT, LClosureStyle.RAW_ZERO_SEAM, LClosureStyle.RAW_SEAM
                ButtonWidth = udtSetting.SeamAll

            Case Else
                ButtonWidth = 0.0
        End Select

        ' The three open closures get a centre front marking. The four closures listed next draw
        ' no centre line, and every other closure gets a plain line.
        Select Case udtStyle.LClosure
              Case LClosureStyle.ZIPPER_OPEN_LEFT, LClosureStyle.BUTTONS_OPEN_LEFT, LClosureStyle.BUTTONS_OPEN_RIGHT
                    Call modMarkings.DrawCF(CfWaistPt, CfHem)
              Case LClosureStyle.FINISHEDEDGE, LClosureStyle.ZIPPER, LClosureStyle.ONEBUTTON, LClosureStyle.ZIPPER_JACKET
              Case Else
                    Call modFunctionCalls.AddLineBP(CfWaistPt, CfHem)
        End Select
        Call modFunctionCalls.AddLineBP(CfHem, FSideHem)

        ' BackPoint starts as a copy of the waist point for the waistline and is reused as a
        ' scratch point below.
        BackPoint.X = CfWaistPt.X
        BackPoint.Y = CfWaistPt.Y

        Call modMarkings.DrawWaistline(BackPoint, FSideWaist)
        Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
        Call modMarkings.FilledRectangleMarking(FSideHem)
        Select Case udtStyle.LClosure
            ' Zipper open left also marks the extension across the waist and the hem, out to
            ' ButtonWidth.
            Case LClosureStyle.ZIPPER_OPEN_LEFT
                BackPoint.X = CfWaistPt.X + ButtonWidth
                BackPoint.Y = CfWaistPt.Y
                Call modMarkings.DrawWaistline(CfWaistPt, BackPoint)
                BackPoint.X = CfHem.X + ButtonWidth
                BackPoint.Y = CfHem.Y
                Call modMarkings.DrawMarkings(CfHem, BackPoint)
        End Select

        ' The cutting outline is a rectangle from CfWaistPt.X + ButtonWidth to FSideHem.X -
        ' SeamAll, and from FSideHem.Y - SeamAll up to CfWaistPt.Y + YokeDepth. Its top edge is
        ' drawn in two parts that meet at centre front.
        FrontPoint.X = CfWaistPt.X + ButtonWidth
        FrontPoint.Y = FSideHem.Y - udtSetting.SeamAll
        BackPoint.X = CfWaistPt.X + ButtonWidth
        BackPoint.Y = CfWaistPt.Y + YokeDepth
        Call modMarkings.DrawHemlineSeam(FrontPoint, BackPoint)

        FrontPoint.X = CfWaistPt.X + ButtonWidth
        FrontPoint.Y = CfWaistPt.Y + YokeDepth
        BackPoint.X = CfWaistPt.X
        BackPoint.Y = CfWaistPt.Y + YokeDepth
        Call modMarkings.DrawHemlineSeam(FrontPoint, BackPoint)

        FrontPoint.X = CfWaistPt.X
        FrontPoint.Y = CfWaistPt.Y + YokeDepth
        BackPoint.X = FSideHem.X - udtSetting.SeamAll
        BackPoint.Y = CfWaistPt.Y + YokeDepth
        Call modMarkings.DrawHemlineSeam(FrontPoint, BackPoint)

        FrontPoint.X = FSideHem.X - udtSetting.SeamAll
        FrontPoint.Y = CfWaistPt.Y + YokeDepth
        BackPoint.X = FSideHem.X - udtSetting.SeamAll
        BackPoint.Y = FSideHem.Y - udtSetting.SeamAll
        Call modMarkings.DrawHemlineSeam(FrontPoint, BackPoint)
        ' The bottom edge is drawn only for a positive SeamAll and closes back to CfHem.X +
        ' ButtonWidth.
        If (udtSetting.SeamAll > 0.0) Then
            FrontPoint.X = FSideHem.X - udtSetting.SeamAll
            FrontPoint.Y = FSideHem.Y - udtSetting.SeamAll
            BackPoint.X = CfHem.X + ButtonWidth
            BackPoint.Y = FSideHem.Y - udtSetting.SeamAll
            Call modMarkings.DrawHemlineSeam(FrontPoint, BackPoint)
        End If

        FrontPoint.X = -2
        FrontPoint.Y = CfWaistPt.Y - 4
        gsPieceName = "Yoke Front"
        Call modText.DrawStyleText(FrontPoint, 131)

        FrontPoint.X = 0.0
        FrontPoint.Y = 4.0
        Call modMarkings.SeparatePieces(131, FrontPoint)

        ' ARC_GATHERED pairs with the dartless back; every other style uses the full elastic back.
        Select Case udtStyle.LWaist
            Case modEnumerations.LWaistStyle.ARC_GATHERED
                Call DartlessSkirtYokeBack()
            Case Else
                Call FullElasticSkirtYokeBack()
        End Select

    End Sub

    ''' <summary>
    ''' Rectangular back counterpart of FullElasticSkirtYoke, with the side squared straight above
    ''' the hip.
    ''' </summary>
    Friend Sub FullElasticSkirtYokeBack()
        Dim FrontPoint As New modStructures.Point2d
        Dim BackPoint As New modStructures.Point2d
        Dim YokeDepth As Double
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 10)
        ' ARC_GATHERED is not in this list, because FullElasticSkirtYoke sends that style to the
        ' dartless back instead.
        If (udtStyle.LWaist = modEnumerations.LWaistStyle.ONE_POINT_NOTCH Or _
            udtStyle.LWaist = modEnumerations.LWaistStyle.FULL_ELASTIC) Then
                YokeDepth = (udtSetting.WaistbandWidth * 2.0) + udtSetting.SeamAll + 0.125
        Else
            YokeDepth = udtSetting.SeamAll
        End If
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' This hemline call reads BSideHip, so it must follow GetSkirtDimensions.
        Call GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)
        Dim Temp As Double
        ' Only the ZIPPER closure gets a centre back allowance. For other closures the outline
        ' starts on the centre back line itself.
        If (udtStyle.LClosure = LClosureStyle.ZIPPER) Then
            Temp = udtSetting.SeamAll
        Else
            Temp = 0.0
        End If

        BSideWaist.X = BSideHip.X
        BSideWaist.Y = CbWaistPt.Y
        Select Case udtStyle.LClosure
            ' Only ZIPPER draws a centre back line in this routine.
            Case LClosureStyle.ZIPPER
                Call modFunctionCalls.AddLineBP(CbWaistPt, CbHem)
        End Select
        Call modMarkings.DrawWaistline(CbWaistPt, BSideWaist)
        Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
        Call modMarkings.FilledRectangleMarking(BSideHem)
        Call modFunctionCalls.AddLineBP(CbHem, BSideHem)

        ' The cutting outline is a rectangle from CbWaistPt.X - Temp to BSideWaist.X + SeamAll,
        ' and from BSideHem.Y - SeamAll up to CbWaistPt.Y + YokeDepth. The bottom edge is drawn
        ' only for a positive SeamAll.
        FrontPoint.X = CbWaistPt.X - Temp
        FrontPoint.Y = BSideHem.Y - udtSetting.SeamAll
        BackPoint.X = CbWaistPt.X - Temp
        BackPoint.Y = CbWaistPt.Y + YokeDepth
        Call modMarkings.DrawHemlineSeam(FrontPoint, BackPoint)

        FrontPoint.X = CbWaistPt.X - Temp
        FrontPoint.Y = CbWaistPt.Y + YokeDepth
        BackPoint.X = BSideWaist.X + udtSetting.SeamAll
        BackPoint.Y = CbWaistPt.Y + YokeDepth
        Call modMarkings.DrawHemlineSeam(FrontPoint, BackPoint)

        FrontPoint.X = BSideWaist.X + udtSetting.SeamAll
        FrontPoint.Y = CbWaistPt.Y + YokeDepth
        BackPoint.X = BSideWaist.X + udtSetting.SeamAll
        BackPoint.Y = BSideHem.Y - udtSetting.SeamAll
        Call modMarkings.DrawHemlineSeam(FrontPoint, BackPoint)
        If (udtSetting.SeamAll > 0.0) Then
            FrontPoint.X = BSideWaist.X + udtSetting.SeamAll
            FrontPoint.Y = BSideHem.Y - udtSetting.SeamAll
            BackPoint.X = CbWaistPt.X - Temp
            BackPoint.Y = BSideHem.Y - udtSetting.SeamAll
            Call modMarkings.DrawHemlineSeam(FrontPoint, BackPoint)
        End If

        ' The label sits 2 right of centre back and 2 below the waist.
        FrontPoint.X = CbWaistPt.X + 2.0
        FrontPoint.Y = CbWaistPt.Y - 2.0
        gsPieceName = "Yoke Back"
        Call modText.DrawText(FrontPoint, 132)
        Call modMarkings.GetSeparatePiecesBackOffset(FrontPoint)
        FrontPoint.Y = 4.0
        Call modMarkings.SeparatePieces(132, FrontPoint)
    End Sub

    ''' <summary>
    ''' Splits the full elastic front yoke at the dart apex's X into a centre piece and a side
    ''' piece, each with its own rectangular allowance. The yoke depth comes straight from
    ''' LYokeDepth, with no drop and no clamp.
    ''' </summary>
    Friend Sub FullElasticGoredSkirtYoke()
        Dim FrontPoint As New modStructures.Point2d
        Dim BackPoint As New modStructures.Point2d
        Dim InterfaceAdj As Double
        Dim YokeDepth As Double
        Dim ButtonWidth As Double

        InterfaceAdj = 0.0
        If (udtSetting.ButtonWidth < 0.75) Then InterfaceAdj = 0.25
        If (udtSetting.ButtonWidth >= 0.75) Then InterfaceAdj = 0.5

        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' Only DartPt1.X is used for the split; the legs are forced onto that X below.
        Call modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

        ' Example: waist Y 0 with LYokeDepth 4.5 puts both hem points at -4.5. LYokeDepth may
        ' already have been rewritten by a dartless or chevron yoke.
        CfHem.X = 0.0
        CfHem.Y = CfWaistPt.Y - udtSetting.LYokeDepth
        FSideWaist.X = FSideHip.X
        FSideWaist.Y = CfWaistPt.Y
        FSideHem.X = FSideHip.X
        FSideHem.Y = CfWaistPt.Y - udtSetting.LYokeDepth

        ' Only ONE_POINT_NOTCH gets the deep top allowance here.
        If (udtStyle.LWaist = modEnumerations.LWaistStyle.ONE_POINT_NOTCH) Then
                YokeDepth = (udtSetting.WaistbandWidth * 2.0) + udtSetting.SeamAll + 0.125
        Else
            YokeDepth = udtSetting.SeamAll
        End If

        ' Example: zipper open left with button width 1 gives (0.5 + 0.5) * 2 + 2 = 4. No SeamAll
        ' is added in that case, while every closure not listed uses SeamAll alone.
        Select Case udtStyle.LClosure
            Case LClosureStyle.ZIPPER_OPEN_LEFT
                ButtonWidth = ((udtSetting.ButtonWidth / 2.0) + InterfaceAdj) * 2.0 + 2.0
            Case LClosureStyle.BUTTONS_OPEN_LEFT
                ButtonWidth = (FCwd * 2.0) + 2.0
            Case Else
                ButtonWidth = udtSetting.SeamAll
        End Select

        ' Both dart legs are placed on the apex X, so the split between the pieces is vertical;
        ' their Y values from the dart calculation are kept.
        RDart1.X = DartPt1.X
        LDart1.X = DartPt1.X

        ' The centre piece is drawn first on the front layer.
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 9)
        Call modFunctionCalls.AddLineBP(CfWaistPt, CfHem)
        Call modMarkings.DrawWaistline(CfWaistPt, RDart1)
        ' Split edge for the centre piece, from hem height up to LDart1. It is drawn again on the
        ' side layer below so each piece has its own edge.
        FrontPoint.X = DartPt1.X
        FrontPoint.Y = CfHem.Y
        Call modFunctionCalls.AddLineBP(FrontPoint, LDart1)
        FrontPoint.X = DartPt1.X
        FrontPoint.Y = CfHem.Y
        Call modFunctionCalls.AddLineBP(CfHem, FrontPoint)

        ' This bottom allowance under the extension is drawn whatever SeamAll is.
        FrontPoint.X = CfHem.X
        FrontPoint.Y = FSideHem.Y - udtSetting.SeamAll
        BackPoint.X = CfHem.X + ButtonWidth
        BackPoint.Y = FSideHem.Y - udtSetting.SeamAll
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        ' The absolute X equals CfHem.X + ButtonWidth, because CfHem.X was set to 0 above.
        FrontPoint.X = ButtonWidth
        FrontPoint.Y = FSideHem.Y - udtSetting.SeamAll
        BackPoint.X = ButtonWidth
        BackPoint.Y = CfWaistPt.Y + YokeDepth
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        FrontPoint.X = CfHem.X + ButtonWidth
        FrontPoint.Y = CfWaistPt.Y + YokeDepth
        BackPoint.X = RDart1.X - udtSetting.SeamAll
        BackPoint.Y = CfWaistPt.Y + YokeDepth
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        ' Marks the placket centre line. Example: button width 1 puts it at X 1.0 for zipper open
        ' left, while buttons open left places it at FCwd.
        If (udtStyle.LClosure = LClosureStyle.ZIPPER_OPEN_LEFT) Then
            FrontPoint.X = (udtSetting.ButtonWidth / 2.0) + 0.5
            FrontPoint.Y = FSideHem.Y - udtSetting.SeamAll
            BackPoint.X = (udtSetting.ButtonWidth / 2.0) + 0.5
            BackPoint.Y = CfWaistPt.Y + YokeDepth
            Call modMarkings.DrawCF(FrontPoint, BackPoint)              'button/zip placket CF
        ElseIf (udtStyle.LClosure = LClosureStyle.BUTTONS_OPEN_LEFT) Then
            FrontPoint.X = FCwd
            FrontPoint.Y = FSideHem.Y - udtSetting.SeamAll
            BackPoint.X = FCwd
            BackPoint.Y = CfWaistPt.Y + YokeDepth
            Call modMarkings.DrawCF(FrontPoint, BackPoint)
        End If

        ' The centre piece's allowance along the split sits SeamAll beyond the apex line.
        FrontPoint.X = RDart1.X - udtSetting.SeamAll
        FrontPoint.Y = CfWaistPt.Y + YokeDepth
        BackPoint.X = RDart1.X - udtSetting.SeamAll
        BackPoint.Y = CfHem.Y - udtSetting.SeamAll
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)
        If (udtSetting.SeamAll > 0.0) Then
            FrontPoint.X = RDart1.X - udtSetting.SeamAll
            FrontPoint.Y = CfHem.Y - udtSetting.SeamAll
            BackPoint.X = CfHem.X + udtSetting.SeamAll
            BackPoint.Y = CfHem.Y - udtSetting.SeamAll
            Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)
        End If

        ' The side piece is drawn on the layer fetched with index 11.
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 11)
        Call modMarkings.DrawWaistline(LDart1, FSideWaist)
        FrontPoint.X = DartPt1.X
        FrontPoint.Y = CfHem.Y
        Call modFunctionCalls.AddLineBP(FrontPoint, LDart1)

        Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)
        Call modMarkings.FilledRectangleMarking(FSideHem)
        FrontPoint.X = DartPt1.X
        FrontPoint.Y = FSideHem.Y
        Call modFunctionCalls.AddLineBP(FSideHem, FrontPoint)

        ' The side piece's allowance along the split sits SeamAll on the other side of the apex
        ' line from the centre piece's.
        FrontPoint.X = LDart1.X + udtSetting.SeamAll
        FrontPoint.Y = CfWaistPt.Y + YokeDepth
        BackPoint.X = FSideWaist.X - udtSetting.SeamAll
        BackPoint.Y = CfWaistPt.Y + YokeDepth
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        FrontPoint.X = LDart1.X + udtSetting.SeamAll
        FrontPoint.Y = CfWaistPt.Y + YokeDepth
        BackPoint.X = LDart1.X + udtSetting.SeamAll
        BackPoint.Y = CfHem.Y - udtSetting.SeamAll
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        ' The outer side allowance sits SeamAll beyond the side seam, running from the top
        ' allowance down to below the hem.
        FrontPoint.X = FSideHem.X - udtSetting.SeamAll
        FrontPoint.Y = CfWaistPt.Y + YokeDepth
        BackPoint.X = FSideHem.X - udtSetting.SeamAll
        BackPoint.Y = FSideHem.Y - udtSetting.SeamAll
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        If (udtSetting.SeamAll > 0.0) Then
            FrontPoint.X = FSideHem.X - udtSetting.SeamAll
            FrontPoint.Y = FSideHem.Y - udtSetting.SeamAll
            BackPoint.X = LDart1.X + udtSetting.SeamAll
            BackPoint.Y = FSideHem.Y - udtSetting.SeamAll
            Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)
        End If

        ' Both labels are passed layer 131.
        FrontPoint.X = -4
        FrontPoint.Y = CfWaistPt.Y - 4
        gsPieceName = "Yoke Front"
        Call modText.DrawStyleText(FrontPoint, 131)
        FrontPoint.X = FSideWaist.X + 2
        FrontPoint.Y = CfWaistPt.Y - 4
        gsPieceName = "Yoke Side Front"
        Call modText.DrawText(FrontPoint, 131)

        ' The centre piece is offset by (0, 5); the pieces in 133 are offset by (-3, 4).
        FrontPoint.X = 0.0
        FrontPoint.Y = 5.0
        Call modMarkings.SeparatePieces(131, FrontPoint)
        FrontPoint.X = -3
        FrontPoint.Y = 4.0
        Call modMarkings.SeparatePieces(133, FrontPoint)
        Call FullElasticGoredSkirtYokeBack()
    End Sub

    ''' <summary>
    ''' Back counterpart of the gored front, split at the back apex X into centre back and side back
    ''' pieces. Its depth also comes from LYokeDepth, not BYokeDepth.
    ''' </summary>
    Friend Sub FullElasticGoredSkirtYokeBack()
        Dim FrontPoint As New modStructures.Point2d
        Dim BackPoint As New modStructures.Point2d
        Dim YokeDepth As Double

        If (udtStyle.LWaist = modEnumerations.LWaistStyle.ONE_POINT_NOTCH) Then
                YokeDepth = (udtSetting.WaistbandWidth * 2.0) + udtSetting.SeamAll + 0.125
        Else
            YokeDepth = udtSetting.SeamAll
        End If
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 10)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call modCalcSkirtDarts.CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        ' Example: back waist Y 0 with LYokeDepth 4.5 puts both back hem points at -4.5, with
        ' centre back at -gdBodyWidth.
        CbHem.X = -gdBodyWidth
        CbHem.Y = CbWaistPt.Y - udtSetting.LYokeDepth
        BSideWaist.X = BSideHip.X
        BSideWaist.Y = CbWaistPt.Y
        BSideHem.X = BSideHip.X
        BSideHem.Y = CbWaistPt.Y - udtSetting.LYokeDepth

        ' Both back legs are moved onto the apex X so the split is vertical.
        RDart1.X = DartPt1.X
        LDart1.X = DartPt1.X
        Call modFunctionCalls.AddLineBP(CbWaistPt, CbHem)
        Call modMarkings.DrawWaistline(CbWaistPt, LDart1)
        FrontPoint.X = DartPt1.X
        FrontPoint.Y = CbHem.Y
        Call modFunctionCalls.AddLineBP(LDart1, FrontPoint)
        Call modFunctionCalls.AddLineBP(CbHem, FrontPoint)

        ' The centre back piece's outline runs from CbWaistPt.X - SeamAll to LDart1.X + SeamAll.
        ' The bottom edge is drawn only for a positive SeamAll.
        FrontPoint.X = CbWaistPt.X - udtSetting.SeamAll
        FrontPoint.Y = BSideHem.Y - udtSetting.SeamAll
        BackPoint.X = CbWaistPt.X - udtSetting.SeamAll
        BackPoint.Y = CbWaistPt.Y + YokeDepth
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        FrontPoint.X = CbWaistPt.X - udtSetting.SeamAll
        FrontPoint.Y = CbWaistPt.Y + YokeDepth
        BackPoint.X = LDart1.X + udtSetting.SeamAll
        BackPoint.Y = CbWaistPt.Y + YokeDepth
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        FrontPoint.X = LDart1.X + udtSetting.SeamAll
        FrontPoint.Y = CbWaistPt.Y + YokeDepth
        BackPoint.X = LDart1.X + udtSetting.SeamAll
        BackPoint.Y = BSideHem.Y - udtSetting.SeamAll
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        If (udtSetting.SeamAll > 0.0) Then
            FrontPoint.X = LDart1.X + udtSetting.SeamAll
            FrontPoint.Y = BSideHem.Y - udtSetting.SeamAll
            BackPoint.X = CbWaistPt.X - udtSetting.SeamAll
            BackPoint.Y = BSideHem.Y - udtSetting.SeamAll
            Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)
        End If

        ' The side back piece is drawn on the layer fetched with index 12.
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 12)
        Call modMarkings.DrawWaistline(BSideWaist, RDart1)
        Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
        Call modMarkings.FilledRectangleMarking(BSideHem)

        FrontPoint.X = DartPt1.X
        FrontPoint.Y = CbHem.Y
        Call modFunctionCalls.AddLineBP(RDart1, FrontPoint)
        Call modFunctionCalls.AddLineBP(BSideHem, FrontPoint)

        ' The side back piece's allowance along the split sits SeamAll on the apex side opposite
        ' the centre back piece's.
        FrontPoint.X = RDart1.X - udtSetting.SeamAll
        FrontPoint.Y = BSideHem.Y - udtSetting.SeamAll
        BackPoint.X = RDart1.X - udtSetting.SeamAll
        BackPoint.Y = RDart1.Y + YokeDepth
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        FrontPoint.X = RDart1.X - udtSetting.SeamAll
        FrontPoint.Y = CbWaistPt.Y + YokeDepth
        BackPoint.X = BSideWaist.X + udtSetting.SeamAll
        BackPoint.Y = CbWaistPt.Y + YokeDepth
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        FrontPoint.X = BSideWaist.X + udtSetting.SeamAll
        FrontPoint.Y = CbWaistPt.Y + YokeDepth
        BackPoint.X = BSideWaist.X + udtSetting.SeamAll
        BackPoint.Y = BSideHem.Y - udtSetting.SeamAll
        Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)

        If (udtSetting.SeamAll > 0.0) Then
            FrontPoint.X = RDart1.X - udtSetting.SeamAll
            FrontPoint.Y = BSideHem.Y - udtSetting.SeamAll
            BackPoint.X = BSideHem.X + udtSetting.SeamAll
            BackPoint.Y = BSideHem.Y - udtSetting.SeamAll

            Call modFunctionCalls.AddLineBP(FrontPoint, BackPoint)
        End If

        ' Both labels are passed layer 132.
        FrontPoint.X = CbWaistPt.X + 2
        FrontPoint.Y = CbWaistPt.Y - 2
        gsPieceName = "Yoke Back"
        Call modText.DrawText(FrontPoint, 132)
        FrontPoint.X = BSideHip.X - 2
        FrontPoint.Y = CbWaistPt.Y - 2
        gsPieceName = "Yoke Side Back"
        Call modText.DrawText(FrontPoint, 132)
        ' The centre back piece is offset by (-12, 5); the pieces in 134 are offset by (-7, 4).
        FrontPoint.X = -12
        FrontPoint.Y = 5.0
        Call modMarkings.SeparatePieces(132, FrontPoint)
        FrontPoint.X = -7
        FrontPoint.Y = 4.0
        Call modMarkings.SeparatePieces(134, FrontPoint)
    End Sub

    '/////////////////////////////////////////////// yoked skirt submodules /////////////////////////////////////////////////////////
    Friend Sub SkirtYokeFrontSeams(ByRef CfWaistPt As modStructures.Point2d, ByRef CfHem As modStructures.Point2d)
        ' The parameters are ByRef and callers pass the module's own CfWaistPt and CfHem, so a
        ' waist raised here stays raised for the rest of the caller. FCwd, assigned below, is the
        ' module field.
        Dim tempPoint1 As New modStructures.Point2d
        Dim tempPoint2 As New modStructures.Point2d


        ' Sets the front yoke layer and colour directly on the CAD object, independent of
        ' GetLayer.
        Call modGlobals.gActiveCAD.SetLayer(-1, 131)
        Call modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYFront)
        ' HIGH_CURVED raises the waist by 2.5 and WAISTBAND by the waistband width. Example: a
        ' waist at 0 with waistband width 1.25 moves to 1.25.
        If (udtStyle.LWaist = modEnumerations.LWaistStyle.HIGH_CURVED) Then
            CfWaistPt.Y = CfWaistPt.Y + 2.5
        ElseIf (udtStyle.LWaist = modEnumerations.LWaistStyle.WAISTBAND) Then
            CfWaistPt.Y = CfWaistPt.Y + udtSetting.WaistbandWidth
        End If
        ' Example: chest 36 with ease 4 gives ((36 + 4) / 4) / 3 = 3.333. This replaces the FCwd
        ' from GetSkirtDimensions for the rest of the calling routine.
        FCwd = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4.0) / 3.0
        Dim FNeckExt As Double
        Dim FemNeckExt As Double
        ' For garment type 3, the upper closure is copied into the lower closure, and the change
        ' stays in udtStyle for every later routine.
        If (giGarmentType = 3) Then udtStyle.LClosure = udtStyle.UClosure
        ' The first value returned gives the X of the closure extension below.
        Call modNecklineCalculations.GetExtensions(FNeckExt, FemNeckExt)
        Select Case udtStyle.LClosure
            ' Open and formal closures get a centre front marking plus an extension rectangle out
            ' to X = FNeckExt along hem, side and waist.
            Case LClosureStyle.ZIPPER_OPEN_LEFT, LClosureStyle.BUTTONS_OPEN_LEFT, LClosureStyle.BUTTONS_OPEN_RIGHT, LClosureStyle.FORMAL
                Call modMarkings.DrawCF(CfWaistPt, CfHem)

                tempPoint2.X = FNeckExt
                tempPoint2.Y = CfHem.Y                                  'bottom skirt
                Call modFunctionCalls.AddLineBP(CfHem, tempPoint2)

                tempPoint1.X = FNeckExt                                 'waist to hem extension
                tempPoint1.Y = CfHem.Y
                tempPoint2.X = FNeckExt
                tempPoint2.Y = CfWaistPt.Y
                Call modFunctionCalls.AddLineBP(tempPoint1, tempPoint2)

                tempPoint1.X = FNeckExt
                tempPoint1.Y = CfWaistPt.Y
                Call modFunctionCalls.AddLineBP(CfWaistPt, tempPoint1)
            ' Raw and open-right closures get a plain centre front line.
            Case LClosureStyle.ZIPPER_OPEN_RIGHT, LClosureStyle.RAW_ZERO_SEAM, LClosureStyle.RAW_SEAM
                Call modFunctionCalls.AddLineBP(CfHem, CfWaistPt)
            ' Other closures tag centre front as a mirror line. For a positive SeamAll, short
            ' centre front segments also extend SeamAll above the waist and below the hem.
            Case Else
                Call modMarkings.DrawCF(CfHem, CfWaistPt)                       'CF
                Call modGlobals.gActiveCAD.Last(glEHandle0)
                Call modAAConvertXData.SetMirrorLineXData(glEHandle0)
                If (udtSetting.SeamAll > 0.0) Then
                    tempPoint1.X = 0.0                                              'waist CF seam
                    tempPoint1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    Call modMarkings.DrawCF(tempPoint1, CfWaistPt)

                    tempPoint2.X = 0.0
                    tempPoint2.Y = CfHem.Y - udtSetting.SeamAll
                    Call modMarkings.DrawHemlineSeam(CfHem, tempPoint2)
                End If
        End Select
        ' Restores the front layer and colour, so drawing that follows lands on layer 131 whatever
        ' the marking calls left active.
        Call modGlobals.gActiveCAD.SetLayer(-1, 131)
        Call modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYFront)
    End Sub

    ''' <summary>
    ''' Draws the centre back line for garment types 3 and 8 only; every other type draws nothing
    ''' here. The parameters are ByRef module points, but none is changed.
    ''' </summary>
    Friend Sub SkirtYokeBackSeams(ByRef CbWaistPt As modStructures.Point2d, ByRef CbHem As modStructures.Point2d)
        Dim FNeckExt As Double
        Dim FemNeckExt As Double
        Dim tempPoint1 As New modStructures.Point2d
        Dim tempPoint2 As New modStructures.Point2d

        Call modGlobals.gActiveCAD.SetLayer(-1, 132)
        Call modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYBack)
        ' The arguments are in the opposite order to the front call, so FNeckExt here receives the
        ' second value GetExtensions returns.
        Call modNecklineCalculations.GetExtensions(FemNeckExt, FNeckExt)
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.BClosure
                    Case BClosureStyle.BUTTONS
                        ' Buttons draws a plain line at -gdBodyWidth rather than at CbWaistPt.X.
                        tempPoint1.X = -gdBodyWidth
                        tempPoint1.Y = CbHem.Y
                        tempPoint2.X = -gdBodyWidth
                        tempPoint2.Y = CbWaistPt.Y
                        Call modFunctionCalls.AddLineBP(tempPoint1, tempPoint2)
                    ' Open-left buttons draw a centre marking plus an extension rectangle out to
                    ' -(gdBodyWidth + FNeckExt). Example: body width 10 with FNeckExt 1.5 gives
                    ' -11.5.
                    Case BClosureStyle.BUTTONS_OPEN_LEFT
                        tempPoint1.X = -gdBodyWidth
                        tempPoint1.Y = CbHem.Y
                        tempPoint2.X = -gdBodyWidth
                        tempPoint2.Y = CbWaistPt.Y
                        Call modMarkings.DrawCF(CbWaistPt, CbHem)

                        tempPoint1.X = -(gdBodyWidth + FNeckExt)
                        tempPoint1.Y = CbHem.Y
                        tempPoint2.X = -(gdBodyWidth + FNeckExt)
                        tempPoint2.Y = CbWaistPt.Y
                        Call modFunctionCalls.AddLineBP(tempPoint1, tempPoint2)

                        tempPoint2.X = -(gdBodyWidth + FNeckExt)
                        tempPoint2.Y = CbWaistPt.Y
                        Call modFunctionCalls.AddLineBP(CbWaistPt, tempPoint2)

                        tempPoint2.X = -(gdBodyWidth + FNeckExt)
                        tempPoint2.Y = CbHem.Y
                        Call modFunctionCalls.AddLineBP(CbHem, tempPoint2)
                    Case Else
                        ' A centre back mirror line reaching SeamAll past both the hem and the
                        ' waist, tagged through the newest entity's handle.
                        tempPoint1.X = -gdBodyWidth
                        tempPoint1.Y = CbHem.Y - udtSetting.SeamAll
                        tempPoint2.X = -gdBodyWidth
                        tempPoint2.Y = CbWaistPt.Y + udtSetting.SeamAll
                        Call modMarkings.DrawCB(tempPoint1, tempPoint2)
                        Call modGlobals.gActiveCAD.Last(glEHandle0)
                        Call modAAConvertXData.SetMirrorLineXData(glEHandle0)
                End Select
            Case 8
                Select Case udtStyle.LClosure
                    ' For garment type 8 a zipper gets a plain centre back line; other closures
                    ' get the tagged mirror line.
                    Case LClosureStyle.ZIPPER
                        Call modFunctionCalls.AddLineBP(CbWaistPt, CbHem)      'waist to hem
                    Case Else
                        tempPoint1.X = -gdBodyWidth
                        tempPoint1.Y = CbHem.Y - udtSetting.SeamAll
                        tempPoint2.X = -gdBodyWidth
                        tempPoint2.Y = CbWaistPt.Y + udtSetting.SeamAll
                        Call modMarkings.DrawCB(tempPoint1, tempPoint2)
                        Call modGlobals.gActiveCAD.Last(glEHandle0)
                        Call modAAConvertXData.SetMirrorLineXData(glEHandle0)
                End Select
        End Select
        ' Restores the back layer and colour for the drawing that follows.
        Call modGlobals.gActiveCAD.SetLayer(-1, 132)
        Call modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYBack)
    End Sub

    'This subroutine gets the front yoke hemline
    Friend Sub GetSkirtYokeFrontHemline(ByRef CfWaistPt As modStructures.Point2d, ByRef CfHem As modStructures.Point2d, ByRef FSideHem As modStructures.Point2d)
        ' Centre front hem at X 0. Example: waist Y 0, LYokeDepth 6 and CfDrop 1 give -5. A drop
        ' larger than the depth would put the hem above the waist, which the next line clamps to
        ' 0.5 below it.
        CfHem.X = 0.0
        CfHem.Y = CfWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CfDrop)           'front yoke hem
        If (CfHem.Y > CfWaistPt.Y) Then CfHem.Y = CfWaistPt.Y - 0.5
        ' FSideHip must already be filled by GetSkirtDimensions. The side height uses the same
        ' formula without the clamp, so callers level it when needed.
        FSideHem.X = FSideHip.X                                               'front side yoke hem
        FSideHem.Y = CfWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CfDrop)           'front side yoke hem

    End Sub

    'This subroutine gets the back yoke hemline
    Friend Sub GetSkirtYokeBackHemline(ByRef CbWaistPt As modStructures.Point2d, ByRef CbHem As modStructures.Point2d, ByRef BSideHem As modStructures.Point2d)
        ' Centre back hem at -gdBodyWidth, using CbDrop. Example: waist Y 0, LYokeDepth 6 and
        ' CbDrop 0.5 give -5.5, clamped to 0.5 below the waist if it lands above it.
        CbHem.X = -gdBodyWidth
        CbHem.Y = CbWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CbDrop)           'back yoke hem
        If (CbHem.Y > CbWaistPt.Y) Then CbHem.Y = CbWaistPt.Y - 0.5
        ' BSideHip must already be set by GetSkirtDimensions, and the side height is not clamped.
        BSideHem.X = BSideHip.X                                               'back side yoke hem
        BSideHem.Y = CbWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CbDrop)           'back side yoke hem
    End Sub


End Module
