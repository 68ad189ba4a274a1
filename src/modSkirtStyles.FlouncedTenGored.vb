' Draws skirt pattern pieces into the active CAD drawing: a flounced skirt front and back with
' tier markings, and a ten-gored skirt split into center, panel and side pieces for front and
' back. Each routine picks a layer with GetLayer, loads shared module-level waist, hip and dart
' points through GetSkirtDimensions, and then builds piece outlines from lines, arcs and markings.
' Each piece has a numeric id (108–110 front, 112–114 back) that later AddSeams, text and
' SeparatePieces calls use. The work points dpP0, dpP1 and P0–P3 are module-level and are
' overwritten step by step, so the order of assignments matters. FlouncedSkirtFront calls
' FlouncedSkirtBack itself and only then draws the flounce. Waist and hem lengths are left in
' globals such as gdFHemline and gdFWaistLength.
Imports PLUSManaged

Partial Module modSkirtStyles

    'Skirt

    Friend Sub FlouncedSkirtFront()
        ' Draws the front down to the top of the flounce, then the back, then the flounce chosen
        ' by name. Any exception, including one from the nested back call, goes to GeneralError
        ' with this method's name.
        Try
            ' The Double defaults to zero and stays zero when NumTiers is not 1, 2 or 3, and that
            ' zero is what the flounce routines then receive.
            Dim dTierDepth As Double

            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' Fills the shared waist, hip and dart points that every step below reads.
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            ' LWaist sets how the waist edge is drawn: 3 gives a casing, 8 gives an elastic casing
            ' with darts, and any other value gives 1–3 darts or, with no darts, a straight line
            ' from the CF waist to the side waist.
            Select Case udtStyle.LWaist

                'Casing waistline
                Case 3
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, iLayerNum, colLayerColor)

                    'Elastic Casing
                Case 8
                    Call DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                Case Else
                    If udtStyle.NumFWaistDarts = 1 Then
                        Call DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        Call DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        Call DrawThreeFrontSkirtDarts()
                    Else
                        Call AddLineBP(CfWaistPt, FSideWaist)
                    End If
            End Select

            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' The hem starts at Y = 0 below the side hip point, and the tier cases raise it.
            FSideHem.X = FSideHip.X
            FSideHem.Y = 0.0#

            dpP0.X = 0.0#
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0.0#
            dpP1.Y = FSideHem.Y
            ' LegLength is the vertical distance from the CF waist to Y = 0, which is the full
            ' skirt length at center front.
            LegLength = LINELENGTH(dpP0, dpP1)

            ' The length below the hip is cut into NumTiers + 2 equal slices, and the body covers
            ' NumTiers + 1 of them, leaving one slice for the flounce. For example, with LegLength
            ' 24, HipDepth 8 and one tier, dTierDepth = 16 / 3 = 5.33, so the tier marking is 5.33
            ' below the hip and the body ends 10.67 below the hip.
            Select Case udtStyle.NumTiers
                Case 1
                    dTierDepth = (LegLength - udtSetting.HipDepth) / 3.0#

                    ' The reference line runs down the CF (X = 0) from hip level to Y = 0. Locate
                    ' receives distances of one and two tier depths along it.
                    dpP0.X = 0.0#
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
                    dpP1.X = 0.0#
                    dpP1.Y = FSideHem.Y
                    Call Locate(dpP0, dpP1, dTierDepth, P0)
                    Call Locate(dpP0, dpP1, dTierDepth * 2.0#, P1)

                    ' Marks the hip line across the piece, then the tier line at P0's height.
                    dpP0.X = 0.0#
                    dpP0.Y = FSideHip.Y
                    Call DrawMarkings(dpP0, FSideHip)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    Call DrawMarkings(P0, dpP0)

                    ' The side hem is raised to the last located point, so the piece ends where
                    ' the flounce begins.
                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P1.Y

                    ' The full CF line is drawn first so that gActiveCAD.Last returns its handle.
                    ' The mirror-line data then lands on this line and not on the short seam
                    ' extensions drawn next.
                    Call DrawCF(CfWaistPt, P1)

                    Call gActiveCAD.Last(glEHandle0)
                    Call SetMirrorLineXData(glEHandle0)

                    ' The two short CF segments extend the center line by SeamAll above the waist
                    ' and below the new hem.
                    dpP0.X = CfWaistPt.X
                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                    Call DrawCF(CfWaistPt, dpP0)

                    dpP0.X = CfWaistPt.X
                    dpP0.Y = P1.Y - udtSetting.SeamAll
                    Call DrawCF(P1, dpP0)
                Case 2
                    ' Same steps with quarter slices: three located points, tier markings at P0
                    ' and P1, and the body ending at P2.
                    dTierDepth = (LegLength - udtSetting.HipDepth) / 4.0#

                    dpP0.X = 0.0#
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
                    dpP1.X = 0.0#
                    dpP1.Y = FSideHem.Y
                    Call Locate(dpP0, dpP1, dTierDepth, P0)
                    Call Locate(dpP0, dpP1, dTierDepth * 2.0#, P1)
                    Call Locate(dpP0, dpP1, dTierDepth * 3.0#, P2)

                    dpP0.X = 0.0#
                    dpP0.Y = FSideHip.Y
                    Call DrawMarkings(dpP0, FSideHip)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    Call DrawMarkings(P0, dpP0)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P1.Y
                    Call DrawMarkings(P1, dpP0)

                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P2.Y

                    Call DrawCF(CfWaistPt, P2)

                    Call gActiveCAD.Last(glEHandle0)
                    Call SetMirrorLineXData(glEHandle0)

                    dpP0.X = CfWaistPt.X
                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                    Call DrawCF(CfWaistPt, dpP0)

                    dpP0.X = CfWaistPt.X
                    dpP0.Y = P2.Y - udtSetting.SeamAll
                    Call DrawCF(P2, dpP0)
                Case 3
                    ' Same steps with fifths: four located points, tier markings at P0 through P2,
                    ' and the body ending at P3.
                    dTierDepth = (LegLength - udtSetting.HipDepth) / 5.0#

                    dpP0.X = 0.0#
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
                    dpP1.X = 0.0#
                    dpP1.Y = FSideHem.Y
                    Call Locate(dpP0, dpP1, dTierDepth, P0)
                    Call Locate(dpP0, dpP1, dTierDepth * 2.0#, P1)
                    Call Locate(dpP0, dpP1, dTierDepth * 3.0#, P2)
                    Call Locate(dpP0, dpP1, dTierDepth * 4.0#, P3)

                    dpP0.X = 0.0#
                    dpP0.Y = FSideHip.Y
                    Call DrawMarkings(dpP0, FSideHip)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    Call DrawMarkings(P0, dpP0)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P1.Y
                    Call DrawMarkings(P1, dpP0)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P2.Y
                    Call DrawMarkings(P2, dpP0)

                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P3.Y

                    Call DrawCF(CfWaistPt, P3)

                    Call gActiveCAD.Last(glEHandle0)
                    Call SetMirrorLineXData(glEHandle0)

                    dpP0.X = CfWaistPt.X
                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                    Call DrawCF(CfWaistPt, dpP0)

                    dpP0.X = CfWaistPt.X
                    dpP0.Y = P3.Y - udtSetting.SeamAll
                    Call DrawCF(P3, dpP0)
            End Select

            ' WaistFit 3 gives a straight side seam from waist to hem. Any other value draws an
            ' arc from the side waist through a point 0.25 above the hip point, then a straight
            ' line down to the hem.
            Select Case udtStyle.WaistFit
                Case 3
                    Call AddLineBP(FSideWaist, FSideHem)
                Case Else
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    Call AddArcBP(FSideWaist, dpP1, FSideHip)
                    Call AddLineBP(FSideHip, FSideHem)
            End Select

            Call FilledRectangleMarking(FSideHip)

            dpP1.X = 0.0#
            dpP1.Y = FSideHem.Y
            Call AddLineBP(FSideHem, dpP1)

            ' gdFHemline is the front hem width from the side hem to X = 0, which equals the
            ' absolute X of FSideHem.
            gdFHemline = LINELENGTH(FSideHem, dpP1)

            If udtSetting.SeamAll > 0.0# Then
                ' The tier cases already drew this waist extension, so it is added here only when
                ' NumTiers is outside 1–3.
                If udtStyle.NumTiers < 1 Or udtStyle.NumTiers > 3 Then
                    dpP0.X = CfWaistPt.X
                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                    Call DrawCF(CfWaistPt, dpP0)
                End If

                Call AddSeams(108, colLFront, True)
            End If

            ' Places the front label 6 units into −X and 4 below the CF waist. The front uses
            ' DrawStyleText, whereas the back uses DrawText.
            dpP0.X = -6.0#
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            ' The back is drawn before the flounce, so BSideHip, which the Petal case reads, holds
            ' the back value by then.
            Call FlouncedSkirtBack()

            ' A name that matches no case draws no flounce. Each flounce gets the front's slice
            ' depth. Petal also gets the front half width |FSideHip.X| and the back width
            ' gdBodyWidth − |BSideHip.X|; for example, a body width of 20 and a back hip X of −9
            ' give 11.
            Select Case udtStyleText.SkirtFlounce
                Case Is = "Circular"
                    Call CircularRuffles(dTierDepth)
                Case Is = "Gathered"
                    Call StraightRuffles()
                Case Is = "Pleated"
                    Call KnifePleatedHem(dTierDepth)
                Case Is = "Handkerchief"
                    Call HandkerchiefFlounce(dTierDepth)
                Case Is = "Petal"
                    Call PetalHemline(dTierDepth, Math.Abs(FSideHip.X), gdBodyWidth - Math.Abs(BSideHip.X))
            End Select

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back on the CB line at X = −gdBodyWidth, repeating the front's tier scheme but
    ''' measured from the back waist height. It has no handler of its own, so exceptions reach
    ''' whichever caller's handler is active.
    ''' </summary>
    Friend Sub FlouncedSkirtBack()

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, BSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' Same waist choices as the front, using the back dart count.
        Select Case udtStyle.LWaist
            Case 3  'Casing
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, iLayerNum, colLayerColor)

                'Elastic Casing
            Case 8
                Call DrawElasticBackSkirtDarts(BSideWaist)
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        Call DrawOneBackSkirtDart()
                    Case 2
                        Call DrawTwoBackSkirtDarts()
                    Case 3
                        Call DrawThreeBackSkirtDarts()

                    Case Else
                        Call AddLineBP(CbWaistPt, BSideWaist)
                End Select
        End Select

        BSideHem.X = BSideHip.X
        BSideHem.Y = 0.0#

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = BSideHem.Y
        ' LegLength is measured from the CB waist to Y = 0, so the back slices differ from the
        ' front's when the two waist heights differ.
        LegLength = LINELENGTH(dpP0, dpP1)

        ' Each tier count slices the length as the front does: NumTiers + 2 slices below the hip,
        ' tier markings at every located point but the last, and the body ending at the last one.
        Select Case udtStyle.NumTiers
            Case 1
                Dim dTierDepth = (LegLength - udtSetting.HipDepth) / 3.0#

                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Call Locate(dpP0, dpP1, dTierDepth, P0)
                Call Locate(dpP0, dpP1, dTierDepth * 2.0#, P1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = P1.Y
                Call AddLineBP(dpP0, P1)

                BSideHem.X = BSideHip.X
                BSideHem.Y = P1.Y

                ' Garment type 3 reads BClosure, and any other type reads LClosure. With BClosure
                ' 1 or LClosure 4, CB is a plain line with no mirror-line data. Any other value
                ' draws it with DrawCB and tags it through the handle from gActiveCAD.Last.
                Select Case giGarmentType
                    Case 3
                        Select Case udtStyle.BClosure
                            '1 CB Zipper; 2 CB Button, 3 CB Snap
                            Case 1
                                Call AddLineBP(CbWaistPt, P1)
                            Case Else
                                Call DrawCB(CbWaistPt, P1)
                                Call gActiveCAD.Last(glEHandle0)
                                Call SetMirrorLineXData(glEHandle0)
                        End Select
                    Case Else
                        Select Case udtStyle.LClosure
                            '4 = Zipper, Button, Snap, Hooknbar
                            Case 4
                                Call AddLineBP(CbWaistPt, P1)
                            Case Else
                                Call DrawCB(CbWaistPt, P1)
                                Call gActiveCAD.Last(glEHandle0)
                                Call SetMirrorLineXData(glEHandle0)
                        End Select
                End Select

            ' Same as one tier, with quarter slices and the body ending at P2.
            Case 2
                Dim dTierDepth = (LegLength - udtSetting.HipDepth) / 4.0#

                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Call Locate(dpP0, dpP1, dTierDepth, P0)
                Call Locate(dpP0, dpP1, dTierDepth * 2.0#, P1)
                Call Locate(dpP0, dpP1, dTierDepth * 3.0#, P2)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)

                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                Call DrawMarkings(P1, dpP0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = P2.Y
                Call AddLineBP(dpP0, P2)

                BSideHem.X = BSideHip.X
                BSideHem.Y = P2.Y

                Select Case giGarmentType
                    Case 3
                        Select Case udtStyle.BClosure
                            '1 CB Zipper; 2 CB Button, 3 CB Snap
                            Case 1
                                Call AddLineBP(CbWaistPt, P2)
                            Case Else
                                Call DrawCB(CbWaistPt, P2)
                                Call gActiveCAD.Last(glEHandle0)
                                Call SetMirrorLineXData(glEHandle0)
                        End Select
                    Case Else
                        Select Case udtStyle.LClosure
                            '4 = Zipper, Button, Snap, Hooknbar
                            Case 4
                                Call AddLineBP(CbWaistPt, P2)
                            Case Else
                                Call DrawCB(CbWaistPt, P2)
                                Call gActiveCAD.Last(glEHandle0)
                                Call SetMirrorLineXData(glEHandle0)
                        End Select
                End Select
            ' Same as one tier, with fifths and the body ending at P3.
            Case 3
                Dim dTierDepth = (LegLength - udtSetting.HipDepth) / 5.0#

                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Call Locate(dpP0, dpP1, dTierDepth, P0)
                Call Locate(dpP0, dpP1, dTierDepth * 2.0#, P1)
                Call Locate(dpP0, dpP1, dTierDepth * 3.0#, P2)
                Call Locate(dpP0, dpP1, dTierDepth * 4.0#, P3)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)

                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                Call DrawMarkings(P1, dpP0)

                dpP0.X = BSideHip.X
                dpP0.Y = P2.Y
                Call DrawMarkings(P2, dpP0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = P3.Y
                Call AddLineBP(dpP0, P3)

                BSideHem.X = BSideHip.X
                BSideHem.Y = P3.Y

                Select Case giGarmentType
                    Case 3
                        Select Case udtStyle.BClosure
                            '1 CB Zipper; 2 CB Button, 3 CB Snap
                            Case 1
                                Call AddLineBP(CbWaistPt, P3)
                            Case Else
                                Call DrawCB(CbWaistPt, P3)
                                Call gActiveCAD.Last(glEHandle0)
                                Call SetMirrorLineXData(glEHandle0)
                        End Select
                    Case Else
                        Select Case udtStyle.LClosure
                            '4 = Zipper, Button, Snap, Hooknbar
                            Case 4
                                Call AddLineBP(CbWaistPt, P3)
                            Case Else
                                Call DrawCB(CbWaistPt, P3)
                                Call gActiveCAD.Last(glEHandle0)
                                Call SetMirrorLineXData(glEHandle0)
                        End Select
                End Select
        End Select

        ' Side seam is built as on the front: straight for WaistFit 3, otherwise an arc to the hip
        ' followed by a straight line.
        Select Case udtStyle.WaistFit
            Case 3
                Call AddLineBP(BSideWaist, BSideHem)
            Case Else
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                Call AddArcBP(BSideWaist, dpP1, BSideHip)
                Call AddLineBP(BSideHip, BSideHem)
        End Select

        Call FilledRectangleMarking(BSideHip)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BSideHem.Y
        Call AddLineBP(BSideHem, dpP1)

        ' Back hem width from the side hem to the CB line, plus gdBHemlineExt, which this code
        ' adds but does not set.
        gdBHemline = LINELENGTH(BSideHem, dpP1) + gdBHemlineExt

        ' Unlike the front, this adds no seam extension to the CB line.
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' Piece 112 is separated last, after its seams and label are drawn, using the offset from
        ' GetSeparatePiecesBackOffset.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the ten-gored front as three pieces that share the two dart points. Piece 108 runs
    ''' from CF to the first dart, 109 lies between the darts, and 110 runs from the second dart to
    ''' the side seam. Each dart's two legs go to the neighbouring pieces, so no dart is stitched.
    ''' </summary>
    Friend Sub StraightTenGoredSkirtFront()
        Try
            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            ' Dart points must exist before the hem panels and seams are built from them.
            Call CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Front
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            ' CfHem is reset to the origin after SkirtFrontSeams has used the calculated value.
            ' The panel hems drop straight down from the dart points to Y = 0.
            CfHem.X = 0.0#
            CfHem.Y = 0.0#
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = CfHem.Y
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = CfHem.Y

            'Center Front Dart, L Center Front
            Call AddLineBP(CfWaistPt, RDart1)
            Call AddLineBP(RDart1, DartPt1)

            ' Marks the dart length on the first dart's line at (DartPt1.X, CfWaistPt.Y −
            ' LFDartLength).
            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            Call FilledRectangleMarking(dpP0)

            ' The kick pleat starts at X = 0, the CF.
            If udtStyle.FKickPleat = True Then Call DrawFrontKickPleat(0.0#)

            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            'Sweep Front Dart, Sweep Front Wedge
            Call GetLayer(iLayerNum, colLayerColor, 7)

            'CF, R CF Sweep
            Call AddLineBP(LDart1, DartPt1)
            Call FilledRectangleMarking(DartPt1)

            'Front Panel, CF Path
            Call AddLineBP(RDart2, DartPt2)
            Call FilledRectangleMarking(DartPt2)

            'Side Panel, Front Sweep/Center Front Sweep
            Call AddLineBP(LDart1, RDart2)
            ' gdFWaistLength sums the waist edges of the pieces and skips the dart intakes. For
            ' example, 2.5 from CF to RDart1 plus 3 from LDart1 to RDart2 gives 5.5 before the
            ' side piece adds its own edge.
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, RDart2)

            dpP0.X = DartPt2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Center Front"
            Call DrawText(dpP0, 109)

            ' Vertical grainline running from 1 below the side waist down to Y = 1.
            dpP0.X = DartPt2.X + 1.0#
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = DartPt2.X + 1.0#
            dpP1.Y = 1.0#
            Call DrawGrainline(dpP0, dpP1)

            ' Front Side Panel
            Call GetLayer(iLayerNum, colLayerColor, 5)

            'CF Path, CF Center Line
            Call AddLineBP(LDart2, DartPt2)
            ' DartPt2 is marked again because the side piece shares this point with the center
            ' front panel.
            Call FilledRectangleMarking(DartPt2)

            'Princess Seam Line
            Call AddLineBP(LDart2, FSideWaist)
            ' Completes the front waist length with the side piece's waist edge.
            gdFWaistLength += LINELENGTH(LDart2, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, dpP1, FSideHip)

            ' HemlineSweep 3 moves the side hem 1 unit in +X from the hip point, which slants the
            ' side seam below the hip. Any other value keeps it vertical.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1.0#
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = 0.0#

            ' With a side box pleat, the pleat routine draws the hip-to-hem edge in place of a
            ' plain line.
            If udtStyle.SsBoxPleat = True Then
                Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
            End If

            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y
            Call FilledRectangleMarking(FSideHip)

            dpP0.X = FSideHip.X + 1.5
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 1.5
            dpP1.Y = 1.0#
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideHip.X + 1.0#
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            Call DrawText(dpP0, 110)

            ' Draw Front hem shape
            Call SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, RDart1, LDart1, RDart2, LDart2, DartPt1, DartPt2, FSideHem)

            ' Seams are added for all three pieces, each by its own id and color, before the
            ' pieces are moved apart.
            If udtSetting.SeamAll > 0.0# Then
                Call AddSeams(108, colLFront, True)
                Call AddSeams(109, colLSFront, True)
                Call AddSeams(110, colLSSFront, True)
            End If

            ' Piece 109 moves by the front offset. Piece 110 then uses dpP0's X as it stands after
            ' that call, less 3, with Y set to 0.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(109, dpP0)
            dpP0.X = dpP0.X - 3
            dpP0.Y = 0.0#
            Call SeparatePieces(110, dpP0)

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the ten-gored back as pieces 112 (CB to first dart), 113 (between the darts) and 114
    ''' (second dart to side). The legs are used mirror-wise to the front: the CB piece ends at
    ''' LDart1, the middle piece uses RDart1 and LDart2, and the side piece uses RDart2. There is no
    ''' error handler here.
    ''' </summary>
    Friend Sub StraightTenGoredSkirtBack()

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        Call CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' Back
        Call SkirtBackSeams(CbWaistPt, CbHem)

        ' CbHem is reset to the CB X at Y = 0 after SkirtBackSeams has used it. The panel hems
        ' drop straight down from the dart points.
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0.0#
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0.0#
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0.0#

        'Center Back Dart
        Call AddLineBP(CbWaistPt, LDart1)
        Call AddLineBP(LDart1, DartPt1)

        Call FilledRectangleMarking(DartPt1)

        ' A back kick pleat is drawn only with a CB zipper (BClosure 1 for garment type 3,
        ' otherwise LClosure 4), HemlineTreatment 0 and BKickPleat set.
        Select Case giGarmentType
            Case 3
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then Call DrawBackKickPleat(0.0#)
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then Call DrawBackKickPleat(0.0#)
        End Select

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        'Sweep Back Dart
        Call GetLayer(iLayerNum, colLayerColor, 8)

        'Center Back Wedge
        Call AddLineBP(RDart1, DartPt1)
        Call FilledRectangleMarking(DartPt1)

        'Back Panel CB Path, R CB Sweep
        Call AddLineBP(LDart2, DartPt2)
        Call FilledRectangleMarking(DartPt2)

        'Back Side Panel CB Center Line, Back Sweep
        Call AddLineBP(RDart1, LDart2)
        ' Back waist length is the CB piece edge plus the middle piece edge between RDart1 and
        ' LDart2. The side edge is added later.
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1) + LINELENGTH(RDart1, LDart2)

        dpP0.X = DartPt1.X + 1.0#
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = DartPt1.X + 1.0#
        dpP1.Y = 1.0#
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Center Back"
        Call DrawText(dpP0, 113)

        Call GetLayer(iLayerNum, colLayerColor, 6)

        'Princess Seam Line
        Call AddLineBP(RDart2, DartPt2)
        Call FilledRectangleMarking(DartPt2)

        'Back Side Panel Back Path
        Call AddLineBP(RDart2, BSideWaist)
        gdBWaistLength = gdBWaistLength + LINELENGTH(RDart2, BSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        Call AddArcBP(BSideWaist, dpP1, BSideHip)

        ' HemlineSweep 3 moves the back side hem 1 unit in −X from the hip point. Any other value
        ' keeps it vertical.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1.0#
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = 0.0#

        If udtStyle.SsBoxPleat = True Then
            Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            Call AddLineBP(BSideHip, BSideHem)
        End If

        Call FilledRectangleMarking(BSideHip)

        dpP0.X = BSideHip.X - 2.0#
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 2.0#
        dpP1.Y = 1.0#
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = DartPt2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        Call DrawText(dpP0, 114)

        ' Draw hemline
        Call SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, LDart1, RDart1, RDart2, LDart2, DartPt1, DartPt2, BSideHem)

        ' Seams are added for all three back pieces before they are separated.
        If udtSetting.SeamAll > 0.0# Then
            Call AddSeams(112, colLBack, True)
            Call AddSeams(113, colLSBack, True)
            Call AddSeams(114, colLSSBack, True)
        End If

        ' Pieces are separated from the side inward: 114 at the back offset, then 113 and 112 each
        ' 3 units further in −X, with Y set to 0.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(114, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0.0#
        Call SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0.0#
        Call SeparatePieces(112, dpP0)

    End Sub

End Module
