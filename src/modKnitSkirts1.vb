''' <summary>
''' Draws knit skirt pattern pieces, straight gored and ten-gored, front and back, as CAD lines on
''' one layer per piece. Each piece routine first fetches body points through GetKnitSkirtDimensions
''' and a hemline routine, places the gore or dart points, and shapes the waist. It then calls
''' KnitSkirtFrontSeams or KnitSkirtBackSeams to draw the center edge, any closure extension and the
''' hem and cut-off marks, before drawing side panels, grainlines, seam allowances and labels and
''' moving panels apart with SeparatePieces. The routines share the module-level points below, and
''' the seam routines also write global state such as udtStyle.LClosure, FExtension and the
''' hemline-extension globals. Front pieces lie to the right of center front at X 0, back pieces
''' around a center line at X = -gdBodyWidth, and lower Y means further down the skirt.
''' </summary>
Module modKnitSkirts1
    ''' <summary>
    ''' Module-level points and sizes shared by every routine here. The piece routines refill most
    ''' of them from GetKnitSkirtDimensions, the hemline routines and Locate before use, and pass
    ''' some ByRef to the seam routines, so a change made in one routine is what the next step sees.
    ''' </summary>
    Dim FCenterHem, FPanelHem, BCenterHem, BPanelHem As Point2d
    Dim CfHem, CbHem As Point2d    'print paper pts
    ''' <summary>
    ''' Scratch points reused by most drawing steps; a value is only meaningful between its
    ''' assignment and the call that consumes it, so never rely on what an earlier block left in
    ''' them.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As Point2d    'print paper pts
    Dim BSideWaist As Point2d    'print paper pts
    Dim FSideHip, BSideHip As Point2d    'print paper pts
    Dim FHip, BHip, FWaist, BWaist As Double
    Dim CfWaistPt, CbWaistPt As Point2d    'print paper pts
    Dim FMidHip, BMidHip As Point2d    'print paper pts
    Dim FSideHem, BSideHem As Point2d    'print paper pts
    Dim FSideWaist As Point2d    'print paper pts
    ''' <summary>
    ''' Gore-line tops and tips. In the straight gored pieces LDart1 and RDart1 are set to the same
    ''' point, so the dart has no width and its line is shared by the center and side pieces.
    ''' </summary>
    Dim LDart1, DartPt1 As Point2d    'print paper pts
    Dim RDart1, RDart2 As Point2d    'print paper pts
    Dim LDart2, DartPt2 As Point2d    'print paper pts
    ''' <summary>
    ''' Width of the closure extension beyond the center line, set by KnitSkirtFrontSeams and
    ''' KnitSkirtBackSeams; FExtension then sizes the front extension outline and is handed to
    ''' SkirtFrontFacing.
    ''' </summary>
    Dim FExtension, BExtension As Double

    ''' <summary>
    ''' Draws the center-front edge of a front piece, its closure extension if any, and the hem and
    ''' waist cut-off marks. It first settles the extension size, writing udtStyle.LClosure and the
    ''' hemline-extension globals, then lowers CfHem.Y. The parameters shadow the module fields of
    ''' the same name; callers pass those fields ByRef, so the moved hem and any raised waist land
    ''' back in them.
    ''' </summary>
    Friend Sub KnitSkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)

        Dim ButtonWidth As Double, EWidth, WaistbandWidth As Double, nNumButtons As Integer

        ' Reduced button step: a setting below 0.75 gives 0.25, otherwise 0.5. With a setting of
        ' 1.0 this is 0.5, so the hook extension below is 1.0 / 2 + 0.5 = 1.0.
        If udtSetting.ButtonWidth < 0.75 Then ButtonWidth = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then ButtonWidth = 0.5

        If giGarmentType = enumGarment.Skirt Then
            nNumButtons = udtSetting.NumButtons / 1
        Else
            nNumButtons = udtSetting.NumButtons
        End If

        ' EWidth is the height the waist treatment adds above the waist line; in this routine only
        ' the center-front box pleat uses it, starting its lines that far above CfWaistPt.Y.
        ' Elastic doubles ElasticWidth, a casing adds CASING_HEIGHT to the band width, and any
        ' other waist gives 0.
        Select Case udtStyle.LWaist
            Case enumSkirtWaist.Elastic
                EWidth = udtSetting.ElasticWidth * 2
            Case enumSkirtWaist.Casing
                EWidth = udtSetting.WaistbandWidth + CASING_HEIGHT
            Case enumSkirtWaist.Band
                EWidth = udtSetting.WaistbandWidth
            Case Else
                EWidth = 0
        End Select

        'Calculate Extensions
        Select Case giGarmentType
            ' Garments other than skirt, short and pants match no case here, so FExtension and
            ' BExtension keep whatever an earlier call left in them.
            Case enumGarment.Skirt
                ' Skirts copy the upper closure into the shared lower closure, an invisible or
                ' exposed upper closure becoming a zipper. KnitSkirtBackSeams repeats this, and
                ' the straight gored back reads the result for its kick pleat.
                Select Case udtStyle.UClosure
                    Case enumClosures.Invisible, enumClosures.Exposed
                        udtStyle.LClosure = enumClosures.Zipper
                    Case Else
                        udtStyle.LClosure = udtStyle.UClosure
                End Select
                Select Case udtStyleText.LStyle
                    Case "Wrap"
                        ' Wrap extension by shape: diagonal, round-front, scalloped and curved use
                        ' FDartPosition, petal twice it, and any other shape twice it plus 2. With
                        ' FDartPosition 3 these give 3, 6 and 8. Both hemline extensions are
                        ' zeroed for every wrap.
                        Select Case udtStyleText.SkirtWrapShape
                            Case "Diagonal", "Round Front", "Scalloped", "Curved"
                                FExtension = udtSetting.FDartPosition
                            Case "Petal"
                                ' The petal case also loads the hips and parks FSideHem at (-FHip,
                                ' 0); the petal outline drawn further down ends its arc at that
                                ' point.
                                Call GetHip(FHip, BHip)
                                FSideHem.X = -FHip
                                FSideHem.Y = 0
                                FExtension = udtSetting.FDartPosition * 2
                            Case Else
                                FExtension = udtSetting.FDartPosition * 2 + 2
                        End Select
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                    Case Else
                        ' Non-wrap skirts take both extensions from GetExtensions; the
                        ' hemline-extension globals are not touched on this path.
                        Call GetExtensions(FExtension, BExtension)
                End Select
            ' Shorts and pants choose by the lower closure as stored, without the upper-closure
            ' mapping done for skirts; the back extension is 0 in every case.
            Case enumGarment.Short, enumGarment.Pants
                Select Case udtStyle.LClosure
                    Case enumClosures.Fly
                        ' Fly extension is twice the single overlap plus 2. A button setting of
                        ' 1.0 gives (0.5 + 0.5) * 2 + 2 = 4, and 0.5 gives (0.25 + 0.25) * 2 + 2 =
                        ' 3; the front hemline extension gets the same value.
                        FExtension = (udtSetting.ButtonWidth / 2 + ButtonWidth) * 2 + 2
                        BExtension = 0
                        gdFHemlineExt = (udtSetting.ButtonWidth / 2 + ButtonWidth) * 2 + 2
                        gdBHemlineExt = 0
                    Case enumClosures.Wrap
                        ' Pants with a wrap closure reuse the skirt wrap sizes, including the
                        ' petal FSideHem setup.
                        Select Case udtStyleText.SkirtWrapShape
                            Case "Diagonal", "Round Front", "Scalloped", "Curved"
                                FExtension = udtSetting.FDartPosition
                            Case "Petal"
                                Call GetHip(FHip, BHip)
                                FSideHem.X = -FHip
                                FSideHem.Y = 0
                                FExtension = udtSetting.FDartPosition * 2
                            Case Else
                                FExtension = udtSetting.FDartPosition * 2 + 2
                        End Select
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                    ' These closures, and any unlisted one in the Case Else below, get no overlap
                    ' and no hemline extension.
                    Case enumClosures.NonClosure, enumClosures.Lace, enumClosures.Pull_on
                        FExtension = 0
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                    Case enumClosures.Hook
                        ' Hook is the single overlap only, half the button setting plus the
                        ' reduced step with no doubling or added 2, mirrored into gdFHemlineExt.
                        FExtension = udtSetting.ButtonWidth / 2 + ButtonWidth
                        BExtension = 0
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ButtonWidth
                        gdBHemlineExt = 0
                    Case Else
                        FExtension = 0
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                End Select
        End Select
        'Draw Front Seam
        gActiveCAD.SetLayer(-1, LAY_FRONT_SEAMS)
        gActiveCAD.SetColor(-1, colLFront)
        ' CfHem.Y drops from its incoming value by FrontHemDepth for a pointed hem or by
        ' CfExtension otherwise, and X is pinned to 0. Each call lowers it again, so callers set
        ' CfHem afresh before calling, through CalcFrontSkirtHemline or by resetting it to (0, 0).
        Select Case udtStyle.HemShape
            Case enumHemShape.HemPoint
                CfHem.X = 0
                CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth
            Case Else
                CfHem.X = 0
                CfHem.Y = CfHem.Y - udtSetting.CfExtension
        End Select
        ' Any wrap style forces the lower closure to Wrap after the extension step, so the drawing
        ' Select below takes the wrap branch whatever the upper closure mapped to. A
        ' finished-length wrap also raises the waist by RaiseWaist, which the caller then sees.
        If udtStyleText.LStyle = "Wrap" Then
            udtStyle.LClosure = enumClosures.Wrap
            If udtStyle.ULength = enumShortsLength.Finished Then
                CfWaistPt.Y = CfWaistPt.Y + udtSetting.RaiseWaist
            End If
        End If
        Select Case udtStyle.LClosure
            ' Closures that keep a plain center front: optional box pleat, then a center line that
            ' is either a fold or a plain seam, then cut-off and hem marks.
            Case enumClosures.None, enumClosures.Zipper, enumClosures.FoldOver

                ' A center-front box pleat adds a strip PleatWidth wide to the right of X 0, from
                ' EWidth above the waist down to the hem. With PleatWidth 2 and EWidth 1 its outer
                ' line is X 2 from CfWaistPt.Y + 1 down to CfHem.Y.
                If udtStyle.CFBoxPleat Then
                    dpP0.X = udtSetting.PleatWidth
                    dpP0.Y = CfWaistPt.Y + EWidth
                    dpP1.X = udtSetting.PleatWidth
                    dpP1.Y = CfHem.Y
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y + EWidth
                    dpP1.X = udtSetting.PleatWidth
                    dpP1.Y = CfWaistPt.Y + EWidth
                    Call AddLineBP(dpP0, dpP1)
                    dpP1.X = udtSetting.PleatWidth
                    dpP1.Y = -udtSetting.CfExtension
                    ' With a positive hemline treatment that is not flounced the pleat bottom is a
                    ' plain line; otherwise it is drawn as a hemline.
                    If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> enumHemlineTreatment.Flounced Then
                        Call AddLineBP(CfHem, dpP1)
                    Else
                        Call DrawHemline(CfHem, dpP1)
                    End If
                End If
                ' A gored skirt always puts center front on the fold, labelled at Y 2. Other
                ' styles fold only when CfDrop equals SsDrop and the hem is not a fish tail;
                ' otherwise center front is a plain seam line from waist to hem.
                If udtStyleText.LStyle = "Gored" Then
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y
                    Call DrawCF(dpP0, CfHem)
                    dpP0.X = 0
                    dpP0.Y = 2
                    Call DrawPlaceOnFoldText(dpP0)
                Else
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y
                    Select Case udtStyleText.HemShape
                        Case "Fish Tail"
                            Call AddLineBP(dpP0, CfHem)
                        Case Else
                            If udtSetting.CfDrop <> udtSetting.SsDrop Then
                                Call AddLineBP(dpP0, CfHem)
                            Else
                                Call DrawCF(dpP0, CfHem)
                                dpP0.X = 0
                                dpP0.Y = 2
                                Call DrawPlaceOnFoldText(dpP0)
                            End If
                    End Select

                End If
                'Cut Off Marking
                If udtSetting.SeamAll > 0 Then
                    ' Cut-off mark SeamAll above the waist, only with no hemline treatment and no
                    ' center box pleat: for gored skirts only with one or two gores, for other
                    ' styles only when center front is a fold (equal drops) and the hem is not
                    ' V-Back.
                    If udtStyleText.HemlineTreatment = "None" Then
                        If udtStyleText.LStyle = "Gored" Then
                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                If udtStyle.CFBoxPleat = False Then
                                    dpP1.X = 0
                                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                    Call DrawCF(CfWaistPt, dpP1)
                                End If
                            End If
                        Else
                            If udtStyle.CFBoxPleat = False Then
                                dpP1.X = CfWaistPt.X
                                dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                If udtSetting.CfDrop = udtSetting.SsDrop And udtStyleText.HemShape <> "V-Back" Then
                                    Call DrawCF(CfWaistPt, dpP1)
                                End If
                            End If
                        End If
                    End If
                    If udtStyle.CFBoxPleat = True Then
                        If udtStyleText.HemlineTreatment = "None" Then
                            ' With a box pleat the hem-allowance corner lies outside the pleat,
                            ' HemWidth down at PleatWidth + SeamAll, then across to center front.
                            ' PleatWidth 2, SeamAll 0.5 and HemWidth 1.5 put the corner at (2.5,
                            ' CfHem.Y - 1.5).
                            dpP0.X = udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - udtSetting.HemWidth
                            Call DrawHemline(dpP0, dpP1)
                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y - udtSetting.HemWidth
                            dpP1.X = udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - udtSetting.HemWidth
                            Call DrawHemline(dpP0, dpP1)
                        End If
                    Else
                        ' Any hemline treatment replaces the HemWidth hem with one SeamAll-deep
                        ' mark straight down the center line.
                        If udtStyle.HemlineTreatment > enumHemlineTreatment.None Then
                            dpP1.X = CfHem.X
                            dpP1.Y = CfHem.Y - udtSetting.SeamAll
                            Call DrawHemline(CfHem, dpP1)
                        Else
                            ' Scrub garments get no center-front hem mark when there is no hemline
                            ' treatment.
                            If giGarmentType <> enumGarment.Scrub Then
                                If udtStyleText.LStyle = "Gored" Then
                                    dpP1.X = CfHem.X
                                    dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                    Call DrawHemline(CfHem, dpP1)
                                Else
                                    Select Case udtStyleText.HemShape
                                        ' V-front, V-side and fish-tail hems only get a
                                        ' SeamAll-deep mark on the center line.
                                        Case "V-Front", "V-Side", "Fish Tail"
                                            dpP1.X = CfHem.X
                                            dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                            Call DrawHemline(CfHem, dpP1)
                                        Case Else
                                            ' When center front is a plain seam (drops differ) and
                                            ' the hem is not V-Center or V-Back, an L-shaped hem
                                            ' corner is drawn SeamAll outside center front: down
                                            ' HemWidth, then back across to X 0. SeamAll 0.625 and
                                            ' HemWidth 1.5 put it at (0.625, CfHem.Y - 1.5).
                                            If udtSetting.CfDrop <> udtSetting.SsDrop And udtStyleText.HemShape <> "V-Center" _
                                                    And udtStyleText.HemShape <> "V-Back" Then
                                                dpP0.X = CfHem.X + udtSetting.SeamAll
                                                dpP0.Y = CfHem.Y
                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                                Call DrawHemline(dpP0, dpP1)
                                                dpP0.X = CfHem.X
                                                dpP0.Y = CfHem.Y - udtSetting.HemWidth
                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                                Call DrawHemline(dpP0, dpP1)
                                            Else
                                                ' On a fold the mark runs straight down the center
                                                ' line for the full HemWidth; V-Center, V-Back and
                                                ' shirred hems, and every remaining case, get only
                                                ' SeamAll.
                                                If udtSetting.CfDrop = udtSetting.SsDrop And udtStyleText.HemShape <> "V-Center" _
                                                        And udtStyleText.HemShape <> "V-Back" And udtStyleText.HemShape <> "Shirred" Then
                                                    dpP1.X = CfHem.X
                                                    dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                                    Call DrawHemline(CfHem, dpP1)
                                                Else
                                                    dpP1.X = CfHem.X
                                                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                                    Call DrawHemline(CfHem, dpP1)
                                                End If
                                            End If
                                    End Select
                                End If

                            End If
                        End If
                    End If
                End If
            Case enumClosures.Wrap
                ' Wrap: center front is marked with DrawCF and the extension of width FExtension
                ' is outlined to its right, its outer edge shaped by SkirtWrapShape.
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                ' A petal wrap stops the center line half the knee depth below the waist instead
                ' of at the hem; KneeDepth 22 ends it 11 below CfWaistPt.Y.
                If udtStyleText.SkirtWrapShape = "Petal" Then
                    dpP1.X = CfHem.X
                    dpP1.Y = CfWaistPt.Y - udtSetting.KneeDepth / 2
                    Call DrawCF(dpP0, dpP1)
                Else
                    Call DrawCF(dpP0, CfHem)
                End If
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                ' Top edge of the extension along the waist: elastic waists on non-skirt garments
                ' mark it with DrawCF, every other case draws a plain line.
                Select Case udtStyle.LWaist
                    Case enumSkirtWaist.Elastic
                        If giGarmentType = enumGarment.Skirt Then
                            Call AddLineBP(dpP0, dpP1)
                        Else
                            Call DrawCF(dpP0, dpP1)
                        End If
                    Case Else
                        Call AddLineBP(dpP0, dpP1)
                End Select
                ' Outer edge of the extension by shape; a shape listed in no case gets no outer
                ' edge here.
                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        ' Straight: the bottom edge across the extension is a plain line for
                        ' V-front and V-side hems and a hemline otherwise, followed by the
                        ' vertical outer edge back up to the waist.
                        If udtStyleText.HemShape = "V-Front" Or udtStyleText.HemShape = "V-Side" Then
                            Call AddLineBP(CfHem, dpP1)
                        Else
                            Call DrawHemline(CfHem, dpP1)
                        End If
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        Call AddLineBP(dpP0, dpP1)

                    Case "Curved"
                        ' Curved: AddArcBP gets the extension's waist corner, a point 0.25
                        ' directly below it, and the center-front hem point at X 0.
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        Call AddArcBP(dpP0, dpP1, dpP2)

                    Case "Petal"
                        ' Petal: same start as the curved shape, but the arc ends at FSideHem,
                        ' which the petal extension step placed at (-FHip, 0) when that step ran.
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        Call AddArcBP(dpP0, dpP1, FSideHem)

                    ' Ten scallops, each d tall and bulging 0.5 beyond the extension. For
                    ' CfWaistPt.Y 25 and CfHem.Y 0, d is 2.5. The scallops end at CfHem.Y, where
                    ' the closing line below runs.
                    Case "Scalloped"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        Dim d As Double
                        d = (CfWaistPt.Y - CfHem.Y) / 10
                        For i As Integer = 1 To 10
                            dpP1.X = FExtension + 0.5
                            dpP1.Y = dpP0.Y - d / 2
                            dpP2.X = FExtension
                            dpP2.Y = dpP0.Y - d
                            Call AddArcBP(dpP0, dpP1, dpP2)
                            dpP0.Y = dpP0.Y - d
                        Next
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        Call AddLineBP(CfHem, dpP0)

                    Case "Diagonal"
                        ' Diagonal: one straight line from the extension's waist corner to the
                        ' center-front hem point.
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        Call AddLineBP(dpP0, dpP1)

                    Case "Round Front"
                        ' Round front: straight down the outer edge to 3 above the hem, an arc
                        ' ending halfway across the extension on the hem line, then a line back to
                        ' center front. With FExtension 4 the arc ends at (2, CfHem.Y).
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
                ' When the extension step took the wrap path with a straight shape, FExtension is
                ' twice FDartPosition plus 2, so this extra center line sits 2 inside the outer
                ' edge; FDartPosition 3 puts it at X 6 and the edge at X 8.
                If giGarmentType = enumGarment.Pants Then
                    If udtStyleText.SkirtWrapShape = "Straight" Then
                        dpP0.X = udtSetting.FDartPosition * 2
                        dpP0.Y = CfHem.Y
                        dpP1.X = udtSetting.FDartPosition * 2
                        dpP1.Y = CfWaistPt.Y
                        Call DrawCF(dpP0, dpP1)
                    End If
                End If
                If udtSetting.SeamAll > 0 Then
                    ' With a non-flounced hemline treatment the extension allowance is boxed: a
                    ' hemline down the outer edge plus SeamAll to Y = -SeamAll, then a plain line
                    ' back to center front at that level.
                    If udtStyle.HemlineTreatment > enumHemlineTreatment.None And udtStyle.HemlineTreatment <> enumHemlineTreatment.Flounced Then
                        dpP0.X = FExtension + udtSetting.SeamAll
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension + udtSetting.SeamAll
                        dpP1.Y = -udtSetting.SeamAll
                        Call DrawHemline(dpP0, dpP1)
                        dpP0.X = CfHem.X
                        dpP0.Y = -udtSetting.SeamAll
                        dpP1.X = FExtension + udtSetting.SeamAll
                        dpP1.Y = -udtSetting.SeamAll
                        Call AddLineBP(dpP0, dpP1)
                    Else
                        ' Otherwise only a straight wrap whose hem is neither pointed nor V gets
                        ' the L-shaped corner beyond the extension, HemWidth down at FExtension +
                        ' SeamAll, then across to center front.
                        If udtStyle.HemShape <> enumHemShape.HemPoint And udtStyle.HemShape <> enumHemShape.V _
                                    And udtStyleText.SkirtWrapShape = "Straight" Then
                            dpP0.X = FExtension + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - udtSetting.HemWidth
                            Call DrawHemline(dpP0, dpP1)
                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y - udtSetting.HemWidth
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - udtSetting.HemWidth
                            Call DrawHemline(dpP0, dpP1)
                        End If
                    End If
                End If

            Case enumClosures.Fly, enumClosures.Hook, enumClosures.Button
                ' Fly, hook and button closures: center front is marked, then an extension
                ' rectangle of width FExtension is outlined from waist to hem.
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                Call DrawCF(dpP0, CfHem)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                ' Top of the extension: a gathered elastic waist marks it with DrawCF and other
                ' gathered waists draw a line; other styles skip it at finished length unless
                ' HemlineSweep is 2.
                Select Case udtStyleText.LStyle
                    Case "Gathered"
                        Select Case udtStyle.LWaist
                            Case enumSkirtWaist.Elastic
                                Call DrawCF(dpP0, dpP1)
                            Case Else
                                Call AddLineBP(dpP0, dpP1)
                        End Select
                    Case Else
                        Select Case udtStyle.ULength
                            Case enumShortsLength.Finished
                                If udtStyle.HemlineSweep = 2 Then
                                    Call AddLineBP(dpP0, dpP1)
                                End If
                            Case Else
                                Call AddLineBP(dpP0, dpP1)
                        End Select
                End Select
                dpP1.X = FExtension
                dpP1.Y = CfHem.Y
                ' Pointed and V hems close the extension bottom with a plain line; other hems draw
                ' it as a hemline.
                If udtStyle.HemShape = enumHemShape.HemPoint Or udtStyle.HemShape = enumHemShape.V Then
                    Call AddLineBP(CfHem, dpP1)
                Else
                    Call DrawHemline(CfHem, dpP1)
                End If
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                Call AddLineBP(dpP0, dpP1)
                ' Pants with a fly add a center line at the single overlap, the value that the fly
                ' extension doubles and adds 2 to; a button setting of 1.0 puts it at X 1 inside
                ' an extension of 4.
                If giGarmentType = enumGarment.Pants Then
                    If udtStyle.LClosure = enumClosures.Fly Then
                        dpP0.X = udtSetting.ButtonWidth / 2 + ButtonWidth
                        dpP0.Y = CfHem.Y
                        dpP1.X = udtSetting.ButtonWidth / 2 + ButtonWidth
                        dpP1.Y = CfWaistPt.Y
                        Call DrawCF(dpP0, dpP1)
                    End If
                End If
                ' Extension hem allowance as in the wrap branch: boxed to Y = -SeamAll with a
                ' non-flounced treatment, otherwise an L-shaped corner at FExtension + SeamAll
                ' unless the hem is pointed or V.
                If udtSetting.SeamAll > 0 Then
                    If udtStyle.HemlineTreatment > enumHemlineTreatment.None And udtStyle.HemlineTreatment <> enumHemlineTreatment.Flounced Then
                        dpP0.X = FExtension + udtSetting.SeamAll
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension + udtSetting.SeamAll
                        dpP1.Y = -udtSetting.SeamAll
                        Call DrawHemline(dpP0, dpP1)
                        dpP0.X = CfHem.X
                        dpP0.Y = -udtSetting.SeamAll
                        dpP1.X = FExtension + udtSetting.SeamAll
                        dpP1.Y = -udtSetting.SeamAll
                        Call AddLineBP(dpP0, dpP1)
                    Else
                        If udtStyle.HemShape <> enumHemShape.HemPoint And udtStyle.HemShape <> enumHemShape.V Then
                            dpP0.X = FExtension + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - udtSetting.HemWidth
                            Call DrawHemline(dpP0, dpP1)
                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y - udtSetting.HemWidth
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - udtSetting.HemWidth
                            Call DrawHemline(dpP0, dpP1)
                        End If
                    End If
                End If

            Case enumClosures.NonClosure, enumClosures.Lace, enumClosures.Pull_on
                ' Closures with no overlap: center front is a plain seam line from waist to hem. A
                ' gored skirt or pant with HemlineSweep 2 draws it only for one or two gores, so
                ' other gore counts leave center front undrawn here.
                Select Case giGarmentType
                    Case enumGarment.Skirt, enumGarment.Pants
                        Select Case udtStyle.LStyle
                            Case enumSkirtStyle.Gored
                                If udtStyle.HemlineSweep = 2 Then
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
                                dpP0.X = 0
                                dpP0.Y = CfWaistPt.Y
                                Call AddLineBP(dpP0, CfHem)
                        End Select
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = CfWaistPt.Y
                        Call AddLineBP(dpP0, CfHem)
                End Select
                If udtSetting.SeamAll > 0 Then
                    ' With no treatment the corner is HemWidth deep and SeamAll out, skipped for
                    ' pointed and V hems and, for gored HemlineSweep 2, unless there are one or
                    ' two gores.
                    If udtStyleText.HemlineTreatment = "None" Then
                        Select Case giGarmentType
                            Case enumGarment.Skirt, enumGarment.Pants
                                Select Case udtStyle.LStyle
                                    Case enumSkirtStyle.Gored
                                        If udtStyle.HemlineSweep = 2 Then
                                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                                dpP0.X = CfHem.X + udtSetting.SeamAll
                                                dpP0.Y = CfHem.Y
                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                                Call DrawHemline(dpP0, dpP1)
                                                dpP0.X = CfHem.X
                                                dpP0.Y = CfHem.Y - udtSetting.HemWidth
                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                                Call DrawHemline(dpP0, dpP1)
                                            End If
                                        Else
                                            If udtStyle.HemShape <> enumHemShape.HemPoint And udtStyle.HemShape <> enumHemShape.V Then
                                                dpP0.X = CfHem.X + udtSetting.SeamAll
                                                dpP0.Y = CfHem.Y
                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                                Call DrawHemline(dpP0, dpP1)
                                                dpP0.X = CfHem.X
                                                dpP0.Y = CfHem.Y - udtSetting.HemWidth
                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                                Call DrawHemline(dpP0, dpP1)
                                            End If
                                        End If
                                    Case Else
                                        If udtStyle.HemShape <> enumHemShape.HemPoint And udtStyle.HemShape <> enumHemShape.V Then
                                            dpP0.X = CfHem.X + udtSetting.SeamAll
                                            dpP0.Y = CfHem.Y
                                            dpP1.X = CfHem.X + udtSetting.SeamAll
                                            dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                            Call DrawHemline(dpP0, dpP1)
                                            dpP0.X = CfHem.X
                                            dpP0.Y = CfHem.Y - udtSetting.HemWidth
                                            dpP1.X = CfHem.X + udtSetting.SeamAll
                                            dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                            Call DrawHemline(dpP0, dpP1)
                                        End If
                                End Select
                            Case Else
                                If udtStyle.HemShape <> enumHemShape.HemPoint And udtStyle.HemShape <> enumHemShape.V Then
                                    dpP0.X = CfHem.X + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = CfHem.X + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                    Call DrawHemline(dpP0, dpP1)
                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y - udtSetting.HemWidth
                                    dpP1.X = CfHem.X + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - udtSetting.HemWidth
                                    Call DrawHemline(dpP0, dpP1)
                                End If
                        End Select
                    Else
                        ' Any hemline treatment gives a square corner SeamAll out and SeamAll
                        ' down; SeamAll 0.5 puts it at (0.5, CfHem.Y - 0.5).
                        dpP0.X = CfHem.X + udtSetting.SeamAll
                        dpP0.Y = CfHem.Y
                        dpP1.X = CfHem.X + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y - udtSetting.SeamAll
                        Call DrawHemline(dpP0, dpP1)
                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y - udtSetting.SeamAll
                        dpP1.X = CfHem.X + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y - udtSetting.SeamAll
                        Call DrawHemline(dpP0, dpP1)
                    End If
                End If
        End Select
        ' Non-straight wraps also get a facing; skirts test the style text, pants test the lower
        ' closure, and SkirtFrontFacing receives the lowered CfHem, FSideHem and the extension
        ' width.
        Select Case giGarmentType
            Case enumGarment.Skirt
                If udtStyleText.LStyle = "Wrap" And udtStyleText.SkirtWrapShape <> "Straight" Then
                    Call SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)
                End If
            Case enumGarment.Pants
                If udtStyle.LClosure = enumClosures.Wrap And udtStyleText.SkirtWrapShape <> "Straight" Then
                    Call SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)
                End If
        End Select

        ' Reselects the front-seam layer and colour so the caller keeps drawing there even if a
        ' call above switched them.
        gActiveCAD.SetLayer(-1, LAY_FRONT_SEAMS)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub
    ''' <summary>
    ''' Back counterpart of KnitSkirtFrontSeams: sets the lower closure and extensions, moves CbHem
    ''' to X = -gdBodyWidth and lowers its Y, then draws the center-back line, optional box pleat,
    ''' cut-off mark and hem marks on the back-seam layer. CbWaistPt and CbHem are ByRef and shadow
    ''' the module fields that callers pass, so the moved hem reaches the caller. Outward from
    ''' center back means toward more negative X.
    ''' </summary>
    Friend Sub KnitSkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)

        Dim ButtonWidth, EWidth, WaistbandWidth As Double

        ' Skirts repeat the upper-to-lower closure mapping and fetch both extensions; pants only
        ' zero the back extension, and other garments leave both unchanged.
        Select Case giGarmentType
            Case enumGarment.Skirt
                Select Case udtStyle.UClosure
                    Case enumClosures.Invisible, enumClosures.Exposed
                        udtStyle.LClosure = enumClosures.Zipper
                    Case Else
                        udtStyle.LClosure = udtStyle.UClosure
                End Select
                Call GetExtensions(FExtension, BExtension)
            Case enumGarment.Pants
                BExtension = 0
        End Select

        ' Same waist heights as the front; here only the center-back box pleat uses EWidth.
        Select Case udtStyle.LWaist
            Case enumSkirtWaist.Elastic
                EWidth = udtSetting.ElasticWidth * 2
            Case enumSkirtWaist.Casing
                EWidth = udtSetting.WaistbandWidth + CASING_HEIGHT
            Case enumSkirtWaist.Band
                EWidth = udtSetting.WaistbandWidth
            Case Else
                EWidth = 0
        End Select

        gActiveCAD.SetLayer(-1, LAY_BACK_SEAMS)
        gActiveCAD.SetColor(-1, colLBack)
        ' A V-Back hem lowers CbHem by FrontHemDepth and every other hem by CbExtension; as at the
        ' front, each call lowers the incoming Y again.
        Select Case udtStyleText.HemShape
            Case "V-Back"
                CbHem.X = -gdBodyWidth
                CbHem.Y = CbHem.Y - udtSetting.FrontHemDepth
            Case Else
                CbHem.X = -gdBodyWidth
                CbHem.Y = CbHem.Y - udtSetting.CbExtension
        End Select
        Select Case udtStyle.LClosure
            ' Every closure listed here keeps a plain center back; zipper has its own branch
            ' below, and a closure listed in neither case draws no center-back line.
            Case enumClosures.None, enumClosures.Fly, enumClosures.Wrap, enumClosures.NonClosure, enumClosures.FoldOver, enumClosures.Hook,
                 enumClosures.Lace, enumClosures.Pull_on, enumClosures.Button
                ' A center-back box pleat extends PleatWidth further out from EWidth above the
                ' waist to the hem; its bottom is a plain line with a non-flounced treatment or a
                ' V hem, a hemline otherwise.
                If udtStyle.CbBoxPleat Then
                    dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP0.Y = CbWaistPt.Y + EWidth
                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP1.Y = CbHem.Y
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CbWaistPt.Y + EWidth
                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP1.Y = CbWaistPt.Y + EWidth
                    Call AddLineBP(dpP0, dpP1)
                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP1.Y = -udtSetting.CbExtension
                    If udtStyle.HemlineTreatment > enumHemlineTreatment.None And udtStyle.HemlineTreatment <> enumHemlineTreatment.Flounced Then
                        Call AddLineBP(CbHem, dpP1)
                    Else
                        If udtStyle.HemShape = enumHemShape.V Then
                            Call AddLineBP(CbHem, dpP1)
                        Else
                            Call DrawHemline(CbHem, dpP1)
                        End If
                    End If
                End If
                ' Center back uses DrawCB for gored skirts with one or two gores and, for other
                ' styles, when CbDrop equals SsDrop; otherwise it is a plain seam line.
                If udtStyleText.LStyle = "Gored" Then
                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                        Call DrawCB(CbWaistPt, CbHem)
                    Else
                        Call AddLineBP(CbWaistPt, CbHem)
                    End If
                Else
                    If udtSetting.CbDrop <> udtSetting.SsDrop Then
                        Call AddLineBP(CbWaistPt, CbHem)
                    Else
                        Call DrawCB(CbWaistPt, CbHem)
                    End If
                End If
                ' Without a box pleat a cut-off mark SeamAll above the waist is drawn in the same
                ' cases that used DrawCB, here through DrawHemline rather than the DrawCF used at
                ' the front.
                If udtSetting.SeamAll > 0 Then
                    If udtStyle.CbBoxPleat = False Then
                        If udtStyleText.LStyle = "Gored" Then
                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                dpP1.X = CbHem.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                Call DrawHemline(CbWaistPt, dpP1)
                            End If
                        Else
                            If udtSetting.CbDrop = udtSetting.SsDrop Then
                                dpP1.X = CbHem.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                Call DrawHemline(CbWaistPt, dpP1)
                            End If
                        End If
                    End If
                    If udtStyle.CbBoxPleat = True Then
                        If udtStyleText.HemlineTreatment = "None" Then
                            ' Box pleat with no treatment and a non-V hem: the hem corner sits
                            ' PleatWidth + SeamAll beyond center back at Y = -(CbExtension +
                            ' HemWidth). gdBodyWidth 8, PleatWidth 2, SeamAll 0.5, CbExtension 0
                            ' and HemWidth 1.5 put it at (-10.5, -1.5).
                            If udtStyle.HemShape <> enumHemShape.V Then
                                dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                dpP0.Y = CbHem.Y
                                dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                dpP1.Y = -(udtSetting.CbExtension + udtSetting.HemWidth)
                                Call DrawHemline(dpP0, dpP1)
                                dpP0.X = CbHem.X
                                dpP0.Y = -(udtSetting.CbExtension + udtSetting.HemWidth)
                                dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                dpP1.Y = -(udtSetting.CbExtension + udtSetting.HemWidth)
                                Call DrawHemline(dpP0, dpP1)
                            End If
                        End If
                    Else
                        If udtStyleText.LStyle = "Gored" Then
                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                ' Gored with one or two gores: cut-off mark above the waist, then
                                ' one hem mark down the center back, SeamAll deep with a hemline
                                ' treatment and HemWidth deep without.
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                Call DrawHemline(CbWaistPt, dpP1)
                                If udtStyle.HemlineTreatment > enumHemlineTreatment.None Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                    Call DrawHemline(CbHem, dpP1)
                                Else
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                    Call DrawHemline(CbHem, dpP1)
                                End If
                            Else
                                ' Other gore counts offset the hem mark SeamAll outward: with a
                                ' treatment one hemline down to SeamAll below the hem, without one
                                ' an L that is HemWidth deep.
                                If udtStyle.HemlineTreatment > enumHemlineTreatment.None Then
                                    dpP0.X = CbHem.X - udtSetting.SeamAll
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                    Call DrawHemline(dpP0, dpP1)
                                Else
                                    dpP0.X = CbHem.X - udtSetting.SeamAll
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                    Call DrawHemline(dpP0, dpP1)
                                    dpP0.X = CbHem.X
                                    dpP0.Y = CbHem.Y - udtSetting.HemWidth
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                    Call DrawHemline(dpP0, dpP1)
                                End If
                            End If
                        Else
                            ' Non-gored styles: any hemline treatment, or a V-side hem, gets one
                            ' SeamAll-deep mark down the center back.
                            If udtStyle.HemlineTreatment > enumHemlineTreatment.None Then
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                Call DrawHemline(CbHem, dpP1)
                            Else
                                Select Case udtStyleText.HemShape
                                    Case "V-Side"
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                        Call DrawHemline(CbHem, dpP1)
                                    Case Else
                                        ' Center back as a plain seam (drops differ) with a hem
                                        ' other than V-Back or V-Front: L-shaped corner SeamAll
                                        ' outward and HemWidth deep.
                                        If udtSetting.CbDrop <> udtSetting.SsDrop And udtStyleText.HemShape <> "V-Back" _
                                            And udtStyleText.HemShape <> "V-Front" Then
                                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                            Call DrawHemline(dpP0, dpP1)
                                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y - udtSetting.HemWidth
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                            Call DrawHemline(dpP0, dpP1)
                                        Else
                                            ' A HemWidth-deep mark straight down needs equal
                                            ' drops, a Straight SkirtWrapShape and a hem other
                                            ' than V-Back, V-Center, V-Front or shirred; every
                                            ' other case gets a SeamAll-deep mark.
                                            If udtSetting.CbDrop = udtSetting.SsDrop And udtStyleText.SkirtWrapShape = "Straight" _
                                                And udtStyleText.HemShape <> "V-Back" _
                                                And udtStyleText.HemShape <> "V-Center" _
                                                And udtStyleText.HemShape <> "V-Front" _
                                                And udtStyleText.HemShape <> "Shirred" Then
                                                dpP1.X = CbWaistPt.X
                                                dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                                Call DrawHemline(CbHem, dpP1)
                                            Else
                                                dpP1.X = CbWaistPt.X
                                                dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                                Call DrawHemline(CbHem, dpP1)
                                            End If
                                        End If
                                End Select
                            End If
                        End If
                    End If
                End If
            Case enumClosures.Zipper
                ' Zipper: center back is a plain seam line, but gored HemlineSweep 2 skirts and
                ' pants draw it only with one or two gores; there dpP1 keeps CbWaistPt.X, so the
                ' line runs straight down to the hem level.
                Select Case giGarmentType
                    Case enumGarment.Skirt, enumGarment.Pants
                        Select Case udtStyleText.LStyle
                            Case "Gored"
                                If udtStyle.HemlineSweep = 2 Then

                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y
                                        Call AddLineBP(CbWaistPt, dpP1)
                                    End If
                                Else
                                    Call AddLineBP(CbWaistPt, CbHem)
                                End If
                            Case Else
                                Call AddLineBP(CbWaistPt, CbHem)
                        End Select
                    Case Else
                        Call AddLineBP(CbWaistPt, CbHem)
                End Select
                If udtSetting.SeamAll > 0 Then
                    ' Zipper hem marks are skipped for scrubs. With no treatment they form an L,
                    ' SeamAll outward and HemWidth deep, with the same one-or-two-gore limit for
                    ' gored HemlineSweep 2.
                    If Not giGarmentType = enumGarment.Scrub Then
                        If udtStyleText.HemlineTreatment = "None" Then
                            If udtStyleText.LStyle = "Gored" Then
                                If udtStyle.HemlineSweep = 2 Then
                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbHem.Y - udtSetting.HemWidth
                                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                        Call DrawHemline(dpP0, dpP1)
                                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                        Call DrawHemline(dpP0, dpP1)
                                    End If
                                Else
                                    dpP0.X = CbWaistPt.X
                                    dpP0.Y = CbHem.Y - udtSetting.HemWidth
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                    Call DrawHemline(dpP0, dpP1)
                                    dpP0.X = CbHem.X - udtSetting.SeamAll
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = CbHem.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                    Call DrawHemline(dpP0, dpP1)
                                End If
                            Else
                                Select Case udtStyleText.HemShape
                                    ' V-side, V-back, fish-tail and V-front hems get no hem mark
                                    ' on a zipper back.
                                    Case "V-Side", "V-Back", "Fish Tail", "V-Front"
                                    Case Else
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbHem.Y - udtSetting.HemWidth
                                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                        Call DrawHemline(dpP0, dpP1)
                                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = dpP0.X
                                        dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                        Call DrawHemline(dpP0, dpP1)
                                End Select
                            End If
                        Else
                            ' With a hemline treatment one hemline runs from the hem, offset
                            ' SeamAll outward, down to SeamAll below it.
                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                            Call DrawHemline(dpP0, dpP1)
                        End If
                    End If
                End If
        End Select
        ' Reselects the back-seam layer and colour before returning, for the same reason as at the
        ' end of the front routine.
        gActiveCAD.SetLayer(-1, LAY_BACK_SEAMS)
        gActiveCAD.SetColor(-1, colLBack)
    End Sub
    ''' <summary>
    ''' Builds the straight gored front: a center-front piece on LAY_FRONT_SEAMS and a side-front
    ''' piece on LAY_SIDE_FRONT that share the line from RDart1 to DartPt1. Dimensions and hemline
    ''' come first, the waist is shaped, then KnitSkirtFrontSeams draws the center edge before the
    ''' shared line, the side piece, seams and labels follow and the side piece is moved off. An
    ''' exception goes to GeneralError and ends the routine.
    ''' </summary>
    Friend Sub KnitStraightGoredSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, LAY_FRONT_SEAMS)
            gActiveCAD.SetColor(-1, colLFront)
            ' Refills the shared waist and hip points and widths for both halves; the back
            ' routines call it again for themselves.
            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            'CfHem is calculated here for LFHemSeam, RFHemSeam functions to determine split at hemline
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' The gore line starts at RDart1, which Locate finds from the center-front waist
            ' toward the side waist using FDartPosition; the tip sits LFDartLength lower.
            Call Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y
            DartPt1.X = RDart1.X
            DartPt1.Y = RDart1.Y - udtSetting.LFDartLength
            ' FCenterHem copies CfHem.Y now, before KnitSkirtFrontSeams lowers CfHem by the hem
            ' depth or CfExtension, so it keeps the unlowered hem level.
            FCenterHem.X = RDart1.X
            FCenterHem.Y = CfHem.Y
            ' FMidHip, 0.25 above the side hip, is the middle point of the waist-to-hip side curve
            ' and of LocatePtArc below.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            gdpEmpireFRDart.X = RDart1.X
            gdpEmpireFLDart.X = LDart1.X
            Select Case udtStyle.LWaist    'raise waist if casing, band, etc not elastic
                ' Casing-type waists delegate to DrawSkirtGoredFrontCasing; set-in and facing
                ' waists draw the center-front waist segment and record the whole waist length
                ' from center front to the side.
                Case enumSkirtWaist.ElasticLine, enumSkirtWaist.Elastic, enumSkirtWaist.Casing, enumSkirtWaist.Band
                    Call DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, LAY_FRONT_SEAMS, colLFront, LAY_SIDE_FRONT, colLSFront)
                Case enumSkirtWaist.Set_in, enumSkirtWaist.Facing
                    Call AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case enumSkirtWaist.Gathered
                    ' A gathered waist records the length before anything moves, then drops the
                    ' side waist by LYokeDepth, straight down for a graded fit or along the hip
                    ' curve otherwise, and brings center front, both dart tops and the tip down to
                    ' match. LYokeDepth 3 moves a graded side waist from Y 25 to 22.
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Select Case udtStyle.WaistFit
                        Case enumSkirtFit.Graded
                            FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
                        Case Else
                            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, FSideWaist)
                    End Select
                    CfWaistPt.Y = FSideWaist.Y
                    RDart1.Y = CfWaistPt.Y
                    LDart1.Y = RDart1.Y
                    DartPt1.Y = DartPt1.Y - udtSetting.LYokeDepth
                    Call AddLineBP(CfWaistPt, RDart1)
            End Select
            ' Must follow the waist step because it reads the possibly lowered CfWaistPt.Y; it
            ' also lowers CfHem and can set LClosure and FExtension.
            Call KnitSkirtFrontSeams(CfWaistPt, CfHem)
            'Dart
            Call AddLineBP(RDart1, DartPt1)
            'Pleat
            If udtStyle.SideBoxPleat Then
                ' Side box pleat at the gore line: the pleat is marked from the tip to the hem,
                ' and its extra PleatWidth is laid out toward smaller X.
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
                Call DrawMarkings(dpP0, FCenterHem)
                ' Hem corner of the pleat, HemWidth deep at PleatWidth + SeamAll from the gore
                ' line, drawn as markings.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP0.Y = FCenterHem.Y
                    dpP1.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
                    Call DrawMarkings(dpP0, dpP1)
                    dpP0.X = FCenterHem.X
                    dpP0.Y = FCenterHem.Y - udtSetting.HemWidth
                    dpP1.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
                    Call DrawMarkings(dpP0, dpP1)
                End If
            End If
            Call FilledRectangleMarking(DartPt1)
            ' gdHemLength runs from the lowered CfHem to the gore line at the FCenterHem level;
            ' when CfHem was not lowered it equals DartPt1.X.
            dpP1.X = DartPt1.X
            dpP1.Y = FCenterHem.Y
            gdHemLength = LINELENGTH(CfHem, dpP1)
            ' The front kick pleat depends only on FKickPleat, whatever the closure.
            If udtStyle.FKickPleat Then
                Call DrawFrontKickPleat(0)
            End If
            ' Side-front piece from here; everything until the next layer change lands on
            ' LAY_SIDE_FRONT.
            gActiveCAD.SetLayer(-1, LAY_SIDE_FRONT)
            gActiveCAD.SetColor(-1, colLSFront)
            ' The side-front waist edge is skipped for finished-length skirts; other garments draw
            ' it only for set-in, gathered and facing waists.
            If giGarmentType = enumGarment.Skirt Then
                Select Case udtStyle.ULength
                    Case enumShortsLength.Finished

                    Case Else
                        Call AddLineBP(FSideWaist, LDart1)
                End Select
            Else
                Select Case udtStyle.LWaist
                    Case enumSkirtWaist.Set_in, enumSkirtWaist.Gathered, enumSkirtWaist.Facing
                        Call AddLineBP(FSideWaist, LDart1)
                End Select
            End If
            Call AddLineBP(LDart1, DartPt1)
            Call FilledRectangleMarking(DartPt1)
            ' Side seam from waist to hip: straight for a graded fit, otherwise an arc through
            ' FMidHip.
            Select Case udtStyle.WaistFit
                Case enumSkirtFit.Graded
                    Call AddLineBP(FSideWaist, FSideHip)
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select
            ' HemlineSweep 3 flares the side hem 1 outward; any other sweep hangs it straight
            ' below the hip. FSideHem.Y keeps the value from CalcFrontSkirtHemline.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            If udtStyle.SideBoxPleat Then
                ' The side box pleat mirrors the gore-line pleat above, with its extra width
                ' toward smaller X and its hem corner drawn as markings.
                Call DrawMarkings(FSideHip, FSideHem)
                dpP0.X = FSideHip.X - udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                dpP1.X = FSideHem.X - udtSetting.PleatWidth
                dpP1.Y = FSideHem.Y
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = FSideHip.X - udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                Call AddLineBP(dpP0, FSideHip)
                dpP0.X = FSideHem.X - udtSetting.PleatWidth
                dpP0.Y = FSideHem.Y
                Call DrawMarkings(dpP0, FSideHem)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                    Call DrawMarkings(dpP0, dpP1)
                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                    dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                    Call DrawMarkings(dpP0, dpP1)
                End If
            Else
                Call AddLineBP(FSideHip, FSideHem)
            End If
            'grainline
            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y
            ' Notch at the side hip; the grainline then runs 3 right of it, from 1 below the side
            ' waist to 2 above the side hem.
            Call FilledRectangleMarking(FSideHip)
            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 3
            dpP1.Y = FSideHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)
            ' Shapes the hem of both pieces at the gore line; DartPt1 fills all three dart
            ' arguments because this front has a single gore line.
            Call SkirtFrontPrincessHemShapes(CfHem, FCenterHem, DartPt1, DartPt1, DartPt1, FSideHip, FSideHem)
            ' Allowances are added to both layers only for a positive SeamAll; zero leaves the
            ' pieces without allowance.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LAY_FRONT_SEAMS, colLFront, True)
                Call AddSeams(LAY_SIDE_FRONT, colLSFront, True)
            End If

            ' Labels sit 4 below the waist: Front 1 right of the tip, Side Front 1 right of the
            ' side hip.
            dpP0.X = DartPt1.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LAY_FRONT_SEAMS)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Side Front"
            Call DrawText(dpP0, LAY_SIDE_FRONT)
            ' Moves the side-front layer with (-6, 0) and stores dpP0.X, as it stands after the
            ' call, in gdSideFrontXOffset.
            dpP0.X = -6
            dpP0.Y = 0
            Call SeparatePieces(LAY_SIDE_FRONT, dpP0)
            gdSideFrontXOffset = dpP0.X
        Catch ex As Exception
            ' Reports the failure under this method's name; the steps after the failing one are
            ' not run.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the straight gored back as a center-back piece on LAY_BACK_SEAMS and a side-back
    ''' piece on LAY_SIDE_BACK, following the front's order with mirrored offsets. It has no error
    ''' handler, so an exception reaches the caller. Its kick pleat is drawn only for a zipper
    ''' closure, read after KnitSkirtBackSeams has rewritten LClosure for skirts.
    ''' </summary>
    Friend Sub KnitStraightGoredSkirtBack()

        gActiveCAD.SetLayer(-1, LAY_BACK_SEAMS)
        gActiveCAD.SetColor(-1, colLBack)
        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        'CbHem is calculated here for LBHemSeam, RBHemSeam functions to determine split at hemline
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        ' The gore line starts at LDart1, located from the center-back waist with BDartPosition;
        ' RDart1 copies it, so the dart has no width.
        Call Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
        RDart1.X = LDart1.X
        RDart1.Y = LDart1.Y
        DartPt1.X = RDart1.X
        DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
        ' BCenterHem copies CbHem.Y before KnitSkirtBackSeams lowers CbHem.
        BCenterHem.X = RDart1.X
        BCenterHem.Y = CbHem.Y
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        Select Case udtStyle.LWaist    'raise waist if casing, band, etc not elastic
            ' Casing-type waists delegate to DrawSkirtGoredBackCasing; set-in, facing and gathered
            ' waists work as on the front.
            Case enumSkirtWaist.ElasticLine, enumSkirtWaist.Elastic, enumSkirtWaist.Casing, enumSkirtWaist.Band
                Call DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, LAY_BACK_SEAMS, colLBack, LAY_SIDE_BACK, colLSBack)
            Case enumSkirtWaist.Set_in, enumSkirtWaist.Facing
                Call AddLineBP(CbWaistPt, RDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case enumSkirtWaist.Gathered
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Select Case udtStyle.WaistFit
                    Case enumSkirtFit.Graded
                        BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
                    Case Else
                        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth, BSideWaist)
                End Select
                CbWaistPt.Y = BSideWaist.Y
                LDart1.Y = CbWaistPt.Y
                RDart1.Y = LDart1.Y
                DartPt1.Y = DartPt1.Y - udtSetting.LYokeDepth
                Call AddLineBP(CbWaistPt, LDart1)
        End Select
        ' Must follow the waist step; it lowers CbHem and, for skirts, rewrites LClosure, which
        ' the kick-pleat test below reads.
        Call KnitSkirtBackSeams(CbWaistPt, CbHem)
        Call AddLineBP(LDart1, DartPt1)
        If udtStyle.SideBoxPleat Then
            ' Back gore-line pleat: the extra PleatWidth goes toward larger X, the mirror of the
            ' front.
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
            Call DrawMarkings(dpP0, BCenterHem)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP0.Y = BCenterHem.Y
                dpP1.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = BCenterHem.X
                dpP0.Y = BCenterHem.Y - udtSetting.HemWidth
                dpP1.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
            End If
        End If
        Call FilledRectangleMarking(DartPt1)
        ' Unlike the front, the back kick pleat needs a zipper closure as well as BKickPleat.
        Select Case udtStyle.LClosure
            Case enumClosures.Zipper
                If udtStyle.BKickPleat Then
                    Call DrawBackKickPleat(0)
                End If
        End Select
        gActiveCAD.SetLayer(-1, LAY_SIDE_BACK)
        gActiveCAD.SetColor(-1, colLSBack)
        ' Same waist-edge rule as the side front: skipped for finished-length skirts, and for
        ' other garments drawn only with set-in, gathered or facing waists.
        If giGarmentType = enumGarment.Skirt Then
            Select Case udtStyle.ULength
                Case enumShortsLength.Finished

                Case Else
                    Call AddLineBP(BSideWaist, RDart1)
            End Select
        Else
            Select Case udtStyle.LWaist
                Case enumSkirtWaist.Set_in, enumSkirtWaist.Gathered, enumSkirtWaist.Facing
                    Call AddLineBP(BSideWaist, RDart1)
            End Select
        End If
        Call AddLineBP(RDart1, DartPt1)
        Call FilledRectangleMarking(DartPt1)
        Select Case udtStyle.WaistFit
            Case enumSkirtFit.Graded
                Call AddLineBP(BSideWaist, BSideHip)
            Case Else
                Call AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select
        ' HemlineSweep 3 flares the side hem 1 toward smaller X, mirroring the front's +1.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        If udtStyle.SideBoxPleat Then
            Call DrawMarkings(BSideHip, BSideHem)
            dpP0.X = BSideHip.X + udtSetting.PleatWidth
            dpP0.Y = BSideHip.Y
            dpP1.X = BSideHem.X + udtSetting.PleatWidth
            dpP1.Y = BSideHem.Y
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = BSideHip.X + udtSetting.PleatWidth
            dpP0.Y = BSideHip.Y
            Call AddLineBP(dpP0, BSideHip)
            dpP0.X = BSideHem.X + udtSetting.PleatWidth
            dpP0.Y = BSideHem.Y
            Call DrawMarkings(dpP0, BSideHem)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y
                dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
            End If
        Else
            Call AddLineBP(BSideHip, BSideHem)
        End If
        Call FilledRectangleMarking(BSideHip)
        ' Grainline 3 toward smaller X from the side hip, from 1 below the side waist to 2 above
        ' the side hem.
        dpP0.X = BSideHip.X - 3
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 3
        dpP1.Y = BSideHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)
        'Hemshape of sideback seam
        Call SkirtBackPrincessHemShapes(CbHem, BCenterHem, DartPt1, DartPt1, DartPt1, BSideHip, BSideHem)
        ' Allowances on both back layers only for a positive SeamAll.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LAY_BACK_SEAMS, colLBack, True)
            Call AddSeams(LAY_SIDE_BACK, colLSBack, True)
        End If

        ' Labels 4 below the waist: Back 0.5 and Side Back 5 toward larger X from -gdBodyWidth.
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, LAY_BACK_SEAMS)
        dpP0.X = -(gdBodyWidth - 5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Side Back"
        Call DrawText(dpP0, LAY_SIDE_BACK)

        ' Both back layers move by offsets taken from the front side hip X, which
        ' GetKnitSkirtDimensions refilled above: FSideHip.X - 3 for the side back and FSideHip.X -
        ' 7 for the center back, each resulting dpP0.X being stored. With FSideHip.X 10 these are
        ' 7 and 3.
        dpP0.X = FSideHip.X - 3
        dpP0.Y = 0
        Call SeparatePieces(LAY_SIDE_BACK, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = FSideHip.X - 7
        dpP0.Y = 0
        Call SeparatePieces(LAY_BACK_SEAMS, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Builds the ten-gored front as three pieces: center front on LAY_FRONT_SEAMS out to RDart1, a
    ''' middle panel on LAY_FRONT_PANEL1 between the two gore lines, and a side panel on
    ''' LAY_FRONT_PANEL2 out to the side seam. Every hem is fixed at Y 0, overriding the hemline
    ''' computed first. Errors go to GeneralError under this method's name.
    ''' </summary>
    Friend Sub KnitStraightTenGoredSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, LAY_FRONT_SEAMS)
            gActiveCAD.SetColor(-1, colLFront)
            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
            ' The second gore line lies half the waist left after the first: Locate from RDart1
            ' with (FWaist - FDartPosition) / 2, so FWaist 7 and FDartPosition 3 give 2.
            Call Locate(RDart1, FSideWaist, (FWaist - udtSetting.FDartPosition) / 2, RDart2)
            ' CfHem is reset to (0, 0) after CalcFrontSkirtHemline, so KnitSkirtFrontSeams lowers
            ' it from 0 and the panel hems below all sit at Y 0.
            CfHem.X = 0
            CfHem.Y = 0
            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y
            DartPt1.X = RDart1.X
            DartPt1.Y = RDart1.Y - udtSetting.LFDartLength
            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y
            LDart2.X = RDart2.X
            LDart2.Y = RDart2.Y
            ' Both tips share DartPt1's level; the second sits under RDart2.
            DartPt2.X = RDart2.X
            DartPt2.Y = DartPt1.Y
            FCenterHem.X = RDart1.X
            FCenterHem.Y = CfHem.Y
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = CfHem.Y
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            Select Case udtStyle.LWaist    'raise waist if casing, band, etc not elastic
                Case enumSkirtWaist.ElasticLine, enumSkirtWaist.Elastic, enumSkirtWaist.Casing, enumSkirtWaist.Band
                    ' Casing-type waists: finished-length skirts draw the empire front with
                    ' EmpireTenGoredFront, other skirts only the center-front waist segment, and
                    ' other garments use DrawSkirtTenGoredFrontCasing.
                    If giGarmentType = enumGarment.Skirt Then
                        Select Case udtStyle.ULength
                            Case enumShortsLength.Finished
                                Call EmpireTenGoredFront(CfWaistPt, RDart1, RDart2)
                            Case Else
                                Call AddLineBP(CfWaistPt, RDart1)
                        End Select
                    Else
                        Call DrawSkirtTenGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, RDart2)
                    End If
                Case enumSkirtWaist.Set_in, enumSkirtWaist.Facing
                    Call AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case enumSkirtWaist.Gathered
                    ' A gathered waist records the length first, then lowers the side waist,
                    ' center front, all four gore-line tops and both tips together.
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Select Case udtStyle.WaistFit
                        Case enumSkirtFit.Graded
                            FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
                        Case Else
                            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, FSideWaist)
                    End Select
                    CfWaistPt.Y = FSideWaist.Y
                    RDart1.Y = CfWaistPt.Y
                    LDart1.Y = RDart1.Y
                    RDart2.Y = RDart1.Y
                    LDart2.Y = RDart1.Y
                    DartPt1.Y = DartPt1.Y - udtSetting.LYokeDepth
                    DartPt2.Y = DartPt1.Y
                    Call AddLineBP(CfWaistPt, RDart1)
            End Select
            ' Must follow the waist step, which may have lowered CfWaistPt.Y; CfHem comes back
            ' lowered by CfExtension or FrontHemDepth.
            Call KnitSkirtFrontSeams(CfWaistPt, CfHem)
            'Center seam
            'Dart
            Call AddLineBP(RDart1, DartPt1)
            dpP0.X = DartPt1.X
            dpP0.Y = DartPt1.Y
            Call FilledRectangleMarking(dpP0)
            If udtStyle.FKickPleat Then
                Call DrawFrontKickPleat(0)
            End If
            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LAY_FRONT_SEAMS)
            'Princess Line 1 (from center to side)
            gActiveCAD.SetLayer(-1, LAY_FRONT_PANEL1)
            ' Middle panel from here; its waist edge LDart1 to RDart2 follows the same skirt and
            ' waist rule as the side pieces.
            gActiveCAD.SetColor(-1, colLSFront)
            If giGarmentType = enumGarment.Skirt Then
                Select Case udtStyle.ULength
                    Case enumShortsLength.Finished

                    Case Else
                        Call AddLineBP(LDart1, RDart2)
                End Select
            Else
                Select Case udtStyle.LWaist
                    Case enumSkirtWaist.Set_in, enumSkirtWaist.Gathered, enumSkirtWaist.Facing
                        Call AddLineBP(LDart1, RDart2)
                End Select
            End If
            Call AddLineBP(LDart1, DartPt1)
            Call FilledRectangleMarking(DartPt1)
            Call AddLineBP(RDart2, DartPt2)
            Call FilledRectangleMarking(DartPt2)
            ' The middle panel is labelled Center Front, 0.5 right of the second tip.
            dpP0.X = DartPt2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Center Front"
            Call DrawText(dpP0, LAY_FRONT_PANEL1)
            'grainline
            dpP0.X = DartPt2.X + 1
            ' Panel grainlines run from 1 below the side waist down to Y 1, just above the Y 0
            ' hem.
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = DartPt2.X + 1
            dpP1.Y = 1
            Call DrawGrainline(dpP0, dpP1)
            ' side front, princess line 1 (from side to center)
            gActiveCAD.SetLayer(-1, LAY_FRONT_PANEL2)
            ' Side panel from here, bounded by the second gore line and the side seam.
            gActiveCAD.SetColor(-1, colLSSFront)
            If giGarmentType = enumGarment.Skirt Then
                Select Case udtStyle.ULength
                    Case enumShortsLength.Finished

                    Case Else
                        Call AddLineBP(FSideWaist, LDart2)
                End Select
            Else
                Select Case udtStyle.LWaist
                    Case enumSkirtWaist.Set_in, enumSkirtWaist.Gathered, enumSkirtWaist.Facing
                        Call AddLineBP(FSideWaist, LDart2)
                End Select
            End If
            Call AddLineBP(LDart2, DartPt2)
            Call FilledRectangleMarking(DartPt2)
            Select Case udtStyle.WaistFit
                Case enumSkirtFit.Graded
                    Call AddLineBP(FSideWaist, FSideHip)
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select
            ' HemlineSweep 3 flares the side hem 1 outward, as in the straight gored front.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            'Princess Line 2
            FSideHem.Y = 0
            ' FSideHem.Y has just been fixed at 0 to match the other hems; the side box pleat is
            ' laid out as in the straight gored front.
            If udtStyle.SideBoxPleat Then
                Call DrawMarkings(FSideHip, FSideHem)
                dpP0.X = FSideHip.X - udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                dpP1.X = FSideHem.X - udtSetting.PleatWidth
                dpP1.Y = FSideHem.Y
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = FSideHip.X - udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                Call AddLineBP(dpP0, FSideHip)
                dpP0.X = FSideHem.X - udtSetting.PleatWidth
                dpP0.Y = FSideHem.Y
                Call DrawMarkings(dpP0, FSideHem)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                    Call DrawMarkings(dpP0, dpP1)
                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                    dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                    Call DrawMarkings(dpP0, dpP1)
                End If
            Else
                Call AddLineBP(FSideHip, FSideHem)
            End If
            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y
            Call FilledRectangleMarking(FSideHip)
            ' Side-panel grainline 1.5 right of the side hip.
            dpP0.X = FSideHip.X + 1.5
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 1.5
            dpP1.Y = 1
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Side Front"
            Call DrawText(dpP0, LAY_FRONT_PANEL2)
            'Hemshape of princess line seams
            Call SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, RDart1, LDart1, RDart2, LDart2, DartPt1, DartPt2, FSideHem)
            ' Allowances on all three front layers only for a positive SeamAll.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LAY_FRONT_SEAMS, colLFront, True)
                Call AddSeams(LAY_FRONT_PANEL1, colLSFront, True)
                Call AddSeams(LAY_FRONT_PANEL2, colLSSFront, True)
            End If

            ' The middle panel moves by -6 and the side panel by -11 in X; the center-front layer
            ' is not moved here.
            dpP0.X = -6
            dpP0.Y = 0
            Call SeparatePieces(LAY_FRONT_PANEL1, dpP0)
            dpP0.X = -11
            dpP0.Y = 0
            Call SeparatePieces(LAY_FRONT_PANEL2, dpP0)
        Catch ex As Exception
            ' Reports the failure under this method's name; later steps are not run.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of the ten-gored front, with three layers LAY_BACK_SEAMS, LAY_BACK_PANEL1
    ''' and LAY_BACK_PANEL2 and every hem at Y 0. It has no error handler, and its kick pleat
    ''' depends only on BKickPleat.
    ''' </summary>
    Friend Sub KnitStraightTenGoredSkirtBack()

        gActiveCAD.SetLayer(-1, LAY_BACK_SEAMS)
        gActiveCAD.SetColor(-1, colLBack)
        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
        ' Second gore line at half the back waist left after the first; BWaist 8 and BDartPosition
        ' 3 give 2.5.
        Call Locate(LDart1, BSideWaist, (BWaist - udtSetting.BDartPosition) / 2, LDart2)
        ' CbHem restarts at (CbWaistPt.X, 0); KnitSkirtBackSeams then moves X to -gdBodyWidth and
        ' lowers Y.
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0
        RDart1.X = LDart1.X
        RDart1.Y = LDart1.Y
        RDart2.X = LDart2.X
        RDart2.Y = LDart2.Y
        DartPt1.X = LDart1.X
        DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
        DartPt2.X = LDart2.X
        DartPt2.Y = DartPt1.Y
        ' Panel hem points sit at Y 0 under each tip.
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        Select Case udtStyle.LWaist    'raise waist if casing, band, etc not elastic
            Case enumSkirtWaist.ElasticLine, enumSkirtWaist.Elastic, enumSkirtWaist.Casing, enumSkirtWaist.Band
                ' Casing-type waists: finished-length skirts draw the empire back, other skirts
                ' only the center-back waist segment, other garments DrawSkirtTenGoredBackCasing.
                If giGarmentType = enumGarment.Skirt Then
                    Select Case udtStyle.ULength
                        Case enumShortsLength.Finished
                            Call EmpireTenGoredBack(CbWaistPt, LDart1, LDart2)
                        Case Else
                            Call AddLineBP(CbWaistPt, LDart1)
                    End Select
                Else
                    Call DrawSkirtTenGoredBackCasing(CbWaistPt, BSideWaist, LDart1, LDart2)
                End If
            Case enumSkirtWaist.Set_in, enumSkirtWaist.Facing
                Call AddLineBP(CbWaistPt, LDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case enumSkirtWaist.Gathered
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Select Case udtStyle.WaistFit
                    Case enumSkirtFit.Graded
                        BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
                    Case Else
                        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth, BSideWaist)
                End Select
                CbWaistPt.Y = BSideWaist.Y
                LDart1.Y = CbWaistPt.Y
                RDart1.Y = LDart1.Y
                RDart2.Y = LDart1.Y
                LDart2.Y = LDart1.Y
                DartPt1.Y = DartPt1.Y - udtSetting.LYokeDepth
                DartPt2.Y = DartPt1.Y
                Call AddLineBP(CbWaistPt, LDart1)
        End Select
        ' Must follow the waist step; it lowers CbHem and can rewrite LClosure.
        Call KnitSkirtBackSeams(CbWaistPt, CbHem)
        'Center seam
        Call AddLineBP(LDart1, DartPt1)
        Call FilledRectangleMarking(DartPt1)
        If udtStyle.BKickPleat Then
            Call DrawBackKickPleat(0)
        End If
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, LAY_BACK_SEAMS)
        'Princess Line 1
        gActiveCAD.SetLayer(-1, LAY_BACK_PANEL1)
        ' Middle back panel from here, with the same waist-edge rule as the front panels.
        gActiveCAD.SetColor(-1, colLSBack)
        If giGarmentType = enumGarment.Skirt Then
            Select Case udtStyle.ULength
                Case enumShortsLength.Finished

                Case Else
                    Call AddLineBP(LDart1, RDart2)
            End Select
        Else
            Select Case udtStyle.LWaist
                Case enumSkirtWaist.Set_in, enumSkirtWaist.Gathered, enumSkirtWaist.Facing
                    Call AddLineBP(LDart1, RDart2)
            End Select
        End If
        ' RDart1 equals LDart1 and LDart2 equals RDart2, so each gore line is shared by the two
        ' neighbouring panels.
        Call AddLineBP(RDart1, DartPt1)
        Call FilledRectangleMarking(DartPt1)
        Call AddLineBP(LDart2, DartPt2)
        Call FilledRectangleMarking(DartPt2)
        ' Middle-panel grainline 1 right of the first tip, down to Y 1.
        dpP0.X = DartPt1.X + 1
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = DartPt1.X + 1
        dpP1.Y = 1
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Side Back"
        Call DrawText(dpP0, LAY_BACK_PANEL1)
        'Princess Line 2
        gActiveCAD.SetLayer(-1, LAY_BACK_PANEL2)
        ' Side back panel from here, from the second gore line to the side seam.
        gActiveCAD.SetColor(-1, colLSSBack)
        If giGarmentType = enumGarment.Skirt Then
            Select Case udtStyle.ULength
                Case enumShortsLength.Finished

                Case Else
                    Call AddLineBP(BSideWaist, LDart2)
            End Select
        Else
            Select Case udtStyle.LWaist
                Case enumSkirtWaist.Set_in, enumSkirtWaist.Gathered, enumSkirtWaist.Facing
                    Call AddLineBP(BSideWaist, LDart2)
            End Select
        End If
        Call AddLineBP(RDart2, DartPt2)
        Call FilledRectangleMarking(DartPt2)
        Select Case udtStyle.WaistFit
            Case enumSkirtFit.Graded
                Call AddLineBP(BSideWaist, BSideHip)
            Case Else
                Call AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select
        ' HemlineSweep 3 flares the side hem 1 toward smaller X.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        ' Fixed at Y 0 to match the other back hems.
        BSideHem.Y = 0
        If udtStyle.SideBoxPleat Then
            Call DrawMarkings(BSideHip, BSideHem)
            dpP0.X = BSideHip.X + udtSetting.PleatWidth
            dpP0.Y = BSideHip.Y
            dpP1.X = BSideHem.X + udtSetting.PleatWidth
            dpP1.Y = BSideHem.Y
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = BSideHip.X + udtSetting.PleatWidth
            dpP0.Y = BSideHip.Y
            Call AddLineBP(dpP0, BSideHip)
            dpP0.X = BSideHem.X + udtSetting.PleatWidth
            dpP0.Y = BSideHem.Y
            Call DrawMarkings(dpP0, BSideHem)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y
                dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
            End If
        Else
            Call AddLineBP(BSideHip, BSideHem)
        End If
        Call FilledRectangleMarking(BSideHip)
        ' Side-panel grainline 2 toward smaller X from the side hip.
        dpP0.X = BSideHip.X - 2
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 2
        dpP1.Y = 1
        Call DrawGrainline(dpP0, dpP1)
        ' This panel also takes the label Side Back, 0.5 right of the second tip.
        dpP0.X = DartPt2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Side Back"
        Call DrawText(dpP0, LAY_BACK_PANEL2)
        'Hemshape of princess line seams
        Call SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, LDart1, RDart1, RDart2, LDart2, DartPt1, DartPt2, BSideHem)
        ' Allowances on all three back layers only for a positive SeamAll.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LAY_BACK_SEAMS, colLBack, True)
            Call AddSeams(LAY_BACK_PANEL1, colLSBack, True)
            Call AddSeams(LAY_BACK_PANEL2, colLSSBack, True)
        End If

        ' Back layers move by offsets from the front side hip X: middle panel FSideHip.X - 10,
        ' center back FSideHip.X - 16, side panel FSideHip.X - 6; no offset is stored. With
        ' FSideHip.X 12 these are 2, -4 and 6.
        dpP0.X = FSideHip.X - 10
        dpP0.Y = 0
        Call SeparatePieces(LAY_BACK_PANEL1, dpP0)
        dpP0.X = FSideHip.X - 16
        dpP0.Y = 0
        Call SeparatePieces(LAY_BACK_SEAMS, dpP0)
        dpP0.X = FSideHip.X - 6
        dpP0.Y = 0
        Call SeparatePieces(LAY_BACK_PANEL2, dpP0)
    End Sub
End Module
