''' <summary>
''' Drafts pocket pieces onto CAD layers 147, 148 and 149: front pocket bags, a lined pocket facing,
''' a slash-pocket bag with its folded welt, and left pocket bags in trouser, scoop, western, jeans
''' and pointed shapes. Each top-level routine (ControlPocketBag, PocketBag, SlashPocket,
''' JeansPocketBag) first calls CalcPockets to fill waist, hip and dart measures for the current
''' garment type. It then calls CalcPocketWaistline to turn the center front through the two darts
''' and derive the pocket waist and hem points. The routines share state through module-level
''' fields: LinedPocketFacing reads RPocketBottom and MidPocketHem, and TrouserPocket reads
''' RPocketBottom, without setting them, so the routine that calls them must set these first. Points
''' such as dpP0 and P0 and the length LegLength are reused as scratch values throughout.
''' </summary>
Module modPockets
    Dim Distance As Double
    Dim FMidHip As modStructures.Point2d
    Dim BMidHip As modStructures.Point2d
    Dim FMidCrotch As modStructures.Point2d
    Dim BMidCrotch As modStructures.Point2d
    ''' <summary>
    ''' Public, unlike the surrounding fields, so code outside this module can read the hem-side,
    ''' left pocket waist and opening points after a draft.
    ''' </summary>
    Public SideAtHem As modStructures.Point2d
    Public LPocketWaist As modStructures.Point2d
    Public POpening As modStructures.Point2d
    ''' <summary>
    ''' Bottom-curve mid point of the pocket bag. ControlPocketBag and PocketBag set it, and
    ''' LinedPocketFacing uses it as the middle point of its bottom arc.
    ''' </summary>
    Dim MidPocketHem As modStructures.Point2d
    Dim FCrotchPt As modStructures.Point2d
    Dim BCrotchPt As modStructures.Point2d
    Dim FSideHip As modStructures.Point2d
    Dim BSideHip As modStructures.Point2d
    Dim CfWaistPt As modStructures.Point2d
    Dim CbWaistPt As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim FCwd As Double
    Dim BCwd As Double
    ''' <summary>
    ''' Center-waist offset from modDartCalculations.CWDart, measured left of X = 0.
    ''' CalcPocketWaistline uses it to place the center dart and the center waist.
    ''' </summary>
    Dim Cwd As Double
    Dim PktAtSide As modStructures.Point2d
    Dim FWaist As Double
    Dim BWaist As Double
    Dim SDart As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim RDart1 As modStructures.Point2d
    Dim LDart1 As modStructures.Point2d
    Dim DartPt1 As modStructures.Point2d
    Dim RDart2 As modStructures.Point2d
    Dim DartPt2 As modStructures.Point2d
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim dpP2 As modStructures.Point2d
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    Dim P3 As modStructures.Point2d
    ''' <summary>
    ''' Scratch length, reassigned before each use: a third of the waist line, the distance to a
    ''' dart pivot, an arc length or a seam-offset length.
    ''' </summary>
    Dim LegLength As Double
    '=========================================
    Dim RPocketBottom As modStructures.Point2d
    Dim RPocketWaist As modStructures.Point2d
    Dim MidPocketWaist As modStructures.Point2d
    Dim CfHem As modStructures.Point2d
    Dim MidDart1 As modStructures.Point2d
    Dim MidDart2 As modStructures.Point2d
    Dim FSideWaist As modStructures.Point2d
    Dim CenterWaist As modStructures.Point2d
    Dim DAngle1 As Double
    Dim DAngle2 As Double
    Dim OldPoint As modStructures.Point2d
    Dim HipArcLength As Double

    ''' <summary>
    ''' Fills the module's waist, hip, crotch and dart fields for the current garment type. The
    ''' ByRef parameters shadow the same-named fields, so callers pass the fields to have them
    ''' updated in place. BWaist, FDart and the others are written straight to the module fields. A
    ''' garment type with no Case here leaves every field at its earlier value.
    ''' </summary>
    Friend Sub CalcPockets(ByRef FSideWaist As modStructures.Point2d, ByRef CfWaistPt As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef FWaist As Double)
        Select Case giGarmentType
            Case Is = modPattern.enumGarmentType.etBodice
                ' Bodice drafts use the dress and skirt dimensions rather than a bodice routine of
                ' their own.
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Is = modPattern.enumGarmentType.etSweats, modPattern.enumGarmentType.etPants
                GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            Case Is = modPattern.enumGarmentType.etSkirt
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Is = modPattern.enumGarmentType.etBasicDress, modPattern.enumGarmentType.etMulSeamDress, modPattern.enumGarmentType.etPrincessDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select
        ' With no front waist darts, FDart is forced to 0.25. This gives the dart construction in
        ' CalcPocketWaistline a non-zero width, and any value returned by the dimension routine
        ' above is overridden.
        If udtStyle.NumFWaistDarts = 0 Then FDart = 0.25
        ' Tight Dress has no front darts!!
    End Sub
    ''' <summary>
    ''' Derives the hem-side point, rotates the center front through two darts and sets the pocket
    ''' waist and center hem. It reads FDart from CalcPockets, so CalcPockets must run first.
    ''' FSideHip, SideAtHem, MidPocketWaist, CfHem and RPocketWaist are ByRef and are changed in the
    ''' caller's variables.
    ''' </summary>
    Friend Sub CalcPocketWaistline(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef RPocketWaist As modStructures.Point2d, ByRef MidPocketWaist As modStructures.Point2d, ByRef CfHem As modStructures.Point2d, ByRef SideAtHem As modStructures.Point2d)
        ' The center-waist offset is computed from the waist circumference plus the ease setting.
        Cwd = modDartCalculations.CWDart(udtMeas.WaistCir + udtSetting.WaistEase)
        ' The side-hip arc always runs from FSideWaist through a point 0.25 above FSideHip and
        ' ends at FSideHip. This same arc is built again in every routine below.
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        HipArcLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip)
        ' The hip arc is accepted as is when it is within 0.125 of 7.5. Longer arcs are cut back
        ' to HipDepth, and shorter ones drop the hem side by the shortfall.
        If HipArcLength >= 7.375 And HipArcLength <= 7.625 Then
            SideAtHem.X = FSideHip.X
            SideAtHem.Y = FSideHip.Y
        ElseIf HipArcLength > 7.625 Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' Moves FSideHip itself along the arc to the HipDepth distance. Because FSideHip is
            ' ByRef, the caller's hip point changes, and every later routine drafts from the
            ' shortened hip.
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.HipDepth, FSideHip)
            SideAtHem.X = FSideHip.X
            SideAtHem.Y = FSideHip.Y
        ElseIf HipArcLength < 7.375 Then
            SideAtHem.X = FSideHip.X
            ' Worked case: an arc of 7.0 gives a shortfall of 0.5, so SideAtHem sits 0.5 below
            ' FSideHip while FSideHip itself stays put.
            SideAtHem.Y = FSideHip.Y - Math.Abs(7.5 - HipArcLength)
        End If

        ' The center waist sits left of the origin by the center offset plus the full dart width.
        ' For example, Cwd 2 and FDart 1 put it at X = -3.
        CenterWaist.X = -(Cwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        ' The second dart is centered a third of the way from the center waist toward the side
        ' waist.
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3.0
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        ' RDart2 and MidPocketWaist lie FDart/2 to either side of the dart center along the waist
        ' line, so the dart opens by exactly FDart. With FDart 1, each is 0.5 from MidDart2.
        Locate(MidDart2, CenterWaist, FDart / 2.0, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2.0), MidPocketWaist)
        ' DartPt2 starts 3 along the waist line and is then turned off it by -gdRAngle about
        ' MidDart2, which sets the direction of the dart leg.
        Locate(MidDart2, CenterWaist, 3.0, DartPt2)
        LinePt(MidDart2, DartPt2, 3.0, -gdRAngle, DartPt2)
        ' dpP0 and dpP1 share a Y value 2 below SideAtHem and differ by 1 in X, forming a
        ' horizontal reference line.
        dpP0.X = SideAtHem.X + 1.0 'calculate the darts for DartPt2 to be wider than the side at hem
        dpP0.Y = SideAtHem.Y - 2
        dpP1.X = SideAtHem.X
        dpP1.Y = SideAtHem.Y - 2
        ' The dart leg is extended or cut to meet that line, so the dart point ends 2 below the
        ' hem side whatever the leg's length was before.
        FindInt(dpP1, dpP0, MidDart2, DartPt2, DartPt2)

        ' The center dart is built directly. Its right leg is at -Cwd and its left leg at -(Cwd +
        ' FDart), its point sits midway between them and 4 below SideAtHem, and its center lies on
        ' the waist. Cwd 2 and FDart 1 give legs at X -2 and -3 and a point at X -2.5.
        RDart1.X = -Cwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = -(Cwd + FDart / 2.0)
        DartPt1.Y = SideAtHem.Y - 4.0
        MidDart1.X = DartPt1.X
        MidDart1.Y = CfWaistPt.Y
        LDart1.X = -(Cwd + FDart)
        LDart1.Y = CfWaistPt.Y

        ' Each angle is taken at its dart point between the two waist ends. These angles are used
        ' to swing the center front closed through each dart in turn.
        DAngle1 = CalcAngle(DartPt1, RDart1, LDart1)
        DAngle2 = CalcAngle(DartPt2, RDart2, MidPocketWaist)

        ' The center-front waist point (X = 0) is pivoted about DartPt2 at its own distance by
        ' DAngle2, then about DartPt1 by DAngle1. Because the distance is measured just before
        ' each LinePt, the point keeps its radius from each pivot.
        OldPoint.X = 0
        OldPoint.Y = CfWaistPt.Y
        LegLength = LINELENGTH(OldPoint, DartPt2)
        LinePt(DartPt2, OldPoint, LegLength, DAngle2, P0)
        LegLength = LINELENGTH(P0, DartPt1)
        ' P0 is both the input and output of this call, so LegLength has to be taken from the old
        ' P0 on the line above before the call replaces it.
        LinePt(DartPt1, P0, LegLength, DAngle1, P0)

        ' A second center-front point 1 below the waist is rotated the same way. P0 and P1
        ' together give the direction of the turned center line.
        OldPoint.X = 0
        OldPoint.Y = CfWaistPt.Y - 1
        LegLength = LINELENGTH(OldPoint, DartPt2)
        LinePt(DartPt2, OldPoint, LegLength, DAngle2, P1)
        LegLength = LINELENGTH(P1, DartPt1)
        LinePt(DartPt1, P1, LegLength, DAngle1, P1)

        ' The center-front hem is placed 6.5 along the turned center line, going from P0 toward
        ' P1.
        Locate(P0, P1, 6.5, CfHem)
        ' The pocket waist takes its X from the rotated center-front waist and its Y from the side
        ' waist, so it sits level with the side waist.
        RPocketWaist.X = P0.X
        RPocketWaist.Y = P0.Y
        RPocketWaist.Y = FSideWaist.Y
    End Sub
    ''' <summary>
    ''' Drafts the pocket facing on layer 149 and then calls LinedPocketFacing for the pocket bag on
    ''' layer 147. It must set RPocketBottom and MidPocketHem before that call, because
    ''' LinedPocketFacing reads both.
    ''' </summary>
    Friend Sub ControlPocketBag()
        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)
        ' RPocketWaist is both the target and the output. It is moved to lie FWaist from the side
        ' waist in the direction of its old position, so it must follow CalcPocketWaistline.
        Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)
        Select Case giGarmentType
            Case Is = modPattern.enumGarmentType.etBodice
                AddLineBP(CfHem, RPocketWaist)
                AddLineBP(FSideWaist, RPocketWaist)
                Locate(RPocketWaist, CfHem, 2.0, P0) 'seam line placements
                Locate(CfHem, RPocketWaist, 2.0, P1) 'seam line placements
                LinePt(P0, RPocketWaist, 2.0, gdRAngle, P0) 'seam line placements
                LinePt(CfHem, P1, 2.0, gdRAngle, P1) 'seam line placement
            Case Is = modPattern.enumGarmentType.etSweats, modPattern.enumGarmentType.etPants
                Select Case udtStyleText.LStyle
                    ' The listed styles draw the facing's waist and center edges to the
                    ' center-front waist point instead of the pocket waist point.
                    Case Is = "P1105-W", "P1105-M", "P1105-C", "Hip Huggers", "Sweat Pants", "Pull On"
                        AddLineBP(FSideWaist, CfWaistPt)
                        AddLineBP(CfHem, CfWaistPt)
                    Case Else
                        AddLineBP(FSideWaist, RPocketWaist)
                        AddLineBP(CfHem, RPocketWaist)
                        Locate(RPocketWaist, CfHem, 2.0, P0) 'seam line placements
                        Locate(CfHem, RPocketWaist, 2.0, P1) 'seam line placements
                        LinePt(P0, RPocketWaist, 2.0, gdRAngle, P0) 'seam line placements
                        LinePt(CfHem, P1, 2.0, gdRAngle, P1) 'seam line placement
                End Select
            Case modPattern.enumGarmentType.etSkirt
                Select Case udtStyleText.LStyle
                    Case Is = "Jeans", "Pull On", "Hip Hugger"
                        AddLineBP(FSideWaist, CfWaistPt)
                        AddLineBP(CfHem, CfWaistPt)
                    Case Else
                        AddLineBP(CfHem, RPocketWaist)
                        AddLineBP(FSideWaist, RPocketWaist)
                        Locate(RPocketWaist, CfHem, 2.0, P0) 'seam line placements
                        Locate(CfHem, RPocketWaist, 2.0, P1) 'seam line placements
                        LinePt(P0, RPocketWaist, 2.0, gdRAngle, P0) 'seam line placements
                        LinePt(CfHem, P1, 2.0, gdRAngle, P1) 'seam line placement
                End Select
        End Select
        ' The hip arc with its filled rectangle marking at FSideHip, a 1-long drop below the hip,
        ' and a 0.125 outward step down to 2 below the hip. The step's end is where the bottom
        ' curve starts.
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        dpP1.X = FSideHip.X + 0.125
        dpP1.Y = FSideHip.Y - 2.0
        AddLineBP(dpP0, dpP1)
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        ' A circle marking goes 1.5 along the hip arc and another 1 below the hip.
        LocatePtArc(FSideWaist, dpP1, FSideHip, 1.5, P0)
        CircleMarking(P0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        CircleMarking(dpP0)
        ' The bag bottom is a quarter of the front waist left of X = 0 and 1 below the hem side.
        ' For example, FWaist 8 puts it at X = -2.
        RPocketBottom.X = -FWaist / 4.0
        RPocketBottom.Y = SideAtHem.Y - 1.0
        dpP0.X = FSideHip.X + 0.125
        dpP0.Y = FSideHip.Y - 2.0
        ' The bottom arc runs from the side step through RPocketBottom to a point 0.25 short of
        ' CfHem, and a short line closes the gap to CfHem.
        Locate(CfHem, RPocketBottom, 0.25, P0)
        AddArcBP(dpP0, RPocketBottom, P0)
        AddLineBP(CfHem, P0)
        LegLength = LENGTHOFARC(dpP0, RPocketBottom, CfHem)
        ' MidPocketHem is found 1 along the bottom arc. If that lands left of the arc's start, the
        ' measurement is taken as -1 instead, so the point falls on the side toward RPocketBottom.
        ' LinedPocketFacing later uses this point as its arc middle.
        LocatePtArc(dpP0, RPocketBottom, CfHem, 1.0, MidPocketHem)
        If MidPocketHem.X < dpP0.X Then LocatePtArc(dpP0, RPocketBottom, CfHem, -1.0, MidPocketHem)
        ' Points 3.25 in from each end of the waist-to-hem edge are turned out by the full edge
        ' length and stretched 10 from P1. The line through them is intersected with the
        ' side-waist to MidPocketWaist line, which moves RPocketWaist onto the waist line.
        LegLength = LINELENGTH(RPocketWaist, CfHem)
        Locate(RPocketWaist, CfHem, 3.25, P0)
        Locate(CfHem, RPocketWaist, 3.25, P1)
        LinePt(CfHem, P1, LegLength, gdRAngle, P1) 'seam line
        LinePt(RPocketWaist, P0, LegLength, -gdRAngle, P0) 'seam line placements
        Locate(P1, P0, 10, P0)
        FindInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist)
        DrawMarkings(RPocketWaist, RPocketBottom)
        ' This facing passes False as the third argument to AddSeams, while the other pieces in
        ' this module pass True.
        If udtSetting.SeamAll > 0 Then AddSeams(149, colPocketBag, False)
        ' The piece name is set just before DrawText, and the label goes 3 right of the hip and 3
        ' below the center-front waist.
        dpP0.X = FSideHip.X + 3.0
        dpP0.Y = CfWaistPt.Y - 3.0
        gsPieceName = "Pocket Facing"
        DrawText(dpP0, 149)
        ' The module fields, including the adjusted RPocketWaist, are passed ByRef.
        ' LinedPocketFacing may overwrite MidPocketWaist, CfHem, SideAtHem and FSideHip in them.
        LinedPocketFacing(FSideWaist, CfWaistPt, FSideHip, FWaist, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)
    End Sub
    ''' <summary>
    ''' Drafts the pocket facing on layer 149 with a straight inner edge and a curved bottom, then
    ''' calls LinedPocketFacing. RPocketBottom and MidPocketHem are set here before that call.
    ''' </summary>
    Friend Sub PocketBag()
        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)
        Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)
        ' Same bag bottom as ControlPocketBag: a quarter of FWaist left of the origin and 1 below
        ' SideAtHem.
        RPocketBottom.X = -(FWaist / 4.0)
        RPocketBottom.Y = SideAtHem.Y - 1.0
        LegLength = LINELENGTH(RPocketWaist, CfHem)
        ' Same waist correction as ControlPocketBag, but the offset points sit 1.25 in from each
        ' end instead of 3.25.
        Locate(RPocketWaist, CfHem, 1.25, P0)
        Locate(CfHem, RPocketWaist, 1.25, P1)
        LinePt(CfHem, P1, LegLength, gdRAngle, P1) 'seam line
        LinePt(RPocketWaist, P0, LegLength, -gdRAngle, P0) 'seam line placements
        Locate(P1, P0, 10, P0)
        FindInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist)

        ' Only the listed garment types draw the side-waist line here. For dress types, no waist
        ' line is added at this step.
        Select Case giGarmentType
            Case Is = modPattern.enumGarmentType.etBodice
                AddLineBP(FSideWaist, RPocketWaist)
            Case Is = modPattern.enumGarmentType.etSweats, modPattern.enumGarmentType.etPants
                Select Case udtStyleText.LStyle
                    Case Is = "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                        AddLineBP(FSideWaist, RPocketWaist)
                    Case Else
                        AddLineBP(FSideWaist, RPocketWaist)
                End Select
            Case modPattern.enumGarmentType.etSkirt
                Select Case udtStyleText.LStyle
                    Case Is = "Jeans", "Pull On", "Hip Hugger"
                        AddLineBP(FSideWaist, RPocketWaist)
                    Case Else
                        AddLineBP(FSideWaist, RPocketWaist)
                End Select
        End Select
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        ' The side step goes out 0.375 here, compared with 0.125 in ControlPocketBag and
        ' LinedPocketFacing.
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - 2.0
        AddLineBP(dpP0, dpP1)
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        LocatePtArc(FSideWaist, dpP1, FSideHip, 1.5, P0)
        CircleMarking(P0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        CircleMarking(dpP0)

        AddLineBP(RPocketWaist, RPocketBottom)
        dpP0.X = FSideHip.X + 0.375
        dpP0.Y = FSideHip.Y - 2.0
        ' The bottom arc's middle point is halfway in X between RPocketBottom and the hip, and
        ' BagDepth below the hip. For example, RPocketBottom.X -2 and FSideHip.X 6 put it at X 2.
        dpP1.X = (RPocketBottom.X + FSideHip.X) / 2.0
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddArcBP(dpP0, dpP1, RPocketBottom)
        ' Kept in the module field so LinedPocketFacing can rebuild this bottom arc.
        MidPocketHem = dpP1
        ' The grainline runs 2 left of the pocket waist, from 1 below the waist down to the bag
        ' bottom's height.
        P0.X = RPocketWaist.X - 2.0
        P0.Y = RPocketWaist.Y - 1.0
        P1.X = RPocketWaist.X - 2.0
        P1.Y = RPocketBottom.Y
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(149, colPocketBag, True) 'change the 2nd True to False for 1/4 inch Seams
        dpP0.X = FSideHip.X + 3.0
        dpP0.Y = CfWaistPt.Y - 3.0
        gsPieceName = "Pocket Facing"
        DrawText(dpP0, 149)
        LinedPocketFacing(FSideWaist, CfWaistPt, FSideHip, FWaist, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)
    End Sub
    ''' <summary>
    ''' Drafts a straight-sided slash-pocket bag on layer 149 with the slash opening marked, then a
    ''' separate folded welt rectangle on layer 148 at the origin. Unlike PocketBag, it does not
    ''' call LinedPocketFacing.
    ''' </summary>
    Friend Sub SlashPocket()
        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)
        Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)
        RPocketBottom.X = -FWaist / 4.0
        ' The bag bottom sits BagDepth below the hip, not below the hem side as in PocketBag.
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth
        LegLength = LINELENGTH(RPocketWaist, CfHem)
        Locate(RPocketWaist, CfHem, 1.25, P0)
        Locate(CfHem, RPocketWaist, 1.25, P1)
        LinePt(CfHem, P1, LegLength, gdRAngle, P1) 'seam line
        LinePt(RPocketWaist, P0, LegLength, -gdRAngle, P0) 'seam line placements
        Locate(P1, P0, 10, P0)
        FindInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist)

        Select Case giGarmentType
            Case Is = modPattern.enumGarmentType.etSweats, modPattern.enumGarmentType.etPants
                Select Case udtStyleText.LStyle
                    Case Is = "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                        AddLineBP(FSideWaist, RPocketWaist)
                    Case Else
                        AddLineBP(FSideWaist, RPocketWaist)
                End Select
            Case modPattern.enumGarmentType.etSkirt
                Select Case udtStyleText.LStyle
                    Case Is = "Jeans", "Pull On", "Hip Hugger"
                        AddLineBP(FSideWaist, RPocketWaist)
                    Case Else
                        AddLineBP(FSideWaist, RPocketWaist)
                End Select
            ' Garment types not listed above still get the side-waist line.
            Case Else
                AddLineBP(FSideWaist, RPocketWaist)
        End Select
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        dpP1.X = FSideHip.X + 0.375
        ' The side edge runs from 1 below the hip straight down to BagDepth below it, stepping
        ' 0.375 outward. A straight line then joins it to RPocketBottom, so the bottom has no
        ' curve.
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        AddLineBP(RPocketWaist, RPocketBottom)
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, RPocketBottom)
        P0.X = RPocketWaist.X - 2.0
        P0.Y = RPocketWaist.Y - 1.0
        P1.X = RPocketWaist.X - 2.0
        P1.Y = RPocketBottom.Y + 1#
        DrawGrainline(P0, P1)
        ' The slash opening starts 1.5 in and 2.25 below the side waist. It runs PktOpen downward
        ' and slopes 0.25 back toward the side.
        P0.X = FSideWaist.X + 1.5
        P0.Y = FSideWaist.Y - 2.25
        P1.X = FSideWaist.X + 1.25
        P1.Y = FSideWaist.Y - 2.25 - udtSetting.PktOpen
        DrawMarkings(P0, P1)
        ' P2 and P3 are 0.5 in from each end and turned off the slash in opposite directions. The
        ' three markings that follow join them to the ends and to each other, outlining the
        ' opening.
        Locate(P0, P1, 0.5, P2)
        Locate(P1, P0, 0.5, P3)
        LinePt(P0, P2, 0.5, -gdRAngle, P2)
        LinePt(P1, P3, 0.5, gdRAngle, P3)
        DrawMarkings(P0, P2)
        DrawMarkings(P1, P3)
        DrawMarkings(P2, P3)
        If udtSetting.SeamAll > 0 Then AddSeams(149, colPocketBag, True) ' change the 2nd True to False for 1/4 inch Seams
        dpP0.X = FSideHip.X + 3.0
        dpP0.Y = CfWaistPt.Y - 3.0
        gsPieceName = "Slash Pocket Bag"
        DrawText(dpP0, 149)
        'DRAW THE FOLDED LEFT POCKET WELT------------------------------------------------------
        gActiveCAD.SetLayer(-1, 148)
        gActiveCAD.SetColor(-1, colLSPocket)
        dpP0.X = 0
        ' The welt is a rectangle PktOpen + 0.75 wide and twice LPocketHeight plus 0.25 tall. For
        ' example, PktOpen 6 and LPocketHeight 1 give 6.75 by 2.25.
        dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = udtSetting.PktOpen + 0.75
        dpP1.Y = udtSetting.LPocketHeight * 2 + 0.25
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtSetting.PktOpen + 0.75
        dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = udtSetting.PktOpen + 0.75
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PktOpen + 0.75
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        ' The fold marking sits at exactly half the welt height, LPocketHeight + 0.125. That is
        ' 1.125 for the example above.
        dpP0.Y = udtSetting.LPocketHeight + 0.125
        dpP1.X = udtSetting.PktOpen + 0.75
        dpP1.Y = udtSetting.LPocketHeight + 0.125
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1.0
        dpP0.Y = 0.25
        dpP1.X = 2.0
        dpP1.Y = 0.25
        LinePt(dpP0, dpP1, 1.0, DEG2RAD(45), dpP1)
        ' The welt label is centered near the middle of the opening width, 0.75 up.
        dpP0.X = (udtSetting.PktOpen / 2.0) + 0.25
        dpP0.Y = 0.75
        gsPieceName = "Welt"
        DrawText(dpP0, 148)
    End Sub
    ''' <summary>
    ''' Drafts the trouser-style left pocket bag on layer 147 and shifts it by 17 in X. It reads
    ''' RPocketBottom as already set by its caller and does not set it itself.
    ''' </summary>
    Friend Sub TrouserPocket(ByRef FSideWaist As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef RPocketWaist As modStructures.Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        Select Case udtStyleText.LStyle
            Case Is = "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                ' The left pocket waist is PktOpen from the side waist toward the pocket waist.
                ' Both style branches compute it the same way.
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        End Select
        AddLineBP(RPocketWaist, LPocketWaist)

        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip)
        ' The pocket corner is placed PktDepth along the hip arc. If the arc is not longer than
        ' PktDepth, it is placed 0.25 short of the arc's end so it stays on the arc. For example,
        ' an arc of 7.5 with PktDepth 8 gives 7.25.
        If LegLength > udtSetting.PktDepth Then
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.PktDepth, PktAtSide)
        Else
            Distance = LegLength - 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, Distance, PktAtSide)
        End If

        AddLineBP(LPocketWaist, PktAtSide)
        AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        ' The inner edge drops to 1 above the bag bottom. A quarter-round arc then turns 1 toward
        ' the side, and a straight line joins it to the side edge's lower end at BagDepth below
        ' the hip.
        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1.0
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1.0
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        P0.X = RPocketWaist.X - 2.0
        P0.Y = RPocketWaist.Y - 1.0
        P1.X = RPocketWaist.X - 2.0
        P1.Y = RPocketBottom.Y + 1.0
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)

        dpP0.X = FSideHip.X + 2.0
        dpP0.Y = FSideHip.Y
        gsPieceName = "Trouser Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 17.0
        dpP0.Y = 0
        ' The offset of 17 differs from the 15 used by the other left pocket routines.
        SeparatePieces(147, dpP0)
    End Sub
    ''' <summary>
    ''' Drafts a western-style left pocket bag on layer 147. Its opening is two straight lines
    ''' meeting at a corner, and the piece is shifted by 15 in X.
    ''' </summary>
    Friend Sub WesternPocket(ByRef FSideWaist As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef RPocketWaist As modStructures.Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        ' The bag bottom is set directly under the pocket waist at BagDepth below the hip, so this
        ' routine does not depend on a caller's RPocketBottom.
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth
        Select Case udtStyleText.LStyle
            Case Is = "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        End Select
        AddLineBP(RPocketWaist, LPocketWaist)

        ' The opening's side end is directly above the hip, PktDepth below the left pocket waist.
        PktAtSide.X = FSideHip.X
        PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth

        ' The corner of the opening is 1 left of the left pocket waist and 1 above the side end.
        ' Lines from both opening ends meet there.
        dpP0.X = LPocketWaist.X - 1.0
        dpP0.Y = PktAtSide.Y + 1.0

        AddLineBP(PktAtSide, dpP0)
        AddLineBP(LPocketWaist, dpP0)

        AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)


        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1.0
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1.0
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        ' The grainline sits 0.5 left of the pocket waist here, not 2 as in the pocket facings.
        P0.X = RPocketWaist.X - 0.5
        P0.Y = RPocketWaist.Y - 1.0
        P1.X = RPocketWaist.X - 0.5
        P1.Y = RPocketBottom.Y + 1.0
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)

        dpP0.X = FSideHip.X + 2.0
        dpP0.Y = FSideHip.Y
        gsPieceName = "Western Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15.0
        dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub
    ''' <summary>
    ''' Drafts a scoop-style left pocket bag on layer 147, with the same bag outline as
    ''' WesternPocket but a curved opening.
    ''' </summary>
    Friend Sub ScoopPocket(ByRef FSideWaist As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef RPocketWaist As modStructures.Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth
        Select Case udtStyleText.LStyle
            Case Is = "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        End Select
        AddLineBP(RPocketWaist, LPocketWaist)

        PktAtSide.X = FSideHip.X
        PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth


        ' The opening is one arc from the left pocket waist through a point 0.25 below it to the
        ' side end PktDepth down.
        dpP1.X = LPocketWaist.X
        dpP1.Y = LPocketWaist.Y - 0.25
        AddArcBP(LPocketWaist, dpP1, PktAtSide)

        AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)


        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1.0
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1.0
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        P0.X = RPocketWaist.X - 0.5
        P0.Y = RPocketWaist.Y - 1.0
        P1.X = RPocketWaist.X - 0.5
        P1.Y = RPocketBottom.Y + 1.0
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(147, colLPocket, True)
        End If
        dpP0.X = FSideHip.X + 2.0
        dpP0.Y = FSideHip.Y
        gsPieceName = "Scoop Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15.0
        dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub
    ''' <summary>
    ''' Drafts the facing on layer 149 with straight sides and a rounded inner bottom corner. It
    ''' then draws the left pocket bag chosen by LPocket. Any LPocket value not listed draws no left
    ''' pocket bag, and LinedPocketFacing is not called.
    ''' </summary>
    Friend Sub JeansPocketBag()
        gActiveCAD.SetLayer(-1, 149)
        gActiveCAD.SetColor(-1, colPocketBag)
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, RPocketWaist, MidPocketWaist, CfHem, SideAtHem)
        Locate(FSideWaist, RPocketWaist, FWaist, RPocketWaist)
        LegLength = LINELENGTH(RPocketWaist, CfHem)
        Locate(RPocketWaist, CfHem, 1.25, P0)
        Locate(CfHem, RPocketWaist, 1.25, P1)
        LinePt(CfHem, P1, LegLength, gdRAngle, P1) 'seam line
        LinePt(RPocketWaist, P0, LegLength, -gdRAngle, P0) 'seam line placements
        Locate(P1, P0, 10, P0)
        ' The intersection corrects RPocketWaist before RPocketBottom copies its X, so the bag's
        ' inner edge drops straight down from the corrected waist point.
        FindInt(P0, P1, FSideWaist, MidPocketWaist, RPocketWaist)
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth

        Select Case giGarmentType
            Case Is = modPattern.enumGarmentType.etBodice
                AddLineBP(FSideWaist, RPocketWaist)
            Case Is = modPattern.enumGarmentType.etSweats, modPattern.enumGarmentType.etPants
                Select Case udtStyleText.LStyle
                    Case Is = "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                        AddLineBP(FSideWaist, RPocketWaist)
                    Case Else
                        AddLineBP(FSideWaist, RPocketWaist)
                End Select
            Case modPattern.enumGarmentType.etSkirt
                Select Case udtStyleText.LStyle
                    Case Is = "Jeans", "Pull On", "Hip Hugger"
                        AddLineBP(FSideWaist, RPocketWaist)
                    Case Else
                        AddLineBP(FSideWaist, RPocketWaist)
                End Select
        End Select

        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        AddLineBP(FSideHip, dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        CircleMarking(dpP0)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1.0
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1.0
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        P0.X = RPocketWaist.X - 2.0
        P0.Y = RPocketWaist.Y - 1.0
        P1.X = RPocketWaist.X - 2.0
        P1.Y = RPocketBottom.Y + 1.0
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(149, colPocketBag, True) ' change the 2nd True to False for 1/4 inch Seams
        End If
        dpP0.X = FSideHip.X + 3.0
        dpP0.Y = CfWaistPt.Y - 3.0
        gsPieceName = "Pocket Facing"
        DrawText(dpP0, 149)
        ' Each left pocket routine receives the corrected RPocketWaist ByRef. TrouserPocket also
        ' relies on the RPocketBottom set above.
        Select Case udtStyleText.LPocket
            Case Is = "Trouser"
                TrouserPocket(FSideWaist, FSideHip, RPocketWaist)
            Case Is = "Scoop"
                ScoopPocket(FSideWaist, FSideHip, RPocketWaist)
            Case Is = "Western"
                WesternPocket(FSideWaist, FSideHip, RPocketWaist)
            Case Is = "Jeans"
                JeansPocket(FSideWaist, FSideHip, RPocketWaist)
            Case Is = "Pointed"
                PointPocket(FSideWaist, FSideHip, RPocketWaist)
        End Select

    End Sub
    'POCKET BAG FOR JEANS POCKET
    Friend Sub JeansPocket(ByRef FSideWaist As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef RPocketWaist As modStructures.Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth
        Select Case udtStyleText.LStyle
            Case Is = "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        End Select
        AddLineBP(RPocketWaist, LPocketWaist)

        PktAtSide.X = FSideHip.X
        PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth

        ' The opening's unrounded corner would be at the left pocket waist's X and the side end's
        ' Y. P0 is taken 75% of the way across toward it, and P1 75% of the way down toward it.
        dpP0.X = LPocketWaist.X
        dpP0.Y = PktAtSide.Y
        LegLength = LINELENGTH(PktAtSide, dpP0)
        ' Worked case: with PktAtSide.X 6 and LPocketWaist.X 2, the horizontal run is 4, so P0
        ' lands 3 along at X 3. With PktDepth 5, P1 lands 3.75 below the pocket waist.
        Locate(PktAtSide, dpP0, LegLength * 0.75, P0)
        AddLineBP(PktAtSide, P0)

        dpP0.X = LPocketWaist.X
        dpP0.Y = PktAtSide.Y
        LegLength = LINELENGTH(LPocketWaist, dpP0)
        Locate(LPocketWaist, dpP0, LegLength * 0.75, P1)
        AddLineBP(LPocketWaist, P1)

        ' The arc from P0 through a point 0.25 beyond it to P1 rounds off the last quarter of both
        ' legs instead of meeting at a sharp corner.
        dpP1.X = P0.X + 0.25
        dpP1.Y = PktAtSide.Y
        AddArcBP(P0, dpP1, P1)

        AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1.0
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1.0
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        P0.X = RPocketWaist.X - 0.5
        P0.Y = RPocketWaist.Y - 1.0
        P1.X = RPocketWaist.X - 0.5
        P1.Y = RPocketBottom.Y + 1.0
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)

        dpP0.X = FSideHip.X + 2.0
        dpP0.Y = FSideHip.Y
        gsPieceName = "Jeans Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15.0
        dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub
    ''' <summary>
    ''' Builds the same opening, bag outline, grainline, label text and offset as JeansPocket, with
    ''' every step in the same order.
    ''' </summary>
    Friend Sub PointPocket(ByRef FSideWaist As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef RPocketWaist As modStructures.Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        RPocketBottom.X = RPocketWaist.X
        RPocketBottom.Y = FSideHip.Y - udtSetting.BagDepth
        Select Case udtStyleText.LStyle
            Case Is = "Jeans", "Hip Huggers", "Sweat Pants", "Pull On"
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
            Case Else
                Locate(FSideWaist, RPocketWaist, udtSetting.PktOpen, LPocketWaist)
        End Select
        AddLineBP(RPocketWaist, LPocketWaist)

        PktAtSide.X = FSideHip.X
        PktAtSide.Y = LPocketWaist.Y - udtSetting.PktDepth

        dpP0.X = LPocketWaist.X
        dpP0.Y = PktAtSide.Y
        LegLength = LINELENGTH(PktAtSide, dpP0)
        Locate(PktAtSide, dpP0, LegLength * 0.75, P0)
        AddLineBP(PktAtSide, P0)

        dpP0.X = LPocketWaist.X
        dpP0.Y = PktAtSide.Y
        LegLength = LINELENGTH(LPocketWaist, dpP0)
        Locate(LPocketWaist, dpP0, LegLength * 0.75, P1)
        AddLineBP(LPocketWaist, P1)

        dpP1.X = P0.X + 0.25
        dpP1.Y = PktAtSide.Y
        AddArcBP(P0, dpP1, P1)

        AddLineBP(PktAtSide, FSideHip)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        AddLineBP(FSideHip, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        AddLineBP(RPocketWaist, dpP0)
        dpP0.X = RPocketBottom.X
        dpP0.Y = RPocketBottom.Y + 1.0
        dpP1.X = RPocketBottom.X
        dpP1.Y = RPocketBottom.Y + 0.75
        dpP2.X = RPocketBottom.X - 1.0
        dpP2.Y = RPocketBottom.Y
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = RPocketBottom.X - 1.0
        dpP0.Y = RPocketBottom.Y
        dpP1.X = FSideHip.X + 0.375
        dpP1.Y = FSideHip.Y - udtSetting.BagDepth
        AddLineBP(dpP1, dpP0)

        P0.X = RPocketWaist.X - 0.5
        P0.Y = RPocketWaist.Y - 1.0
        P1.X = RPocketWaist.X - 0.5
        P1.Y = RPocketBottom.Y + 1.0
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)

        dpP0.X = FSideHip.X + 2.0
        dpP0.Y = FSideHip.Y
        gsPieceName = "Jeans Pocket Bag"
        DrawText(dpP0, 147)
        dpP0.X = 15.0
        dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub
    ''' <summary>
    ''' Drafts the lined pocket bag on layer 147, reusing the caller's RPocketBottom and
    ''' MidPocketHem for its bottom arc. It must therefore run after ControlPocketBag or PocketBag
    ''' has set them.
    ''' </summary>
    Friend Sub LinedPocketFacing(ByRef FSideWaist As modStructures.Point2d, ByRef CfWaistPt As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef FWaist As Double, ByRef RPocketWaist As modStructures.Point2d, ByRef MidPocketWaist As modStructures.Point2d, ByRef CfHem As modStructures.Point2d, ByRef SideAtHem As modStructures.Point2d)
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        'calculate the area between the Top of the pockets and the facing
        Dim JunkDot As modStructures.Point2d
        CalcPockets(FSideWaist, CfWaistPt, FSideHip, FWaist)
        ' The recomputed pocket waist goes into the local JunkDot. This keeps the caller's
        ' corrected RPocketWaist, while MidPocketWaist, CfHem and SideAtHem are recomputed in the
        ' caller's variables.
        CalcPocketWaistline(CfWaistPt, FSideWaist, FSideHip, JunkDot, MidPocketWaist, CfHem, SideAtHem)

        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)
        ' The notch at the hip points 0.25 toward the side, using a direction point level with
        ' FSideHip.
        dpP1.X = FSideHip.X + 0.25
        dpP1.Y = FSideHip.Y
        DrawNotch(FSideHip, dpP1)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        AddLineBP(FSideHip, dpP0)
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        LocatePtArc(FSideWaist, dpP1, FSideHip, 1.5, P0)
        CircleMarking(P0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        CircleMarking(dpP0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 1.0
        dpP1.X = FSideHip.X + 0.125
        dpP1.Y = FSideHip.Y - 2.0
        AddLineBP(dpP0, dpP1)
        dpP0.X = FSideHip.X + 0.125
        dpP0.Y = FSideHip.Y - 2.0
        ' The bottom arc goes from the side step through MidPocketHem to RPocketBottom, matching
        ' the facing curve drawn by the caller.
        AddArcBP(dpP0, MidPocketHem, RPocketBottom)
        AddLineBP(RPocketWaist, RPocketBottom)
        AddLineBP(FSideWaist, RPocketWaist)
        'seam line placements
        Locate(RPocketWaist, RPocketBottom, 2.0, P0)
        Locate(RPocketBottom, RPocketWaist, 2.0, P1)
        LinePt(P0, RPocketWaist, 2.0, gdRAngle, P0)
        LinePt(RPocketBottom, P1, 2.0, gdRAngle, P1)
        Locate(P1, P0, 2.0, P1)
        DrawGrainline(P0, P1)
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)

        ' The label is placed 4 left of the pocket waist and 3 below the center-front waist.
        dpP0.X = RPocketWaist.X - 4.0
        dpP0.Y = CfWaistPt.Y - 3.0
        gsPieceName = "Pocket Bag"
        DrawText(dpP0, 147)

        RPocketWaist.X = RPocketWaist.X
        MidPocketWaist.X = MidPocketWaist.X
        ' CfHem is ByRef, so after this routine returns the caller's CfHem holds the bag bottom
        ' corner instead of the center-front hem.
        CfHem.X = RPocketBottom.X
        CfHem.Y = RPocketBottom.Y
        FSideHip.X = FSideHip.X
        SideAtHem.X = SideAtHem.X
        ' The whole layer is shifted 15 in X, away from the facing drawn on layer 149.
        dpP0.X = 15.0
        dpP0.Y = 0
        SeparatePieces(147, dpP0)
    End Sub
End Module
