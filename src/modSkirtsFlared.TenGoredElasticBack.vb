' Draws flared skirt pattern pieces and works out their flared side seams.
' FlaredTenGoredElasticSkirtBack reads the shared skirt dimensions and cuts the back into three
' panels along two vertical dart lines. It flares each panel edge below a chosen depth and sums
' the waist and hem lengths into module-wide totals. CalcFrontFlaredSideseam and
' CalcBackFlaredSideseam close a waist dart by swinging side points about a point on the dart
' line, refit the waist to its measured length, add hem flare and set the finished length.
' CurvedPanelSkirt builds a mirrored front split by curved seams into four labelled pieces. The
' methods share module-level scratch values such as dAngle, LegPosition-style points, LegLength,
' dpP0 and dpP1, so each step overwrites what the previous one left.
Partial Module modSkirtsFlared

    ''' <summary>
    ''' Draws the three back panels on layers 6, 8 and 2 in that order. The later sections reuse
    ''' Dart2, LegPosition and, except when FlareDepth is 0, dAngle as the first section leaves
    ''' them, so the sections cannot be reordered. gdBWaistLength and gdBHemline are rebuilt here as
    ''' sums over the three panels.
    ''' </summary>
    Friend Sub FlaredTenGoredElasticSkirtBack()
        Dim LegPosition As New Point2d, Dart2 As New Point2d, Dart1 As New Point2d, FlareHemPt As New Point2d
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart) 'Assign body, and style settings
        Call CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call SkirtBackSeams(CbWaistPt, CbHem)

        Call GetLayer(iLayerNum, colLayerColor, 6) 'select layer
        ' Putting both legs of each dart on its point's X makes every dart line vertical from
        ' waist to point, so the waist segments drawn between the panels remove no dart width.
        RDart1.X = DartPt1.X : LDart1.X = DartPt1.X : RDart2.X = DartPt2.X : LDart2.X = DartPt2.X
        BCenterHem.X = DartPt2.X : BCenterHem.Y = 0 : SideBackHem.X = DartPt2.X : SideBackHem.Y = 0
        FlareHemPt.X = DartPt2.X : FlareHemPt.Y = BSideHem.Y

        ' With LWaist 3 the side waist sits straight above the hip, which is why that style draws
        ' straight waist-to-hip lines below instead of arcs.
        If udtStyle.LWaist = 3 Then BSideWaist.X = BSideHip.X
        If udtSetting.FlareDepth = 0 Then
            Dart2.X = DartPt2.X : Dart2.Y = DartPt2.Y : LegPosition.X = BSideWaist.X : LegPosition.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X : dpP1.Y = FlareHemPt.Y
            ' The flare is spread over five edges: the side seam and both edges of each dart line.
            ' Each edge turns by this angle and the centre back does not turn, so each edge takes
            ' one fifth of HemFlare. The vertical from the flare start to hem level is the
            ' reference line.
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 5)
            'Add Dart
            Call AddLineBP(RDart2, DartPt2) : Call FilledCircleMarking(DartPt2)
            'extend back legline 
            LegLength = LINELENGTH(BSideHem, BSideWaist) : Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem) : Call AddLineBP(BSideWaist, BSideHem)
            'extend front legline 
            LegLength = LINELENGTH(Dart2, FlareHemPt) : Call LinePt(Dart2, FlareHemPt, LegLength, -dAngle, FlareHemPt) : Call AddLineBP(Dart2, FlareHemPt)

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            Dart2.X = DartPt2.X : Dart2.Y = DartPt2.Y
            ' Locate measures FlareDepth from the waist along the straight seam; for example,
            ' FlareDepth 4 puts LegPosition 4 down the waist-to-hip line.
            Select Case udtStyle.LWaist
                Case 3 : Call Locate(BSideWaist, BSideHip, udtSetting.FlareDepth, LegPosition) : Call AddLineBP(BSideWaist, LegPosition)
                Case Else
                    ' A third point 0.25 off BSideHip lets LocatePtArc fit the curved waist-to-hip
                    ' seam and walk FlareDepth along it. The same offset at LegPosition then draws
                    ' the arc only down to the flare start.
                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, LegPosition)
                    dpP1.X = LegPosition.X : dpP1.Y = LegPosition.Y + 0.25
                    Call AddArcBP(BSideWaist, dpP1, LegPosition)
            End Select
            ' Only the seam below LegPosition is turned; the vertical from it to hem level is the
            ' reference for dAngle.
            dpP1.X = LegPosition.X : dpP1.Y = FlareHemPt.Y
            dAngle = INCHtoRAD(LegPosition, dpP1, udtSetting.HemFlare / 5)
            LegLength = LINELENGTH(LegPosition, dpP1) : Call LinePt(LegPosition, dpP1, LegLength, dAngle, BSideHem) : Call AddLineBP(LegPosition, BSideHem)
            ' When flaring starts at or below the dart length, the dart-2 edge runs straight down
            ' from the dart point to the flare height before turning; otherwise it turns right at
            ' the dart point.
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                Dart2.X = DartPt2.X : Dart2.Y = LegPosition.Y
                LegLength = LINELENGTH(Dart2, FlareHemPt) : Call LinePt(Dart2, FlareHemPt, LegLength, -dAngle, FlareHemPt) : Call AddLineBP(RDart2, DartPt2) : Call AddLineBP(DartPt2, Dart2) : Call AddLineBP(Dart2, FlareHemPt)
                Call FilledCircleMarking(DartPt2)
            Else
                Dart2.X = DartPt2.X : Dart2.Y = DartPt2.Y
                LegLength = LINELENGTH(Dart2, FlareHemPt) : Call LinePt(Dart2, FlareHemPt, LegLength, -dAngle, FlareHemPt) : Call AddLineBP(RDart2, DartPt2) : Call AddLineBP(Dart2, FlareHemPt)
                Call FilledCircleMarking(DartPt2)
            End If
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

            Dart2.X = DartPt2.X : Dart2.Y = -udtSetting.LFDartLength
            ' Flare starts exactly at the hip, so BSideHip itself is the pivot for the side seam.
            LegPosition.X = BSideHip.X : LegPosition.Y = BSideHip.Y
            Select Case udtStyle.LWaist
                Case 3
                    ' Closure 21 marks the waist-to-hip seam with DrawMarkings instead of a seam
                    ' line.
                    Select Case udtStyle.LClosure
                        Case 21 : Call DrawMarkings(BSideWaist, BSideHip)
                        Case Else : Call AddLineBP(BSideWaist, BSideHip)
                    End Select
                Case Else
                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    Call AddArcBP(BSideWaist, dpP1, BSideHip)
            End Select
            dpP1.X = BSideHip.X : dpP1.Y = FlareHemPt.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 5)
            LegLength = LINELENGTH(BSideHip, dpP1) : Call LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem) : Call AddLineBP(BSideHip, BSideHem)

            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                Dart2.X = DartPt2.X : Dart2.Y = BSideHip.Y
                LegLength = LINELENGTH(Dart2, FlareHemPt) : Call LinePt(Dart2, FlareHemPt, LegLength, -dAngle, FlareHemPt) : Call AddLineBP(RDart2, DartPt2) : Call AddLineBP(DartPt2, Dart2) : Call AddLineBP(Dart2, FlareHemPt)
                Call FilledCircleMarking(DartPt2)
            Else

                Dart2.Y = DartPt2.Y
                LegLength = LINELENGTH(Dart2, FlareHemPt) : Call LinePt(Dart2, FlareHemPt, LegLength, -dAngle, FlareHemPt) : Call AddLineBP(RDart2, DartPt2) : Call AddLineBP(Dart2, FlareHemPt)
                Call FilledCircleMarking(DartPt2)
            End If

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

            Select Case udtStyle.LWaist
                Case 3
                    Select Case udtStyle.LClosure
                        Case 21 : Call DrawMarkings(BSideWaist, BSideHip)
                        Case Else : Call AddLineBP(BSideWaist, BSideHip)
                    End Select
                Case Else
                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    Call AddArcBP(BSideWaist, dpP1, BSideHip)
            End Select
            ' FlareDepth counts from the waist, so the distance below the hip is FlareDepth minus
            ' HipDepth. For example, FlareDepth 12 and HipDepth 8 place LegPosition 4 along the
            ' seam below BSideHip.
            Call Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, LegPosition) : Call AddLineBP(BSideHip, LegPosition)
            dpP1.X = LegPosition.X : dpP1.Y = FlareHemPt.Y
            dAngle = INCHtoRAD(LegPosition, dpP1, udtSetting.HemFlare / 5)
            LegLength = LINELENGTH(LegPosition, dpP1) : Call LinePt(LegPosition, dpP1, LegLength, dAngle, BSideHem) : Call AddLineBP(LegPosition, BSideHem)
            Call AddLineBP(RDart2, DartPt2) : Call FilledCircleMarking(DartPt2)
            ' In this branch the dart point is always extended down to the flare height, with no
            ' check against LBDartLength.
            Dart2.X = DartPt2.X : Dart2.Y = LegPosition.Y : Call AddLineBP(DartPt2, Dart2)
            LegLength = LINELENGTH(Dart2, FlareHemPt) : Call LinePt(Dart2, FlareHemPt, LegLength, -dAngle, FlareHemPt) : Call AddLineBP(Dart2, FlareHemPt)

        End If

        '--Find Backwaist length now that Waist has been adjusted for the top of side seams on back
        Dart1.X = Dart2.X : Dart1.Y = Dart2.Y
        ' Dart1 keeps this panel's dart-2 flare start for the seam-allowance hemline at the end,
        ' because Dart2 is overwritten by the next two sections. The hem arc runs through a third
        ' point at Y 0, three units right of FlareHemPt, and its length becomes dSideHemLength,
        ' one of the three parts of gdBHemline.
        dpP1.X = FlareHemPt.X + 3 : dpP1.Y = 0
        Call DrawHemline(BSideHem, FlareHemPt) : dSideHemLength = LENGTHOFARC(BSideHem, dpP1, FlareHemPt)
        ' The back waist total starts from this panel's segment; the other two panels add theirs.
        Call AddLineBP(RDart2, BSideWaist) : gdBWaistLength = LINELENGTH(RDart2, BSideWaist)

        ' The grainline sits one unit inside the panel's dart-2 edge and runs from two units off
        ' the dart-top height to two units past the hem height.
        dpP0.X = RDart2.X + 1 : dpP0.Y = RDart1.Y - 2
        dpP1.X = RDart2.X + 1 : dpP1.Y = BSideHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = RDart2.X + 0.5 : dpP0.Y = CbWaistPt.Y - 4 : gsPieceName = "Skirt Center Back" : Call DrawText(dpP0, 114)

        ' The middle panel lies between the two dart lines; its hem ends start straight below each
        ' dart point.
        Call GetLayer(iLayerNum, colLayerColor, 8) 'select layer
        SideBackHem.X = DartPt1.X : SideBackHem.Y = 0 : BPanelHem.X = DartPt2.X : BPanelHem.Y = 0
        If udtSetting.FlareDepth = 0 Then
            Dart2.X = DartPt1.X : Dart2.Y = DartPt1.Y : LegPosition.X = BSideWaist.X : LegPosition.Y = BSideWaist.Y
            dpP1.X = DartPt2.X : dpP1.Y = BPanelHem.Y
            dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)
            'add darts
            Call AddLineBP(RDart1, DartPt1) : Call FilledCircleMarking(DartPt1)
            Call AddLineBP(LDart2, DartPt2) : Call FilledCircleMarking(DartPt2)
            'extend back legline 
            LegLength = LINELENGTH(BPanelHem, DartPt2) : Call LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem) : Call AddLineBP(DartPt2, BPanelHem)
            'extend front legline 
            LegLength = LINELENGTH(Dart2, SideBackHem) : Call LinePt(Dart2, SideBackHem, LegLength, -dAngle, SideBackHem) : Call AddLineBP(Dart2, SideBackHem)
        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
            'add darts
            Call AddLineBP(RDart1, DartPt1) : Call FilledRectangleMarking(DartPt1)
            Call AddLineBP(LDart2, DartPt2) : Call FilledRectangleMarking(DartPt2)
            ' Both edges turn at the dart points, using dAngle as the first section left it. These
            ' cases mark the dart points with rectangles rather than circles.
            LegLength = LINELENGTH(DartPt1, SideBackHem) : Call LinePt(DartPt1, SideBackHem, LegLength, -dAngle, SideBackHem) 'extend back dart line 
            LegLength = LINELENGTH(DartPt2, BPanelHem) : Call LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem) 'extend right dart line
            Call AddLineBP(DartPt1, SideBackHem) : Call AddLineBP(DartPt2, BPanelHem)

        Else
            ' Only the X values change. Dart2 and LegPosition keep the first section's flare-start
            ' height, so both edges of this panel break at the same height as the dart-2 edge of
            ' the first panel.
            Dart2.X = DartPt1.X : LegPosition.X = DartPt2.X
            Call AddLineBP(RDart1, DartPt1) : Call FilledRectangleMarking(DartPt1)
            Call AddLineBP(LDart2, DartPt2) : Call FilledRectangleMarking(DartPt2)

            'add back part of new hem
            Call AddLineBP(DartPt1, Dart2)
            SideBackHem.X = Dart2.X : SideBackHem.Y = SideBackHem.Y
            LegLength = LINELENGTH(Dart2, SideBackHem) : Call LinePt(Dart2, SideBackHem, LegLength, -dAngle, SideBackHem) : Call AddLineBP(Dart2, SideBackHem)
            'add front part of new hem
            Call AddLineBP(DartPt2, LegPosition)
            BPanelHem.X = LegPosition.X : LegLength = LINELENGTH(LegPosition, BPanelHem) : Call LinePt(LegPosition, BPanelHem, LegLength, dAngle, BPanelHem) : Call AddLineBP(LegPosition, BPanelHem)
        End If

        ' Same three-point hem arc as the first panel; its length goes to dCenterHemLength.
        dpP1.X = SideBackHem.X + 3 : dpP1.Y = 0
        Call DrawHemline(BPanelHem, SideBackHem) : dCenterHemLength = LENGTHOFARC(BPanelHem, dpP1, SideBackHem)

        ' Adds the waist segment between the two dart lines to the running total.
        Call AddLineBP(RDart1, LDart2) : gdBWaistLength = gdBWaistLength + LINELENGTH(RDart1, LDart2)
        ' The grainline sits one unit inside the dart-2 edge, and piece 113 is labelled just
        ' inside it.
        dpP0.X = LDart2.X - 1 : dpP0.Y = LDart2.Y - 2
        dpP1.X = LDart2.X - 1 : dpP1.Y = BSideHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = LDart2.X - 0.5 : dpP0.Y = CbWaistPt.Y - 4 : gsPieceName = "Skirt Side Back" : Call DrawText(dpP0, 113)


        Call GetLayer(iLayerNum, colLayerColor, 2) 'select layer
        Call AddLineBP(CbWaistPt, LDart1) : gdBWaistLength = gdBWaistLength + LINELENGTH(CbWaistPt, LDart1)

        ' The first two cases draw the same thing: the edge turns at DartPt1 by whatever dAngle
        ' the middle section left.
        If udtSetting.FlareDepth = 0 Then
            Call AddLineBP(LDart1, DartPt1) : Call FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X : BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem) : Call LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem) : Call AddLineBP(DartPt1, BCenterHem)
        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
            Call AddLineBP(LDart1, DartPt1) : Call FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X : BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem) : Call LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem) : Call AddLineBP(DartPt1, BCenterHem)
        Else
            ' Dart2.Y still holds the shared flare-start height, so this edge drops straight from
            ' DartPt1 to that height before turning.
            Call AddLineBP(LDart1, DartPt1) : Call FilledCircleMarking(DartPt1)
            Dart2.X = DartPt1.X : Dart2.Y = Dart2.Y : Call AddLineBP(DartPt1, Dart2)
            BCenterHem.X = Dart2.X : BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(Dart2, BCenterHem) : Call LinePt(Dart2, BCenterHem, LegLength, dAngle, BCenterHem) : Call AddLineBP(Dart2, BCenterHem)
        End If

        '-- draw CbHemline and find length
        dpP1.X = CbHem.X + 0.25 : dpP1.Y = CbHem.Y
        ' The third point for the centre-back hem arc is 0.25 right of CbHem. The total adds the
        ' three panel arcs and gdBHemlineExt; for example, arcs of 4, 5 and 6 with an extension of
        ' 1 give 16.
        Call DrawHemline(CbHem, BCenterHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BCenterHem) + dSideHemLength + dCenterHemLength + gdBHemlineExt
        ' The label is placed on the negative-X side, one unit inside gdBodyWidth.
        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back" : Call DrawText(dpP0, 112)

        ' Seam allowances are added only when SeamAll is positive. The allowance hemline is drawn
        ' from the final hem points of all panels before AddSeams runs for each piece.
        If udtSetting.SeamAll > 0 Then
            Call DrawFlaredPrincessPanelBackHemline(CbHem, DartPt1, DartPt1, LegPosition, Dart1, BCenterHem, SideBackHem, BSideHem, BPanelHem, FlareHemPt)
            Call AddSeams(112, colLBack, True)
            Call AddSeams(113, colLSBack, True)
            Call AddSeams(114, colLSSBack, True)
        End If

        ' Pieces are laid out from the offset GetSeparatePiecesBackOffset returns, stepping three
        ' units left. For example, an offset X of 20 places 114, 113 and 112 at 20, 17 and 14, and
        ' the later two have Y reset to 0.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(114, dpP0)
        dpP0.X = dpP0.X - 3 : dpP0.Y = 0 : Call SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X - 3 : dpP0.Y = 0 : Call SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Turns the front side seam to close the waist dart, then adds hem flare. Waist, hip, mid-hip
    ''' and hem points are swung about a pivot on the dart line, the side waist is refitted along
    ''' the waist curve, flare is applied about the side waist, and FSideHem is placed at finished
    ''' length.
    ''' </summary>
    Friend Sub CalcFrontFlaredSideseam(CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef FMidHip As Point2d, ByRef FSideHem As Point2d, FWaist As Double, DartPt1 As Point2d, RDart1 As Point2d, LDart1 As Point2d)
        Dim Dart1 As New Point2d
        Dim HemFlare As Double

        HemFlare = udtSetting.HemFlare
        '--find angle of waist to hem flaregd
        Dart1.X = DartPt1.X : Dart1.Y = FSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth
        ' The pivot is on the dart's X, HipDepth minus SsDrop below the side waist. For example, a
        ' side waist Y of 30, SsDrop 0.5 and HipDepth 8 give Dart1.Y 22.5. CalcAngle gives the
        ' dart's opening seen from that pivot.
        dAngle = CalcAngle(Dart1, RDart1, LDart1)

        '-- extend waist, hip and midhip
        LegLength = LINELENGTH(FSideWaist, Dart1) : Call LinePt(Dart1, FSideWaist, LegLength, -dAngle, FSideWaist) 'extend waist
        ' The arc through CfWaistPt and a point at X -0.25 fixes the waist curve. LocatePtArc
        ' places FSideWaist FWaist along it, so the waist keeps its measured length after the
        ' turn.
        dpP1.X = -0.25 : dpP1.Y = CfWaistPt.Y : Call LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist) 'extend waist
        LegLength = LINELENGTH(FSideHip, Dart1) : Call LinePt(Dart1, FSideHip, LegLength, -dAngle, FSideHip) 'extend FSideHip
        LegLength = LINELENGTH(FMidHip, Dart1) : Call LinePt(Dart1, FMidHip, LegLength, -dAngle, FMidHip) 'extend FMidHip
        ' The hem starts at Y 0 directly under the already turned hip point, then turns by the
        ' same dart angle.
        dpP0.X = FSideHip.X : dpP0.Y = 0
        LegLength = LINELENGTH(Dart1, dpP0) : Call LinePt(Dart1, dpP0, LegLength, -dAngle, FSideHem) 'extend FSideHem

        '--add hem flare to LegHem
        dAngle = INCHtoRAD(FSideWaist, FSideHem, HemFlare) 'add flare evenly
        ' Second stage: the flare angle is measured on the side waist-to-hem line, and all lower
        ' points turn about FSideWaist, so the waist point stays fixed.
        LegLength = LINELENGTH(FSideHip, FSideWaist) : Call LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHip)
        LegLength = LINELENGTH(FMidHip, FSideWaist) : Call LinePt(FSideWaist, FMidHip, LegLength, -dAngle, FMidHip)
        ' After turning, the hem is slid along the seam to FinLength minus HipDepth beyond the
        ' hip; for example, FinLength 24 and HipDepth 8 leave 16 from hip to hem.
        LegLength = LINELENGTH(FSideHem, FSideWaist) : Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
        'get Length
        Call Locate(FSideHip, FSideHem, udtSetting.FinLength - udtSetting.HipDepth, FSideHem)
    End Sub
    ''' <summary>
    ''' Back counterpart of the front routine. It turns by +dAngle rather than -dAngle, fits the
    ''' waist from CbWaistPt with the helper point at CbWaistPt.X + 0.25, reads HemFlare directly
    ''' from udtSetting, and sets the hem the same FinLength minus HipDepth beyond the hip.
    ''' </summary>
    Friend Sub CalcBackFlaredSideseam(CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d, ByRef BMidHip As Point2d, ByRef BSideHem As Point2d, BWaist As Double, DartPt1 As Point2d, RDart1 As Point2d, LDart1 As Point2d)
        Dim Dart1 As New Point2d

        '--find angle of waist to hem flaregd
        Dart1.X = DartPt1.X : Dart1.Y = BSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth
        dAngle = CalcAngle(Dart1, RDart1, LDart1) 'find angle of seamline to front waist dart

        '-- extend waist, hip and midhip
        LegLength = LINELENGTH(BSideWaist, Dart1) : Call LinePt(Dart1, BSideWaist, LegLength, dAngle, BSideWaist)
        dpP1.X = CbWaistPt.X + 0.25 : dpP1.Y = CbWaistPt.Y : Call LocatePtArc(CbWaistPt, dpP1, BSideWaist, BWaist, BSideWaist) 'extend waist
        LegLength = LINELENGTH(BSideHip, Dart1) : Call LinePt(Dart1, BSideHip, LegLength, dAngle, BSideHip) 'extend BSideHip
        LegLength = LINELENGTH(BMidHip, Dart1) : Call LinePt(Dart1, BMidHip, LegLength, dAngle, BMidHip) 'extend BMidHip
        dpP0.X = BSideHip.X : dpP0.Y = 0
        LegLength = LINELENGTH(Dart1, dpP0) : Call LinePt(Dart1, dpP0, LegLength, dAngle, BSideHem) 'extend BSideHem

        '--add hem flare to LegHem
        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
        LegLength = LINELENGTH(BSideHip, BSideWaist) : Call LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHip)
        LegLength = LINELENGTH(BMidHip, BSideWaist) : Call LinePt(BSideWaist, BMidHip, LegLength, dAngle, BMidHip)
        LegLength = LINELENGTH(BSideHem, BSideWaist) : Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
        '--get BackLength
        Call Locate(BSideHip, BSideHem, udtSetting.FinLength - udtSetting.HipDepth, BSideHem)
    End Sub
    ''' <summary>
    ''' Builds a front mirrored across X 0 with the hem split into thirds. Curved seams run from
    ''' side-seam points at quarter, half and three-quarter hip depth down to the hem, giving four
    ''' labelled pieces. Any exception goes to GeneralError with this method's name.
    ''' </summary>
    Friend Sub CurvedPanelSkirt()
        '--find length from waist to hem excluding waistlength
        Dim dWaistToHemLength As Double
        Dim TmpFSideWaist As New Point2d, TmpFSideHip As New Point2d, TmpFSideHem As New Point2d
        Dim FSideQtrHip As New Point2d, FSideMidHip As New Point2d, FHemTwoThirds As New Point2d, FHemThird As New Point2d, FSideThreeQtrHip As New Point2d
        Try

            ' LClosure is set before GetSkirtDimensions, so that call sees closure 5, and udtStyle
            ' keeps the value afterwards.
            udtStyle.LClosure = 5
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart) 'retrieve settings and field body and style dimensions

            '--find front hemline
            Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            dWaistToHemLength = LINELENGTH(CfWaistPt, CfHem)
            '--extend waist dart from side seam waist point
            FSideHem.X = FSideHip.X : FSideHem.Y = CfHem.Y
            ' DartPt1 moves to HipDepth below the side waist and becomes the pivot; turning the
            ' side waist by the negative of the dart's opening angle closes the dart.
            DartPt1.Y = FSideWaist.Y - udtSetting.HipDepth : dAngle = CalcAngle(DartPt1, RDart1, LDart1) 'find angle of seamline to front waist dart
            LegLength = LINELENGTH(FSideWaist, DartPt1) : Call LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist) 'extend seam to waist
            dpP1.X = -0.25 : dpP1.Y = CfWaistPt.Y : Call LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist)
            ' Only the hem point turns about the side waist here; the hip is found again later on
            ' the flared line.
            dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare) 'add flare evenly
            LegLength = LINELENGTH(FSideHem, FSideWaist) : Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            'get fin length on FSideSeam
            Call Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
            ' FSideHem was placed FinLength minus SsDrop down from the side waist; the hip is
            ' found again HipDepth down the same flared line.
            Call Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)

            '--mirror side seam points
            TmpFSideWaist.X = -FSideWaist.X : TmpFSideWaist.Y = FSideWaist.Y
            TmpFSideHip.X = -FSideHip.X : TmpFSideHip.Y = FSideHip.Y
            TmpFSideHem.X = -FSideHem.X : TmpFSideHem.Y = FSideHem.Y
            '--divide side seam and hemline into panels
            Call Locate(FSideWaist, FSideHip, udtSetting.HipDepth * 0.25, FSideQtrHip)
            ' For example, HipDepth 8 puts the quarter, mid and three-quarter points 2, 4 and 6
            ' down from the side waist.
            Call Locate(FSideWaist, FSideHip, udtSetting.HipDepth * 0.5, FSideMidHip)
            Call Locate(FSideWaist, FSideHip, udtSetting.HipDepth * 0.75, FSideThreeQtrHip)
            ' The hem arc runs from CfHem through (0.25, CfHem.Y) to the mirrored side hem. The
            ' split points sit at 0.33 and 0.66 of its length; an arc of 30 gives 9.9 and 19.8.
            dpP0.X = 0.25 : dpP0.Y = CfHem.Y
            LegLength = LENGTHOFARC(CfHem, dpP0, TmpFSideHem)
            Call LocatePtArc(CfHem, dpP0, TmpFSideHem, LegLength * 0.33, FHemThird)
            Call LocatePtArc(CfHem, dpP0, TmpFSideHem, LegLength * 0.66, FHemTwoThirds)

            'Draw Front Hemline
            Call GetLayer(iLayerNum, colLayerColor, 1) 'select layer
            ' First piece: the mirrored side seam with a hip marking, and the full waist arc. That
            ' arc spans both mirrored halves, so half its length is stored as the front waist.
            dpP0.X = TmpFSideHip.X : dpP0.Y = TmpFSideHip.Y + 0.25
            Call AddLineBP(TmpFSideWaist, TmpFSideHip) 'center line
            Call FilledRectangleMarking(TmpFSideHip)
            Call AddLineBP(TmpFSideHip, TmpFSideHem) 'add flarehem line

            'Draw waist and dart from center front
            Call AddArcBP(FSideWaist, CfWaistPt, TmpFSideWaist) : gdFWaistLength = LENGTHOFARC(FSideWaist, CfWaistPt, TmpFSideWaist) / 2

            'seamline segment between cut 1 and cut 2
            dpP0.X = FHemTwoThirds.X : dpP0.Y = FHemTwoThirds.Y + 0.25
            ' The curved seam runs from the quarter-hip point to the two-thirds hem point; the hem
            ' side closes with a straight line to the mirrored hem.
            Call AddArcBP(FSideQtrHip, dpP0, FHemTwoThirds)
            Call AddLineBP(FHemTwoThirds, TmpFSideHem)
            Call AddLineBP(FSideQtrHip, FSideWaist)

            dpP0.X = FHemTwoThirds.X + 1 : dpP0.Y = 10
            dpP1.X = FHemTwoThirds.X + 1 : dpP1.Y = 2
            Call DrawGrainline(dpP0, dpP1)

            'Draw Cut 2 waist and hipmarkings 
            Call GetLayer(iLayerNum, colLayerColor, 3) 'select layer
            ' Second piece, between the quarter-hip and mid-hip curved seams, closed along the hem
            ' between the two split points.
            dpP0.X = FHemTwoThirds.X : dpP0.Y = FHemTwoThirds.Y + 0.25
            Call AddArcBP(FSideQtrHip, dpP0, FHemTwoThirds)
            Call AddLineBP(FHemThird, FHemTwoThirds)
            dpP0.X = FHemThird.X : dpP0.Y = FHemThird.Y + 0.25
            Call AddArcBP(FSideMidHip, dpP0, FHemThird)
            Call AddLineBP(FSideMidHip, FSideQtrHip)
            dpP0.X = FHemThird.X + 2 : dpP0.Y = 10
            dpP1.X = FHemThird.X + 2 : dpP1.Y = 3
            Call DrawGrainline(dpP0, dpP1)

            'Draw Cut 1 hemline
            Call GetLayer(iLayerNum, colLayerColor, 7) 'select layer
            ' Third piece, between the mid-hip seam and the curve from CfHem to the
            ' three-quarter-hip point.
            dpP0.X = FHemThird.X : dpP0.Y = FHemThird.Y + 0.25
            Call AddArcBP(FSideMidHip, dpP0, FHemThird)
            Call AddLineBP(CfHem, FHemThird)
            dpP0.X = CfHem.X : dpP0.Y = CfHem.Y + 0.25
            Call AddArcBP(CfHem, dpP0, FSideThreeQtrHip)
            Call AddLineBP(FSideThreeQtrHip, FSideMidHip)
            dpP0.X = 1 : dpP0.Y = 10
            dpP1.X = 1 : dpP1.Y = 3
            Call DrawGrainline(dpP0, dpP1)

            'Draw Cut 2 Hemline 
            Call GetLayer(iLayerNum, colLayerColor, 5) 'select layer
            ' Last piece, from the three-quarter-hip point down the side seam to FSideHem, closed
            ' by a hem arc through a point at X -0.25.
            Call AddLineBP(FSideThreeQtrHip, FSideHem)
            Call FilledRectangleMarking(FSideHip)
            dpP0.X = CfHem.X : dpP0.Y = CfHem.Y + 0.25
            Call AddArcBP(CfHem, dpP0, FSideThreeQtrHip) 'LegHemline
            dpP0.X = -0.25 : dpP0.Y = CfHem.Y
            Call AddArcBP(CfHem, dpP0, FSideHem) 'LegHemline 
            dpP0.X = FSideHip.X + 2 : dpP0.Y = FSideHip.Y - 5
            dpP1.X = FSideHip.X + 2 : dpP1.Y = 2
            Call DrawGrainline(dpP0, dpP1)

            ' Seam allowances are added only when SeamAll is positive, for all four piece ids.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
                Call AddSeams(111, colLCFront, True)
                Call AddSeams(109, colLSFront, True)
                Call AddSeams(110, colLSSFront, True)
            End If
            ' Piece 108 is labelled with DrawStyleText; the other three use DrawText.
            dpP0.X = 4 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Right - Cut 2" : Call DrawStyleText(dpP0, 108)
            dpP0.X = FHemThird.X + 1 : dpP0.Y = 2
            gsPieceName = "Mid Right - Cut 2" : Call DrawText(dpP0, 111)
            dpP0.X = 1 : dpP0.Y = 2
            gsPieceName = "Mid Left Cut 2" : Call DrawText(dpP0, 109)
            dpP0.X = FSideHip.X + 1 : dpP0.Y = FSideHip.Y - 4
            gsPieceName = "Left - Cut 2" : Call DrawText(dpP0, 110)

            ' Pieces are moved along X: 108 to 20, 111 to 10 and 110 to FSideHip.X.
            dpP0.X = 20 : dpP0.Y = 0 : Call SeparatePieces(108, dpP0)
            dpP0.X = 10 : Call SeparatePieces(111, dpP0)
            dpP0.X = FSideHip.X : Call SeparatePieces(110, dpP0)

        Catch ex As Exception
            ' The error report carries this method's name, taken at run time.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub


End Module
