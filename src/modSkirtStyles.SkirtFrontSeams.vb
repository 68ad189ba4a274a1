' Draws the center-front half of a skirt front pattern piece. It first raises the waist point,
' fixes the front and back extension widths and the two hemline extensions, and picks the hem
' allowance. It then emits the waistline, center-front line, extension edge, hemline and
' seam-allowance lines through AddLineBP, AddArcBP, DrawCF, DrawHemline and DrawHemlineSeam. Input
' comes from the two ByRef points and shared state such as udtStyle, udtStyleText, udtSetting,
' giGarmentType, FCwd and FSideHem. Results go back through the adjusted points and the globals
' FExtension, BExtension, gdFHemlineExt, gdBHemlineExt and HemAllowance, which every later drawing
' branch reads, so they must be settled before any line is drawn. For some non-straight wrap
' layouts the routine ends by passing the final extension to SkirtFrontFacing.
Partial Module modSkirtStyles

    ''' <summary>
    ''' Both points are ByRef, so the caller sees the changes made here. CfWaistPt.Y can be raised
    ''' for LWaist 5 or 11, and CfHem moves for HemShape 3. Y grows upward in this drawing: the hem
    ''' sits below the waist, and seam allowances below the hem are reached by subtracting from
    ''' CfHem.Y.
    ''' </summary>
    Friend Sub SkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)

        '5/20/25 use Button Width instead of Notch sizes
        Dim dButtonSize As Double
        ' Height of one scallop step in the two ten-scallop loops below.
        Dim dpY As Double
        ' Loop counter for the scallop loops; each loop runs exactly ten times.
        Dim iTemp As Integer

        ' The two tests together give dButtonSize a value for every ordinary width: a width of 0.5
        ' gives 0.25, and a width of 1 gives 0.5. Extensions below use (ButtonWidth / 2 +
        ' dButtonSize), which is 1 for a width of 1.
        If udtSetting.ButtonWidth < 0.75 Then
            dButtonSize = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then
            dButtonSize = 0.5
        End If

        ' The raise is a fixed 2.5 for LWaist 5 and the waistband width for LWaist 11; any other
        ' code leaves the waist where it is. Because the point is ByRef, every line drawn below
        ' and the caller's copy both use the raised Y.
        If udtStyle.LWaist = 5 Then
            CfWaistPt.Y = CfWaistPt.Y + 2.5
        ElseIf udtStyle.LWaist = 11 Then
            'adjusting for the waistline treatment
            CfWaistPt.Y = CfWaistPt.Y + udtSetting.WaistbandWidth
        End If

        'front waist 
        'front extension
        Select Case giGarmentType
            ' For garment type 3 the lower closure code is copied from the upper one, with codes
            ' 11 and 12 mapped to 4. The closure Select further down therefore follows this
            ' mapping rather than the stored lower value.
            Case 3
                'will have an extension
                Select Case udtStyle.UClosure
                    Case 11, 12 'under collar or regulation
                        udtStyle.LClosure = 4
                    Case Else
                        udtStyle.LClosure = udtStyle.UClosure
                End Select

                ' FExtension and BExtension start from whatever GetExtensions leaves in them; the
                ' style checks after it only override them in the cases they list.
                GetExtensions(FExtension, BExtension)
                Select Case udtStyle.StyleName
                    Case Is = "S1103-C"
                        ' With FCwd = 1.5, wrap shape 1 gives 1.5 * 2 + 2 = 5, shapes 2–5 give
                        ' 1.5, and shape 6 gives 3. Any other shape keeps the GetExtensions value,
                        ' while the back and hemline extensions are zeroed either way.
                        Select Case udtStyle.SkirtWrapShape
                            Case 1
                                FExtension = FCwd * 2 + 2
                            Case 2, 3, 4, 5
                                FExtension = FCwd
                            Case 6
                                FExtension = FCwd * 2
                        End Select

                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                End Select

                Select Case udtStyleText.UStyle
                    '2/17/15 wrap dress pocket goes to waistline.  Add 1 in for single hem story
                    Case Is = "Wrap Dress"
                        ' The front extension reaches one unit past the mirrored side waist: a
                        ' side waist at X = -8 gives 8 - 1 = 7. This replaces any value set just
                        ' above.
                        FExtension = -gdpFSideWaist.X - 1
                    Case Else
                End Select


            ' Garment types 6 and 8 derive all four extensions from the lower closure alone,
            ' without GetExtensions. With ButtonWidth 1, code 1 gives (0.5 + 0.5) * 2 + 2 = 4 for
            ' both front values and code 8 gives 1. Garment types other than 3, 6 and 8 leave all
            ' four globals as they were on entry.
            Case 6, 8
               
                'No extensions for 3/2013
                'need to add for skirts with pleats
                '10/29/14 strip hem style closure now same as upper closures, except for tie
                Select Case udtStyle.LClosure
                    Case 1 'tie
                        FExtension = ((udtSetting.ButtonWidth / 2) + dButtonSize) * 2 + 2
                        BExtension = 0
                        gdFHemlineExt = ((udtSetting.ButtonWidth / 2) + dButtonSize) * 2 + 2
                        gdBHemlineExt = 0
                    Case 2 'zip
                        ' The match is on the wrap shape's text. Text not listed here leaves
                        ' FExtension at its earlier value, while the back and hemline extensions
                        ' are still zeroed.
                        Select Case udtStyleText.SkirtWrapShape
                            Case Is = "Straight"
                                FExtension = (FCwd * 2) + 2
                            Case Is = "Diagonal", "Rounded", "Scalloped", "Curved"
                                FExtension = FCwd
                            Case Is = "Petal"
                                FExtension = FCwd * 2
                        End Select
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                    Case 8 'buttons
                        FExtension = (udtSetting.ButtonWidth / 2) + dButtonSize
                        BExtension = 0
                        gdFHemlineExt = (udtSetting.ButtonWidth / 2) + dButtonSize
                        gdBHemlineExt = 0
                    ' Codes 3, 9 and 10 and every unlisted code give the same all-zero result, so
                    ' the front has no extension.
                    Case 3, 9, 10
                        FExtension = 0
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                    Case Else
                        FExtension = 0
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                End Select
        End Select

        ' HemWidth is used only for a Scarf Hem with non-zero FlareDepth, or for hem shape 1 with
        ' no positive hemline treatment. Every other path uses SeamAll. The chosen HemAllowance
        ' sets the depth of the hem seam boxes and center-front drops drawn below.
        If udtStyleText.TrainStyle = "Cut On" Then
            HemAllowance = udtSetting.SeamAll
        Else
            Select Case udtStyle.StyleName
                Case "Scarf Hem"
                    If udtSetting.FlareDepth = 0 Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        HemAllowance = udtSetting.HemWidth
                    End If
                Case "Petticoat"
                    HemAllowance = udtSetting.SeamAll
                Case Else
                    Select Case udtStyle.HemShape
                        Case 1 'straight
                            ' Inside this case HemShape is 1, so the second test always holds and
                            ' the result depends only on HemlineTreatment: a positive value gives
                            ' SeamAll, and zero or less gives HemWidth.
                            If udtStyle.HemlineTreatment > 0 And udtStyle.HemShape <> 6 Then
                                HemAllowance = udtSetting.SeamAll
                            Else
                                HemAllowance = udtSetting.HemWidth
                            End If
                        Case Else
                            HemAllowance = udtSetting.SeamAll
                    End Select

            End Select
        End If

        ' The same GetLayer call is made again after all drawing, with identical arguments.
        GetLayer(iLayerNum, colLayerColor, 1)

        ' For HemShape 3 the center-front hem moves to X = 0 and drops by FrontHemDepth, for
        ' example from Y = -24 to -26 with a depth of 2. Every later hem line and seam box starts
        ' from this moved point.
        Select Case udtStyle.HemShape
            Case Is = 3
                CfHem.X = 0
                CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth
        End Select

        ' The Wrap style recomputes the front extension from DartPtHorz, whatever the garment-type
        ' branch set. With DartPtHorz 4 and ButtonWidth 1 the button term is 1, so shape 1 gives 4
        ' - 1 + 2 + 2 = 7, shapes 2–5 give 4, shape 6 gives 5, and gdFHemlineExt becomes 4. An
        ' unlisted shape keeps the earlier FExtension.
        Select Case udtStyle.StyleName
            Case Is = "Wrap"
                Select Case udtStyle.SkirtWrapShape
                    Case 1
                        FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + dButtonSize) * 2 + 2
                    Case 2, 3, 4, 5
                        FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + dButtonSize)
                    Case 6
                        FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + dButtonSize) * 2
                End Select
                BExtension = 0
                gdFHemlineExt = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + dButtonSize)
                gdBHemlineExt = 0

                'waistline
                dpP0.X = CfHem.X
                ' The waistline runs from the hem's X to the extension at waist height, so it uses
                ' the X left by the HemShape 3 move when that applied.
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y

                Call AddLineBP(dpP0, dpP1)

                'center front
                If udtStyle.SkirtWrapShape <> 6 Then
                    ' Shape 6 skips this center-front line because its arc ends at FSideHem rather
                    ' than at center front.
                    dpP0.X = CfHem.X
                    dpP0.Y = CfWaistPt.Y
                    Call DrawCF(dpP0, CfHem) '2/12/06
                End If

                'front side
                Select Case udtStyle.SkirtWrapShape
                    ' Shape 1 is a rectangle: a hemline from center front out to the extension,
                    ' then a vertical edge back up to the waist. Hem shapes 3 and 5 get a plain
                    ' line here instead of DrawHemline.
                    Case 1
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        If udtStyle.HemShape = 3 Or udtStyle.HemShape = 5 Then
                            Call AddLineBP(CfHem, dpP1)
                        Else
                            Call DrawHemline(CfHem, dpP1)
                        End If
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        Call AddLineBP(dpP0, dpP1)
                    ' Shape 2 is one straight diagonal from the extension at the waist down to X =
                    ' 0 at the hem.
                    Case 2
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        Call AddLineBP(dpP0, dpP1)
                    ' Shape 3 drops straight to 3 units above the hem, then arcs through a point
                    ' 0.25 lower to finish at center front on the hem line.
                    Case 3
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 3
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y + 3
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 2.75
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        Call AddArcBP(dpP0, dpP1, dpP2)
                    ' Shape 4 is a single arc from the extension at the waist, through a point
                    ' 0.25 below it, to center front on the hem.
                    Case 4
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        Call AddArcBP(dpP0, dpP1, dpP2)
                    ' Shape 6 uses the same arc start but ends at the shared FSideHem point, so
                    ' the curve sweeps toward the side seam.
                    Case 6
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        Call AddArcBP(dpP0, dpP1, FSideHem)
                    Case 5
                        ' The ten scallops share LINELENGTH of the waist and hem points as their
                        ' height. A length of 20 gives a step of 2, and each arc runs from (F, Y)
                        ' through (F + 0.5, Y - 1) to (F, Y - 2), bulging half a unit outward. A
                        ' straight line from CfHem to the extension then closes the hem.
                        LegLength = LINELENGTH(CfWaistPt, CfHem)
                        dpY = LegLength / 10
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        For iTemp = 1 To 10
                            dpP1.X = FExtension + 0.5
                            dpP1.Y = dpP0.Y - dpY / 2
                            dpP2.X = FExtension
                            dpP2.Y = dpP0.Y - dpY
                            Call AddArcBP(dpP0, dpP1, dpP2)
                            dpP0.Y = dpP0.Y - dpY
                        Next iTemp
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        Call AddLineBP(CfHem, dpP0)
                End Select

                ' The hem seam box is drawn only for a straight hem with no hemline treatment, a
                ' positive seam allowance and a straight wrap. With FExtension 7, SeamAll 0.5,
                ' HemAllowance 2 and a hem at -24, the vertical runs at X = 7.5 from -24 to -26.
                ' The horizontal then runs at Y = -26 from the hem's X to 7.5.
                If udtStyleText.HemShape = "Straight" Then
                    If udtStyle.HemlineTreatment = 0 Then
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    End If
                End If

            Case Else
                ' Styles other than Wrap branch on the lower closure code, which for garment type
                ' 3 was derived from the upper closure above.
                Select Case udtStyle.LClosure
                    Case 0, 4, 5, 6, 21, 22
                        ' A center-front box pleat adds a waist line out to PleatWidth, a vertical
                        ' at PleatWidth down to the hem, and a hem line ending CfExtension below
                        ' the hem at PleatWidth. The waist segment starts from CfWaistPt itself
                        ' rather than from X = 0.
                        If udtStyle.CFBoxPleat = True Then
                            dpP1.X = udtSetting.PleatWidth
                            dpP1.Y = CfWaistPt.Y
                            Call AddLineBP(CfWaistPt, dpP1)
                            dpP0.X = udtSetting.PleatWidth
                            dpP0.Y = CfWaistPt.Y
                            dpP1.X = udtSetting.PleatWidth
                            dpP1.Y = CfHem.Y
                            Call AddLineBP(dpP0, dpP1)
                            dpP1.X = udtSetting.PleatWidth
                            dpP1.Y = CfHem.Y - udtSetting.CfExtension
                            ' A hemline treatment other than Godets gets a plain line; no
                            ' treatment, or Godets, gets the DrawHemline style.
                            If (udtStyle.HemlineTreatment > 0) And (udtStyleText.HemlineTreatment <> "Godets") Then
                                Call AddLineBP(CfHem, dpP1)
                            Else
                                Call DrawHemline(CfHem, dpP1)
                            End If
                        End If

                        'center front
                        If udtStyle.StyleName = "Gored" Then
                            ' DrawCF is followed straight away by gActiveCAD.Last, whose handle is
                            ' passed to SetMirrorLineXData, so any drawing call placed between
                            ' them would change which handle is used. The place-on-fold text sits
                            ' at (0, 2).
                            dpP0.X = 0
                            dpP0.Y = CfWaistPt.Y
                            Call DrawCF(dpP0, CfHem) '2/12/06
                            gActiveCAD.Last(glEHandle0)
                            Call SetMirrorLineXData(glEHandle0)
                            dpP0.X = 0
                            dpP0.Y = 2
                            Call DrawPlaceOnFoldText(dpP0)
                        Else
                            dpP0.X = 0
                            dpP0.Y = CfWaistPt.Y
                            ' Hem shape 8 gets a plain center-front line with no mirror data and
                            ' no place-on-fold text. Every other shape is marked as a fold.
                            Select Case udtStyle.HemShape
                                Case 8
                                    Call AddLineBP(dpP0, CfHem)
                                Case Else
                                    Call DrawCF(dpP0, CfHem) '2/12/06
                                    gActiveCAD.Last(glEHandle0)
                                    Call SetMirrorLineXData(glEHandle0)
                                    dpP0.X = 0
                                    dpP0.Y = 2
                                    Call DrawPlaceOnFoldText(dpP0)


                            End Select
                        End If

                        'seam allowance
                        If udtSetting.SeamAll > 0 Then
                            ' Without a hemline treatment, a short center-front piece rises
                            ' SeamAll above the waist, except under a box pleat. For Gored styles
                            ' it appears only with one or two gores. With any treatment the piece
                            ' is drawn whether or not there is a pleat.
                            If udtStyleText.HemlineTreatment = "None" Then 'cutbleeding-noty
                                If udtStyle.StyleName = "Gored" Then
                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        'some gored skirts are cut 2 front- one front

                                        If Not udtStyle.CFBoxPleat Then
                                            'standard cabbage
                                            dpP1.X = 0
                                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                            Call DrawCF(CfWaistPt, dpP1)
                                        End If

                                    End If
                                Else
                                    If Not udtStyle.CFBoxPleat Then
                                        'standard cabbage
                                        dpP1.X = CfWaistPt.X
                                        dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                        Call DrawCF(CfWaistPt, dpP1)
                                    End If
                                End If
                            Else 'cutbleed-any hem 
                                dpP1.X = CfWaistPt.X
                                dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                Call DrawCF(CfWaistPt, dpP1)
                            End If

                            ' A box pleat with no treatment gets a hem seam box at PleatWidth +
                            ' SeamAll, HemAllowance deep. A pleat with a treatment gets no hem
                            ' allowance line at all.
                            If udtStyle.CFBoxPleat = True Then
                                If udtStyleText.HemlineTreatment = "None" Then
                                    dpP0.X = udtSetting.PleatWidth + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = udtSetting.PleatWidth + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    Call DrawHemlineSeam(dpP0, dpP1)

                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y - HemAllowance
                                    dpP1.X = udtSetting.PleatWidth + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    Call DrawHemlineSeam(dpP0, dpP1)
                                End If
                            Else
                                ' Without a pleat, the center-front line continues below the hem.
                                ' A positive treatment extends it by SeamAll. Otherwise it uses
                                ' HemAllowance, or SeamAll for hem shapes 3, 5, 7, 8 and 9 and for
                                ' TrainStyle 2, and garment type 1 gets no extension.
                                If udtStyle.HemlineTreatment > 0 Then
                                    dpP1.X = CfHem.X
                                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                    Call DrawCF(CfHem, dpP1)
                                Else
                                    If Not giGarmentType = 1 Then
                                        'v6.06
                                        If udtStyle.StyleName = "Gored" Then
                                            dpP1.X = CfHem.X
                                            dpP1.Y = CfHem.Y - HemAllowance
                                            Call DrawCF(CfHem, dpP1)
                                        Else
                                            Select Case udtStyle.HemShape
                                                Case 3, 5, 7, 8, 9
                                                    'box/cartridge pleat
                                                    dpP1.X = CfHem.X
                                                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                                    Call DrawCF(CfHem, dpP1)
                                                Case Else
                                                    If udtStyle.TrainStyle = 2 Then
                                                        'separate
                                                        dpP1.X = CfHem.X
                                                        dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                                        Call DrawCF(CfHem, dpP1)
                                                    Else
                                                        dpP1.X = CfHem.X
                                                        dpP1.Y = CfHem.Y - HemAllowance
                                                        Call DrawCF(CfHem, dpP1)
                                                    End If
                                            End Select
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    ' Closure code 2: the center-front line runs the full height except for the
                    ' Petal wrap, where it stops KneeDepth / 2 below the waist. A waist at 0 with
                    ' KneeDepth 22 gives Y = -11.
                    Case 2

                        dpP0.X = 0
                        dpP0.Y = CfWaistPt.Y
                        If udtStyleText.SkirtWrapShape = "Petal" Then
                            dpP1.X = CfHem.X
                            dpP1.Y = CfWaistPt.Y - udtSetting.KneeDepth / 2
                            Call DrawCF(dpP0, dpP1)
                        Else
                            Call DrawCF(dpP0, CfHem)
                        End If

                        'waistline
                        dpP0.X = 0
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        ' LWaist 3 draws the waistline through DrawCF, as for the center front;
                        ' every other waist code gets a plain line.
                        If udtStyle.LWaist = 3 Then
                            Call DrawCF(dpP0, dpP1)
                        Else
                            Call AddLineBP(dpP0, dpP1)
                        End If
                        ' The wrap edge is chosen by the shape's text. Text not listed draws no
                        ' edge, though the waistline has already been drawn out to FExtension.
                        Select Case udtStyleText.SkirtWrapShape
                            Case Is = "Straight"
                                ' Straight gives a hemline then a vertical edge back to the waist.
                                ' Hem shapes 3 and 5 and TrainStyle 2 get a plain hem line instead
                                ' of DrawHemline.
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y
                                Select Case udtStyle.HemShape
                                    Case Is = 3, 5
                                        'box/cartridge pleat
                                        Call AddLineBP(CfHem, dpP1)
                                    Case Else
                                        If udtStyle.TrainStyle = 2 Then
                                            'separate
                                            Call AddLineBP(CfHem, dpP1)
                                        Else
                                            Call DrawHemline(CfHem, dpP1)
                                        End If
                                End Select
                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfWaistPt.Y
                                Call AddLineBP(dpP0, dpP1)
                            ' Curved is the same single arc as wrap shape 4: from the extension at
                            ' the waist, through a point 0.25 lower, to center front at the hem.
                            Case Is = "Curved"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfWaistPt.Y - 0.25
                                dpP2.X = 0
                                dpP2.Y = CfHem.Y
                                Call AddArcBP(dpP0, dpP1, dpP2)
                            ' Petal arcs from the extension at the waist to FSideHem, so its
                            ' center front was cut short above.
                            Case Is = "Petal"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfWaistPt.Y - 0.25
                                Call AddArcBP(dpP0, dpP1, FSideHem)
                            Case Is = "Scalloped"
                                dpP0.X = FExtension
                                ' Each scallop bulges 0.5 beyond FExtension at its midpoint, and a
                                ' line from CfHem to the extension at hem level closes the bottom.
                                dpP0.Y = CfWaistPt.Y
                                ' Here the step is a tenth of the waist-to-hem height, so the ten
                                ' scallops finish at CfHem.Y.
                                dpY = (CfWaistPt.Y - CfHem.Y) / 10
                                For iTemp = 1 To 10
                                    dpP1.X = FExtension + 0.5
                                    dpP1.Y = dpP0.Y - dpY / 2
                                    dpP2.X = FExtension
                                    dpP2.Y = dpP0.Y - dpY
                                    Call AddArcBP(dpP0, dpP1, dpP2)
                                    dpP0.Y = dpP0.Y - dpY
                                Next iTemp
                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y
                                Call AddLineBP(CfHem, dpP0)
                            Case Is = "Diagonal"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = 0
                                dpP1.Y = CfHem.Y
                                Call AddLineBP(dpP0, dpP1)
                            ' Rounded drops to 3 above the hem, then arcs to half the extension on
                            ' the hem line, with a line from CfHem filling the rest. FExtension 3
                            ' gives an arc end at X = 1.5, so the hem is drawn from CfHem.X to
                            ' 1.5.
                            Case Is = "Rounded"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y + 3
                                Call AddLineBP(dpP0, dpP1)
                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y + 3
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y + 2.75
                                dpP2.X = FExtension / 2
                                dpP2.Y = CfHem.Y
                                Call AddArcBP(dpP0, dpP1, dpP2)
                                Call AddLineBP(CfHem, dpP2)
                        End Select

                        '3.23.06 - separated wrap shape from hem shape
                        '3.23.06 - taking out all references to front center

                        If giGarmentType = 8 Then
                            ' Bodysuits with a straight wrap get an extra vertical at FCwd * 2.
                            ' With FCwd 1.5 this sits at X = 3, two units inside the extension of
                            ' 3 + 2 = 5 set for the zip closure above.
                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                dpP0.X = FCwd * 2
                                dpP0.Y = CfHem.Y
                                dpP1.X = FCwd * 2
                                dpP1.Y = CfWaistPt.Y
                                Call DrawCF(dpP0, dpP1)
                            End If
                        End If

                        If udtSetting.SeamAll > 0 Then
                            ' When the hem is faced by a treatment other than Godets, the vertical
                            ' runs from the hem down to the fixed Y = -SeamAll, and a plain line
                            ' runs across at that same fixed Y. Neither depth is measured from
                            ' CfHem.Y.
                            If (udtStyle.HemlineTreatment > 0) And (udtStyleText.HemlineTreatment <> "Godets") Then
                                'facing this is a hem
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = -udtSetting.SeamAll
                                Call DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = CfHem.X
                                dpP0.Y = -udtSetting.SeamAll
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = -udtSetting.SeamAll
                                Call AddLineBP(dpP0, dpP1)
                            Else
                                ' Otherwise the hem seam box is drawn only for hem shapes other
                                ' than 3 and 5, a straight wrap, and TrainStyle other than 1. It
                                ' is HemAllowance deep and SeamAll wide beyond the extension.
                                If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 Then
                                    If udtStyleText.SkirtWrapShape = "Straight" Then
                                        '7.6.06 - don't want seamallowance for separate shorts
                                        If udtStyle.TrainStyle <> 1 Then
                                            dpP0.X = FExtension + udtSetting.SeamAll
                                            dpP0.Y = CfHem.Y
                                            dpP1.X = FExtension + udtSetting.SeamAll
                                            dpP1.Y = CfHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)

                                            dpP0.X = CfHem.X
                                            dpP0.Y = CfHem.Y - HemAllowance
                                            dpP1.X = FExtension + udtSetting.SeamAll
                                            dpP1.Y = CfHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    ' Closure codes 1, 7, 8, 13, 14 and 15 share a rectangular extension layout,
                    ' apart from the wrap-dress case below.
                    Case 1, 7, 8, 13, 14, 15

                        'v7.8.04 
                        If udtStyleText.UStyle = "Wrap Dress" And udtStyle.HemShape = 6 Then
                            ' A wrap dress with hem shape 6 arcs from the extension at the waist,
                            ' through a point 0.25 lower, to X = -3 on the hem, crossing center
                            ' front. Its center-front line ends at Y equal to half of CfWaistPt.Y
                            ' rather than at the hem.
                            dpP0.X = FExtension
                            dpP0.Y = CfWaistPt.Y
                            dpP1.X = FExtension
                            dpP1.Y = CfWaistPt.Y - 0.25
                            dpP2.X = -3
                            dpP2.Y = CfHem.Y
                            Call AddArcBP(dpP0, dpP1, dpP2)
                            dpP0.X = 0
                            dpP0.Y = CfWaistPt.Y
                            dpP1.X = 0
                            dpP1.Y = CfWaistPt.Y / 2
                            Call DrawCF(dpP0, dpP1)
                        Else
                            'front extension
                            dpP1.X = FExtension
                            dpP1.Y = CfHem.Y
                            ' A Cut On train always gets a plain hem line, as do hem shapes 3, 5
                            ' and 9. Other hems use DrawHemline before the vertical extension edge
                            ' and the full center-front line are added.
                            Select Case udtStyleText.TrainStyle
                                Case Is = "Cut On"
                                    Call AddLineBP(CfHem, dpP1)
                                Case Else
                                    'V7.0.2 display hidden lines for box pleat hems
                                    If udtStyle.HemShape = 3 Or udtStyle.HemShape = 5 Or udtStyle.HemShape = 9 Then
                                        Call AddLineBP(CfHem, dpP1)
                                    Else
                                        Call DrawHemline(CfHem, dpP1)
                                    End If
                            End Select
                            'front extension
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension
                            dpP1.Y = CfWaistPt.Y
                            Call AddLineBP(dpP0, dpP1)
                            'center front
                            dpP0.X = 0
                            dpP0.Y = CfWaistPt.Y
                            Call DrawCF(dpP0, CfHem) '2/10/06
                        End If 'Wrap dress

                        'waistline
                        dpP0.X = 0
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        ' The same waistline rule as for closure code 2: DrawCF for LWaist 3, a
                        ' plain line otherwise.
                        If udtStyle.LWaist = 3 Then
                            Call DrawCF(dpP0, dpP1)
                        Else
                            Call AddLineBP(dpP0, dpP1)
                        End If

                        'V5.4
                        If giGarmentType = 8 Then
                            'placket
                            If udtStyle.LClosure = 1 Then
                                ' For bodysuits with closure 1, a vertical goes at half the button
                                ' width plus dButtonSize. ButtonWidth 1 puts it at X = 1, inside
                                ' the extension of 4 that garment type 8 gives closure 1.
                                dpP0.X = (udtSetting.ButtonWidth / 2) + dButtonSize
                                dpP0.Y = CfHem.Y
                                dpP1.X = (udtSetting.ButtonWidth / 2) + dButtonSize
                                dpP1.Y = CfWaistPt.Y
                                Call DrawCF(dpP0, dpP1)
                            End If
                        End If
                        '*****end v5.4**************************

                        If udtSetting.SeamAll > 0 Then
                            ' Hem shape 6 gets no hem seam lines. A treatment other than 6 gets
                            ' the vertical and cross line at the fixed Y = -SeamAll. Otherwise a
                            ' HemAllowance-deep box is drawn for hem shapes other than 3, 5 and 9.
                            ' TrainStyle 1 draws nothing in either case.
                            If (udtStyle.HemShape <> 6) Then
                                If (udtStyle.HemlineTreatment > 0) And (udtStyle.HemlineTreatment <> 6) Then
                                    If udtStyle.TrainStyle <> 1 Then 'don't draw lines for separate shorts
                                        dpP0.X = FExtension + udtSetting.SeamAll
                                        dpP0.Y = CfHem.Y
                                        dpP1.X = FExtension + udtSetting.SeamAll
                                        dpP1.Y = -udtSetting.SeamAll
                                        Call DrawHemlineSeam(dpP0, dpP1)

                                        dpP0.X = CfHem.X
                                        dpP0.Y = -udtSetting.SeamAll
                                        dpP1.X = FExtension + udtSetting.SeamAll
                                        dpP1.Y = -udtSetting.SeamAll
                                        Call AddLineBP(dpP0, dpP1)

                                    End If
                                Else
                                    If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                        If udtStyle.TrainStyle <> 1 Then
                                            dpP0.X = FExtension + udtSetting.SeamAll
                                            dpP0.Y = CfHem.Y
                                            dpP1.X = FExtension + udtSetting.SeamAll
                                            dpP1.Y = CfHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)

                                            dpP0.X = CfHem.X
                                            dpP0.Y = CfHem.Y - HemAllowance
                                            dpP1.X = FExtension + udtSetting.SeamAll
                                            dpP1.Y = CfHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    ' Codes 3, 9 and 10 draw only a plain center-front line from waist to hem. The
                    ' one exception is a Gored style with HemlineSweep 2 and a gore count other
                    ' than 1 or 2, which draws nothing.
                    Case 3, 9, 10

                        Select Case giGarmentType
                            Case Is = 3, 8
                                Select Case udtStyle.StyleName
                                    Case Is = "Gored"
                                        If udtStyle.HemlineSweep = 2 Then
                                            'LEAVE HEMLINESWEPT SKIRTS OPEN ***********
                                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                                dpP0.X = 0
                                                dpP0.Y = CfWaistPt.Y
                                                Call AddLineBP(dpP0, CfHem)
                                            End If

                                        Else
                                            dpP0.X = 0
                                            dpP0.Y = CfWaistPt.Y
                                            Call AddLineBP(dpP0, CfHem)
                                        End If
                                    Case Else
                                        'open and closed edges
                                        dpP0.X = 0
                                        dpP0.Y = CfWaistPt.Y
                                        Call AddLineBP(dpP0, CfHem)
                                End Select
                            Case Else
                                dpP0.X = 0
                                dpP0.Y = CfWaistPt.Y
                                Call AddLineBP(dpP0, CfHem)
                        End Select
                        'v6.0 0.28.07
                        If udtSetting.SeamAll > 0 Then
                            ' With no front extension, the hem seam box sits at CfHem.X + SeamAll.
                            ' With no treatment it is HemAllowance deep, with the Gored and
                            ' hem-shape and TrainStyle filters below. Any other treatment gets a
                            ' box SeamAll deep with no filters.
                            Select Case udtStyleText.HemlineTreatment
                                Case Is = "None"
                                    Select Case giGarmentType
                                        Case Is = 3, 8
                                            Select Case udtStyle.StyleName
                                                Case "Gored"
                                                    ' For Gored styles with HemlineSweep 2, the box
                                                    ' follows the same one-or-two-gore rule as the
                                                    ' center-front line above, so a box appears only
                                                    ' where that line was drawn.
                                                    If udtStyle.HemlineSweep = 2 Then

                                                        If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                                            'open and closed edges
                                                            dpP0.X = CfHem.X + udtSetting.SeamAll
                                                            dpP0.Y = CfHem.Y
                                                            dpP1.X = CfHem.X + udtSetting.SeamAll
                                                            dpP1.Y = CfHem.Y - HemAllowance
                                                            Call DrawHemlineSeam(dpP0, dpP1)

                                                            dpP0.X = CfHem.X
                                                            dpP0.Y = CfHem.Y - HemAllowance
                                                            dpP1.X = CfHem.X + udtSetting.SeamAll
                                                            dpP1.Y = CfHem.Y - HemAllowance
                                                            Call DrawHemlineSeam(dpP0, dpP1)
                                                        End If
                                                    Else
                                                        '8.11.09 no hem seam allowance for shorts soft cut hem corsets
                                                        If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                                            If udtStyle.TrainStyle <> 1 Then 'don't draw lines for separate shorts
                                                                dpP0.X = CfHem.X + udtSetting.SeamAll
                                                                dpP0.Y = CfHem.Y
                                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                                dpP1.Y = CfHem.Y - HemAllowance
                                                                Call DrawHemlineSeam(dpP0, dpP1)

                                                                dpP0.X = CfHem.X
                                                                dpP0.Y = CfHem.Y - HemAllowance
                                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                                dpP1.Y = CfHem.Y - HemAllowance
                                                                Call DrawHemlineSeam(dpP0, dpP1)
                                                            End If
                                                        End If
                                                    End If
                                                Case Else
                                                    If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                                        '8.11.09 no hem seam allowance for shorts soft cut hem corsets
                                                        If udtStyle.TrainStyle <> 1 Then 'don't draw lines for separate shorts
                                                            dpP0.X = CfHem.X + udtSetting.SeamAll
                                                            dpP0.Y = CfHem.Y
                                                            dpP1.X = CfHem.X + udtSetting.SeamAll
                                                            dpP1.Y = CfHem.Y - HemAllowance
                                                            Call DrawHemlineSeam(dpP0, dpP1)

                                                            dpP0.X = CfHem.X
                                                            dpP0.Y = CfHem.Y - HemAllowance
                                                            dpP1.X = CfHem.X + udtSetting.SeamAll
                                                            dpP1.Y = CfHem.Y - HemAllowance
                                                            Call DrawHemlineSeam(dpP0, dpP1)
                                                        End If
                                                    End If
                                            End Select
                                        Case Else
                                            If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                                '8.11.09 no hem seam allowance for shorts soft cut hem corsets
                                                If udtStyle.TrainStyle <> 1 Then 'don't draw lines for separate shorts
                                                    dpP0.X = CfHem.X + udtSetting.SeamAll
                                                    dpP0.Y = CfHem.Y
                                                    dpP1.X = CfHem.X + udtSetting.SeamAll
                                                    dpP1.Y = CfHem.Y - HemAllowance
                                                    Call DrawHemlineSeam(dpP0, dpP1)

                                                    dpP0.X = CfHem.X
                                                    dpP0.Y = CfHem.Y - HemAllowance
                                                    dpP1.X = CfHem.X + udtSetting.SeamAll
                                                    dpP1.Y = CfHem.Y - HemAllowance
                                                    Call DrawHemlineSeam(dpP0, dpP1)
                                                End If
                                            End If
                                    End Select
                                Case Else
                                    'sides
                                    dpP0.X = CfHem.X + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = CfHem.X + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                    Call DrawHemlineSeam(dpP0, dpP1)

                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y - udtSetting.SeamAll
                                    dpP1.X = CfHem.X + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                    Call DrawHemlineSeam(dpP0, dpP1)
                            End Select
                        End If
                End Select
        End Select

        'dart display.....4.1.06
        Select Case giGarmentType
            ' The facing is drawn last because it receives the final FExtension and FSideHem. For
            ' garment type 3 it applies to Wrap styles with a non-straight wrap; for garment type
            ' 8 it applies to closure 2 with a non-straight wrap.
            Case 3
                If udtStyle.StyleName = "Wrap" And udtStyleText.SkirtWrapShape <> "Straight" Then
                    Call SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)
                End If

            Case 8  'Bodysuits
                'placket closure, but no petal
                If udtStyle.LClosure = 2 And udtStyleText.SkirtWrapShape <> "Straight" Then
                    Call SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)
                End If

        End Select
        'end of dart facing

        GetLayer(iLayerNum, colLayerColor, 1)

    End Sub

End Module
