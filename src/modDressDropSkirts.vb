Imports cyneRia.modEmpireWaistlines

Module modDressDropSkirts
    ''' <summary>
    ''' Module-level points shared by every routine here. Each style routine rebuilds the ones it
    ''' uses, but values persist between calls, so a point that the current path does not assign
    ''' keeps whatever an earlier routine left in it.
    ''' </summary>
    Dim FPanelHem As New Point2d, BPanelHem As New Point2d, FSidePivot As New Point2d, CenterPivot As New Point2d, BSidePivot As New Point2d
    Dim CfMidHem As New Point2d, CBMidHem As New Point2d, FMidSideHem As New Point2d, BMidSideHem As New Point2d
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are scratch points that each block resets member by member just before
    ''' its drawing calls; CfWaistPt and CbWaistPt are the center waist points that the seam
    ''' routines set and the side-seam drawing reads afterwards.
    ''' </summary>
    Dim dpP0 As New Point2d, dpP1 As New Point2d, dpP2 As New Point2d, CfWaistPt As New Point2d, CbWaistPt As New Point2d
    Dim FCenterHem As New Point2d, BCenterHem As New Point2d, CfHem As New Point2d, CbHem As New Point2d
    Dim FSideWaist As New Point2d, BSideWaist As New Point2d, FSideHip As New Point2d, BSideHip As New Point2d, FSideHem As New Point2d, BSideHem As New Point2d, SideBackHem As New Point2d
    ''' <summary>
    ''' P0 to P2 are scratch points for the side-seam and hem allowance construction of the flared
    ''' front and back.
    ''' </summary>
    Dim P0 As New Point2d, P1 As New Point2d, P2 As New Point2d
    ''' <summary>
    ''' WaistRightDart and WaistLeftDart are the panel seam points on the waist line for the gored
    ''' routines; the two-piece routines set both to one point, and the three-piece routines set
    ''' them to two different points.
    ''' </summary>
    Dim SideFrontHip As New Point2d, SideFrontHem As New Point2d, WaistRightDart As New Point2d, WaistLeftDart As New Point2d
    ''' <summary>
    ''' HemAllowance is chosen by DropSkirtFrontSeams, DropSkirtBackSeams or DressDropSkirtBackSeams
    ''' and read by their hem allowance drawing; LegLength and dAngle are scratch values reused by
    ''' many routines. FExtension and BExtension start from GetExtensions and are replaced for wraps
    ''' and jumpsuits.
    ''' </summary>
    Dim BackFinLength As Double, FrontFinLength As Double, FHip As Double, BHip As Double, LegLength As Double, dAngle As Double, FExtension As Double, BExtension As Double, HemAllowance As Double
    ''' <summary>
    ''' iLayerNum and colLayerColor are handed to every GetLayer call together with a piece number;
    ''' iLayerNum starts at -1.
    ''' </summary>
    Dim iLayerNum As Integer = -1, colLayerColor As Color


    ''' <summary>
    ''' Sets the center front waist point for the chosen length and garment type, picks
    ''' HemAllowance, derives udtStyle.LClosure, and draws the center front edge with its wrap,
    ''' pleat, fold or button-stand details and hem allowance corner. CfHem must already hold the
    ''' center hem from CalcFrontDropSkirtHemline, and the module field FSideHem the side hem,
    ''' because wrap shape 6 and the facing read it. Both parameters are ByRef, so the waist point
    ''' set here reaches the caller's field that the later side-seam drawing uses.
    ''' </summary>
    Friend Sub DropSkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)
        Dim ButtonExt As Double
        ' ButtonExt is 0.25 for buttons narrower than 0.75 and 0.5 for anything wider; it only
        ' enters the wrap extension below.
        If udtSetting.ButtonWidth < 0.75 Then ButtonExt = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then ButtonExt = 0.5
        ' GetExtensions supplies the default extensions; the wrap branches below overwrite
        ' FExtension and BExtension, so this call has to stay ahead of them.
        Call GetExtensions(FExtension, BExtension)
        Dim dPleatWidth As Double = udtSetting.PleatWidth 'get box pleat width

        CfWaistPt.X = 0
        CfWaistPt.Y = 0
        ' Lengths 1 to 3 start the waist at FinLength. The garment-type block below replaces this
        ' on most paths; a DressDrop wrap of length 1 or 2 keeps it.
        Select Case udtStyle.ULength       'get length to Waist Marking
            Case 1, 2, 3
                CfWaistPt.Y = udtSetting.FinLength
        End Select
        'Add Hemline Seam allowance
        If udtStyleText.TrainStyle = "Cut On" Then
            ' A cut-on train always takes the narrow SeamAll allowance, whatever the hem shape.
            HemAllowance = udtSetting.SeamAll
        Else
            ' Only a straight hem (shape 1) with no hemline treatment gets the deeper HemWidth,
            ' and even then a Scarf Hem with no flare depth stays at SeamAll; every other shape
            ' uses SeamAll.
            Select Case udtStyle.HemShape
                Case 1  '"Straight"
                    If udtStyle.HemlineTreatment > 0 Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        Select Case udtStyleText.LStyle
                            Case "Scarf Hem"
                                If udtSetting.FlareDepth = 0 Then
                                    HemAllowance = udtSetting.SeamAll
                                Else
                                    HemAllowance = udtSetting.HemWidth
                                End If
                            Case Else
                                HemAllowance = udtSetting.HemWidth
                        End Select
                    End If
                Case Else
                    HemAllowance = udtSetting.SeamAll
            End Select
        End If
        Select Case giGarmentType
            Case eGarmentType.DressDrop
                ' LClosure is derived from the bodice closure: codes 11 and 12 become 4, which the
                ' drawing below treats as no front closure, and any other code is copied. This
                ' writes into the shared udtStyle, so later readers of LClosure see the derived
                ' value.
                Select Case udtStyle.UClosure
                    Case 11, 12 'Button Front'Seam allowance(1/4 or 1/2)
                        udtStyle.LClosure = 4
                    Case Else
                        udtStyle.LClosure = udtStyle.UClosure 'transfer upper waist closure to lower panel
                End Select
                ' The case comments name the lengths: 4 drop waist, 3 drop hip, 1 and 2 mini and
                ' knee. Each of them can replace the extensions for a wrap.
                Select Case udtStyle.ULength
                    Case 4      'Drop Waist Length Skirt
                        Select Case udtStyleText.LStyle
                            Case "Wrap"
                                ' Wrap extension is DartPtHorz - 1 plus half the button width plus
                                ' ButtonExt; DartPtHorz 4 and ButtonWidth 1 give 4 - 1 + 0.5 + 0.5
                                ' = 4. The back gets no extension, and the hemline-extension
                                ' globals get the same pair, which the flared and draped routines
                                ' add to their hem lengths.
                                FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + ButtonExt) 'CF Hemline Extension for Button on Fold
                                BExtension = 0
                                gdFHemlineExt = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + ButtonExt) 'CF Hemline Extension for Button on Fold
                                gdBHemlineExt = 0
                        End Select
                        ' Drop-waist center height is -(HipDepth - RaiseWaist), shifted by
                        ' CfWaistDepth for styles 2 and 3. HipDepth 8, RaiseWaist 2 and
                        ' CfWaistDepth 1 give -6, -5 and -7 for styles 1, 2 and 3; other style
                        ' values leave the earlier Y.
                        Select Case udtStyle.FWaistStyle
                            Case 1
                                CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case 2
                                CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CfWaistDepth)
                            Case 3
                                CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CfWaistDepth)
                        End Select
                        ' A raise that reaches or passes the origin is clamped: HipDepth 8 with
                        ' RaiseWaist 9 gives +1, which becomes -0.5, so the waist never sits at or
                        ' above Y = 0.
                        If CfWaistPt.Y >= 0 Then CfWaistPt.Y = -0.5
                    Case 3      'Drop Hip Length Skirt
                        Select Case udtStyleText.LStyle
                            Case "Wrap"
                                FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + ButtonExt) 'CF Hemline Extension for Button on Fold
                                BExtension = 0
                                gdFHemlineExt = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + ButtonExt) 'CF Hemline Extension for Button on Fold
                                gdBHemlineExt = 0
                        End Select
                        ' Drop-hip length uses the plain drop height with no waist-style shift and
                        ' no clamp.
                        CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                    Case 1, 2   'Mini and Knee Length Skirt
                        Select Case udtStyleText.LStyle
                            Case "Wrap"
                                FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + ButtonExt) 'CF Hemline Extension for Button on Fold
                                BExtension = 0
                                gdFHemlineExt = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + ButtonExt) 'CF Hemline Extension for Button on Fold
                                gdBHemlineExt = 0
                            Case "Yoked"
                                ' A yoked skirt starts LYokeDepth lower than FinLength, leaving
                                ' room for the yoke above.
                                CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                            Case Else
                                CfWaistPt.Y = udtSetting.FinLength
                        End Select
                End Select
            Case eGarmentType.Jumpsuit
                ' Jumpsuits always take the yoked height, whatever the length or style.
                CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
        End Select

        ' Layer 1 is the skirt front piece; every line below lands on it.
        GetLayer(iLayerNum, colLayerColor, 1)
        Select Case udtStyleText.LStyle
            Case "Wrap"
                ' Wrap: the waist line runs from center front out to FExtension, the outer edge of
                ' the overlap.
                dpP0.X = CfHem.X
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                ' Shape 6 draws no center front line; its curve runs from the extension straight
                ' to the side hem instead.
                If udtStyle.SkirtWrapShape <> 6 Then
                    dpP0.X = CfHem.X
                    dpP0.Y = CfWaistPt.Y
                    DrawCF(dpP0, CfHem)
                End If
                ' Each wrap shape closes the overlap between the waist at FExtension and the hem:
                ' 1 is a rectangle, 2 a straight diagonal to center front at the hem, 3 a straight
                ' edge stopping 3 above the hem and then an arc into center front, 4 one arc from
                ' the waist to the center hem, 6 an arc to FSideHem, and 5 a scalloped edge.
                Select Case udtStyle.SkirtWrapShape
                    Case 1   '"Straight"
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        ' Hem shapes 3 and 5 get a plain line across the overlap; the other shapes
                        ' use the hemline style.
                        If udtStyle.HemShape = 3 Or udtStyle.HemShape = 5 Then
                            AddLineBP(CfHem, dpP1)
                        Else
                            DrawHemline(CfHem, dpP1)
                        End If
                        ' The outer edge runs the full height at FExtension, closing the rectangle
                        ' with the waist and hem lines.
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                    Case 2   '"Plain Curve"
                        ' The plain curve is drawn as one straight line from the extension at the
                        ' waist to center front at the hem.
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)
                    Case 3   '"Extended Curve"
                        ' The straight part stops 3 above the hem; the arc's middle point is 0.25
                        ' lower on the same X, and it ends at center front on the hem.
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 3
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y + 3
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 2.75
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)
                    Case 4   '"Half Circle"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)
                    Case 6 'Curved One Side and Straight the Hemline
                        ' Shape 6 arcs from the extension at the waist, through a point 0.25
                        ' lower, to FSideHem, the side hem placed by the hemline helper.
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        AddArcBP(dpP0, dpP1, FSideHem)
                    Case 5   '12-Point Wrap
                        ' 12-Point wrap: the center front length is split into ten equal steps,
                        ' each an arc whose middle point sits 1/2 past FExtension. A 20-long edge
                        ' gives steps of 2, with arcs ending at waist - 2, waist - 4 and so on
                        ' down to the hem.
                        LegLength = LINELENGTH(CfWaistPt, CfHem)
                        Dim InchIncrement As Double = LegLength / 10
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        For i As Integer = 1 To 10
                            dpP1.X = FExtension + 1 / 2
                            dpP1.Y = dpP0.Y - InchIncrement / 2
                            dpP2.X = FExtension
                            dpP2.Y = dpP0.Y - InchIncrement
                            AddArcBP(dpP0, dpP1, dpP2)
                            ' Moving the start to the end of the arc just drawn makes the ten arcs
                            ' join end to end.
                            dpP0.Y = dpP0.Y - InchIncrement
                        Next
                        ' The scalloped edge is closed by a straight hem from center front to the
                        ' extension.
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        AddLineBP(CfHem, dpP0)
                End Select
                ' The hem allowance corner under a wrap is drawn only for a straight hem, no
                ' treatment, a nonzero SeamAll and the straight wrap shape: a vertical at
                ' FExtension + SeamAll from the hem down HemAllowance, then a horizontal at that
                ' depth back to center front.
                If udtStyleText.HemShape = "Straight" Then
                    If udtStyle.HemlineTreatment = 0 Then 'no hemline treatment
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    End If
                End If
            Case Else
                ' Closure groups: 0, 4, 5 and 6 leave center front closed, 1, 2, 7, 8 and 14 add a
                ' button stand, 3, 9 and 10 cut center front as a seam with an optional kick
                ' pleat, and 13 is the yoke. Other codes draw no center front edge here.
                Select Case udtStyle.LClosure
                    Case 0, 4, 5, 6 'None Closure
                        ' Box pleat: the pleat lies past center front at X = dPleatWidth, and its
                        ' hem corner drops CfExtension below the hem; pleat width 2 and
                        ' CfExtension 0.5 put that corner at (2, hem - 0.5).
                        If udtStyle.CFBoxPleat = True Then
                            dpP0.X = CfHem.X
                            dpP0.Y = CfWaistPt.Y
                            DrawCF(dpP0, CfHem)
                            dpP0.X = dPleatWidth 'draw box pleat along cf
                            dpP0.Y = CfWaistPt.Y
                            dpP1.X = dPleatWidth
                            dpP1.Y = CfHem.Y
                            AddLineBP(dpP0, dpP1)
                            dpP1.X = dPleatWidth
                            dpP1.Y = CfWaistPt.Y
                            ' The waist line across the pleat starts at CfWaistPt itself.
                            AddLineBP(CfWaistPt, dpP1)
                            dpP1.X = dPleatWidth
                            dpP1.Y = CfHem.Y - udtSetting.CfExtension
                            ' A hemline treatment other than Godets gets a plain line across the
                            ' pleat hem; otherwise the hemline style is used.
                            If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                AddLineBP(CfHem, dpP1)
                            Else
                                DrawHemline(CfHem, dpP1)
                            End If
                        End If
                        If udtStyle.CFBoxPleat = False Then
                            'Plain or Gored CF Panel
                            Select Case udtStyleText.LStyle
                                Case "Straight Gored", "Flared Gored"
                                    ' Gore counts 1 and 3 put center front on a fold; 2 and 4 cut
                                    ' it as a seam with a plain line.
                                    Select Case udtStyle.NumGores
                                        Case 1, 3 'place on fold
                                            dpP0.X = CfHem.X
                                            dpP0.Y = CfWaistPt.Y
                                            DrawCF(dpP0, CfHem)
                                            ' Last fills glEHandle0 right after DrawCF, and that
                                            ' handle is tagged by SetMirrorLineXData; keep these
                                            ' calls adjacent so the fold line is the one tagged.
                                            gActiveCAD.Last(glEHandle0)
                                            SetMirrorLineXData(glEHandle0)
                                            dpP0.X = CfHem.X
                                            dpP0.Y = CfHem.Y + 2
                                            ' The place-on-fold text sits on center front, 2 above
                                            ' the hem.
                                            DrawPlaceOnFoldText(dpP0)
                                            dpP1.X = 0
                                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                            ' A SeamAll-long mark rises from the center waist
                                            ' point along center front; it is drawn even when
                                            ' SeamAll is 0, when it has zero length.
                                            DrawHemlineSeam(CfWaistPt, dpP1)
                                        Case 2, 4 'not place on fold
                                            dpP0.X = CfHem.X
                                            dpP0.Y = CfWaistPt.Y
                                            AddLineBP(dpP0, CfHem)
                                    End Select
                                Case Else
                                    dpP0.X = CfHem.X
                                    ' Styles that are not gored always put center front on the
                                    ' fold, tagged the same way.
                                    dpP0.Y = CfWaistPt.Y
                                    DrawCF(dpP0, CfHem)
                                    gActiveCAD.Last(glEHandle0)
                                    SetMirrorLineXData(glEHandle0)
                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y + 2
                                    DrawPlaceOnFoldText(dpP0)
                                    dpP1.X = 0
                                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                    DrawHemlineSeam(CfWaistPt, dpP1)
                            End Select
                        End If
                        ' Center front hem allowances. With a box pleat the corner sits
                        ' dPleatWidth + SeamAll out and CfExtension + HemAllowance below the hem,
                        ' and only when the hemline treatment text is None.
                        If udtSetting.SeamAll > 0 Then
                            If udtStyle.CFBoxPleat = True Then 'box pleat seam allowance 
                                If udtStyleText.HemlineTreatment = "None" Then
                                    dpP0.X = dPleatWidth + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = dPleatWidth + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - (udtSetting.CfExtension + HemAllowance)
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y - (udtSetting.CfExtension + HemAllowance)
                                    dpP1.X = dPleatWidth + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - (udtSetting.CfExtension + HemAllowance)
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If
                            Else
                                Select Case udtStyleText.LStyle 'cf panel gored
                                    Case "Straight Gored", "Flared Gored"
                                        Select Case udtStyle.NumGores
                                            Case 1, 3 'place on fold
                                                ' With a treatment other than Godets the fold-side
                                                ' mark drops CfExtension + SeamAll; otherwise it
                                                ' drops HemAllowance.
                                                If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then 'hemline treatment
                                                    dpP1.X = 0
                                                    dpP1.Y = CfHem.Y - (udtSetting.CfExtension + udtSetting.SeamAll)
                                                    DrawHemlineSeam(CfHem, dpP1)
                                                Else
                                                    dpP1.X = 0
                                                    dpP1.Y = CfHem.Y - HemAllowance
                                                    DrawHemlineSeam(CfHem, dpP1)
                                                End If
                                            Case 2, 4 'not place on fold
                                                If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                                    ' Not on a fold: a vertical at X = SeamAll marks the
                                                    ' allowance past the center seam, and without a
                                                    ' treatment a horizontal at the hem depth joins it
                                                    ' back to X = 0.
                                                    dpP0.X = udtSetting.SeamAll
                                                    dpP0.Y = CfHem.Y
                                                    dpP1.X = udtSetting.SeamAll
                                                    dpP1.Y = CfHem.Y - (udtSetting.CfExtension + udtSetting.SeamAll)
                                                    DrawHemlineSeam(dpP0, dpP1)
                                                Else
                                                    dpP0.X = udtSetting.SeamAll
                                                    dpP0.Y = CfHem.Y
                                                    dpP1.X = udtSetting.SeamAll
                                                    dpP1.Y = CfHem.Y - HemAllowance
                                                    DrawHemlineSeam(dpP0, dpP1)
                                                    dpP0.X = udtSetting.SeamAll
                                                    dpP0.Y = CfHem.Y - HemAllowance
                                                    dpP1.X = 0
                                                    dpP1.Y = CfHem.Y - HemAllowance
                                                    DrawHemlineSeam(dpP0, dpP1)
                                                End If
                                        End Select
                                    Case Else
                                        ' Unsplit styles use the same fold-side drop rule as gore
                                        ' counts 1 and 3.
                                        If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then 'hemline treatment
                                            dpP1.X = 0
                                            dpP1.Y = CfHem.Y - (udtSetting.CfExtension + udtSetting.SeamAll)
                                            DrawHemlineSeam(CfHem, dpP1)
                                        Else
                                            dpP1.X = 0
                                            dpP1.Y = CfHem.Y - HemAllowance
                                            DrawHemlineSeam(CfHem, dpP1)
                                        End If
                                End Select
                            End If
                        End If
                    Case 1, 2, 7, 8, 14 'Button Front
                        ' Button front: center front is drawn as the center line and the strip out
                        ' to FExtension becomes the button stand, closed by waist, hem and outer
                        ' lines.
                        dpP0.X = CfHem.X
                        dpP0.Y = CfWaistPt.Y
                        DrawCF(dpP0, CfHem)
                        dpP0.X = CfHem.X
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        '"None" or "Slit"(Hemline treatment)
                        If udtStyleText.HemlineTreatment = "None" Then
                            ' With no treatment a straight hem uses the hemline style across the
                            ' stand; any other shape or treatment gets a plain line.
                            Select Case udtStyle.HemShape
                                Case 1  '"Straight"
                                    DrawHemline(CfHem, dpP1)
                                Case Else
                                    AddLineBP(CfHem, dpP1)
                            End Select
                        Else
                            AddLineBP(CfHem, dpP1)
                        End If

                        'Draw line from CfHem to WaistExtension
                        dpP0.X = FExtension
                        ' The outer edge of the stand runs from the hem back up to the waist at
                        ' FExtension.
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                        'Add seam allowance to bottom of button extension
                        If udtStyleText.HemShape = "Straight" Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                If udtSetting.SeamAll > 0 Then
                                    ' Corner example: FExtension 1.5, SeamAll 0.5, HemAllowance 2
                                    ' and hem Y -30 give a vertical at X = 2 from -30 to -32 and a
                                    ' horizontal at Y = -32 from center front to X = 2.
                                    dpP0.X = FExtension + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y - HemAllowance
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If
                            End If
                        End If
                    Case 3, 9, 10
                        ' Center front seam closures: center front is a plain cut line, and the
                        ' allowance corner still uses FExtension as its width; unlike the button
                        ' front, no hemline-treatment test applies.
                        dpP0.X = CfHem.X
                        dpP0.Y = CfWaistPt.Y
                        AddLineBP(dpP0, CfHem)
                        'Add seam allowance to bottom of hemline
                        If udtStyleText.HemShape = "Straight" Then
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                        ' The front kick pleat is drawn at the hem Y only when FKickPleat is set.
                        If udtStyle.FKickPleat Then DrawFrontKickPleat(CfHem.Y)
                    Case 13 'YOKE
                        'transfer Waist to to Front Panel and Extend CF to Hip Yoke
                        dpP0.X = CfHem.X
                        ' Yoke closure: the same stand outline as the button front, but the hem
                        ' across the stand always uses the hemline style and the allowance corner
                        ' needs only a nonzero SeamAll.
                        dpP0.Y = CfWaistPt.Y
                        DrawCF(dpP0, CfHem)
                        dpP0.X = CfHem.X
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        DrawHemline(CfHem, dpP1)

                        'Draw line from CfHem to WaistExtension
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                        'Add seam allowance to bottom of button extension
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = FExtension + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y - HemAllowance
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
        End Select
        ' Wraps other than the straight shape get a facing built from the center waist, center
        ' hem, side hem and extension; FSideHem here is the module field filled by the hemline
        ' helper.
        If udtStyleText.LStyle = "Wrap" And udtStyleText.SkirtWrapShape <> "Straight" Then
            Call SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)
        End If

        GetLayer(iLayerNum, colLayerColor, 1)
    End Sub

    ''' <summary>
    ''' Back counterpart of DropSkirtFrontSeams. DressDrop garments are handed whole to
    ''' DressDropSkirtBackSeams; every other garment type is handled here on the back layer, with
    ''' center back at -gdBodyWidth, HemAllowance chosen by style, and the center back edge drawn
    ''' according to udtStyle.LClosure. CbHem must already hold the center back hem.
    ''' </summary>
    Friend Sub DropSkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)

        If giGarmentType = eGarmentType.DressDrop Then
            Call DressDropSkirtBackSeams(CbWaistPt, CbHem)
        Else
            GetLayer(iLayerNum, colLayerColor, 2)
            ' GetExtensions gives the defaults; the jumpsuit branch below zeroes both extensions
            ' afterwards.
            Call GetExtensions(FExtension, BExtension)
            Dim dPleatWidth As Double = udtSetting.PleatWidth 'get box pleat width

            ' Center back sits at -gdBodyWidth; the back piece runs from there toward its side at
            ' -(gdBodyWidth - BHip).
            CbWaistPt.X = -gdBodyWidth
            Select Case udtStyle.ULength       'get length to Waist Marking
                Case 1, 2, 3
                    CbWaistPt.Y = udtSetting.FinLength
            End Select

            Select Case giGarmentType
                Case eGarmentType.DressDrop
                    'transfer Waist to to Back Panel and Extend CB
                    Select Case udtStyle.UClosure
                        Case 11, 12 'Button Front'Seam allowance(1/4 or 1/2)
                            udtStyle.LClosure = 4
                        Case Else
                            udtStyle.LClosure = udtStyle.UClosure 'transfer upper waist closure to lower panel
                    End Select
                    Select Case udtStyle.ULength
                        Case 1, 2
                            Select Case udtStyleText.LStyle
                                Case "Yoked"
                                    CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                                Case Else
                                    CbWaistPt.Y = udtSetting.FinLength
                            End Select
                        Case 3 ' Empire Length Dress Back Empire Length Skirt Panel
                            Call GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
                        Case 4      'Drop Waist Length Skirt
                            Select Case udtStyle.BWaistStyle
                                Case 1
                                    CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                Case 2
                                    CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CbWaistDepth)
                                Case 3
                                    CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CbWaistDepth)
                            End Select
                            If CbWaistPt.Y >= 0 Then CbWaistPt.Y = -0.5
                    End Select
                Case eGarmentType.Jumpsuit
                    ' Jumpsuits have no front or back extension, and their waist is the yoked
                    ' height.
                    FExtension = 0
                    BExtension = 0
                    CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
            End Select

            'Add Hemline Seam allowance to hemline
            Select Case udtStyleText.LStyle
                ' Wrap skirts: the straight wrap shape takes HemWidth and other shapes SeamAll.
                ' With SeamAll 0 HemAllowance keeps its earlier value, which nothing below reads,
                ' since every use sits inside a SeamAll > 0 test.
                Case "Wrap"
                    Select Case udtStyleText.SkirtWrapShape
                        Case "Straight"
                            If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.HemWidth
                        Case Else
                            If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.SeamAll
                    End Select
                Case Else
                    'Add Hemline Seam allowance
                    If udtStyle.HemlineTreatment > 0 Then 'Add seam allowance if hemline treatment (back of gore seam with slit)
                        If udtSetting.SeamAll > 0 Then
                            HemAllowance = udtSetting.SeamAll
                        End If
                    Else
                        If udtStyleText.TrainStyle = "Cut On" Then
                            HemAllowance = udtSetting.SeamAll
                        Else
                            ' Same rule as the front: only a straight, untreated hem gets
                            ' HemWidth, unless it is a Scarf Hem with no flare depth; a cut-on
                            ' train or any other shape takes SeamAll.
                            Select Case udtStyle.HemShape
                                Case 1  '"Straight"
                                    If udtStyle.HemlineTreatment > 0 Then 'Add seam Allowance if hemline treatment
                                        HemAllowance = udtSetting.SeamAll
                                    Else
                                        Select Case udtStyleText.LStyle  'only the back panel of a gored hemline
                                            Case "Scarf Hem"
                                                If udtSetting.FlareDepth = 0 Then
                                                    HemAllowance = udtSetting.SeamAll
                                                Else
                                                    HemAllowance = udtSetting.HemWidth
                                                End If
                                            Case Else
                                                HemAllowance = udtSetting.HemWidth
                                        End Select
                                    End If
                                Case Else
                                    HemAllowance = udtSetting.SeamAll
                            End Select
                        End If
                    End If
            End Select

            ' Codes 0, 1, 2, 5, 7, 8, 13 and 14, which include the front button and yoke codes,
            ' give no center back opening; 3, 9 and 10 draw center back as a seam, 4 adds the kick
            ' pleat, and 6 adds a BExtension strip.
            Select Case udtStyle.LClosure
                Case 0, 1, 2, 5, 7, 8, 13, 14 'None Closure
                    If udtStyle.CbBoxPleat = True Then
                        ' The back box pleat lies outside center back at -(gdBodyWidth +
                        ' dPleatWidth), mirroring the front pleat at +dPleatWidth, with its hem
                        ' corner CbExtension below the hem.
                        dpP0.X = -(gdBodyWidth + dPleatWidth) 'draw box pleat
                        dpP0.Y = CbWaistPt.Y
                        dpP1.X = -(gdBodyWidth + dPleatWidth)
                        dpP1.Y = CbHem.Y - udtSetting.CbExtension
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = -(gdBodyWidth + dPleatWidth)
                        dpP1.Y = CbWaistPt.Y
                        AddLineBP(CbWaistPt, dpP1)
                        dpP1.X = -(gdBodyWidth + dPleatWidth)
                        dpP1.Y = CbHem.Y - udtSetting.CbExtension
                        ' Any hemline treatment gets a plain line across the pleat hem; otherwise
                        ' the hemline style is used.
                        If udtStyle.HemlineTreatment > 0 Then
                            AddLineBP(CbHem, dpP1)
                        Else
                            DrawHemline(CbHem, dpP1)
                        End If
                    End If
                    ' Gore counts 1 and 3 fold at center back and 2 and 4 seam it; styles that are
                    ' not gored always fold.
                    If udtStyleText.LStyle = "Straight Gored" Or udtStyleText.LStyle = "Flared Gored" Then 'cf panel gored
                        Select Case udtStyle.NumGores
                            Case 1, 3 'place on back fold
                                DrawCB(CbWaistPt, CbHem)
                                ' The handle from Last is read right after DrawCB and tagged as
                                ' the mirror line; keep these calls together so the fold line is
                                ' the one tagged.
                                gActiveCAD.Last(glEHandle0)
                                SetMirrorLineXData(glEHandle0)
                                ' The fold text sits 0.5 in from center back and 4 above the hem.
                                dpP0.X = -(gdBodyWidth - 0.5)
                                dpP0.Y = CbHem.Y + 4
                                DrawPlaceOnFoldText(dpP0)
                            Case 2, 4 'not place on back fold
                                AddLineBP(CbWaistPt, CbHem)
                        End Select
                    Else
                        DrawCB(CbWaistPt, CbHem)
                        gActiveCAD.Last(glEHandle0)
                        SetMirrorLineXData(glEHandle0)
                        dpP0.X = -(gdBodyWidth - 0.5)
                        dpP0.Y = CbHem.Y + 4
                        DrawPlaceOnFoldText(dpP0)
                    End If
                    'Seam Allowances
                    'fold line at center back
                    'Draw CB and seam allowance
                    If udtSetting.SeamAll > 0 Then
                        ' This box pleat allowance uses HemWidth, not HemAllowance: the corner is
                        ' SeamAll past the pleat line and CbExtension + HemWidth below the hem,
                        ' drawn only when the treatment text is None.
                        If udtStyle.CbBoxPleat = True Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                'seamline along cforCB
                                dpP0.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                                dpP0.Y = CbHem.Y
                                dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                                dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
                                DrawHemlineSeam(dpP0, dpP1)
                                'seamline along hemline
                                dpP0.X = CbHem.X
                                dpP0.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
                                dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                                dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        Else
                            'CB Seam allowance
                            Select Case udtStyleText.LStyle
                                Case "Straight Gored", "Flared Gored"
                                    ' Fold cases draw a SeamAll-long mark up from the center back
                                    ' waist, then a hem mark of SeamAll with a treatment or
                                    ' HemWidth without. Seam cases draw a vertical SeamAll outside
                                    ' center back and, without a treatment, a horizontal back to
                                    ' center back.
                                    Select Case udtStyle.NumGores
                                        Case 1, 3 'place on back fold
                                            'draws a hemline allowance on back waistline
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                            DrawCB(CbWaistPt, dpP1)
                                            If udtStyle.HemlineTreatment > 0 Then
                                                dpP0.X = CbWaistPt.X
                                                dpP0.Y = CbHem.Y
                                                dpP1.X = CbWaistPt.X
                                                dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                                DrawHemlineSeam(dpP0, dpP1)
                                            Else
                                                dpP0.X = CbWaistPt.X
                                                dpP0.Y = CbHem.Y
                                                dpP1.X = CbWaistPt.X
                                                dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                                DrawHemlineSeam(dpP0, dpP1)
                                            End If
                                        Case 2, 4 'not place on back fold
                                            If udtStyle.HemlineTreatment > 0 Then
                                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                                dpP0.Y = CbHem.Y
                                                dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                                dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                                DrawHemlineSeam(dpP0, dpP1)
                                            Else
                                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                                dpP0.Y = CbHem.Y
                                                dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                                dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                                DrawHemlineSeam(dpP0, dpP1)
                                                dpP0.X = CbWaistPt.X
                                                dpP0.Y = CbHem.Y - udtSetting.HemWidth
                                                dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                                dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                                DrawHemlineSeam(dpP0, dpP1)
                                            End If
                                    End Select
                                Case Else
                                    ' A cut-on train gets no center back allowance marks here;
                                    ' otherwise the hem mark drops HemAllowance.
                                    If udtStyleText.TrainStyle <> "Cut On" Then
                                        'draws a hemline allowance on back waistline
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        DrawCB(CbWaistPt, dpP1)
                                        If udtStyle.HemlineTreatment > 0 Then
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                            DrawHemlineSeam(dpP0, dpP1)
                                        Else
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                        End If
                                    End If
                            End Select
                        End If
                    End If
                Case 3, 9, 10
                    ' Center back seam closures: center back is a line, and any box pleat sits
                    ' dPleatWidth further out from it.
                    DrawCB(CbWaistPt, CbHem)
                    If udtStyle.CbBoxPleat = True Then
                        dpP0.X = CbWaistPt.X - dPleatWidth
                        dpP0.Y = CbWaistPt.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = CbHem.Y - udtSetting.CbExtension
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = CbWaistPt.X - dPleatWidth
                        dpP1.Y = CbWaistPt.Y
                        AddLineBP(CbWaistPt, dpP1)
                        dpP1.X = CbWaistPt.X - dPleatWidth
                        dpP1.Y = CbHem.Y - udtSetting.CbExtension
                        If udtStyle.HemlineTreatment > 0 Then
                            AddLineBP(CbHem, dpP1)
                        Else
                            DrawHemline(CbHem, dpP1)
                        End If
                    End If
                    If udtSetting.SeamAll > 0 Then
                        If udtStyle.CbBoxPleat = True Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                'seamline along cf
                                dpP0.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll) 'seam line along cf
                                dpP0.Y = CbHem.Y
                                dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                                dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
                                DrawHemlineSeam(dpP0, dpP1)
                                'seamline along hemline
                                dpP0.X = CbHem.X
                                dpP0.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
                                dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                                dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        Else
                            'draws a hemline allowance on back waistline
                            dpP1.X = CbWaistPt.X
                            ' Without a pleat two marks run along center back: one SeamAll above
                            ' the waist and one HemAllowance below the hem.
                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawCB(CbWaistPt, dpP1)
                            dpP1.X = CbHem.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawCB(CbHem, dpP1)
                        End If
                    End If
                Case 4 'Center Back Kick Pleat
                    ' Kick pleat: center back is a plain line, and the allowance corner sits
                    ' BExtension + SeamAll outside it; BExtension 1 and SeamAll 0.5 put the
                    ' vertical 1.5 left of center back.
                    AddLineBP(CbWaistPt, CbHem)
                    If udtStyle.BKickPleat = True Then DrawBackKickPleat(CbHem.Y) 'BACK KICK PLEAT 
                    'draws a hemline allowance on back waistline
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CbHem.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If

                Case 6 'Yoke
                    ' Closure code 6: center back plus a strip BExtension wide outside it, closed
                    ' by a waist line and a hemline, with the same allowance corner as the kick
                    ' pleat.
                    DrawCB(CbWaistPt, CbHem)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = -(gdBodyWidth + BExtension)
                    dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1) 'Left Center Back

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = CbHem.X
                    dpP1.Y = CbWaistPt.Y
                    AddLineBP(dpP0, dpP1) 'Left Yoke Line

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbHem.Y
                    DrawHemline(dpP0, CbHem) 'Left Center Hemline


                    'draws a hemline allowance on back waistline
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CbHem.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If

            End Select

            GetLayer(iLayerNum, colLayerColor, 2)
        End If

    End Sub
    ''' <summary>
    ''' Center back edge for DressDrop garments. It works like DropSkirtBackSeams but picks the edge
    ''' by udtStyle.BClosure, and HemAllowance falls to SeamAll whenever there is a hemline
    ''' treatment or a hem that is not straight. It selects the back layer, places CbWaistPt by
    ''' length and waist style, and draws the center back fold, pleat, kick pleat or extension strip
    ''' with its hem allowance marks.
    ''' </summary>
    Friend Sub DressDropSkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)

        GetLayer(iLayerNum, colLayerColor, 2)
        Call GetExtensions(FExtension, BExtension)
        Dim dPleatWidth As Double = udtSetting.PleatWidth 'get box pleat width

        ' Center back sits at -gdBodyWidth, as in the generic back routine.
        CbWaistPt.X = -gdBodyWidth
        Select Case udtStyle.ULength       'get length to Waist Marking
            Case 1, 2
                CbWaistPt.Y = udtSetting.FinLength
            ' Length 3 puts the back waist at the drop height -(HipDepth - RaiseWaist).
            Case 3
                CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
        End Select

        Select Case giGarmentType
            Case eGarmentType.DressDrop
                'transfer Waist to to Back Panel and Extend CB
                Select Case udtStyle.UClosure
                    Case 11, 12 'Button Front'Seam allowance(1/4 or 1/2)
                        udtStyle.LClosure = 4
                    Case Else
                        udtStyle.LClosure = udtStyle.UClosure 'transfer upper waist closure to lower panel
                End Select
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                            Case Else
                                CbWaistPt.Y = udtSetting.FinLength
                        End Select
                    Case 3 ' Empire Length Dress Back Empire Length Skirt Panel
                        Call GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
                        CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                    Case 4      'Drop Waist Length Skirt
                        ' Drop-waist back height follows the front rule with CbWaistDepth:
                        ' HipDepth 8, RaiseWaist 2 and CbWaistDepth 1 give -6, -5 and -7 for
                        ' styles 1, 2 and 3.
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case 2
                                CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CbWaistDepth)
                            Case 3
                                CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CbWaistDepth)
                        End Select
                        ' A back waist at or above the origin is clamped to -0.5, as on the front.
                        If CbWaistPt.Y >= 0 Then CbWaistPt.Y = -0.5
                End Select
            Case eGarmentType.Jumpsuit
                FExtension = 0
                BExtension = 0
                CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
        End Select
        'Add Hemline Seam allowance to hemline
        Select Case udtStyleText.LStyle
            Case "Wrap"
                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.HemWidth
                    Case Else
                        If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.SeamAll
                End Select
            ' Any treatment or a hem shape other than 1 takes SeamAll here when SeamAll is
            ' nonzero; only a straight, untreated hem reaches the HemWidth choice, where a cut-on
            ' train or a flat Scarf Hem still gets SeamAll.
            Case Else
                'Add Hemline Seam allowance
                If udtStyle.HemlineTreatment > 0 Or udtStyle.HemShape <> 1 Then
                    If udtSetting.SeamAll > 0 Then
                        HemAllowance = udtSetting.SeamAll
                    End If
                Else
                    If udtStyleText.TrainStyle = "Cut On" Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        Select Case udtStyle.HemShape
                            Case 1  '"Straight"
                                If udtStyle.HemlineTreatment > 0 Then 'Add seam Allowance if hemline treatment
                                    HemAllowance = udtSetting.SeamAll
                                Else
                                    Select Case udtStyleText.LStyle  'only the back panel of a gored hemline
                                        Case "Scarf Hem"
                                            If udtSetting.FlareDepth = 0 Then
                                                HemAllowance = udtSetting.SeamAll
                                            Else
                                                HemAllowance = udtSetting.HemWidth
                                            End If
                                        Case Else
                                            HemAllowance = udtSetting.HemWidth
                                    End Select
                                End If
                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select
                    End If
                End If
        End Select

        ' BClosure, not LClosure, picks the center back treatment for DressDrop garments; values
        ' not listed draw no center back edge.
        Select Case udtStyle.BClosure
            ' Center back pleat: an optional box pleat outside center back, then center back as a
            ' fold for unsplit styles and gore counts 1 and 3, or a plain line for gore counts 2
            ' and 4.
            Case eBackClosures.CenterBackPleat 'Center Back Pleat
                If udtStyle.CbBoxPleat = True Then
                    dpP0.X = -(gdBodyWidth + dPleatWidth) 'draw box pleat
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = -(gdBodyWidth + dPleatWidth)
                    dpP1.Y = CbHem.Y - udtSetting.CbExtension
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -(gdBodyWidth + dPleatWidth) 'draw box pleat along CB from WaistPt
                    dpP1.Y = CbWaistPt.Y
                    AddLineBP(CbWaistPt, dpP1)
                    dpP1.X = -(gdBodyWidth + dPleatWidth)
                    dpP1.Y = CbHem.Y - udtSetting.CbExtension
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(CbHem, dpP1)
                    Else
                        DrawHemline(CbHem, dpP1)
                    End If
                End If
                'Draw the center back fold and back waist seam if back closure is cbgored
                If udtStyleText.LStyle = "Straight Gored" Or udtStyleText.LStyle = "Flared Gored" Then 'cb panel gored
                    Select Case udtStyle.NumGores
                        Case 1, 3 'place on back fold
                            DrawCB(CbWaistPt, CbHem)
                            ' With a box pleat the outline runs out to -(gdBodyWidth +
                            ' dPleatWidth), past center back, and the center back line is not
                            ' tagged as the mirror line.
                            If udtStyle.CbBoxPleat = False Then
                                gActiveCAD.Last(glEHandle0)
                                SetMirrorLineXData(glEHandle0)
                            End If
                            ' The fold text sits 0.5 in from center back and 4 above the hem,
                            ' whether or not the line was tagged.
                            dpP0.X = -(gdBodyWidth - 0.5)
                            dpP0.Y = CbHem.Y + 4
                            DrawPlaceOnFoldText(dpP0)
                        Case 2, 4 'not place on back fold
                            AddLineBP(CbWaistPt, CbHem)
                    End Select
                Else
                    'Else Wrap or Yoke
                    DrawCB(CbWaistPt, CbHem)
                    If udtStyle.CbBoxPleat = False Then
                        gActiveCAD.Last(glEHandle0)
                        SetMirrorLineXData(glEHandle0)
                    End If
                    dpP0.X = -(gdBodyWidth - 0.5)
                    dpP0.Y = CbHem.Y + 4
                    DrawPlaceOnFoldText(dpP0)
                End If
                'Add seam allowance to center back pleat
                If udtSetting.SeamAll > 0 Then
                    ' This box pleat allowance uses HemAllowance, so its corner is SeamAll past
                    ' the pleat and CbExtension + HemAllowance below the hem.
                    If udtStyle.CbBoxPleat = True Then
                        If udtStyleText.HemlineTreatment = "None" Then 'seamline along hemline
                            dpP0.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                            dpP0.Y = CbHem.Y
                            dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            'seamline along hemline
                            dpP0.X = CbHem.X
                            dpP0.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    Else
                        ' Without a pleat the allowance marks follow the generic routine, but the
                        ' hem drop uses HemAllowance wherever that routine uses HemWidth.
                        Select Case udtStyleText.LStyle
                            Case "Straight Gored", "Flared Gored"
                                Select Case udtStyle.NumGores
                                    Case 1, 3 'place on fold
                                        'draws a hemline allowance on back waistline
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        DrawHemlineSeam(CbWaistPt, dpP1)
                                        If udtStyle.HemlineTreatment > 0 Then
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                            DrawHemlineSeam(dpP0, dpP1)
                                        Else
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                        End If
                                    Case 2, 4 'not place on fold 
                                        If udtStyle.HemlineTreatment > 0 Then
                                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                            DrawHemlineSeam(dpP0, dpP1)
                                        Else
                                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y - HemAllowance
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                        End If
                                End Select
                            Case Else
                                If udtStyleText.TrainStyle <> "Cut On" Then
                                    'Draw the center back hemline
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                    DrawHemlineSeam(CbWaistPt, dpP1)
                                    If udtStyle.HemlineTreatment > 0 Then
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                        DrawHemlineSeam(dpP0, dpP1)
                                    Else
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                End If
                        End Select
                    End If
                End If
            Case eBackClosures.CenterBackKickPleat
                ' When udtStyle.TrainStyle is 1 neither the center back line nor its allowance
                ' corner is drawn; the kick pleat still follows BKickPleat.
                If udtStyle.TrainStyle <> 1 Then AddLineBP(CbWaistPt, CbHem)
                If udtStyle.BKickPleat = True Then DrawBackKickPleat(CbHem.Y) 'BACK KICK PLEAT 
                'draws a hemline allowance on back waistline
                If udtStyle.TrainStyle <> 1 Then
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CbHem.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
            ' Back closure codes 3 and 4 draw the BExtension strip beside center back, closed at
            ' the waist and hem, with the same allowance corner as the kick pleat.
            Case 3, 4
                DrawCB(CbWaistPt, CbHem)

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                dpP1.X = CbHem.X
                dpP1.Y = CbWaistPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                DrawHemline(dpP0, CbHem)

                If udtSetting.SeamAll > 0 Then
                    dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select
        GetLayer(iLayerNum, colLayerColor, 2)

    End Sub

    ''' <summary>
    ''' Straight front: hip, side points and hemline first, then the center edge, then the waist
    ''' line, side seam or side box pleat, and hem, then label 108, seams and finally the back.
    ''' </summary>
    Friend Sub DropSkirtStraightFront()

        ' GetHip must come first because FHip feeds GetDropFrontWaistHip, and the hemline helper
        ' must run before DropSkirtFrontSeams, which draws from CfHem and, for wraps, from
        ' FSideHem.
        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
        DropSkirtFrontSeams(CfWaistPt, CfHem)
        GetLayer(iLayerNum, colLayerColor, 1)

        AddLineBP(CfWaistPt, FSideWaist)
        FilledRectangleMarking(FSideWaist)
        ' SsBoxPleat replaces the plain side seam with a side box pleat between side waist and
        ' side hem.
        If udtStyle.SsBoxPleat Then
            Call DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
        Else
            AddLineBP(FSideWaist, FSideHem)
        End If

        ' A cut-on train draws the hem with its own routine from CfHem to FSideHem; other styles
        ' go through SkirtFrontHemShapes.
        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call CutOnTrainStraightFront(CfHem, FSideHem)
            Case Else
                Call SkirtFrontHemShapes(CfHem, FSideHem)
        End Select

        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt Front"
        DrawText(dpP0, 108)

        ' AddSeams runs only for a nonzero SeamAll. The True flag is passed for the straight,
        ' flared, flared gored and scarf pieces and omitted for the gathered, gored, tiered and
        ' draped ones.
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_108, colLFront, True)

        ' The back routine recomputes its own hip, side and hem points, so one call to this
        ' routine draws both halves.
        Call DropSkirtStraightBack()

    End Sub
    ''' <summary>
    ''' Back of the straight skirt: the same chain as the front with the back helpers, then the side
    ''' seam or side box pleat, hem shaping, seams for piece 112, label and separation of the piece.
    ''' </summary>
    Friend Sub DropSkirtStraightBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        ' GetHip has to run before GetDropBackWaistHip, which reads BHip.
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem)
        AddLineBP(CbWaistPt, BSideWaist)

        ' A draped yoke puts the waist marking at center back and flags it with do-not-copy XData
        ' right after it is drawn; other styles mark the side waist.
        Select Case udtStyleText.LStyle
            Case "Yoked"
                Select Case udtStyleText.LYoke
                    Case "Draped"
                        FilledRectangleMarking(CbWaistPt)
                        gActiveCAD.Last(glEHandle0)
                        SetDoNotCopyXData(glEHandle0)
                    Case Else
                        FilledRectangleMarking(BSideWaist)
                End Select

            Case Else
                FilledRectangleMarking(BSideWaist)
        End Select

        If udtStyle.SsBoxPleat Then
            Call DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)
        End If

        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                Call SkirtBackHemShapes(CbHem, BSideHem)
        End Select

        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_112, colLBack, True)

        ' Both branches label and separate piece 112 the same way; only the name differs, Draped
        ' Left Back for a draped yoke.
        Select Case udtStyleText.LStyle
            Case "Yoked"
                Select Case udtStyleText.LYoke
                    Case "Draped"
                        gsPieceName = "Draped Left Back"
                    Case Else
                        gsPieceName = "Skirt Back"
                End Select
                dpP0.X = -(gdBodyWidth - 2)
                dpP0.Y = CbWaistPt.Y - 4
                DrawText(dpP0, 112)
                ' dpP0 as left by GetSeparatePiecesBackOffset is the shift handed to
                ' SeparatePieces for piece 112.
                Call GetSeparatePiecesBackOffset(dpP0)
                Call SeparatePieces(112, dpP0)
            Case Else
                gsPieceName = "Skirt Back"
                dpP0.X = -(gdBodyWidth - 2)
                dpP0.Y = CbWaistPt.Y - 4
                DrawText(dpP0, 112)
                Call GetSeparatePiecesBackOffset(dpP0)
                Call SeparatePieces(112, dpP0)
        End Select

    End Sub
    ''' <summary>
    ''' Flared front: after the usual setup the side seam is turned outward from a pivot by the
    ''' angle INCHtoRAD derives from HemFlare. The hem becomes a three-point curve from center front
    ''' to the turned side hem, and gdFHemline records that curve length plus the wrap hem
    ''' extension. It ends by drawing the flared back.
    ''' </summary>
    Friend Sub DropSkirtFlared()
        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
        DropSkirtFrontSeams(CfWaistPt, CfHem)

        'Draw Side Seam CF to WaistLine
        AddLineBP(CfWaistPt, FSideWaist)
        ' The waist line and side waist marking are drawn before the side hem point is turned.
        FilledRectangleMarking(FSideWaist)

        'Draw hemline  WaistLine to Hemline
        dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
        ' With no flare depth the pivot is the side waist itself; otherwise it drops FlareDepth
        ' below it and a straight segment joins waist to pivot before the flared leg. A side waist
        ' at Y -6 with FlareDepth 3 puts the pivot at -9.
        If udtSetting.FlareDepth = 0 Then
            FSidePivot.X = FSideWaist.X
            FSidePivot.Y = FSideWaist.Y
            ' LegLength is measured from the pivot before the call, so LinePt gets the original
            ' pivot-to-hem distance together with the negated angle; FSideHem is both the
            ' reference point and the last argument, and the next line is drawn to it.
            LegLength = LINELENGTH(FSidePivot, FSideHem)
            LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
            AddLineBP(FSidePivot, FSideHem)
        Else
            FSidePivot.X = FSideWaist.X
            ' The flare pivot drops below the waist, so the upper part of the side seam stays
            ' straight.
            FSidePivot.Y = FSideWaist.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(FSidePivot, FSideHem)
            LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
            AddLineBP(FSideWaist, FSidePivot)
            AddLineBP(FSidePivot, FSideHem)
        End If

        ' The hem curve passes through CfHem, a point 3 toward the side at the same Y, and the
        ' turned side hem.
        dpP1.X = CfHem.X - 3
        dpP1.Y = CfHem.Y
        DrawHemlineCurve(CfHem, dpP1, FSideHem)
        ' gdFHemlineExt is assigned only in the wrap branches of DropSkirtFrontSeams; for other
        ' styles this adds whatever value the global already holds.
        gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

        If udtSetting.SeamAll > 0 Then
            ' Side allowance: Locate and LinePt with gdRAngle build P0 and P1 from the pivot and
            ' hem ends of the side seam using SeamAll; Locate with -HemWidth then resets P0 from
            ' the P1 to P0 line and sets P2 from the hem end.
            Call Locate(FSidePivot, FSideHem, udtSetting.SeamAll, P0) '1/2 Side Seam Allowance at Hemline to be drawn from Pivot Point
            LinePt(FSidePivot, P0, udtSetting.SeamAll, -gdRAngle, P0)
            Call Locate(FSideHem, FSidePivot, udtSetting.SeamAll, P1)
            LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, P1)
            Call Locate(P1, P0, -udtSetting.HemWidth, P0) 'Hem
            Call Locate(FSideHem, FSidePivot, -udtSetting.HemWidth, P2) 'Hem

            DrawHemlineSeam(P0, P1) 'Hemline Allowance
            dpP2.X = CfHem.X
            dpP2.Y = CfHem.Y - udtSetting.HemWidth
            dpP1.X = CfHem.X - 3
            dpP1.Y = CfHem.Y - udtSetting.HemWidth
            ' The hem allowance curve runs from P2 through a point 3 in from center front to
            ' center front, both HemWidth below the hem, and P2 to P0 closes the corner.
            DrawHemlineSeamCurve(P2, dpP1, dpP2)
            DrawHemlineSeam(P2, P0)
        End If
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Front"
        DrawText(dpP0, 108)

        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_108, colLFront, True)

        Call DropSkirtFlaredBack()

    End Sub
    ''' <summary>
    ''' Back version of the flared skirt: the same pivot and flare steps with the angle and the
    ''' right-angle offsets sign-reversed, since the back runs toward positive X. The curve point is
    ''' +3 from center back, gdBHemline is the back curve plus gdBHemlineExt, and seams, label and
    ''' separation of piece 112 follow.
    ''' </summary>
    Friend Sub DropSkirtFlaredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem)

        'Draw Side Seam CF to WaistLine
        AddLineBP(CbWaistPt, BSideWaist)
        FilledRectangleMarking(BSideWaist)

        'Draw hemline  WaistLine to Hemline
        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
        ' Same pivot rule as the front: the waist itself with no flare depth, FlareDepth lower
        ' otherwise.
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        Else
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSideWaist, BSidePivot)
            AddLineBP(BSidePivot, BSideHem)
        End If

        dpP1.X = CbHem.X + 3
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BSideHem)
        ' gdBHemlineExt is set by the wrap branches of DropSkirtFrontSeams; other styles add its
        ' current value.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            ' The allowance points mirror the front construction with gdRAngle's sign reversed.
            Call Locate(BSidePivot, BSideHem, udtSetting.SeamAll, P0) '1/2 Side Seam Allowance at Hemline to be drawn from Pivot Point
            LinePt(BSidePivot, P0, udtSetting.SeamAll, gdRAngle, P0)
            Call Locate(BSideHem, BSidePivot, udtSetting.SeamAll, P1)
            LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, P1)
            Call Locate(P1, P0, -udtSetting.HemWidth, P0) 'Hem
            Call Locate(BSideHem, BSidePivot, -udtSetting.HemWidth, P2) 'Hem

            DrawHemlineSeam(P0, P1) 'Hemline Allowance
            dpP2.X = CbHem.X
            dpP2.Y = CbHem.Y - udtSetting.HemWidth
            dpP1.X = CbHem.X + 3
            dpP1.Y = CbHem.Y - udtSetting.HemWidth
            DrawHemlineSeamCurve(P2, dpP1, dpP2)
            DrawHemlineSeam(P2, P0)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_112, colLBack, True)
        ' dpP0 as left by GetSeparatePiecesBackOffset is the shift for piece 112.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Gathered front: the side moves out to SkirtGathers times the front hip, replacing the X from
    ''' GetDropFrontWaistHip, so the waist edge carries the gathering fullness. SkirtGathers 2 and
    ''' FHip 10 put the side waist and side hem at X = -20. The side seam is then a vertical line,
    ''' and the back is drawn at the end.
    ''' </summary>
    Friend Sub DropSkirtGathered()
        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
        DropSkirtFrontSeams(CfWaistPt, CfHem)
        ' Only X is replaced; the Y values from the side-point and hemline helpers stay.
        FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
        FSideHem.X = -(udtSetting.SkirtGathers * FHip)

        AddLineBP(FSideWaist, CfWaistPt)
        FilledRectangleMarking(FSideWaist)
        AddLineBP(FSideWaist, FSideHem)
        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call CutOnTrainStraightFront(CfHem, FSideHem)
            Case Else
                Call SkirtFrontHemShapes(CfHem, FSideHem)
        End Select

        dpP0.X = -4
        dpP0.Y = FSideHem.Y + 2
        gsPieceName = "Skirt Front"
        DrawText(dpP0, 108)

        ' AddSeams runs only for a nonzero SeamAll, without the extra flag.
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_108, colLFront)
        Call DropSkirtGatheredBack()
    End Sub
    ''' <summary>
    ''' Gathered back: the side sits SkirtGathers times BHip from center back. With gdBodyWidth 30,
    ''' BHip 10 and SkirtGathers 2 it lands at -(30 - 20) = -10, 20 to the right of center back at
    ''' -30.
    ''' </summary>
    Friend Sub DropSkirtGatheredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem)
        BSideWaist.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
        BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
        ' Forcing BSideHem.Y to CbHem.Y makes the back hem level from center back to side.
        BSideHem.Y = CbHem.Y

        AddLineBP(BSideWaist, CbWaistPt)
        FilledRectangleMarking(BSideWaist)
        AddLineBP(BSideWaist, BSideHem)
        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                Call SkirtBackHemShapes(CbHem, BSideHem)
        End Select

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_112, colLBack)
        ' The separation shift is 1.5 times the gathered width to the left; SkirtGathers 2 and
        ' BHip 10 give X = -30.
        dpP0.X = -(udtSetting.SkirtGathers * BHip * 1.5)
        dpP0.Y = 0
        SeparatePieces(eGarmentPieces.ID_112, dpP0)

    End Sub

    ''' <summary>
    ''' Two-piece front: a panel seam at DartPtHorz from center front splits the front piece 108
    ''' (layer 1) from the side front 109 (layer 7). WaistRightDart and WaistLeftDart are the same
    ''' point, the two pieces' shared waist corner, and FCenterHem lies straight below it. The
    ''' princess hem routine finishes both hems, seams are added, the side front is moved aside, and
    ''' the back is drawn.
    ''' </summary>
    Friend Sub DropSkirtGoredFront()

        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
        DropSkirtFrontSeams(CfWaistPt, CfHem)
        ' A waist style above 1 places the seam point DartPtHorz along the sloped waist line from
        ' center front; a flat waist puts it at X = -DartPtHorz on the center waist height.
        If udtStyle.FWaistStyle > 1 Then
            Call Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
            WaistLeftDart.X = WaistRightDart.X
            WaistLeftDart.Y = WaistRightDart.Y
        Else
            WaistRightDart.X = -udtSetting.DartPtHorz
            WaistRightDart.Y = CfWaistPt.Y
            WaistLeftDart.X = -udtSetting.DartPtHorz
            WaistLeftDart.Y = CfWaistPt.Y
        End If
        ' The panel seam drops straight down: its hem point takes the seam point's X and the
        ' center hem's Y.
        FCenterHem.X = WaistRightDart.X
        FCenterHem.Y = CfHem.Y
        'Draw line from Center Hemline to Right Dart Points
        GetLayer(iLayerNum, colLayerColor, 1)
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        AddLineBP(dpP0, WaistRightDart)
        FilledCircleMarking(WaistRightDart)

        'Draw line from LeftDart to Side Waistline
        GetLayer(iLayerNum, colLayerColor, 7)
        ' Layer 7 holds the side front piece 109 from here on.
        AddLineBP(WaistLeftDart, FSideWaist)
        FilledRectangleMarking(FSideWaist)
        FilledCircleMarking(WaistLeftDart)
        If udtStyle.SsBoxPleat Then
            Call DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
        Else
            AddLineBP(FSideWaist, FSideHem)
        End If
        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call CutOnTrainPrincessFront(CfHem, FCenterHem, FSideHem)
                ' Both train choices finish with SkirtFrontPrincessHemShapes; the cut-on train
                ' runs CutOnTrainPrincessFront first.
                Call SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, WaistRightDart, FSideHip, FSideHem)
            Case Else
                Call SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, WaistRightDart, FSideHip, FSideHem)
        End Select

        dpP0.X = -2
        dpP0.Y = FSideHem.Y + 2
        gsPieceName = "Skirt Front"
        DrawText(dpP0, 108)


        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_108, colLFront)


        ' The side front label sits 1 right of the side hip, 2 above the hem.
        dpP0.X = FSideHip.X + 1
        dpP0.Y = FSideHem.Y + 2
        gsPieceName = "Skirt Side Front"
        DrawText(dpP0, 109)

        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_109, colLSFront)

        ' Only piece 109 is separated; piece 108 stays where it was drawn.
        Call GetSeparatePiecesFrontOffset(dpP0)
        Call SeparatePieces(109, dpP0)
        Call DropSkirtGoredBack()

    End Sub

    ''' <summary>
    ''' Back two-piece skirt: the panel seam sits BTorsoDartPosition from center back. WaistLeftDart
    ''' is the corner of the center back piece 112 (layer 2) and WaistRightDart the corner of the
    ''' side back 113 (layer 8), both set to the same point.
    ''' </summary>
    Friend Sub DropSkirtGoredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem)
        ' A waist style above 1 places the seam point along the sloped back waist; a flat waist
        ' puts it at -(gdBodyWidth - BTorsoDartPosition).
        If udtStyle.BWaistStyle > 1 Then
            Call Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistRightDart)
            WaistLeftDart.X = WaistRightDart.X
            WaistLeftDart.Y = WaistRightDart.Y
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistRightDart.Y = CbWaistPt.Y
        End If
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = CbHem.Y
        'Draw line from Center Hemline to Left Dart Points
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y
        AddLineBP(dpP0, WaistLeftDart)
        FilledCircleMarking(WaistLeftDart)

        'Draw line from RightDart to Side Waistline
        GetLayer(iLayerNum, colLayerColor, 8)
        ' Layer 8 holds the side back piece 113 from here on.
        AddLineBP(WaistRightDart, BSideWaist)
        FilledRectangleMarking(BSideWaist)
        FilledCircleMarking(WaistRightDart)
        If udtStyle.SsBoxPleat Then
            Call DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)
        End If
        ' The train choice here reads the numeric udtStyle.TrainStyle, with value 2 taking the
        ' cut-on path; the front reads the text form.
        Select Case udtStyle.TrainStyle
            Case 2
                Call CutOnTrainPrincessBack(CbHem, BCenterHem, BSideHem)
                Call SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, WaistLeftDart, BSideHip, BSideHem)
            Case Else
                Call SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, WaistLeftDart, BSideHip, BSideHem)
        End Select

        ' Both back pieces get seams only for a nonzero SeamAll.
        If udtSetting.SeamAll > 0 Then
            AddSeams(eGarmentPieces.ID_112, colLBack)
            AddSeams(eGarmentPieces.ID_113, colLSBack)
        End If
        dpP0.X = WaistRightDart.X + 2
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' Piece 113 moves by the back offset and piece 112 by that offset shifted 3 further left.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(113, dpP0)

        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Flared two-piece front: the center piece edge is turned by -dAngle, the side front's panel
    ''' edge by +dAngle and the side seam by -dAngle, each from its own pivot, with dAngle built
    ''' from half of HemFlare. gdFHemline sums the straight hem of each piece plus the wrap
    ''' extension. The whole routine, including the back it calls, runs inside the Try, so a failure
    ''' anywhere is reported to GeneralError under this method's name.
    ''' </summary>
    Friend Sub DropSkirtFlaredGoredFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetHip(FHip, BHip)
            GetDropFrontWaistHip(FSideWaist, FSideHip)
            CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
            DropSkirtFrontSeams(CfWaistPt, CfHem)
            ' Seam point placement is the same as in the plain two-piece front.
            If udtStyle.FWaistStyle > 1 Then
                Call Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
                WaistLeftDart.X = WaistRightDart.X
                WaistLeftDart.Y = WaistRightDart.Y
            Else
                WaistRightDart.X = -udtSetting.DartPtHorz
                WaistRightDart.Y = CfWaistPt.Y
                WaistLeftDart.X = -udtSetting.DartPtHorz
                WaistLeftDart.Y = CfWaistPt.Y
            End If
            FCenterHem.X = WaistRightDart.X
            FCenterHem.Y = CfHem.Y
            ' The angle is built from half of HemFlare; HemFlare 4 gives the angle INCHtoRAD
            ' returns for 2 along this leg.
            dAngle = INCHtoRAD(WaistRightDart, FCenterHem, udtSetting.HemFlare / 2)
            AddLineBP(CfWaistPt, WaistRightDart) 'Draw line from Center Hemline to Right Dart Points
            FilledCircleMarking(WaistRightDart)
            ' No flare depth turns the panel edge from the seam point itself; otherwise it turns
            ' from a pivot FlareDepth lower, with a straight segment above it.
            If udtSetting.FlareDepth = 0 Then
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, FCenterHem)
                LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(WaistRightDart, FCenterHem)
            Else
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, CenterPivot)
                LegLength = LINELENGTH(CenterPivot, FCenterHem)
                LinePt(CenterPivot, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(CenterPivot, FCenterHem) 'Draw line from DartPoint to Pivot
            End If

            DrawHemline(CfHem, FCenterHem)
            ' gdFHemline is reset here, not accumulated, and gains the side piece's hem below.
            gdFHemline = LINELENGTH(CfHem, FCenterHem)

            'Draw line from LeftDart to Side Waistline
            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(WaistLeftDart, FSideWaist)
            FilledRectangleMarking(FSideWaist)
            FilledCircleMarking(WaistLeftDart)
            ' SideFrontHip is reused as the straight-down target beneath the seam point before the
            ' side front's edge is turned.
            SideFrontHip.X = WaistLeftDart.X
            SideFrontHip.Y = CfHem.Y
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
                LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(WaistLeftDart, SideFrontHem)
            Else
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(FSidePivot, SideFrontHem) 'Draw line from DartPoint to Pivot
            End If

            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = FSideWaist.Y
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem) 'Draw line from DartPoint to Pivot
            Else
                FSidePivot.X = FSideWaist.X
                ' With a flare depth the side seam pivot takes the center pivot's Y, so all pivots
                ' sit at the same depth.
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(FSideWaist, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem) 'Draw line from DartPoint to Pivot
            End If
            DrawHemline(FSideHem, SideFrontHem)
            ' gdFHemlineExt is added once, after both pieces' hems.
            gdFHemline = gdFHemline + LINELENGTH(FSideHem, SideFrontHem) + gdFHemlineExt

            If udtSetting.SeamAll > 0 Then
                ' FSidePivot at this point holds the side-seam pivot set just above, not the panel
                ' pivot.
                Call DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, FSidePivot, FCenterHem, SideFrontHem, FSideHem)
                AddSeams(eGarmentPieces.ID_108, colLFront, True)
                AddSeams(eGarmentPieces.ID_109, colLSFront, True)
            End If
            dpP0.X = -3
            dpP0.Y = FSideHem.Y + 2
            gsPieceName = "Skirt Front"
            DrawText(dpP0, 108)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHem.Y + 2
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)
            Call GetSeparatePiecesFrontOffset(dpP0)
            dpP0.Y = 0
            Call SeparatePieces(109, dpP0)

            Call DropSkirtFlaredGoredBack()
        Catch ex As Exception
            ' GetCurrentMethod inside the catch returns this method's name, which is passed to
            ' GeneralError with the exception.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back version of the flared two-piece skirt: the center back piece edge is turned by +dAngle,
    ''' the side back's panel edge by -dAngle and the side seam by +dAngle. gdHemLength holds the
    ''' center back hem, and gdBHemline adds the side back hem and gdBHemlineExt.
    ''' </summary>
    Friend Sub DropSkirtFlaredGoredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem)
        If udtStyle.BWaistStyle > 1 Then
            Call Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistRightDart)
            WaistLeftDart.X = WaistRightDart.X
            WaistLeftDart.Y = WaistRightDart.Y
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistRightDart.Y = CbWaistPt.Y
        End If
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = CbHem.Y
        ' Half of HemFlare again sets the angle, measured along the center back piece's seam leg.
        dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, udtSetting.HemFlare / 2)
        AddLineBP(CbWaistPt, WaistLeftDart) 'Draw line from CbHem to Left Dart Points
        FilledCircleMarking(WaistLeftDart)
        ' No flare depth turns the edge from the seam point itself; otherwise from a pivot
        ' FlareDepth lower.
        If udtSetting.FlareDepth = 0 Then
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
            LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(BCenterHem, WaistLeftDart) 'Draw line from DartPoint to Pivot
        Else
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(CenterPivot, BCenterHem)
            LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(WaistLeftDart, CenterPivot)
            AddLineBP(BCenterHem, CenterPivot) 'Draw line from DartPoint to Pivot
        End If


        DrawHemline(CbHem, BCenterHem)
        ' gdHemLength is a global scratch value here, set from the center back hem and summed into
        ' gdBHemline below.
        gdHemLength = LINELENGTH(CbHem, BCenterHem)

        'Draw line from RightDart to Side Waistline
        GetLayer(iLayerNum, colLayerColor, 8)
        ' SideBackHem starts straight below the seam point and is then turned with -dAngle.
        SideBackHem.X = WaistRightDart.X
        SideBackHem.Y = CbHem.Y
        AddLineBP(WaistRightDart, BSideWaist)
        FilledRectangleMarking(BSideWaist)
        FilledCircleMarking(WaistRightDart)
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(WaistRightDart, SideBackHem)
            LinePt(WaistRightDart, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(WaistRightDart, SideBackHem) 'Draw line from DartPoint to Pivot
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, SideBackHem)
            LinePt(BSidePivot, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(BSidePivot, SideBackHem) 'Draw line from DartPoint to Pivot
        End If


        ' With a flare depth the side seam pivot takes CenterPivot's Y, matching the panel pivots.
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        Else
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(BSideWaist, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        End If

        DrawHemline(BSideHem, SideBackHem)
        ' Total back hem: side back hem plus center back hem plus the wrap hem extension.
        gdBHemline = LINELENGTH(BSideHem, SideBackHem) + gdHemLength + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            Call DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, BSideHip, BCenterHem, SideBackHem, BSideHem)
            AddSeams(eGarmentPieces.ID_112, colLBack, True)
            AddSeams(eGarmentPieces.ID_113, colLSBack, True)
        End If


        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(113, dpP0)

        ' Piece 112 moves 5 further left than piece 113.
        dpP0.X = dpP0.X - 5
        Call SeparatePieces(112, dpP0)
    End Sub
    ''' <summary>
    ''' Tiered front: a top tier from the waist to a middle line, then up to four lower tiers on the
    ''' band from that middle line to the hem, each wider by one more multiple of SkirtGathers times
    ''' FHip. The middle line comes from a divisor chosen by NumTiers, and tiers four and five
    ''' appear only for two or three tiers. Each lower tier is drawn, seamed, labelled and moved
    ''' down, and the back follows.
    ''' </summary>
    Friend Sub DropSkirtTieredFront()

        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        CfWaistPt.X = 0
        Select Case giGarmentType
            Case eGarmentType.DressDrop
                Select Case udtStyle.ULength
                    Case 3
                        ' The hem Y here is -FinLength, and the top tier runs from the drop waist
                        ' height.
                        FrontFinLength = -udtSetting.FinLength
                        CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
                        FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        Select Case udtStyle.NumTiers
                            Case 1
                                ' LegLength = |F - W + |F - W| / k| with F the hem Y and W the
                                ' waist Y, which for a hem below the waist is (1 - 1/k) of the
                                ' drop. FinLength 30 and a waist at -6 give 12, 8 or about 6.2 for
                                ' k = 2, 1.5 and 1.3455, putting the middle line at -18, -14 or
                                ' about -12.2.
                                LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 2))
                            Case 2
                                LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 1.5))
                            Case 3
                                LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 1.3455))
                        End Select
                        CfHem.X = 0
                        CfHem.Y = FrontFinLength
                        CfMidHem.X = 0
                        CfMidHem.Y = FSideWaist.Y - LegLength
                        FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FSideHem.Y = FrontFinLength
                        FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FMidSideHem.Y = FSideWaist.Y - LegLength
                    Case 4
                        ' Length 4 uses the same tier rule as length 3.
                        FrontFinLength = -udtSetting.FinLength
                        CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
                        FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        Select Case udtStyle.NumTiers
                            Case 1
                                LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 2))
                            Case 2
                                LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 1.5))
                            Case 3
                                LegLength = Math.Abs(FrontFinLength - FSideWaist.Y + Math.Abs((FrontFinLength - FSideWaist.Y) / 1.3455))
                        End Select
                        CfHem.X = 0
                        CfHem.Y = FrontFinLength
                        CfMidHem.X = 0
                        CfMidHem.Y = FSideWaist.Y - LegLength
                        FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FSideHem.Y = FrontFinLength
                        FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FMidSideHem.Y = FSideWaist.Y - LegLength
                    Case 1, 2
                        ' Lengths 1 and 2, like jumpsuits below, place the middle line by dividing
                        ' the waist Y by 2, 1.5 or a factor near 1.34.
                        FrontFinLength = 0
                        CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                        FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
                        FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                        Select Case udtStyle.NumTiers
                            Case 1
                                CfHem.X = 0
                                CfHem.Y = FSideWaist.Y
                                CfMidHem.X = 0
                                CfMidHem.Y = FSideWaist.Y / 2
                                FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FSideHem.Y = FSideWaist.Y
                                FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FMidSideHem.Y = FSideWaist.Y / 2
                            Case 2
                                CfHem.X = 0
                                CfHem.Y = FSideWaist.Y
                                CfMidHem.X = 0
                                CfMidHem.Y = FSideWaist.Y / 1.5
                                FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FSideHem.Y = FSideWaist.Y
                                FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FMidSideHem.Y = FSideWaist.Y / 1.5
                            Case 3
                                CfHem.X = 0
                                CfHem.Y = FSideWaist.Y
                                CfMidHem.X = 0
                                CfMidHem.Y = FSideWaist.Y / 1.343
                                FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FSideHem.Y = FSideWaist.Y
                                FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FMidSideHem.Y = FSideWaist.Y / 1.343
                        End Select
                End Select
            Case eGarmentType.Jumpsuit
                FrontFinLength = 0
                CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
                FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                Select Case udtStyle.NumTiers
                    Case 1
                        CfHem.X = 0
                        CfHem.Y = FSideWaist.Y
                        CfMidHem.X = 0
                        CfMidHem.Y = FSideWaist.Y / 2
                        FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FSideHem.Y = FSideWaist.Y
                        FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FMidSideHem.Y = FSideWaist.Y / 2
                    Case 2
                        CfHem.X = 0
                        CfHem.Y = FSideWaist.Y
                        CfMidHem.X = 0
                        CfMidHem.Y = FSideWaist.Y / 1.5
                        FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FSideHem.Y = FSideWaist.Y
                        FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FMidSideHem.Y = FSideWaist.Y / 1.5
                    Case 3
                        CfHem.X = 0
                        CfHem.Y = FSideWaist.Y
                        CfMidHem.X = 0
                        CfMidHem.Y = FSideWaist.Y / 1.346
                        FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FSideHem.Y = FSideWaist.Y
                        FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FMidSideHem.Y = FSideWaist.Y / 1.346
                End Select
        End Select

        ' Tier one is the rectangle from the waist to the middle line, SkirtGathers times FHip
        ' wide.
        AddLineBP(CfWaistPt, CfMidHem)
        AddLineBP(FSideWaist, CfWaistPt)
        AddLineBP(FSideWaist, FMidSideHem)
        AddLineBP(CfMidHem, FMidSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_108, colLFront)

        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Tier One"
        DrawText(dpP0, 108)

        GetLayer(iLayerNum, colLayerColor, 7)
        ' Tier two reuses the middle-to-hem band at twice the gathered width; SkirtGathers 1.5 and
        ' FHip 10 make tiers one to five 15, 30, 45, 60 and 75 wide.
        FSideHem.X = -(udtSetting.SkirtGathers * 2 * FHip)
        FMidSideHem.X = -(udtSetting.SkirtGathers * 2 * FHip)
        AddLineBP(CfMidHem, CfHem)
        AddLineBP(CfMidHem, FMidSideHem)
        AddLineBP(FMidSideHem, FSideHem)
        AddLineBP(CfHem, FSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_109, colLSFront)

        dpP0.X = -4
        dpP0.Y = CfHem.Y - 2
        gsPieceName = "Tier Two"
        DrawText(dpP0, 109)
        dpP0.X = 0
        dpP0.Y = -15
        ' Each lower tier is moved straight down 15 more than the one before: -15, -30, -45, -60.
        SeparatePieces(109, dpP0)

        GetLayer(iLayerNum, colLayerColor, 5)
        FSideHem.X = -(udtSetting.SkirtGathers * 3 * FHip)
        FMidSideHem.X = -(udtSetting.SkirtGathers * 3 * FHip)
        AddLineBP(CfMidHem, CfHem)
        AddLineBP(CfMidHem, FMidSideHem)
        AddLineBP(FMidSideHem, FSideHem)
        AddLineBP(CfHem, FSideHem)

        dpP0.X = -4
        dpP0.Y = CfHem.Y - 2
        gsPieceName = "Tier Three"
        DrawText(dpP0, 110)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_110, colLSSFront)

        dpP0.X = 0
        dpP0.Y = -30
        SeparatePieces(110, dpP0)


        If udtStyle.NumTiers = 2 Or udtStyle.NumTiers = 3 Then
            ' Tier four sets the ID_101 layer and colUCFront color directly through gActiveCAD
            ' rather than through GetLayer.
            gActiveCAD.SetLayer(-1, eGarmentPieces.ID_101)
            gActiveCAD.SetColor(-1, colUCFront)
            FSideHem.X = -(udtSetting.SkirtGathers * 4 * FHip)
            FMidSideHem.X = -(udtSetting.SkirtGathers * 4 * FHip)
            AddLineBP(CfMidHem, CfHem)
            AddLineBP(CfMidHem, FMidSideHem)
            AddLineBP(FMidSideHem, FSideHem)
            AddLineBP(CfHem, FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_101, colUCFront)

            dpP0.X = -4
            dpP0.Y = CfHem.Y - 2
            gsPieceName = "Tier Four"
            DrawText(dpP0, eGarmentPieces.ID_101)
            dpP0.X = 0
            dpP0.Y = -45
            SeparatePieces(eGarmentPieces.ID_101, dpP0)

        End If

        ' Tier five exists only for three tiers and uses piece 111.
        If udtStyle.NumTiers = 3 Then
            GetLayer(iLayerNum, colLayerColor, 3)
            FSideHem.X = -(udtSetting.SkirtGathers * 5 * FHip)
            FMidSideHem.X = -(udtSetting.SkirtGathers * 5 * FHip)
            AddLineBP(CfMidHem, CfHem)
            AddLineBP(CfMidHem, FMidSideHem)
            AddLineBP(FMidSideHem, FSideHem)
            AddLineBP(CfHem, FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_111, colLCFront)

            dpP0.X = -4
            dpP0.Y = CfHem.Y - 2
            gsPieceName = "Tier Five"
            DrawText(dpP0, 111)
            dpP0.X = 0
            dpP0.Y = -60
            SeparatePieces(111, dpP0)
        End If

        ' The back tiers are drawn by their own routine, which recomputes the back hip.
        Call DropSkirtTieredBack()
    End Sub
    ''' <summary>
    ''' Back tiers mirror the front from center back toward positive X, using BHip and the same tier
    ''' rule. Tier one moves left by 3 times SkirtGathers times BHip, and each tier n from two on by
    ''' 2n times that product, with the same downward steps as the front.
    ''' </summary>
    Friend Sub DropSkirtTieredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        Select Case giGarmentType
            Case eGarmentType.DressDrop
                Select Case udtStyle.ULength
                    Case 3
                        BackFinLength = -udtSetting.FinLength
                        CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        BSideWaist.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        Select Case udtStyle.NumTiers
                            Case 1
                                LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 2))
                            Case 2
                                LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 1.5))
                            Case 3
                                ' Three tiers use the divisor 1.343 here, where the front uses
                                ' 1.3455.
                                LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 1.343))
                        End Select
                        ' Center back and its hem and middle points sit on X = -gdBodyWidth.
                        CbWaistPt.X = -gdBodyWidth
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BackFinLength
                        CBMidHem.X = -gdBodyWidth
                        CBMidHem.Y = BSideWaist.Y - LegLength
                        BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BSideHem.Y = BackFinLength
                        BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BMidSideHem.Y = BSideWaist.Y - LegLength
                    Case 4
                        BackFinLength = -udtSetting.FinLength
                        CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        BSideWaist.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        Select Case udtStyle.NumTiers
                            Case 1
                                LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 2))
                            Case 2
                                LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 1.5))
                            Case 3
                                LegLength = Math.Abs(BackFinLength - BSideWaist.Y + Math.Abs((BackFinLength - BSideWaist.Y) / 1.343))
                        End Select
                        CbWaistPt.X = -gdBodyWidth
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BackFinLength
                        CBMidHem.X = -gdBodyWidth
                        CBMidHem.Y = BSideWaist.Y - LegLength
                        BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BSideHem.Y = BackFinLength
                        BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BMidSideHem.Y = BSideWaist.Y - LegLength
                    Case 1, 2
                        BackFinLength = 0
                        CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                        BSideWaist.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                        Select Case udtStyle.NumTiers
                            Case 1
                                CbWaistPt.X = -gdBodyWidth
                                CbHem.X = -gdBodyWidth
                                CbHem.Y = BSideWaist.Y
                                CBMidHem.X = -gdBodyWidth
                                CBMidHem.Y = BSideWaist.Y / 2
                                BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                                BSideHem.Y = BSideWaist.Y
                                BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                                BMidSideHem.Y = BSideWaist.Y / 2
                            Case 2
                                CbWaistPt.X = -gdBodyWidth
                                CbHem.X = -gdBodyWidth
                                CbHem.Y = BSideWaist.Y
                                CBMidHem.X = -gdBodyWidth
                                CBMidHem.Y = BSideWaist.Y / 1.5
                                BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                                BSideHem.Y = BSideWaist.Y
                                BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                                BMidSideHem.Y = BSideWaist.Y / 1.5
                            Case 3
                                CbWaistPt.X = -gdBodyWidth
                                CbHem.X = -gdBodyWidth
                                CbHem.Y = BSideWaist.Y
                                CBMidHem.X = -gdBodyWidth
                                CBMidHem.Y = BSideWaist.Y / 1.343
                                BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                                BSideHem.Y = BSideWaist.Y
                                BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                                BMidSideHem.Y = BSideWaist.Y / 1.343
                        End Select
                End Select
            Case eGarmentType.Jumpsuit
                BackFinLength = 0
                CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                BSideWaist.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                Select Case udtStyle.NumTiers
                    Case 1
                        CbWaistPt.X = -gdBodyWidth
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BSideWaist.Y
                        CBMidHem.X = -gdBodyWidth
                        CBMidHem.Y = BSideWaist.Y / 2
                        BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BSideHem.Y = BSideWaist.Y
                        BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BMidSideHem.Y = BSideWaist.Y / 2
                    Case 2
                        CbWaistPt.X = -gdBodyWidth
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BSideWaist.Y
                        CBMidHem.X = -gdBodyWidth
                        CBMidHem.Y = BSideWaist.Y / 1.5
                        BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BSideHem.Y = BSideWaist.Y
                        BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BMidSideHem.Y = BSideWaist.Y / 1.5
                    Case 3
                        CbWaistPt.X = -gdBodyWidth
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BSideWaist.Y
                        CBMidHem.X = -gdBodyWidth
                        CBMidHem.Y = BSideWaist.Y / 1.343
                        BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BSideHem.Y = BSideWaist.Y
                        BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * BHip)
                        BMidSideHem.Y = BSideWaist.Y / 1.343
                End Select
        End Select

        ' Tier one is the back rectangle from the waist to the middle line, piece 112.
        AddLineBP(CbWaistPt, CBMidHem)
        AddLineBP(BSideWaist, CbWaistPt)
        AddLineBP(BSideWaist, BMidSideHem)
        AddLineBP(CBMidHem, BMidSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_112, colLBack)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Tier One"
        DrawText(dpP0, 112)
        ' Tier one moves left by 3 times the gathered back width and is not moved down.
        dpP0.X = -(udtSetting.SkirtGathers * 1.5 * BHip * 2)
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

        GetLayer(iLayerNum, colLayerColor, 8)
        BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * 2 * BHip)
        BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * 2 * BHip)
        AddLineBP(CBMidHem, CbHem)
        AddLineBP(CBMidHem, BMidSideHem)
        AddLineBP(BMidSideHem, BSideHem)
        AddLineBP(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_113, colLSBack)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbHem.Y - 2
        gsPieceName = "Tier Two"
        DrawText(dpP0, 113)
        dpP0.X = -(udtSetting.SkirtGathers * 2 * BHip * 2)
        dpP0.Y = -15
        SeparatePieces(113, dpP0)

        GetLayer(iLayerNum, colLayerColor, 6)
        BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * 3 * BHip)
        BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * 3 * BHip)
        AddLineBP(CBMidHem, CbHem)
        AddLineBP(CBMidHem, BMidSideHem)
        AddLineBP(BMidSideHem, BSideHem)
        AddLineBP(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_114, colLSSBack)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbHem.Y - 2
        gsPieceName = "Tier Three"
        DrawText(dpP0, 114)
        dpP0.X = -(udtSetting.SkirtGathers * 3 * BHip * 2)
        dpP0.Y = -30
        SeparatePieces(114, dpP0)

        ' The fourth back tier uses the ID_107 layer and colUCBack color set directly through
        ' gActiveCAD.
        If udtStyle.NumTiers = 2 Or udtStyle.NumTiers = 3 Then
            gActiveCAD.SetLayer(-1, eGarmentPieces.ID_107)
            gActiveCAD.SetColor(-1, colUCBack)
            BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * 4 * BHip)
            BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * 4 * BHip)
            AddLineBP(CBMidHem, CbHem)
            AddLineBP(CBMidHem, BMidSideHem)
            AddLineBP(BMidSideHem, BSideHem)
            AddLineBP(CbHem, BSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_107, colUCBack)

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = CbHem.Y - 2
            gsPieceName = "Tier Four"
            DrawText(dpP0, eGarmentPieces.ID_107)
            dpP0.X = -(udtSetting.SkirtGathers * 4 * BHip * 2)
            dpP0.Y = -45
            SeparatePieces(eGarmentPieces.ID_107, dpP0)

        End If

        ' The fifth back tier exists only for three tiers and uses piece 115.
        If udtStyle.NumTiers = 3 Then
            GetLayer(iLayerNum, colLayerColor, 4)
            BSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * 5 * BHip)
            BMidSideHem.X = -(gdBodyWidth - udtSetting.SkirtGathers * 5 * BHip)
            AddLineBP(CBMidHem, CbHem)
            AddLineBP(CBMidHem, BMidSideHem)
            AddLineBP(BMidSideHem, BSideHem)
            AddLineBP(CbHem, BSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_115, colLCBack)

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = CbHem.Y - 2
            gsPieceName = "Tier Five"
            DrawText(dpP0, 115)
            dpP0.X = -(udtSetting.SkirtGathers * 5 * BHip * 2)
            dpP0.Y = -60
            SeparatePieces(115, dpP0)
        End If

    End Sub
    ''' <summary>
    ''' Places the front side waist and side hip points by garment type, length and, for drop waist,
    ''' WaistFit. Lengths 1 and 2 and jumpsuits put both at the finished or yoked height at X =
    ''' -FHip, and length 3 puts both at the drop waist. Any combination not listed leaves both
    ''' points as they were, and FHip must already be set by GetHip.
    ''' </summary>
    Friend Sub GetDropFrontWaistHip(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d)
        Select Case giGarmentType
            Case eGarmentType.DressDrop
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                FSideWaist.X = -FHip
                                FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                                FSideHip.X = -FHip
                                FSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                            Case Else
                                FSideWaist.X = -FHip
                                FSideWaist.Y = udtSetting.FinLength
                                FSideHip.X = -FHip
                                FSideHip.Y = udtSetting.FinLength
                        End Select
                    Case 3
                        FSideWaist.X = -FHip 'Reset side waist point as transfer waist from back to make back style
                        FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        FSideHip.X = -FHip
                        FSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                    Case 4
                        ' Drop waist: WaistFit 1 takes X from FHip and WaistFit 2 from
                        ' gdFStWaistLen; other WaistFit values leave both points unchanged.
                        Select Case udtStyle.WaistFit
                            Case 1
                                FSideWaist.X = -FHip
                                FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                FSideHip.X = FSideWaist.X
                                ' The hip point sits at -HipDepth, RaiseWaist below the side
                                ' waist; HipDepth 8 and RaiseWaist 2 give -6 and -8.
                                FSideHip.Y = -udtSetting.HipDepth
                            Case 2
                                FSideWaist.X = -gdFStWaistLen
                                FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                FSideHip.X = FSideWaist.X
                                FSideHip.Y = -udtSetting.HipDepth
                        End Select
                End Select
            Case eGarmentType.Jumpsuit
                FSideWaist.X = -FHip
                FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                FSideHip.X = -FHip
                FSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
        End Select

    End Sub
    ''' <summary>
    ''' Back counterpart measured from center back: X = -(gdBodyWidth - BHip), or -gdBStWaistLen for
    ''' drop-waist WaistFit 2. Unlike the front, the drop-waist hip point keeps the waist Y for both
    ''' WaistFit values. Unlisted combinations leave the points unchanged, and BHip must already be
    ''' set.
    ''' </summary>
    Friend Sub GetDropBackWaistHip(ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d)
        Select Case giGarmentType
            Case eGarmentType.DressDrop
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                BSideWaist.X = -(gdBodyWidth - BHip)
                                BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                                BSideHip.X = -(gdBodyWidth - BHip)
                                BSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                            Case Else
                                BSideWaist.X = -(gdBodyWidth - BHip)
                                BSideWaist.Y = udtSetting.FinLength
                                BSideHip.X = -(gdBodyWidth - BHip)
                                BSideHip.Y = udtSetting.FinLength
                        End Select
                    Case 3
                        BSideWaist.X = -(gdBodyWidth - BHip)
                        BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        BSideHip.X = -(gdBodyWidth - BHip)
                        BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                    Case 4
                        Select Case udtStyle.WaistFit
                            Case 1
                                BSideWaist.X = -(gdBodyWidth - BHip)
                                BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                BSideHip.X = -(gdBodyWidth - BHip)
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case 2
                                BSideWaist.X = -gdBStWaistLen
                                BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                BSideHip.X = BSideWaist.X
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        End Select
                End Select
            Case eGarmentType.Jumpsuit
                BSideWaist.X = -(gdBodyWidth - BHip)
                BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
        End Select

    End Sub
    ''' <summary>
    ''' Draped skirt: a draped front piece 108 spanning from X = FHip past center front to a side
    ''' pushed out by half the finished length, a draped right back piece 113 built the same way
    ''' from center back, and then the ordinary back through DropSkirtStraightBack. FHip 10 and
    ''' FinLength 20 put the front side at X = -20 and the far edge at X = 10.
    ''' </summary>
    Friend Sub DropDrapedSkirt()
        Dim FSideHipPoint As New Point2d
        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

        Select Case udtStyle.ULength
            Case 1, 2, 3
                CfWaistPt.Y = udtSetting.FinLength
        End Select

        CfWaistPt.X = 0
        ' The side moves out by half of FinLength beyond the hip; the side hem takes the same X so
        ' the side edge is vertical.
        FSideHip.X = -(FHip + udtSetting.FinLength / 2)
        FSideHem.X = FSideHip.X

        FSideHipPoint.X = CfWaistPt.X
        FSideHipPoint.Y = FSideHip.Y
        dpP1.X = CfWaistPt.X
        dpP1.Y = FSideHem.Y
        ' Center front is drawn from the hip height down to the hem, inside the draped piece.
        DrawCF(FSideHipPoint, dpP1)

        FSideHipPoint.X = FHip
        FSideHipPoint.Y = FSideHip.Y
        dpP1.X = CfWaistPt.X
        dpP1.Y = FSideHip.Y
        AddLineBP(FSideHipPoint, dpP1)
        FilledRectangleMarking(FSideHipPoint)

        FSideHipPoint.X = FHip
        FSideHipPoint.Y = FSideHip.Y
        dpP1.X = FHip
        dpP1.Y = FSideHem.Y
        AddLineBP(FSideHipPoint, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP1.X = FHip
        dpP1.Y = FSideHem.Y
        DrawHemline(FSideHem, dpP1)

        FSideHipPoint.X = CfWaistPt.X
        FSideHipPoint.Y = FSideHip.Y
        AddLineBP(FSideHipPoint, FSideHip)
        FilledCircleMarking(FSideHip)
        AddLineBP(FSideHip, FSideHem)
        ' gdFHemline is the straight distance from the center hem to the pushed-out side hem plus
        ' the wrap extension.
        gdFHemline = LINELENGTH(CfHem, FSideHem) + gdFHemlineExt

        ' Rectangle markings sit at X = FHip and X = -FHip on the hip line.
        FSideHipPoint.X = (-FHip)
        FSideHipPoint.Y = FSideHip.Y
        FilledRectangleMarking(FSideHipPoint)

        ' The hem allowance is a horizontal HemWidth below the hem from SeamAll past the side to
        ' SeamAll past X = FHip, with verticals down at both ends.
        If udtSetting.SeamAll > 0 Then
            'Draw the pivot line and seam allowance
            FSideHipPoint.X = FSideHip.X - udtSetting.SeamAll
            FSideHipPoint.Y = FSideHem.Y - udtSetting.HemWidth
            dpP1.X = FHip + udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(FSideHipPoint, dpP1)

            FSideHipPoint.X = FSideHip.X - udtSetting.SeamAll
            FSideHipPoint.Y = FSideHem.Y
            dpP1.X = FSideHip.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(FSideHipPoint, dpP1)

            FSideHipPoint.X = FHip + udtSetting.SeamAll
            FSideHipPoint.Y = FSideHem.Y
            dpP1.X = FHip + udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(FSideHipPoint, dpP1)

            AddSeams(eGarmentPieces.ID_108, colLFront)
        End If
        FSideHipPoint.X = -4
        FSideHipPoint.Y = FSideHip.Y - 3
        gsPieceName = "Draped Front"
        DrawText(FSideHipPoint, 108)

        FSideHipPoint.X = FHip
        FSideHipPoint.Y = 0
        ' Piece 108 moves right by FHip.
        SeparatePieces(eGarmentPieces.ID_108, FSideHipPoint)

        GetLayer(iLayerNum, colLayerColor, 8)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        CbWaistPt.X = -gdBodyWidth
        ' The back draped side sits BHip + FinLength/2 from center back; gdBodyWidth 30, BHip 10
        ' and FinLength 20 give X = -10.
        BSideHip.X = -(gdBodyWidth - (BHip + udtSetting.FinLength / 2))
        BSideHem.X = BSideHip.X

        ' A yoked style of length 1 or 2, and any style of length 3, take the side waist height
        ' for center back; other lengths keep the earlier CbWaistPt.Y.
        Select Case udtStyle.ULength
            Case 1, 2
                Select Case udtStyleText.LStyle
                    Case "Yoked"
                        CbWaistPt.Y = BSideWaist.Y
                    Case Else
                        CbWaistPt.Y = udtSetting.FinLength
                End Select
            Case 3
                CbWaistPt.Y = BSideWaist.Y
        End Select
        AddLineBP(CbWaistPt, CbHem)
        AddLineBP(CbWaistPt, BSideHip)
        FilledCircleMarking(BSideHip)
        AddLineBP(BSideHip, BSideHem)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        Call SkirtBackHemShapes(CbHem, BSideHem)

        ' gdBHemline is the straight center-back-to-side hem distance plus gdBHemlineExt.
        gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt

        FSideHipPoint.X = -(gdBodyWidth - BHip)
        FSideHipPoint.Y = BSideHip.Y
        FilledRectangleMarking(FSideHipPoint)

        ' Only a corner at center back is drawn: a vertical SeamAll outside center back down
        ' HemWidth, and a horizontal at that depth back to center back.
        If udtSetting.SeamAll > 0 Then
            'Draw the pivot line and seam allowance
            FSideHipPoint.X = CbHem.X - udtSetting.SeamAll
            FSideHipPoint.Y = CbHem.Y
            dpP1.X = CbHem.X - udtSetting.SeamAll
            dpP1.Y = CbHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(FSideHipPoint, dpP1)

            FSideHipPoint.X = CbHem.X
            FSideHipPoint.Y = CbHem.Y - udtSetting.HemWidth
            dpP1.X = CbHem.X - udtSetting.SeamAll
            dpP1.Y = CbHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(FSideHipPoint, dpP1)

            AddSeams(eGarmentPieces.ID_113, colLSBack)
        End If


        FSideHipPoint.X = -(gdBodyWidth - 2)
        FSideHipPoint.Y = FSideHip.Y - 3
        gsPieceName = "Draped Right Back"
        DrawText(FSideHipPoint, 113)

        FSideHipPoint.X = -(FHip * 3)
        FSideHipPoint.Y = 0
        ' Piece 113 moves left by three front hip widths.
        SeparatePieces(113, FSideHipPoint)

        ' The regular back is still drawn afterwards; for a draped yoke it is labelled Draped Left
        ' Back there.
        Call DropSkirtStraightBack()
    End Sub
    ''' <summary>
    ''' Three-piece front: center front piece 108 out to WaistRightDart at DartPtHorz, center front
    ''' panel 109 between WaistRightDart and WaistLeftDart, and side front 110 from WaistLeftDart to
    ''' the side. WaistLeftDart splits the remaining waist in half. Each piece has its own layer (1,
    ''' 7, 5), hem points sit straight below each seam point, and one panel hem routine shapes all
    ''' hems before pieces 109 and 110 are moved apart and the back is drawn.
    ''' </summary>
    Friend Sub DropSkirtTenGoredFront()

        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
        DropSkirtFrontSeams(CfWaistPt, CfHem)
        If udtStyle.FWaistStyle > 1 Then
            Call Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
            LegLength = LINELENGTH(FSideWaist, CfWaistPt)
            ' Shaped waist: the second seam point is half of (waist length - DartPtHorz) from the
            ' side along the waist line; a 10-long waist with DartPtHorz 3 puts it 3.5 in from the
            ' side.
            LegLength = (LegLength - udtSetting.DartPtHorz) / 2
            Call Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
        Else
            WaistRightDart.X = -udtSetting.DartPtHorz
            WaistRightDart.Y = CfWaistPt.Y
            LegLength = LINELENGTH(FSideWaist, CfWaistPt)
            LegLength = LegLength - udtSetting.DartPtHorz
            ' Flat waist: the same split measured in X from the side; a side at -10 with
            ' DartPtHorz 3 gives WaistLeftDart.X = -10 + 3.5 = -6.5, with WaistRightDart at -3.
            WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
            WaistLeftDart.Y = CfWaistPt.Y
        End If
        ' FCenterHem and FPanelHem drop straight down from the two seam points to the center hem's
        ' Y.
        FCenterHem.X = WaistRightDart.X
        FCenterHem.Y = CfHem.Y
        FPanelHem.X = WaistLeftDart.X
        FPanelHem.Y = CfHem.Y
        'Draw line from Center Hemline to Right Dart Points
        GetLayer(iLayerNum, colLayerColor, 1)
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        AddLineBP(dpP0, WaistRightDart)
        dpP0.X = WaistRightDart.X + 1 / 2
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Front"
        DrawText(dpP0, 108)

        'Draw Center Front Panel
        GetLayer(iLayerNum, colLayerColor, 7)
        AddLineBP(WaistRightDart, WaistLeftDart)
        dpP0.X = WaistLeftDart.X + 1 / 2
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Center Front"
        DrawText(dpP0, 109)
        GetLayer(iLayerNum, colLayerColor, 5)
        AddLineBP(WaistLeftDart, FSideWaist)
        If udtStyle.SsBoxPleat Then
            Call DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
        Else
            AddLineBP(FSideWaist, FSideHem)
        End If
        dpP0.X = FSideWaist.X + 1 / 2
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Side Front"
        DrawText(dpP0, 110)
        Call SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, WaistRightDart, WaistRightDart, WaistLeftDart, WaistLeftDart, WaistRightDart, WaistLeftDart, FSideHem)

        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_108, colLFront)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_109, colLSFront)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_110, colLSSFront)
        Call GetSeparatePiecesFrontOffset(dpP0)
        Call SeparatePieces(109, dpP0)
        ' Piece 110 moves 3 further left than piece 109; piece 108 stays.
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call SeparatePieces(110, dpP0)

        Call DropSkirtTenGoredBack()

    End Sub
    ''' <summary>
    ''' Back three-piece split from center back: piece 112 out to WaistLeftDart at
    ''' BTorsoDartPosition, 113 between the two seam points, and 114 from WaistRightDart to the
    ''' side, on layers 2, 8 and 6. BCenterHem takes BSideHem.Y and BPanelHem takes CbHem.Y. All
    ''' three pieces are separated, each 3 further left than the one before.
    ''' </summary>
    Friend Sub DropSkirtTenGoredBack()
        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem)
        If udtStyle.BWaistStyle > 1 Then
            ' Shaped waist: WaistLeftDart lies BTorsoDartPosition along the waist from center
            ' back, and WaistRightDart half of what remains in from the side.
            Call Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistLeftDart)
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = (LegLength - udtSetting.BTorsoDartPosition) / 2
            Call Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
        Else
            ' Flat waist: the second point is half of (waist length - BTorsoDartPosition) in
            ' from the side. For example, a 10-inch waist with position 3 gives 7 / 2 = 3.5.
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            ' This flat-waist split subtracts the whole BTorsoDartPosition, as the
            ' shaped-waist branch does.
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = LegLength - udtSetting.BTorsoDartPosition
            WaistRightDart.X = BSideWaist.X - (LegLength / 2)
            WaistRightDart.Y = CbWaistPt.Y
        End If
        ' The hem points for the two seams drop straight down from WaistLeftDart and
        ' WaistRightDart.
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = BSideHem.Y
        BPanelHem.X = WaistRightDart.X
        BPanelHem.Y = CbHem.Y
        'Draw line from Center Hemline to Right Dart Points
        GetLayer(iLayerNum, colLayerColor, 2)
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y
        AddLineBP(dpP0, WaistLeftDart)
        dpP0.X = -(gdBodyWidth - 1 / 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        'Draw Center Back Panel Line
        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(WaistRightDart, WaistLeftDart)
        dpP0.X = WaistLeftDart.X + 1 / 2
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Center Back"
        DrawText(dpP0, 113)
        GetLayer(iLayerNum, colLayerColor, 6)
        AddLineBP(WaistRightDart, BSideWaist)
        If udtStyle.SsBoxPleat Then
            Call DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)
        End If
        dpP0.X = WaistRightDart.X + 1 / 2
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 114)
        Call SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, WaistLeftDart, WaistLeftDart, WaistRightDart, WaistRightDart, WaistLeftDart, WaistRightDart, BSideHem)

        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_112, colLBack)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_113, colLSBack)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_114, colLSSBack)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(114, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Flared three-piece front: five edges below the waist are turned by the half-flare angle from
    ''' their own pivots, and the two edges meeting at each seam point get opposite signs. Each
    ''' piece's hem is a three-point curve, and gdFHemline sums the three curve lengths plus
    ''' gdFHemlineExt. As in the two-piece version, the Try also covers the back routine, so its
    ''' failures are reported under this method's name.
    ''' </summary>
    Friend Sub DropSkirtFlaredTenGoredFront()
        Dim SidePanelHem As New Point2d
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetHip(FHip, BHip)
            GetDropFrontWaistHip(FSideWaist, FSideHip)
            CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
            DropSkirtFrontSeams(CfWaistPt, CfHem)

            ' Seam point placement is the same as in the unflared three-piece front.
            If udtStyle.FWaistStyle > 1 Then
                Call Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
                LegLength = LINELENGTH(FSideWaist, CfWaistPt)
                LegLength = (LegLength - udtSetting.DartPtHorz) / 2
                Call Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
            Else
                WaistRightDart.X = -udtSetting.DartPtHorz
                WaistRightDart.Y = CfWaistPt.Y
                LegLength = LINELENGTH(FSideWaist, CfWaistPt)
                LegLength = LegLength - udtSetting.DartPtHorz
                WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
                WaistLeftDart.Y = CfWaistPt.Y
            End If

            FCenterHem.X = WaistRightDart.X
            FCenterHem.Y = CfHem.Y
            FPanelHem.X = WaistLeftDart.X
            FPanelHem.Y = CfHem.Y
            ' The angle comes from half of HemFlare along the center piece's seam leg and is
            ' reused for every edge.
            dAngle = INCHtoRAD(WaistRightDart, FCenterHem, udtSetting.HemFlare / 2)
            AddLineBP(CfWaistPt, WaistRightDart) 'Draw line from Center Hemline to Right Dart Points
            ' No flare depth turns the edge from the seam point itself; otherwise from
            ' CenterPivot, FlareDepth lower, with a straight segment above.
            If udtSetting.FlareDepth = 0 Then
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, FCenterHem)
                LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(WaistRightDart, FCenterHem)
            Else
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, CenterPivot)
                LegLength = LINELENGTH(CenterPivot, FCenterHem)
                LinePt(CenterPivot, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(CenterPivot, FCenterHem) 'Draw line from DartPoint to Pivot
            End If

            ' The center piece's hem curve passes a point 1/4 toward the side at hem level.
            dpP0.X = CfHem.X - 1 / 4
            dpP0.Y = CfHem.Y
            DrawHemlineCurve(CfHem, dpP0, FCenterHem)
            ' gdFHemline starts from the center piece's curve and is accumulated below.
            gdFHemline = LENGTHOFARC(CfHem, dpP0, FCenterHem)

            'Draw line from LeftDart to RightDart
            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(WaistLeftDart, WaistRightDart)
            ' SideFrontHip is reused as the straight-down target beneath WaistRightDart for the
            ' panel's center-side edge, turned with +dAngle.
            SideFrontHip.X = WaistRightDart.X
            SideFrontHip.Y = CfHem.Y
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistRightDart.X
                FSidePivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, SideFrontHip)
                LinePt(WaistRightDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(WaistRightDart, SideFrontHem)
            Else
                FSidePivot.X = WaistRightDart.X
                FSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(FSidePivot, SideFrontHem) 'Draw line from DartPoint to Pivot
            End If

            ' The panel's side edge at WaistLeftDart turns with -dAngle, its pivot sharing
            ' CenterPivot's Y when there is a flare depth.
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(FSidePivot, FPanelHem)
                LinePt(FSidePivot, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(FSidePivot, FPanelHem) 'Draw line from DartPoint to Pivot
            Else
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FPanelHem)
                LinePt(FSidePivot, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(FSidePivot, FPanelHem) 'Draw line from DartPoint to Pivot
            End If
            dpP0.X = WaistRightDart.X
            dpP0.Y = CfHem.Y
            ' The panel hem curve runs from its side edge through the point under WaistRightDart
            ' to its turned center-side edge.
            DrawHemlineCurve(FPanelHem, dpP0, SideFrontHem)
            gdFHemline = gdFHemline + LENGTHOFARC(FPanelHem, dpP0, SideFrontHem)

            'Draw line from LeftDart to Side Waistline
            GetLayer(iLayerNum, colLayerColor, 5)
            AddLineBP(WaistLeftDart, FSideWaist)
            SideFrontHip.X = WaistLeftDart.X
            SideFrontHip.Y = CfHem.Y
            ' SidePanelHem is a local holding the side piece's center-side hem point, turned with
            ' +dAngle.
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
                LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SidePanelHem)
                AddLineBP(WaistLeftDart, SidePanelHem)
            Else
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SidePanelHem)
                AddLineBP(FSidePivot, SidePanelHem) 'Draw line from DartPoint to Pivot
            End If

            ' The side seam turns with -dAngle from the side waist, or from a pivot at
            ' CenterPivot's Y.
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = FSideWaist.Y
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem) 'Draw line from DartPoint to Pivot
            Else
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(FSideWaist, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem) 'Draw line from DartPoint to Pivot
            End If
            dpP0.X = WaistLeftDart.X
            dpP0.Y = CfHem.Y
            DrawHemlineCurve(FSideHem, dpP0, SidePanelHem)
            ' The third curve completes gdFHemline; gdFHemlineExt is added once, here.
            gdFHemline = gdFHemline + LENGTHOFARC(FSideHem, dpP0, SidePanelHem) + gdFHemlineExt

            If udtSetting.SeamAll > 0 Then
                'Flared Princess Panel Front Seam Allowance
                Call DrawFlaredPrincessPanelFrontHemline(CfHem, WaistRightDart, WaistRightDart, FSideWaist, WaistLeftDart, FCenterHem, SideFrontHem, FSideHem, FPanelHem, SidePanelHem)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(eGarmentPieces.ID_108, colLFront, True)
                AddSeams(eGarmentPieces.ID_109, colLSFront, True)
                AddSeams(eGarmentPieces.ID_110, colLSSFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Front"
            DrawText(dpP0, 108)

            dpP0.X = WaistLeftDart.X + 1 / 2
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Center Front"
            DrawText(dpP0, 109)


            dpP0.X = FSideHip.X + 1 / 2
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)

            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(109, dpP0)
            ' Piece 110 moves 5 further left than piece 109.
            dpP0.X = dpP0.X - 5
            dpP0.Y = 0
            Call SeparatePieces(110, dpP0)

            Call DropSkirtFlaredTenGoredBack()

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try


    End Sub
    ''' <summary>
    ''' Back flared three-piece skirt: the same edge turning as the front with every sign reversed,
    ''' and hem curves with their middle points 1/4 lower at the panel and side pieces. gdHemLength
    ''' holds the center back curve, and gdBHemline sums the other two curves plus gdBHemlineExt.
    ''' AngleFromLine is a local target under WaistRightDart for the side back's center-side edge.
    ''' </summary>
    Friend Sub DropSkirtFlaredTenGoredBack()
        Dim AngleFromLine As New Point2d

        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem)
        ' Seam point placement matches the unflared three-piece back.
        If udtStyle.BWaistStyle > 1 Then
            Call Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistLeftDart)
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = (LegLength - udtSetting.BTorsoDartPosition) / 2
            Call Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = LegLength - udtSetting.BTorsoDartPosition
            WaistRightDart.X = BSideWaist.X - (LegLength / 2)
            WaistRightDart.Y = CbWaistPt.Y
        End If
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = BSideHem.Y
        BPanelHem.X = WaistRightDart.X
        BPanelHem.Y = CbHem.Y
        'Draw line from Center Hemline to Left Dart Points
        GetLayer(iLayerNum, colLayerColor, 2)
        ' The angle comes from half of HemFlare along the center back piece's seam leg.
        dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, udtSetting.HemFlare / 2)
        AddLineBP(CbWaistPt, WaistLeftDart) 'Draw line from CbHem to Left Dart Points
        If udtSetting.FlareDepth = 0 Then
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
            LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(BCenterHem, WaistLeftDart) 'Draw line from DartPoint to Pivot
        Else
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(CenterPivot, BCenterHem)
            LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(WaistLeftDart, CenterPivot)
            AddLineBP(BCenterHem, CenterPivot) 'Draw line from DartPoint to Pivot
        End If


        dpP1.X = CbHem.X + 1 / 4
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BCenterHem)
        ' gdHemLength is set from the center back curve and folded into gdBHemline below.
        gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)

        'Draw line from WaistLeftDart to WaistRightDart
        GetLayer(iLayerNum, colLayerColor, 8)
        SideBackHem.X = WaistLeftDart.X
        SideBackHem.Y = CbHem.Y
        AddLineBP(WaistRightDart, WaistLeftDart)
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistLeftDart.X
            BSidePivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, SideBackHem)
            LinePt(WaistLeftDart, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(WaistLeftDart, SideBackHem) 'Draw line from DartPoint to Pivot
        Else
            BSidePivot.X = WaistLeftDart.X
            BSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistLeftDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, SideBackHem)
            LinePt(BSidePivot, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(BSidePivot, SideBackHem) 'Draw line from DartPoint to Pivot
        End If

        ' The panel's side edge at WaistRightDart turns with +dAngle, its pivot sharing
        ' CenterPivot's Y when there is a flare depth.
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(BSidePivot, BPanelHem)
            LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(BSidePivot, BPanelHem) 'Draw line from DartPoint to Pivot
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BPanelHem)
            LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(BSidePivot, BPanelHem)
        End If
        dpP1.X = BPanelHem.X - 1
        dpP1.Y = BPanelHem.Y - 1 / 4
        DrawHemlineCurve(BPanelHem, dpP1, SideBackHem)
        ' The panel curve passes a point 1 left of and 1/4 below the panel's hem point;
        ' gdBHemlineExt is added here, not after the last curve.
        gdBHemline = LENGTHOFARC(BPanelHem, dpP1, SideBackHem) + gdHemLength + gdBHemlineExt

        'Draw line from RightDart to Side Waistline
        GetLayer(iLayerNum, colLayerColor, 6)
        ' AngleFromLine starts under WaistRightDart at the hem and is turned with -dAngle to give
        ' the side back's center-side hem point.
        AngleFromLine.X = WaistRightDart.X
        AngleFromLine.Y = CbHem.Y
        AddLineBP(WaistRightDart, BSideWaist)
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(WaistRightDart, AngleFromLine)
            LinePt(WaistRightDart, AngleFromLine, LegLength, -dAngle, AngleFromLine)
            AddLineBP(WaistRightDart, AngleFromLine)
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, AngleFromLine)
            LinePt(BSidePivot, AngleFromLine, LegLength, -dAngle, AngleFromLine)
            AddLineBP(BSidePivot, AngleFromLine) 'Draw line from DartPoint to Pivot
        End If

        ' The side seam turns with +dAngle from the side waist, or from a pivot at CenterPivot's
        ' Y.
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        Else
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(BSideWaist, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        End If
        dpP1.X = BSideHem.X - 3
        dpP1.Y = BSideHem.Y - 1 / 4
        DrawHemlineCurve(BSideHem, dpP1, AngleFromLine)
        ' The side back curve passes 3 left of and 1/4 below the side hem and is added to
        ' gdBHemline last.
        gdBHemline = gdBHemline + LENGTHOFARC(BSideHem, dpP1, AngleFromLine)

        If udtSetting.SeamAll > 0 Then
            'Draw the pivot line and seam allowance
            Call DrawFlaredPrincessPanelBackHemline(CbHem, WaistLeftDart, WaistLeftDart, BSideWaist, WaistRightDart, BCenterHem, SideBackHem, BSideHem, BPanelHem, AngleFromLine)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(eGarmentPieces.ID_112, colLBack, True)
            AddSeams(eGarmentPieces.ID_113, colLSBack, True)
            AddSeams(eGarmentPieces.ID_114, colLSSBack, True)
        End If


        dpP0.X = WaistLeftDart.X + 1 / 2
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Center Back"
        DrawText(dpP0, 113)

        dpP0.X = WaistRightDart.X + 1 / 2
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 114)

        dpP0.X = -(gdBodyWidth - 1 / 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(114, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)
    End Sub
    ''' <summary>
    ''' Scarf hem front: the side edge is pulled out toward an aim point twice as far from center
    ''' front as the side waist, at a third of FinLength, for a distance of FinLength - FlareDepth,
    ''' and the side hem moves to that X. With FlareDepth 0 one line joins side waist to side hem;
    ''' otherwise the line stops at the marked point and drops straight to the hem, which
    ''' SkirtFrontHemShapes shapes. It draws the front only.
    ''' </summary>
    Friend Sub DropScarfHemFront()
        ' These locals shadow the module-level P0, P1 and P2; P2 receives the side hip, P3 the
        ' center hem and P1 the side hem from the hemline helper.
        Dim P0, P1, P2, P3 As New Point2d
        GetHip(FHip, BHip)

        GetDropFrontWaistHip(FSideWaist, P2)
        CalcFrontDropSkirtHemline(P3, P2, P1)
        DropSkirtFrontSeams(CfWaistPt, P3)

        GetLayer(iLayerNum, colLayerColor, 1)
        AddLineBP(CfWaistPt, FSideWaist)
        FilledRectangleMarking(FSideWaist)
        'Draw Front Scarf Panel
        P0.X = -System.Math.Abs(FSideWaist.X * 2)
        P0.Y = udtSetting.FinLength * 0.33
        ' With a side waist at X -10 the aim is X = -20, Y = 0.33 times FinLength; FinLength 30
        ' and FlareDepth 5 place P0 25 from the side waist toward that aim.
        Call Locate(FSideWaist, P0, udtSetting.FinLength - udtSetting.FlareDepth, P0)
        P1.X = P0.X
        If udtSetting.FlareDepth = 0 Then
            AddLineBP(FSideWaist, P1)
        Else
            AddLineBP(FSideWaist, P0)
        End If
        If udtSetting.FlareDepth > 0 Then
            AddLineBP(P0, P1)
            RectangleMarking(P0)
        End If
        ' With no flare depth the hem is a straight line from the center hem to the moved side
        ' hem.
        If udtSetting.FlareDepth > 0 Then
            Call SkirtFrontHemShapes(P3, P1)
        Else
            AddLineBP(P3, P1)
        End If
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt Front"
        DrawText(dpP0, 108)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_108, colLFront, True)
    End Sub

    ''' <summary>
    ''' Back scarf: the aim X doubles the side's distance from center back; gdBodyWidth 30 and a
    ''' side at -20 turn the distance 10 into 20, so the aim X is -10. The locals change roles from
    ''' the front: P0 is the center back hem, P1 the side hip, P2 the side hem and P3 the pulled-out
    ''' point. Piece 112 is then seamed and separated.
    ''' </summary>
    Friend Sub DropScarfHemBack()
        Dim P0, P1, P2, P3 As New Point2d
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, P1)
        CalcBackDropSkirtHemline(P0, P1, P2)
        DropSkirtBackSeams(CbWaistPt, P0)

        AddLineBP(CbWaistPt, BSideWaist)
        FilledRectangleMarking(BSideWaist)
        'Draw Back Scarf Panel
        P3.X = -(gdBodyWidth - System.Math.Abs((BSideWaist.X + gdBodyWidth) * 2))
        P3.Y = udtSetting.FinLength * 0.33
        ' P3 is placed FinLength - FlareDepth from the side waist toward the aim point, and the
        ' side hem takes its X.
        Call Locate(BSideWaist, P3, udtSetting.FinLength - udtSetting.FlareDepth, P3)
        P2.X = P3.X
        ' With no flare depth one line joins side waist to side hem; otherwise the line stops at
        ' P3, which is marked, and drops straight to the hem.
        If udtSetting.FlareDepth = 0 Then
            AddLineBP(BSideWaist, P2)
        Else
            AddLineBP(BSideWaist, P3)
        End If
        If udtSetting.FlareDepth > 0 Then
            AddLineBP(P3, P2)
            RectangleMarking(P3)
        End If
        If udtSetting.FlareDepth > 0 Then
            Call SkirtBackHemShapes(P0, P2)
        Else
            AddLineBP(P0, P2)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        If udtSetting.SeamAll > 0 Then AddSeams(eGarmentPieces.ID_112, colLBack, True)
        ' dpP0 as left by GetSeparatePiecesBackOffset is the shift for piece 112.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(112, dpP0)
    End Sub

End Module
