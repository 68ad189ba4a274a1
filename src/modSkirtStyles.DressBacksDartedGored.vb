' Draws straight and gored skirt pattern pieces into the active CAD drawing: the centre-back edge
' of a dress skirt back, a darted front and back, and a front split at its dart into centre front
' and side front. Each piece procedure follows the same chain: GetSkirtDimensions fills the
' module-level waist, hip and dart values, a hem calculation gives the hem corners, then the
' centre edge, darts, curved side seam, side seam, hem shape, markings, seam allowances and label
' are drawn in turn. All of them share module-level state: udtStyle, udtSetting, the scratch
' points dpP0 and dpP1 (overwritten before almost every drawing call), and the current layer
' chosen by GetLayer, which must be set before lines are added. Y increases upward, so hem and
' seam allowances below the hem use smaller Y. Back outlines and their extensions are placed at
' -gdBodyWidth and further toward negative X.
Option Explicit On

Imports cyneRia.modFunctionCalls
Imports cyneRia.modMarkings
Imports cyneRia.modStructures
Imports cyneRia.modGlobals
Imports cyneRia.modCalc
Imports cyneRia.modErrorCodes

Partial Module modSkirtStyles

#Region "Skirt Backs"

    ''' <summary>
    ''' Draws the centre-back edge of a dress skirt back for the chosen back closure, plus the
    ''' hem-corner seam allowance lines. It also sets the module-level HemAllowance. The two ByRef
    ''' points are only read here.
    ''' </summary>
    Friend Sub SkirtBackSeamsDresses(ByRef CbWaistPt As Point2d, _
                               ByRef CbHem As Point2d)

        ' BExtension is the width of the button or tab extension drawn beyond the centre back in
        ' closures 3 and 4.
        Call GetExtensions(FExtension, BExtension)

        Dim WPDrop As Double

        ' WPDrop shifts the top of a centre-back box pleat away from the waist point. For example,
        ' a WaistbandWidth of 1.5 gives 3 for a lowered drop waist, 2.0 for a peasant waist and 0
        ' for any other waist. It is only read in the box pleat branch.
        Select Case udtStyle.LWaist
            Case Is = 3  'Lowered Drop Waist
                WPDrop = udtSetting.WaistbandWidth * 2
            Case Is = 10  'Peasant Waist
                WPDrop = udtSetting.WaistbandWidth + 0.5
            Case Else 'Fitted Waist
                WPDrop = 0
        End Select

        ' Hem allowance precedence: a cut-on train always takes SeamAll. Otherwise Scarf Hem takes
        ' HemWidth only when FlareDepth is nonzero, and Petticoat takes SeamAll. Any other style
        ' takes HemWidth for hem shape 1 and SeamAll for every other shape.
        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyle.StyleName
                    Case Is = "Scarf Hem"
                        If udtSetting.FlareDepth = 0 Then
                            HemAllowance = udtSetting.SeamAll
                        Else
                            HemAllowance = udtSetting.HemWidth
                        End If
                    Case Is = "Petticoat"
                        HemAllowance = udtSetting.SeamAll
                    Case Else

                        Select Case udtStyle.HemShape
                            Case Is = 1
                                ' A hemline treatment already finishes the edge, so only the seam
                                ' allowance is kept, except for Godets. For example, treatment 0
                                ' gives HemWidth, and a nonzero treatment whose text is "Godets"
                                ' also gives HemWidth.
                                If (udtStyle.HemlineTreatment > 0) And udtStyleText.HemlineTreatment <> "Godets" Then
                                    HemAllowance = udtSetting.SeamAll
                                Else
                                    HemAllowance = udtSetting.HemWidth
                                End If

                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select

        ' Layer 2 is the back-piece layer; StraightDartedSkirtBack selects the same one.
        Call GetLayer(iLayerNum, colLayerColor, 2)

        ' With a cut-on train the centre back is only the DrawCB line; closure options are
        ' ignored.
        If udtStyleText.TrainStyle = "Cut On" Then
            Call DrawCB(CbWaistPt, CbHem)
        Else
            Select Case udtStyle.BClosure
                ' Slit closures draw the centre back as a plain line. The hem corner is added only
                ' when garment type is not 1 (marked sloper elsewhere), the treatment text is
                ' "None" and CbExtension is 0.
                Case Is = 1, 2 'Slit
                    Call AddLineBP(CbWaistPt, CbHem)

                    If udtSetting.SeamAll > 0 Then
                        If giGarmentType <> 1 Then
                            If (udtStyleText.HemlineTreatment = "None") And udtSetting.CbExtension = 0 Then

                                ' These two lines draw the corner box: a vertical line SeamAll
                                ' outside the centre back, dropping HemAllowance below the hem,
                                ' then a horizontal line back to the centre back.
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                dpP0.Y = CbHem.Y
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = CbHem.X
                                dpP0.Y = CbHem.Y - HemAllowance
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    End If

                ' Button and tab closures keep the DrawCB centre line and add a rectangle for the
                ' extension. Its outer edge runs at -(gdBodyWidth + BExtension) from waist to hem,
                ' with top and bottom edges joining the waist point and the hem point.
                Case Is = 3, 4 'Button/ tab & buttonhole

                    Call DrawCB(CbWaistPt, CbHem)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = -(gdBodyWidth + BExtension)
                    dpP1.Y = CbHem.Y
                    Call AddLineBP(dpP0, dpP1)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbWaistPt.Y
                    Call AddLineBP(dpP0, CbWaistPt)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbHem.Y

                    ' A hemline treatment finishes the bottom edge, so the extension's bottom edge
                    ' is a plain line rather than a hemline.
                    If udtStyle.HemlineTreatment > 0 Then
                        Call AddLineBP(dpP0, CbHem)
                    Else
                        Call DrawHemline(dpP0, CbHem)
                    End If

                    ' The hem corner sits SeamAll beyond the extension. For example, with
                    ' CbWaistPt.X -10, BExtension 1, SeamAll 0.5 and HemAllowance 2, it sits at x
                    ' -11.5, down to CbHem.Y - 2.
                    If udtSetting.SeamAll > 0 Then
                        If udtStyle.HemlineTreatment > 0 Then
                        Else
                            dpP0.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance

                            Call DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If

                ' Any other closure leaves the centre back closed. This case draws an optional
                ' centre box pleat, then the centre line as either a sloped seam or a fold.
                Case Else

                    ' The pleat outline runs PleatWidth beyond the body width. Its top is offset
                    ' by WPDrop from the waist point and its bottom is CbExtension below the hem.
                    ' For example, with a WaistbandWidth of 1 and a lowered drop waist, the top
                    ' sits 2 above CbWaistPt.Y.
                    If udtStyle.CbBoxPleat = True Then

                        dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP0.Y = CbWaistPt.Y + WPDrop
                        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP1.Y = CbHem.Y - udtSetting.CbExtension
                        Call AddLineBP(dpP0, dpP1)


                        dpP0.X = -gdBodyWidth
                        dpP0.Y = CbWaistPt.Y + WPDrop
                        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP1.Y = CbWaistPt.Y + WPDrop
                        Call AddLineBP(dpP0, dpP1)

                        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP1.Y = CbHem.Y - udtSetting.CbExtension

                        If udtStyle.HemlineTreatment > 0 Then
                            Call AddLineBP(CbHem, dpP1)
                        Else
                            ' Hem shape 5 (Valance) gets a plain line instead of a hemline,
                            ' matching the treatment case.
                            If udtStyle.HemShape = 5 Then
                                'Valance
                                Call AddLineBP(CbHem, dpP1)
                            Else
                                Call DrawHemline(CbHem, dpP1)
                            End If

                        End If
                    End If

                    ' Unequal centre-back and side-seam drops make the centre back a sloped seam,
                    ' drawn as an ordinary line. Equal drops make it a fold line via DrawCB.
                    If udtSetting.CbDrop <> udtSetting.SsDrop Then
                        'Slope Seam & box pleats @CB

                        Call AddLineBP(CbWaistPt, CbHem)
                    Else
                        'Not a sloped seam
                        Call DrawCB(CbWaistPt, CbHem)

                        If udtStyle.CbBoxPleat = False Then
                            ' Only the fold case without a box pleat is tagged as a mirror line,
                            ' using the handle gActiveCAD.Last gives straight after DrawCB.
                            Call gActiveCAD.Last(glEHandle0)
                            Call SetMirrorLineXData(glEHandle0)
                        End If
                    End If

                    If udtSetting.SeamAll > 0 Then

                        ' For the fold case, the centre line is carried SeamAll upward into the
                        ' waist seam allowance.
                        If udtStyle.CbBoxPleat = False Then
                            If udtSetting.CbDrop = udtSetting.SsDrop Then
                                dpP1.X = CbHem.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                Call DrawHemlineSeam(CbWaistPt, dpP1)
                            End If
                        End If

                        If udtStyle.CbBoxPleat = True Then

                            ' The box pleat hem corner is drawn only with no treatment and a
                            ' non-valance hem. Its depth is CbExtension + HemAllowance below the
                            ' hem. For example, 0.5 + 2 gives CbHem.Y - 2.5, at PleatWidth +
                            ' SeamAll beyond the body width.
                            If udtStyleText.HemlineTreatment = "None" Then
                                If udtStyle.HemShape <> 5 Then
                                    dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                    dpP1.Y = CbHem.Y - (udtSetting.CbExtension + HemAllowance)
                                    Call DrawHemlineSeam(dpP0, dpP1)

                                    dpP0.X = CbHem.X
                                    dpP0.Y = CbHem.Y - (udtSetting.CbExtension + HemAllowance)
                                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                    dpP1.Y = CbHem.Y - (udtSetting.CbExtension + HemAllowance)
                                    Call DrawHemlineSeam(dpP0, dpP1)
                                End If
                            End If

                        Else
                            ' Without a box pleat, most paths drop a single line of HemAllowance
                            ' along the centre back at CbWaistPt.X. Only a sloped seam with no
                            ' treatment and a non-valance hem gets a two-line corner SeamAll
                            ' outside it.
                            If udtStyle.HemlineTreatment > 0 Then
                                'style with toggle- yes- hemline treatment- yes
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbHem.Y - HemAllowance
                                Call DrawHemlineSeam(CbHem, dpP1)

                            Else
                                If udtStyle.HemShape = 5 Then
                                    'Valance
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    Call DrawHemlineSeam(CbHem, dpP1)
                                Else
                                    'Style with toggle- no- hemline treatment- no
                                    If udtSetting.CbDrop <> udtSetting.SsDrop Then

                                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        Call DrawHemlineSeam(dpP0, dpP1)

                                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y - HemAllowance
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        Call DrawHemlineSeam(dpP0, dpP1)
                                    Else
                                        ' Both outcomes of this test draw the same HemAllowance
                                        ' drop, so hem shape 4 changes nothing here.
                                        If udtSetting.CbDrop = udtSetting.SsDrop And udtStyle.HemShape <> 4 Then
                                            'Style with toggle- no- hemline treatment- no
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            Call DrawHemlineSeam(CbHem, dpP1)
                                        Else

                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            Call DrawHemlineSeam(CbHem, dpP1)
                                        End If
                                    End If
                                End If

                            End If
                        End If
                    End If

            End Select

            ' Re-selects layer 2 once the closure branches finish; the cut-on train path does not
            ' reach this call.
            Call GetLayer(iLayerNum, colLayerColor, 2)

        End If

    End Sub

#End Region

#Region "Gored Skirt Front"

    ''' <summary>
    ''' Builds the straight darted front on layer 1, from the centre front edge through the darts,
    ''' side seam and hem to seam allowances and label. Piece id 108 ties the seam allowances to the
    ''' style text. Any exception is reported through GeneralError with this method's name.
    ''' </summary>
    Friend Sub StraightDartedSkirtFront()

        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' Must run before the hemline calculation, which reads FSideHip filled here.
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            ' Hem shape 8 (Fishtail) has its own hem calculation; every other shape derives the
            ' hem from the side hip.
            Select Case udtStyle.HemShape
                Case Is = 8  'Fishtail
                    Call GetFrontFishTailHem(CfHem, FSideHem)
                Case Else

                    Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            End Select

            Call SkirtFrontSeams(CfWaistPt, CfHem)

            'draw darts
            Select Case udtStyle.LWaist
                ' An elastic waist replaces the fitted darts. Otherwise only counts of 1, 2 or 3
                ' draw darts, and any other count draws none.
                Case Is = 8  'Elastic Waist
                    Call DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else

                    If udtStyle.NumFWaistDarts = 1 Then
                        Call DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        Call DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        Call DrawThreeFrontSkirtDarts()
                    End If
            End Select


            ' The side seam from waist to hip is an arc through a point 0.25 above the hip corner.
            ' For example, FSideHip at (12, 20) gives a middle point of (12, 20.25).
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, FMidHip, FSideHip)

            ' For slopers, a hip line runs from the centre front at x 0 to the side hip. The third
            ' argument sits 2 to the left of x 0.
            If giGarmentType = 1 Then
                'sloper
                dpP0.X = 0
                dpP0.Y = FSideHip.Y
                gsPieceName = "Hip Line"
                Call DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)

            End If

            Call FilledRectangleMarking(FSideHip)

            ' Below the hip the side seam is either a side box pleat or a straight line down to
            ' the hem corner.
            If udtStyle.SsBoxPleat = True Then
                'style with toggle- yes- hemline treatment- no
                Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
                'style with toggle- yes- hemline treatment- yes ??
            End If
            Select Case udtStyleText.TrainStyle
                Case "Cut On"
                    Call CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    Call SkirtFrontHemShapes(CfHem, FSideHem)

            End Select

            ' A seated figure gets both a crotch tuck and a front hip dart. The side-button
            ' closure (LClosure 21) is drawn between them.
            If udtMeas.SeatedFigure = True Then
                Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            If udtStyle.LClosure = 21 Then
                'Side Button
                Call FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            If udtMeas.SeatedFigure = True Then
                Call DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            ' Seam allowances are generated only when SeamAll is positive, for piece 108 in the
            ' front colour.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
            End If

            ' The label sits at x -6 and 4 below the waist.
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"

            Call DrawStyleText(dpP0, 108)

            If udtStyle.FKickPleat = True Then
                Call DrawFrontKickPleat(0)
            End If
            Exit Sub

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Builds the straight darted back on layer 2, following the front's steps but with
    ''' SkirtBackSeams and piece id 112. It then moves the piece by a back offset. There is no Try
    ''' block, so exceptions reach the caller.
    ''' </summary>
    Friend Sub StraightDartedSkirtBack()

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Select Case udtStyle.HemShape
            Case Is = 8  'Fishtail
                Call GetBackFishTailHem(CbHem, BSideHem)
            Case Else

                Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        End Select

        Call SkirtBackSeams(CbWaistPt, CbHem)

        'draw darts
        Select Case udtStyle.LWaist
            Case Is = 8  'Elastic Waist
                Call DrawElasticBackSkirtDarts(BSideWaist)
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case Is = 1
                        Call DrawOneBackSkirtDart()
                    Case Is = 2
                        Call DrawTwoBackSkirtDarts()
                    Case Is = 3
                        Call DrawThreeBackSkirtDarts()
                End Select
        End Select


        ' The same three-point arc as the front: the middle point is 0.25 above the back side hip.
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        Call AddArcBP(BSideWaist, BMidHip, BSideHip)

        ' The sloper hip line starts at -gdBodyWidth, with the third argument 2 to the right of
        ' it.
        If giGarmentType = 1 Then
            'sloper
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideHip.Y
            gsPieceName = "Hip Line"
            Call DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2)
        End If

        ' Here the side seam below the hip is drawn before the hip marking, the reverse of the
        ' front.
        If udtStyle.SsBoxPleat = True Then
            'style with toggle- yes- hemline treatment- no
            Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            Call AddLineBP(BSideHip, BSideHem)
        End If

        Call FilledRectangleMarking(BSideHip)

        'style with toggle- yes- hemline treatment- yes ??

        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                Call SkirtBackHemShapes(CbHem, BSideHem)
        End Select

        If udtStyle.LClosure = 21 Then
            'Side Button
            Call BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        If udtMeas.SeatedFigure = True Then
            Call DrawBackHipDart(BSideWaist, BSideHip)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)
        End If

        ' A back kick pleat needs BKickPleat and no hemline treatment. Skirts (garment type 3)
        ' also need back closure 1, and every other garment type needs LClosure 4.
        Select Case giGarmentType

            Case Is = 3  'Style type Skirts
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 Then
                    If udtStyle.BKickPleat = True Then
                        Call DrawBackKickPleat(0)
                    End If
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 Then
                    If udtStyle.BKickPleat = True Then
                        Call DrawBackKickPleat(0)
                    End If
                End If
        End Select

        ' For example, gdBodyWidth 10 places the label at x -8, 4 below the waist. The same point
        ' is then handed to GetSeparatePiecesBackOffset and on to SeparatePieces for piece 112.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"

        Call DrawText(dpP0, 112)
        Call GetSeparatePiecesBackOffset(dpP0)

        Call SeparatePieces(112, dpP0)
        Exit Sub


    End Sub

    ''' <summary>
    ''' Splits the front at a single dart into a centre-front gore (108, layer 1) and a side-front
    ''' gore (109, layer 7), using the vertical through the dart point as the gore seam. Unlike the
    ''' darted front, GetLayer is called only after SkirtFrontSeams. Errors go to GeneralError.
    ''' </summary>
    Friend Sub StraightGoredSkirtFront()

        Try

            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            ' RDart1 and LDart1 are the dart legs at the waist and DartPt1 is the tip. The centre
            ' front piece uses the right leg and the side front piece uses the left leg.
            Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call AddLineBP(CfWaistPt, RDart1)

            Call AddLineBP(RDart1, DartPt1)

            ' FCenterHem is the gore seam's hem end: the dart tip's X at the centre front hem
            ' level.
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = CfHem.Y
            ' A box pleat at the gore seam marks the fold from tip to hem and adds a panel
            ' PleatWidth toward smaller X. For example, a tip at X 4 with PleatWidth 2 puts the
            ' pleat edge at 2. Its hem corner uses HemWidth rather than HemAllowance.
            If udtStyle.SsBoxPleat = True Then
                Call DrawMarkings(DartPt1, FCenterHem)

                dpP0.X = DartPt1.X - udtSetting.PleatWidth
                dpP0.Y = DartPt1.Y
                dpP1.X = FCenterHem.X - udtSetting.PleatWidth
                dpP1.Y = FCenterHem.Y

                Call AddLineBP(dpP0, dpP1)
                dpP0.X = DartPt1.X - udtSetting.PleatWidth
                dpP0.Y = DartPt1.Y
                Call AddLineBP(dpP0, DartPt1)
                dpP0.X = FCenterHem.X - udtSetting.PleatWidth
                dpP0.Y = FCenterHem.Y
                Call DrawHemline(dpP0, FCenterHem)

                If udtSetting.SeamAll > 0 Then

                    dpP0.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP0.Y = FCenterHem.Y
                    dpP1.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
                    Call DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FCenterHem.X
                    dpP0.Y = FCenterHem.Y - udtSetting.HemWidth
                    dpP1.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP1.Y = FCenterHem.Y - udtSetting.HemWidth

                    Call DrawHemlineSeam(dpP0, dpP1)
                End If

            End If

            ' The marker sits LFDartLength below the waist on the gore seam.
            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            Call FilledRectangleMarking(dpP0)

            dpP1.X = DartPt1.X
            dpP1.Y = FCenterHem.Y
            ' gdHemLength holds the centre front gore's hem width, from CfHem to the gore seam.
            gdHemLength = LINELENGTH(CfHem, dpP1)

            If udtMeas.SeatedFigure = True Then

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


            ' With a cut-on train the gore seam from tip to hem is drawn here on layer 1, and
            ' again at the later check on layer 7, so each piece gets its own edge.
            Select Case udtStyleText.TrainStyle
                Case "Cut On"
                    Call AddLineBP(DartPt1, FCenterHem)
            End Select


            If udtStyle.FKickPleat = True Then
                Call DrawFrontKickPleat(0)
            End If

            ' Everything from here to the hem shapes belongs to the side front piece on layer 7.
            Call GetLayer(iLayerNum, colLayerColor, 7)

            Call AddLineBP(LDart1, DartPt1)
            Call FilledRectangleMarking(DartPt1)

            Call AddLineBP(LDart1, FSideWaist)

            ' The front waist length omits the dart intake. For example, 3.5 from CfWaistPt to
            ' RDart1 plus 4 from LDart1 to the side waist gives 7.5.
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, dpP1, FSideHip)

            ' The side hem corner is recomputed here, replacing the value from
            ' CalcFrontSkirtHemline. Sweep 3 flares it out 1 beyond the hip, and Y 0 fixes the hem
            ' level for the side front.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If

            FSideHem.Y = 0

            If udtStyle.SsBoxPleat = True Then
                'style with toggle- yes- hemline treatment- no
                Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
            End If

            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y

            Call FilledRectangleMarking(FSideHip)

            ' The grainline sits 3 right of the side hip, from 1 below the side waist down to Y 1.
            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 3
            dpP1.Y = 1

            Call DrawGrainline(dpP0, dpP1)

            If udtStyleText.TrainStyle = "Cut On" Then
                Call AddLineBP(DartPt1, FCenterHem)
            End If

            ' This test reads the numeric TrainStyle rather than the text. Value 2 (Princess)
            ' draws a cut-on train across both gores; every other value shapes the hem from both
            ' pieces' corner and dart points.
            Select Case udtStyle.TrainStyle
                Case Is = 2 'Princess
                    Call CutOnTrainPrincessFront(CfHem, FCenterHem, FSideHem)
                Case Else
                    Call SkirtFrontPrincessHemShapes(CfHem, FCenterHem, RDart1, LDart1, DartPt1, FSideHip, FSideHem)
            End Select

            If udtMeas.SeatedFigure = True Then
                Call DrawSkirtCrotchTuck(DartPt1, FSideHip)
            End If

            If udtStyle.LClosure = 21 Then
                'Side Button
                Call FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            If udtMeas.SeatedFigure = True Then
                Call DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            ' Each gore gets its own seam allowances and colour: 108 for the centre front, 109 for
            ' the side front.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(109, colLSFront, True)
            End If


            ' The centre front label sits 1 right of the gore seam and the side front label 1
            ' right of the side hip, both 4 below the waist. Only piece 109 is moved, using the
            ' front offset.
            dpP0.X = DartPt1.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"

            Call DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"

            Call DrawText(dpP0, 109)
            Call GetSeparatePiecesFrontOffset(dpP0)

            Call SeparatePieces(109, dpP0)

            Exit Sub
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub


#End Region
End Module
