''' <summary>
''' Computes the measurements and key points of front and back pant pattern pieces, then draws their
''' waistlines and waist darts. The dimension routines turn body measurements and fit settings into
''' quarter widths, crotch extensions and points. The front runs toward negative X from near X 0,
''' the back runs toward larger X from minus gdBodyWidth, and lower points have smaller Y.
''' CalcPantDartUptake splits the hip-waist difference into front, back and side intakes. Draw
''' routines refresh the shared module fields through GetPantDimensions, place one to three darts,
''' sum the waist segments into a global and true darted waists; wild-cut variants first rotate back
''' points about the back side hip.
''' </summary>
Module modCalcPantDarts
    ''' <summary>
    ''' LegLength is shared scratch written by CalcFrontWaistLength, CalcBackWaistLength and
    ''' DrawOneBackPantDart; several other routines declare a local LegLength that hides it. dpP0
    ''' and dpP1 are reusable helper points for the drop, band and waist-segment calls.
    ''' </summary>
    Dim LegLength As Double, dpP0, dpP1 As Point2d

    ''' <summary>
    ''' Module copies of the pattern points. The Draw and Calc routines pass them ByRef into
    ''' GetPantDimensions, which fills them. CalcThreeBackPantDartPoints reads CbWaistPt and
    ''' BSideWaist from here without refreshing them. The wild-cut routines write CbDartPt, and some
    ''' faced-band calls receive RDart2, RDart3, LDart2 and LDart3 straight from these fields.
    ''' </summary>
    Dim RDart2, RDart3, LDart2, LDart3, _
        FCrotchPt, BCrotchPt, CbWaistPt, CfWaistPt, FSideWaist, _
        BSideWaist, CenterWaist, CbDartPt As Point2d
    ''' <summary>
    ''' Wild-cut angle in radians, rewritten from gdWildCutAngle by each rotating routine before it
    ''' is used.
    ''' </summary>
    Dim dAngle As Double
    ''' <summary>
    ''' Lower corners of a high-waist or faced band: one found down the side seam and one down the
    ''' centre line.
    ''' </summary>
    Dim LeftBot, RightBot As Point2d
    ''' <summary>
    ''' Hip-level points filled by the dimension routines; FMidHip and BMidHip are also the targets
    ''' for centre drops and band depths.
    ''' </summary>
    Dim MidHip, FMidHip, BMidHip, FSideHip, BSideHip As Point2d

    ''' <summary>
    ''' Quarter widths. FHip, BHip, Sideseam, CFront and CBack are written directly by the dimension
    ''' routines rather than through parameters, and the wrap-pants branches overwrite FHip and BHip
    ''' again via GetHip. CFront and CBack are the centre front and centre back waist heights.
    ''' </summary>
    Dim FHip, BHip, FWaist, BWaist, Sideseam As Double, CFront, CBack As Double
    ''' <summary>
    ''' Crotch is the crotch depth plus ease, the vertical drop from the side waist to the crotch
    ''' points; the other fields hold the grain, hem and crotch-extension widths that the Draw
    ''' routines fetch along with the points.
    ''' </summary>
    Dim Crotch As Double, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt As Double
    ''' <summary>
    ''' Dart intakes from CalcPantDartUptake; the elastic routines halve FDart or BDart in place.
    ''' FWaistLen and BWaistLen hold re-measured waist lengths.
    ''' </summary>
    Dim FDart, BDart, SDart, FWaistLen, BWaistLen As Double

    ''' <summary>
    ''' Waist line lengths taken before any drop; only the culotte routine compares against them.
    ''' </summary>
    Dim FWaistLenBefore, BWaistLenBefore As Double

    '   Used in new pants dart system to determine back dart placement
    Dim BustAdj As Double

    ''' <summary>
    ''' Segment lengths overwritten by whichever routine ran last; the Draw routines sum them into
    ''' gdFWaistLength or gdBWaistLength.
    ''' </summary>
    Dim WaistLen1, WaistLen2, WaistLen3, WaistLen4 As Double

    ''' <summary>
    ''' Crotch curve control points, each offset by the user crotch width and height settings.
    ''' </summary>
    Dim FMidCrotch, BMidCrotch As Point2d

#Region "Measurements"

    '   Desc:   Retrieves necessary dimensions required to draw the front and
    '           back pants patterns.  Then adjusts these measurements as necessary
    Friend Sub GetPantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, _
        ByRef BSideWaist As Point2d, ByRef FMidHip As Point2d, ByRef BMidHip As Point2d, ByRef FSideHip As Point2d, _
        ByRef BSideHip As Point2d, ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d, _
        ByRef FMidCrotch As Point2d, ByRef BMidCrotch As Point2d, _
        ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, _
        ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, _
        ByRef BCrotchExt As Double, ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)

        ' All outputs are ByRef, and the Draw routines pass the module-level variables of the same
        ' names, so results land in those shared fields. FHip, BHip, Sideseam, CFront, CBack and
        ' Crotch are not parameters and are written straight to module state. A zero LowWaist is
        ' replaced by the body waist circumference here, which changes the shared setting for
        ' every later caller.
        If udtSetting.LowWaist = 0 Then
            udtSetting.LowWaist = udtMeas.WaistCir
        End If

        ' Garment type 5 takes its quarter widths from GetHip and GetWaist and lowers the centre
        ' waists below the sideseam height, the front by 0.125 and the back by 0.25. Every other
        ' type builds them from quarter circumferences with ease and keeps all three waist heights
        ' equal to gdSideseam.
        Select Case giGarmentType
            Case 5
                If udtGlobal.BodyType = 0 Then
                    Call BustCupAdjustment(BustAdj)
                End If

                Call GetHip(FHip, BHip)
                Call GetWaist(FWaist, BWaist)

                Sideseam = gdSideseam

                '-- distance up from low hip to sideseam.
                CFront = Sideseam - 0.125
                CBack = Sideseam - 0.25

            Case Else

                ' Each quarter is a quarter of the low waist plus ease; for example LowWaist 28
                ' and WaistEase 1 give 7.25 for both front and back before the side seam shift.
                FWaist = ((udtSetting.LowWaist + udtSetting.WaistEase) / 4)
                BWaist = ((udtSetting.LowWaist + udtSetting.WaistEase) / 4)

                ' Both signed branches come to FWaist + SSMove and BWaist - SSMove, so the side
                ' seam slides without changing the half waist: SSMove 0.5 turns 7.25 and 7.25 into
                ' 7.75 and 6.75, still summing 14.5.
                If udtSetting.SSMove > 0 Then
                    FWaist = (FWaist + udtSetting.SSMove)
                    BWaist = (BWaist - udtSetting.SSMove)
                ElseIf udtSetting.SSMove < 0 Then
                    FWaist = (FWaist + udtSetting.SSMove)
                    BWaist = (BWaist + Math.Abs(udtSetting.SSMove))
                Else
                    'do nothing
                End If

                ' Hip quarters follow the same rule with HipCir and HipEase, for example (38 + 2)
                ' / 4 = 10 each before the shift.
                FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
                BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4

                '-- Front & Back Hip will follow SSMove as well.
                If udtSetting.SSMove = 0 Then
                    'do nothing
                ElseIf udtSetting.SSMove > 0 Then
                    FHip = (FHip + udtSetting.SSMove)
                    BHip = (BHip - udtSetting.SSMove)
                ElseIf udtSetting.SSMove < 0 Then
                    FHip = (FHip + udtSetting.SSMove)
                    BHip = (BHip + Math.Abs(udtSetting.SSMove))
                Else
                    'do nothing
                End If

                CFront = gdSideseam
                CBack = gdSideseam
                Sideseam = CFront
        End Select


        ' Runs after the garment-type branch, so for this style the GetHip and GetWaist widths and
        ' the lowered centre waist heights replace whatever that branch computed, for any garment
        ' type.
        If udtStyle.StyleName = "Fitting Jumpsuit" Then
            If udtGlobal.BodyType = 0 Then
                Call BustCupAdjustment(BustAdj)
            End If


            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)
            Sideseam = gdSideseam
            '-- distance up from low hip to sideseam.
            CFront = Sideseam - 0.125
            CBack = Sideseam - 0.25
        End If
        '------------------------------------------------------------------------------------

        gdFrontHip = FHip
        ' The published hip quarters already include any side seam shift or jumpsuit override made
        ' above.
        gdBackHip = BHip

        ' Reset on every call: the front extension starts from a quarter of FHip and the back from
        ' half of BHip.
        gdFCrotch = 0.25
        gdBCrotch = 0.5

        '------------------- Crotch Extensions ---------------------
        Select Case udtStyle.CrotchCut
            ' Cases 1, 4 and the default compute identical extensions; case 2 keeps the full
            ' half-hip back extension, and case 3 takes the front from the JEANSCROTCH table and
            ' shortens the back by 1. Example with FHip and BHip 10 and zero offsets: case 1 gives
            ' 2.5 front and 4.25 back, case 2 gives 2.5 and 5.
            Case Is = 1         '-- high cut - 2.5 hip depth line  (Note: LHipDepth minus drop minus 0.25 in.)
                FCrotchExt = ((FHip * gdFCrotch) + udtSetting.FCrotchExt) '-- rectangle over FHipWidth.
                BCrotchExt = ((BHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt)  '-- rectangle over BHipWidth.
            Case Is = 2         '-- low cut - 3.5 hip depth line  (Note: LHipDepth minus drop minus 1.25 in.)
                FCrotchExt = ((FHip * gdFCrotch) + udtSetting.FCrotchExt) '-- rectangle over FHipWidth.
                BCrotchExt = ((BHip * gdBCrotch) + udtSetting.BCrotchExt)
            Case Is = 3         '-- jean's cut - Manufacturers take-off (Note: LHipDepth minus drop minus 2 in.)
                ' The jeans front extension does not use FHip; it depends only on the hip
                ' circumference table plus the user offset.
                FCrotchExt = (JEANSCROTCH() + udtSetting.FCrotchExt)
                BCrotchExt = ((BHip * gdBCrotch) - 1 + udtSetting.BCrotchExt)
            Case Is = 4     ' Dress Cut
                FCrotchExt = ((FHip * gdFCrotch) + udtSetting.FCrotchExt)
                BCrotchExt = ((BHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt)

            Case Else
                FCrotchExt = ((FHip * gdFCrotch) + udtSetting.FCrotchExt) '-- rectangle over FHipWidth.
                BCrotchExt = ((BHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt)  '-- rectangle over BHipWidth.
        End Select

        '-- Check to see if the FHip + BHip + FCrotchExt + BCrotchExt < thigh plus ease
        Dim CrotchCheck As Double
        Dim CrotchCheckDivided As Double

        ' Total width across both hip quarters and both extensions. If it falls short of the thigh
        ' circumference plus a cut-dependent allowance, the shortfall is split evenly onto the two
        ' extensions so the total lands exactly on that target.
        CrotchCheck = FHip + BHip + (FCrotchExt + BCrotchExt)

        Select Case udtStyleText.LStyle
            ' These three style codes use a 1.5 allowance whatever the cut; all other styles pick
            ' 2.5, 3.5 or 2 by cut, and cut 4 or any unlisted cut falls to the 3.5 default.
            Case "P1105-W", "P1105-M", "P1105-C"

                ' CrotchCheckDivided is negative whenever the top-up runs, so Math.Abs of half of
                ' it is half the shortfall. Example: total 26.75 with thigh 25 gives target 26.5,
                ' no change; with thigh 25.5 the target is 27, the shortfall 0.25, and each
                ' extension grows by 0.125.
                CrotchCheckDivided = CrotchCheck - (gdThighCir + 1.5)

                If CrotchCheck < (gdThighCir + 1.5) Then

                    FCrotchExt = FCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                    BCrotchExt = BCrotchExt + Math.Abs(CrotchCheckDivided / 2)

                End If

            Case Else
                Select Case udtStyle.CrotchCut
                    Case Is = 1     ' High cut
                        ' High cut example: hip quarters 10 with extensions 2.5 and 4.25 total
                        ' 26.75; with thigh 25 the target is 27.5, so each extension grows by
                        ' 0.375.
                        CrotchCheckDivided = CrotchCheck - (gdThighCir + 2.5)
                        If CrotchCheck < (gdThighCir + 2.5) Then
                            FCrotchExt = FCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                        End If
                    Case Is = 2     ' Low cut
                        CrotchCheckDivided = CrotchCheck - (gdThighCir + 3.5)
                        If CrotchCheck < (gdThighCir + 3.5) Then
                            FCrotchExt = FCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                        End If
                    Case Is = 3     ' Jeans
                        CrotchCheckDivided = CrotchCheck - (gdThighCir + 2)
                        If CrotchCheck < (gdThighCir + 2) Then
                            FCrotchExt = FCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                        End If
                    Case Else       'default to low cut
                        CrotchCheckDivided = CrotchCheck - (gdThighCir + 3.5)
                        If CrotchCheck < (gdThighCir + 3.5) Then
                            FCrotchExt = FCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                        End If
                End Select

        End Select

        '--- Find the Front and Back grainline  points.
        FGrain = ((FHip + FCrotchExt) / 2)
        ' The gdBodyWidth terms cancel, leaving (BCrotchExt + BHip) / 2; the front grain is
        ' likewise half of FHip plus the front extension, for example (10 + 2.5) / 2 = 6.25.
        BGrain = (((gdBodyWidth) + BCrotchExt - (gdBodyWidth - BHip)) / 2)

        ' Hem quarters start from half the hem circumference, the front 0.25 narrower and the back
        ' 0.25 wider, then shift with SSMove exactly as the waist and hip did.
        FHem = ((udtSetting.PantHemCir / 2) - 0.25)
        BHem = ((udtSetting.PantHemCir / 2) + 0.25)

        If udtSetting.SSMove = 0 Then
            'do nothing
        ElseIf udtSetting.SSMove > 0 Then
            FHem = (FHem + udtSetting.SSMove)
            BHem = (BHem - udtSetting.SSMove)
        ElseIf udtSetting.SSMove < 0 Then
            FHem = (FHem + udtSetting.SSMove)
            BHem = (BHem + Math.Abs(udtSetting.SSMove))
        Else
            'do nothing
        End If

        '------------- Calculate Waist Darts ----------
        Call CalcPantDartUptake(FDart, BDart, SDart)

        ' Needs the hip quarters and the dart intakes computed just above. Type 5 puts the centre
        ' waists exactly on X 0 and minus gdBodyWidth and the side waists 0.75 in from the hip,
        ' with no dart offsets; other types move the centre waists toward the side seam by one
        ' dart intake and the side waists toward the centre by SDart.
        Select Case giGarmentType
            Case Is = 5
                CfWaistPt.X = 0
                CfWaistPt.Y = gdSideseam
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = gdSideseam
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = gdSideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                BSideWaist.Y = gdSideseam

                ' Crotch points sit one crotch depth plus ease below the side waist, beyond each
                ' centre line: the front at +FCrotchExt, the back at minus (gdBodyWidth +
                ' BCrotchExt).
                Crotch = gdCrotchDepth + udtSetting.CrotchEase
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch

                FMidHip.X = 0
                ' Type 5 mid-hip points are only half the hip depth below the sideseam height, on
                ' the exact centre lines.
                FMidHip.Y = gdSideseam - (udtSetting.HipDepth / 2)
                BMidHip.X = -gdBodyWidth
                BMidHip.Y = gdSideseam - (udtSetting.HipDepth / 2)

            Case Else
                CfWaistPt.X = -FDart
                CfWaistPt.Y = CFront
                CbWaistPt.X = -(gdBodyWidth - BDart)
                CbWaistPt.Y = CBack
                FSideWaist.X = -(FHip - SDart)
                FSideWaist.Y = Sideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
                BSideWaist.Y = Sideseam

                '-- CF BF extension from hip
                Crotch = gdCrotchDepth + udtSetting.CrotchEase
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch

                FMidHip.X = 0
                ' Mid-hip points hang one full hip depth below the side waist; the back one copies
                ' CbWaistPt.X, so it carries the BDart offset until it is relocated further down.
                FMidHip.Y = FSideWaist.Y - udtSetting.HipDepth
                BMidHip.X = CbWaistPt.X
                BMidHip.Y = BSideWaist.Y - udtSetting.HipDepth

        End Select

        ' Side hip points lie a full hip quarter from each centre line and one hip depth below the
        ' side waist, so for type 5 they sit lower than the mid-hip points.
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)

        ' Only garment types 1 and 6 lower the waist. Any nonzero drop is applied, negative ones
        ' included, and each result is written back into the point it was measured from, the
        ' centre ones along the line toward their mid-hip point.
        Select Case giGarmentType
            Case 1, 6
                '--drop waist.
                If udtSetting.CfDrop = 0 Then
                    'do nothing
                Else
                    Locate(CfWaistPt, FMidHip, udtSetting.CfDrop, CfWaistPt)
                End If
                If udtSetting.CbDrop = 0 Then
                    'do nothing
                Else
                    Locate(CbWaistPt, BMidHip, udtSetting.CbDrop, CbWaistPt)
                End If
                '-- drop front side waist.
                If udtSetting.SsDrop = 0 Then
                    'do nothing
                Else
                    ' The helper point 0.25 above the side hip gives LocatePtArc a second point on
                    ' the side seam below the waist besides the side hip itself; dpP0 is module
                    ' scratch and is reused for the back side straight after.
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y + 0.25
                    Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)
                    '-- drop back side waist.
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y + 0.25
                    Call LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
                End If
        End Select


        ' Jumpsuit and type 5 place the crotch curve point by passing a negative 0.25 from the
        ' mid-hip along the centre-waist line, so it lies beyond the mid-hip, away from the waist;
        ' the user crotch width and height offsets are then added.
        If udtStyle.StyleName = "Fitting Jumpsuit" Then

            '-- get buttom of front crotch depth.
            Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
            '-- get back crotch length.
            Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)

            FMidCrotch.X = (FMidCrotch.X + udtSetting.FCrotchWidth)
            FMidCrotch.Y = (FMidCrotch.Y + udtSetting.FCrotchHeight)

            BMidCrotch.X = (BMidCrotch.X + udtSetting.BCrotchWidth)
            BMidCrotch.Y = (BMidCrotch.Y + udtSetting.BCrotchHeight)

        Else
            Select Case giGarmentType
                Case Is = 5
                    '-- get buttom of front crotch depth.
                    Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                    '-- get back crotch length.
                    Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)

                    FMidCrotch.X = (FMidCrotch.X + udtSetting.FCrotchWidth)
                    FMidCrotch.Y = (FMidCrotch.Y + udtSetting.FCrotchHeight)

                    BMidCrotch.X = (BMidCrotch.X + udtSetting.BCrotchWidth)
                    BMidCrotch.Y = (BMidCrotch.Y + udtSetting.BCrotchHeight)

                Case 1, 6
                    ' Types 1 and 6 re-measure the waist with the dart intakes left out. If it
                    ' differs from the target quarter, the excess is spread over the darts: for
                    ' example 8.0 measured against FWaist 7.25 with two front darts adds 0.375 to
                    ' FDart.
                    FWaistLen = CalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
                    BWaistLen = CalcBackWaistLength(CbWaistPt, BSideWaist, BDart)

                    If FWaistLen = FWaist And BWaistLen = BWaist Then
                        'Do nothing
                    Else
                        If udtStyle.NumFWaistDarts > 0 Then
                            FDart += (FWaistLen - FWaist) / udtStyle.NumFWaistDarts
                        Else
                            ' With no front darts the whole front excess becomes FDart and the
                            ' centre front waist moves that far toward the side instead; with no
                            ' back darts the back excess is left alone.
                            FDart = FWaistLen - FWaist
                            CfWaistPt.X = CfWaistPt.X - FDart
                        End If
                        If udtStyle.NumBWaistDarts > 0 Then
                            BDart += (BWaistLen - BWaist) / udtStyle.NumBWaistDarts
                        End If
                    End If

                    ' Pull On styles, and waist style 3 below, discard the centre dart offsets:
                    ' the centres go back to X 0 and minus gdBodyWidth, and each side waist sits
                    ' 0.25 in from its side hip toward its centre. FDart and BDart keep their
                    ' adjusted values.
                    Select Case udtStyleText.LStyle
                        Case "Pull On"
                            CfWaistPt.X = 0
                            CbWaistPt.X = -gdBodyWidth
                            FSideWaist.X = (FSideHip.X + 0.25)
                            BSideWaist.X = (BSideHip.X - 0.25)
                    End Select

                    Select Case udtStyle.LWaist
                        Case 3
                            CfWaistPt.X = 0
                            CbWaistPt.X = -gdBodyWidth
                            FSideWaist.X = (FSideHip.X + 0.25)
                            BSideWaist.X = (BSideHip.X - 0.25)

                        ' Waist style 4 resets only the centre back and style 7 only the centre
                        ' front.
                        Case 4
                            CbWaistPt.X = -gdBodyWidth

                        Case 7
                            CfWaistPt.X = 0
                    End Select

                    ' FSideHip is at X -FHip on the mid-hip's level, so FHip measured from it
                    ' along that line returns the mid-hip to the centre front. For the back, BHip
                    ' from BSideHip lands at minus gdBodyWidth, dropping the BDart offset the back
                    ' mid-hip copied from CbWaistPt.
                    Locate(FSideHip, FMidHip, FHip, FMidHip)
                    '-- get buttom of front crotch depth.
                    Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                    Locate(BSideHip, BMidHip, BHip, BMidHip)
                    '-- get back crotch length.
                    Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)

                    ' The crotch curve points are located before the mid-hips receive the crotch
                    ' offsets, so each point gets the width and height offsets exactly once.
                    FMidHip.X = FMidHip.X + udtSetting.FCrotchWidth
                    FMidHip.Y = FMidHip.Y + udtSetting.FCrotchHeight

                    BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
                    BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight

                    FMidCrotch.X = (FMidCrotch.X + udtSetting.FCrotchWidth)
                    FMidCrotch.Y = (FMidCrotch.Y + udtSetting.FCrotchHeight)

                    BMidCrotch.X = (BMidCrotch.X + udtSetting.BCrotchWidth)
                    BMidCrotch.Y = (BMidCrotch.Y + udtSetting.BCrotchHeight)
            End Select
        End If

    End Sub


    '   Desc:   Retrieves necessary dimensions required to draw the front and
    '           back pants patterns. Then adjusts these measurements as necessary
    '       this pattern is for knits
    '   Updates:    knit pants modified to make stretch waist and crotch = to body
    '               changed measurement reduction formula
    '               added case for two different causes for knit pants:
    '                       full stretched fabric, half strectched fabric (accounts for 2.5 in. ease b/t body and garment)
    Friend Sub GetKnitPantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, _
        ByRef BSideWaist As Point2d, ByRef FMidHip As Point2d, ByRef BMidHip As Point2d, ByRef FSideHip As Point2d, _
        ByRef BSideHip As Point2d, ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d, _
        ByRef FMidCrotch As Point2d, ByRef BMidCrotch As Point2d, _
        ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, _
        ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, _
        ByRef BCrotchExt As Double)

        ' Knit version: it produces no dart intakes, scales widths by StretchReduction, and can
        ' widen the waist toward the hip by WaistFit. Like the woven version it fills its ByRef
        ' outputs, writes FHip, BHip, Sideseam, CFront, CBack and Crotch to module state, and
        ' replaces a zero LowWaist with the body waist in the shared settings.
        If udtSetting.LowWaist = 0 Then
            udtSetting.LowWaist = udtMeas.WaistCir
        End If

        Select Case giGarmentType
            Case 5
                If udtGlobal.BodyType = 0 Then
                    Call BustCupAdjustment(BustAdj)
                End If

                Call GetHip(FHip, BHip)
                Call GetWaist(FWaist, BWaist)

                Sideseam = gdSideseam

                '-- distance up from low hip to sideseam.
                CFront = Sideseam - 0.125
                CBack = Sideseam - 0.25

                ' Fit 2 puts the waist halfway to the hip and fit 3 makes it equal to the hip; for
                ' example FWaist 7 and FHip 9 become 8 or 9. Type 5 applies no side seam shift to
                ' waist or hip afterwards.
                Select Case udtStyle.WaistFit
                    Case Is = 2
                        FWaist = (FWaist + ((FHip - FWaist) / 2))
                        BWaist = (BWaist + ((BHip - BWaist) / 2))
                    Case Is = 3
                        FWaist = FHip
                        BWaist = BHip
                End Select

            Case Else

                ' Quarter widths are multiplied by StretchReduction, for example (38 + 2) / 4 ×
                ' 0.9 = 9. The waist fit is applied before the side seam shift, so with fit 3
                ' waist and hip move together and stay equal.
                FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
                BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
                FWaist = ((udtSetting.LowWaist + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
                BWaist = ((udtSetting.LowWaist + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction

                Select Case udtStyle.WaistFit
                    Case Is = 2
                        FWaist = (FWaist + ((FHip - FWaist) / 2))
                        BWaist = (BWaist + ((BHip - BWaist) / 2))
                    Case Is = 3
                        FWaist = FHip
                        BWaist = BHip
                End Select


                If udtSetting.SSMove > 0 Then
                    FWaist = (FWaist + udtSetting.SSMove)
                    BWaist = (BWaist - udtSetting.SSMove)
                ElseIf udtSetting.SSMove < 0 Then
                    FWaist = (FWaist + udtSetting.SSMove)
                    BWaist = (BWaist + Math.Abs(udtSetting.SSMove))
                Else
                    'do nothing
                End If

                '-- Front & Back Hip will follow SSMove as well.
                If udtSetting.SSMove > 0 Then
                    FHip = (FHip + udtSetting.SSMove)
                    BHip = (BHip - udtSetting.SSMove)
                ElseIf udtSetting.SSMove < 0 Then
                    FHip = (FHip + udtSetting.SSMove)
                    BHip = (BHip + Math.Abs(udtSetting.SSMove))
                Else
                    'do nothing
                End If

                CFront = gdSideseam
                CBack = gdSideseam
                Sideseam = CFront


        End Select
        '------------------------------------------------------------------------------------

        gdFrontHip = FHip
        gdBackHip = BHip

        gdFCrotch = 0.25
        gdBCrotch = 0.5

        '------------------- Crotch Extensions ---------------------
        Dim FHipCrotch, BhipCrotch, CrotchCheck, CrotchCheckDivided As Double

        ' Crotch extensions start from the unscaled, unshifted hip quarter, so they follow neither
        ' SSMove nor StretchReduction until the scaling below.
        FHipCrotch = ((udtMeas.HipCir + udtSetting.HipEase) / 4)
        BhipCrotch = ((udtMeas.HipCir + udtSetting.HipEase) / 4)

        Select Case udtStyle.CrotchCut
            Case Is = 1         '-- high cut - 2.5 hip depth line  (Note: LHipDepth minus drop minus 0.25 in.)
                FCrotchExt = ((FHipCrotch * gdFCrotch) + udtSetting.FCrotchExt) '-- rectangle over FHipWidth.
                BCrotchExt = ((BhipCrotch * gdBCrotch) - 0.75 + udtSetting.BCrotchExt)  '-- rectangle over BHipWidth.
            Case Is = 2         '-- low cut - 3.5 hip depth line  (Note: LHipDepth minus drop minus 1.25 in.)
                FCrotchExt = ((FHipCrotch * gdFCrotch) + udtSetting.FCrotchExt) '-- rectangle over FHipWidth.
                BCrotchExt = ((BhipCrotch * gdBCrotch) + udtSetting.BCrotchExt)
            Case Is = 3         '-- jean's cut - Manufacturers take-off (Note: LHipDepth minus drop minus 2 in.)
                FCrotchExt = (JEANSCROTCH() + udtSetting.FCrotchExt)
                BCrotchExt = ((BhipCrotch * gdBCrotch) - 1 + udtSetting.BCrotchExt)
            Case Is = 4     ' Dress Cut
                FCrotchExt = ((FHipCrotch * gdFCrotch) + udtSetting.FCrotchExt)
                BCrotchExt = ((BhipCrotch * gdBCrotch) - 0.75 + udtSetting.BCrotchExt)

            Case Else
                FCrotchExt = ((FHipCrotch * gdFCrotch) + udtSetting.FCrotchExt) '-- rectangle over FHipWidth.
                BCrotchExt = ((BhipCrotch * gdBCrotch) - 0.75 + udtSetting.BCrotchExt)  '-- rectangle over BHipWidth.
        End Select

        '-- Check to see if the FHip + BHip + FCrotchExt + BCrotchExt < thigh plus ease

        CrotchCheck = FHip + BHip + (FCrotchExt + BCrotchExt)

        ' The thigh check compares the scaled, shifted FHip and BHip plus the unscaled extensions,
        ' and runs only for StretchType below 2; cut 4 and unlisted cuts use the 3.5 allowance.
        If udtSetting.StretchType < 2 Then      '-- crotch should be reduced for full stretch fabric and for 1/2 stretch fabric

            Select Case udtStyle.CrotchCut
                Case 1   ' High cut
                    CrotchCheckDivided = CrotchCheck - (gdThighCir + 2.5)
                    If CrotchCheck < (gdThighCir + 2.5) Then
                        FCrotchExt = FCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                    End If
                Case 2 ' Low cut
                    CrotchCheckDivided = CrotchCheck - (gdThighCir + 3.5)
                    If CrotchCheck < (gdThighCir + 3.5) Then
                        FCrotchExt = FCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                    End If
                Case 3 ' Jeans
                    CrotchCheckDivided = CrotchCheck - (gdThighCir + 2)
                    If CrotchCheck < (gdThighCir + 2) Then
                        FCrotchExt = FCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                    End If
                Case Else       'default to low cut
                    CrotchCheckDivided = CrotchCheck - (gdThighCir + 3.5)
                    If CrotchCheck < (gdThighCir + 3.5) Then
                        FCrotchExt = FCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(CrotchCheckDivided / 2)
                    End If
            End Select

        End If

        ' The extensions, including any thigh top-up, are scaled only now; for example 2.5 and 5
        ' with StretchReduction 0.9 become 2.25 and 4.5.
        FCrotchExt = (FCrotchExt * udtSetting.StretchReduction)
        BCrotchExt = (BCrotchExt * udtSetting.StretchReduction)

        '--- Find the Front and Back grainline  points.
        'KNITS
        FGrain = (((FHip + FCrotchExt) / 2))
        ' Grain widths use the scaled hip and extension values; as in the woven version the body
        ' width terms cancel.
        BGrain = ((((gdBodyWidth) + BCrotchExt - (gdBodyWidth - BHip)) / 2))
        '
        FHem = (((udtSetting.PantHemCir / 2) - 0.25) * udtSetting.StretchReduction)
        ' Hem quarters are scaled before the side seam shift, so SSMove moves them by its full
        ' amount rather than a scaled one.
        BHem = (((udtSetting.PantHemCir / 2) + 0.25) * udtSetting.StretchReduction)

        If udtSetting.SSMove > 0 Then
            FHem = (FHem + udtSetting.SSMove)
            BHem = (BHem - udtSetting.SSMove)
        ElseIf udtSetting.SSMove < 0 Then
            FHem = (FHem + udtSetting.SSMove)
            BHem = (BHem + Math.Abs(udtSetting.SSMove))
        Else
            'do nothing
        End If

        ' GetFrontSideWaist and GetBackSideWaist place the type 5 side waists from the waist and
        ' hip quarters; their Y is then forced to the sideseam height.
        Select Case giGarmentType
            Case Is = 5
                CfWaistPt.X = 0
                CfWaistPt.Y = gdSideseam
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = gdSideseam
                Call GetFrontSideWaist(0, FWaist, FHip, FSideWaist)
                FSideWaist.Y = gdSideseam
                Call GetBackSideWaist(0, BWaist, BHip, BSideWaist)
                BSideWaist.Y = gdSideseam

                Crotch = gdCrotchDepth + udtSetting.CrotchEase
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch

                FMidHip.X = 0
                FMidHip.Y = gdSideseam - (udtSetting.HipDepth / 2)
                BMidHip.X = -gdBodyWidth
                BMidHip.Y = gdSideseam - (udtSetting.HipDepth / 2)

            Case Else
                ' Non-5 knit centres sit exactly on the centre lines and the side waists at the
                ' waist quarter rather than the hip less a side intake, since this routine
                ' computes no dart intakes.
                CfWaistPt.X = 0
                CfWaistPt.Y = CFront
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = CBack
                FSideWaist.X = -FWaist
                FSideWaist.Y = Sideseam
                BSideWaist.X = -(gdBodyWidth - BWaist)
                BSideWaist.Y = Sideseam

                '-- CF BF extension from hip
                Crotch = gdCrotchDepth + udtSetting.CrotchEase
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch

                FMidHip.X = 0
                FMidHip.Y = FSideWaist.Y - udtSetting.HipDepth
                BMidHip.X = CbWaistPt.X
                BMidHip.Y = BSideWaist.Y - udtSetting.HipDepth

        End Select

        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)

        ' Same drop rules as the woven version, except that with fit 3 the side waists move with
        ' Locate straight toward the side hips instead of with LocatePtArc.
        Select Case giGarmentType
            Case 1, 6
                '--drop waist.
                If udtSetting.CfDrop = 0 Then
                    'do nothing
                Else
                    Locate(CfWaistPt, FMidHip, udtSetting.CfDrop, CfWaistPt)
                End If
                If udtSetting.CbDrop = 0 Then
                    'do nothing
                Else
                    Locate(CbWaistPt, BMidHip, udtSetting.CbDrop, CbWaistPt)
                End If
                '-- drop front side waist.
                If udtSetting.SsDrop = 0 Then
                    'do nothing
                ElseIf udtStyle.WaistFit = 3 Then
                    Locate(FSideWaist, FSideHip, udtSetting.SsDrop, FSideWaist)
                    '-- drop back side waist.
                    Locate(BSideWaist, BSideHip, udtSetting.SsDrop, BSideWaist)
                Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y + 0.25
                    Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)
                    '-- drop back side waist.
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y + 0.25
                    Call LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
                End If
        End Select

        ' Type 5 builds the same front crotch point for either FCrotchCurve value. Only a curved
        ' back is located along the centre back line; otherwise the back point is put 0.5 below
        ' the back mid-hip before the offsets.
        Select Case giGarmentType
            Case Is = 5
                Select Case udtStyle.FCrotchCurve
                    Case Is = 1     ' Curved front crotch
                        '-- get buttom of front crotch depth.
                        Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                        FMidCrotch.X = (FMidCrotch.X + udtSetting.FCrotchWidth)
                        FMidCrotch.Y = (FMidCrotch.Y + udtSetting.FCrotchHeight)
                    Case Else
                        '-- get buttom of front crotch depth.
                        Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                        FMidCrotch.X = (FMidCrotch.X + udtSetting.FCrotchWidth)
                        FMidCrotch.Y = (FMidCrotch.Y + udtSetting.FCrotchHeight)

                End Select

                Select Case udtStyle.BCrotchCurve
                    Case Is = 1     ' Curved back crotch
                        Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
                        BMidCrotch.X = (BMidCrotch.X + udtSetting.BCrotchWidth)
                        BMidCrotch.Y = (BMidCrotch.Y + udtSetting.BCrotchHeight)
                    Case Else
                        BMidCrotch.X = (BMidHip.X + udtSetting.BCrotchWidth)
                        BMidCrotch.Y = (BMidHip.Y - 0.5 + udtSetting.BCrotchHeight)

                End Select

                '-- 9/28/2000
            Case 1, 6
                ' Re-centres the front mid-hip by measuring a full FHip from the side hip before
                ' the crotch shape is chosen.
                Locate(FSideHip, FMidHip, FHip, FMidHip)
                Select Case udtStyle.FCrotchCurve
                    Case Is = 1     ' Curved front crotch
                        ' A curved front crotch moves the mid-hip out onto the extension by a
                        ' sixth of the crotch point's X; for example FCrotchPt.X 2.4 gives 0.4.
                        FMidHip.X = (FCrotchPt.X / 6)
                        '-- get buttom of front crotch depth.
                        Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                        FMidCrotch.X = (FMidCrotch.X + udtSetting.FCrotchWidth)
                        FMidCrotch.Y = (FMidCrotch.Y + udtSetting.FCrotchHeight)
                    Case Else
                        '-- else normal depth ---
                        '-- get buttom of front crotch depth.
                        Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                        FMidCrotch.X = (FMidCrotch.X + udtSetting.FCrotchWidth)
                        FMidCrotch.Y = (FMidCrotch.Y + udtSetting.FCrotchHeight)

                End Select
                Locate(BSideHip, BMidHip, BHip, BMidHip)
                Select Case udtStyle.BCrotchCurve
                    Case Is = 1     ' Curved back crotch
                        ' For a curved back, BCrotchPt.X plus a seventh of its magnitude equals
                        ' six sevenths of it, measured from X 0 rather than from the centre back;
                        ' for example -24.5 gives -21. Otherwise the back crotch point sits 0.25
                        ' from the crotch point toward the centre back, at its level.
                        BMidHip.X = (BCrotchPt.X + (Math.Abs(BCrotchPt.X / 7)))
                        '-- get back crotch length.
                        Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
                        BMidCrotch.X = (BMidCrotch.X + udtSetting.BCrotchWidth)
                        BMidCrotch.Y = (BMidCrotch.Y + udtSetting.BCrotchHeight)
                    Case Else
                        BMidCrotch.X = (BCrotchPt.X + 0.25 + udtSetting.BCrotchWidth)
                        BMidCrotch.Y = (BCrotchPt.Y + udtSetting.BCrotchHeight)

                End Select
        End Select

        '--set front and back waist
        gdFrontWaist = FWaist
        ' The published knit waist quarters include the fit and side seam adjustments.
        gdBackWaist = BWaist

        ' The wild cut rotates the back centre waist and side waist in place, after every other
        ' back point has been set.
        If udtStyle.WildCut = True Then
            '-- wild cut for knits
            Call CalculateWildCut(BSideWaist, CbWaistPt, BSideHip)
        End If

    End Sub


    ''' <summary>
    ''' Turns the centre back waist and back side waist about BSideHip by the negated wild-cut
    ''' angle, after storing the radian value in the shared dAngle. Each LinePt call receives the
    ''' point's current distance from the side hip as its length. BSideHip is ByVal so the pivot
    ''' never moves, while both ByRef points are overwritten in the caller.
    ''' </summary>
    Friend Sub CalculateWildCut(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d, ByVal BSideHip As Point2d)

        dAngle = DEG2RAD(gdWildCutAngle)
        Dim LL2 As Double

        '--back waist point
        LL2 = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LL2, -dAngle, CbWaistPt)

        '--center back waist
        LL2 = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LL2, -dAngle, BSideWaist)

        Exit Sub

    End Sub

    ''' <summary>
    ''' Returns the front waist length with each dart intake left out, for NumFWaistDarts 0 to 3;
    ''' any other count returns 0. The first dart's legs sit FDartPosition and FDartPosition + FDart
    ''' from the centre front; further darts are centred on thirds of the line from its far leg to
    ''' the side waist, each spanning FDart. It also overwrites the shared LegLength and WaistLen
    ''' fields.
    ''' </summary>
    Friend Function CalcFrontWaistLength(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FDart As Double) As Double
        Dim ll1 As Double
        Dim RDart1 As Point2d
        Dim LDart1 As Point2d
        Dim LegMid2 As Point2d
        Dim RDart2, RDart3, RDart4 As Point2d
        Dim LDart2, LDart3, LDart4 As Point2d

        ll1 = 0

        ' Far leg of the first dart; the waist from here to the side is what gets split into
        ' thirds for the later darts.
        RDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
        RDart1.Y = CfWaistPt.Y

        LegLength = LINELENGTH(RDart1, FSideWaist) / 3

        Select Case udtStyle.NumFWaistDarts
            Case Is = 0
                ll1 = LINELENGTH(CfWaistPt, FSideWaist)

            ' Example with the centre front at X 0, FDartPosition 3, FDart 1 and the side waist at
            ' X -8 on the same level: 3 + 4 = 7.
            Case Is = 1
                '-- point on waist above dart
                RDart2.X = CfWaistPt.X - (udtSetting.FDartPosition)
                RDart2.Y = CfWaistPt.Y
                LDart2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                LDart2.Y = CfWaistPt.Y
                WaistLen1 = LINELENGTH(CfWaistPt, RDart2)
                WaistLen2 = LINELENGTH(LDart2, FSideWaist)

                ll1 = WaistLen1 + WaistLen2


            Case Is = 2
                '-- point on waist above dart
                RDart2.X = CfWaistPt.X - (udtSetting.FDartPosition)
                RDart2.Y = CfWaistPt.Y
                LDart2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                LDart2.Y = CfWaistPt.Y
                '-- center of waist leg
                Locate(RDart1, FSideWaist, LegLength, LDart1)
                Locate(LDart1, RDart1, FDart / 2, RDart3)
                Locate(LDart1, RDart1, -(FDart / 2), LDart3)
                WaistLen1 = LINELENGTH(CfWaistPt, RDart2)
                WaistLen2 = LINELENGTH(LDart2, RDart3)
                WaistLen3 = LINELENGTH(LDart3, FSideWaist)

                ll1 = WaistLen1 + WaistLen2 + WaistLen3

            Case Is = 3
                '-- point on waist above dart
                RDart2.X = CfWaistPt.X - (udtSetting.FDartPosition)
                RDart2.Y = CfWaistPt.Y
                LDart2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                LDart2.Y = CfWaistPt.Y
                '-- center of waist leg
                Locate(RDart1, FSideWaist, LegLength, LDart1)
                Locate(LDart1, RDart1, FDart / 2, RDart3)
                Locate(LDart1, RDart1, -(FDart / 2), LDart3)
                ' The third dart is centred one third back from the side waist, so the two later
                ' darts split the remaining line into equal thirds.
                Locate(FSideWaist, RDart1, LegLength, LegMid2)
                Locate(LegMid2, RDart1, FDart / 2, RDart4)
                Locate(LegMid2, RDart1, -(FDart / 2), LDart4)
                WaistLen1 = LINELENGTH(CfWaistPt, RDart2)
                WaistLen2 = LINELENGTH(LDart2, RDart3)
                WaistLen3 = LINELENGTH(LDart3, RDart4)
                WaistLen4 = LINELENGTH(LDart4, FSideWaist)
                ll1 = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4

        End Select

        CalcFrontWaistLength = ll1

    End Function

    ''' <summary>
    ''' Back counterpart of CalcFrontWaistLength, with the back running toward larger X from the
    ''' centre back. With no back darts it returns 0 rather than the plain waist line, and counts
    ''' above 3 also return 0. Later darts are centred on thirds of the line from the first dart's
    ''' far leg to the side waist.
    ''' </summary>
    Friend Function CalcBackWaistLength(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BDart As Double) As Double

        Dim ll1 As Double
        Dim RDart1 As Point2d
        Dim LDart1 As Point2d
        Dim RDart2, RDart3 As Point2d
        Dim LDart2, LDart3 As Point2d
        Dim LLegMid, LLegMid3, LDartPt2 As Point2d
        Dim l1, l2 As Double

        ll1 = 0

        '-- center back dart.
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        LegLength = LINELENGTH(RDart1, BSideWaist) / 3
        Select Case udtStyle.NumBWaistDarts
            Case Is = 0
                'do nothing

            Case Is = 1
                '-- point on waist above dart
                LDart2.X = CbWaistPt.X + (udtSetting.BDartPosition)
                LDart2.Y = CbWaistPt.Y
                RDart2.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                RDart2.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, LDart2)
                WaistLen2 = LINELENGTH(RDart2, BSideWaist)
                ll1 = (WaistLen1 + WaistLen2)

            Case Is = 2
                ' Second dart legs: RDart2 lies half an intake further toward the side and LDart2
                ' half an intake back toward the first dart.
                Locate(RDart1, BSideWaist, LegLength, LLegMid)
                '   Get dart legs
                Locate(LLegMid, RDart1, -(BDart / 2), RDart2)
                Locate(LLegMid, RDart1, (BDart / 2), LDart2)
                LDartPt2.X = LLegMid.X
                ' The second dart point is placed straight below its centre, LBDartLength below
                ' the centre back waist level.
                LDartPt2.Y = CbWaistPt.Y - udtSetting.LBDartLength

                l1 = LINELENGTH(RDart2, LDartPt2)
                l2 = LINELENGTH(LDart2, LDartPt2)

                ' Trues the dart: RDart2 is pushed along its leg, away from the point, by the
                ' length difference so both legs end up equally long. Example: legs of 5.0 and 5.1
                ' move RDart2 0.1 further out.
                l1 = l2 - l1

                Locate(RDart2, LDartPt2, -l1, RDart2)

                '-- point on waist above dart
                LDart1.X = CbWaistPt.X + (udtSetting.BDartPosition)
                LDart1.Y = CbWaistPt.Y
                RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                RDart1.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, LDart1)
                WaistLen2 = LINELENGTH(RDart1, LDart2)
                WaistLen3 = LINELENGTH(RDart2, BSideWaist)
                ll1 = (WaistLen1 + WaistLen2 + WaistLen3)

            Case Is = 3
                Locate(RDart1, BSideWaist, LegLength, LLegMid)
                '   Get dart legs
                Locate(LLegMid, RDart1, -(BDart / 2), RDart2)
                Locate(LLegMid, RDart1, (BDart / 2), LDart2)
                LDartPt2.X = LLegMid.X
                LDartPt2.Y = CbWaistPt.Y - udtSetting.LBDartLength

                l1 = LINELENGTH(RDart2, LDartPt2)
                l2 = LINELENGTH(LDart2, LDartPt2)

                l1 = l2 - l1

                Locate(RDart2, LDartPt2, -l1, RDart2)
                ' The third dart is centred one third back from the side waist; its legs are not
                ' trued, and RDart3 lies toward the centre back while LDart3 lies toward the side.
                Locate(BSideWaist, RDart1, LegLength, LLegMid3)
                Locate(LLegMid3, BSideWaist, -(BDart / 2), RDart3)
                Locate(LLegMid3, BSideWaist, (BDart / 2), LDart3)
                '-- point on waist above dart
                LDart1.X = CbWaistPt.X + (udtSetting.BDartPosition)
                LDart1.Y = CbWaistPt.Y
                RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                RDart1.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, LDart1)
                WaistLen2 = LINELENGTH(RDart1, LDart2)
                WaistLen3 = LINELENGTH(RDart2, RDart3)
                WaistLen4 = LINELENGTH(LDart3, BSideWaist)
                ll1 = (WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4)

        End Select


        '   Return waist length
        CalcBackWaistLength = ll1

    End Function

#End Region


#Region "Design"

    ''' <summary>
    ''' Culotte version of GetPantDimensions with no garment-type branch: it uses the quarter
    ''' circumferences with SSMove, the default crotch extension formula, and crotch points set from
    ''' half the hip quarter. It does not default a zero LowWaist. Like the other dimension routines
    ''' it writes module-level FHip, BHip, Sideseam, CFront, CBack, Crotch and the waist lengths.
    ''' </summary>
    Friend Sub GetCulottePantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, _
    ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, _
    ByRef BSideHip As Point2d, ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d, _
    ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, _
    ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, _
    ByRef BCrotchExt As Double, ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)


        FWaist = ((udtSetting.LowWaist + udtSetting.WaistEase) / 4)
        BWaist = ((udtSetting.LowWaist + udtSetting.WaistEase) / 4)

        If udtSetting.SSMove = 0 Then
            'do nothing
        ElseIf udtSetting.SSMove > 0 Then
            FWaist = (FWaist + udtSetting.SSMove)
            BWaist = (BWaist - udtSetting.SSMove)
        ElseIf udtSetting.SSMove < 0 Then
            FWaist = (FWaist + udtSetting.SSMove)
            BWaist = (BWaist + Math.Abs(udtSetting.SSMove))
        Else
            'do nothing
        End If

        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4

        '-- Front & Back Hip will follow SSMove as well.
        If udtSetting.SSMove = 0 Then
            'do nothing
        ElseIf udtSetting.SSMove > 0 Then
            FHip = (FHip + udtSetting.SSMove)
            BHip = (BHip - udtSetting.SSMove)
        ElseIf udtSetting.SSMove < 0 Then
            FHip = (FHip + udtSetting.SSMove)
            BHip = (BHip + Math.Abs(udtSetting.SSMove))
        Else
            'do nothing
        End If
        CFront = gdSideseam
        CBack = gdSideseam
        Sideseam = CFront

        gdFCrotch = 0.25
        gdBCrotch = 0.5

        ' The extension outputs follow the standard default formula, but the crotch points below
        ' are built from half the hip quarter instead of from these values.
        FCrotchExt = ((FHip * gdFCrotch) + udtSetting.FCrotchExt) '-- rectangle over FHipWidth.
        BCrotchExt = ((BHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt)  '-- rectangle over BHipWidth.

        FGrain = ((FHip + FCrotchExt) / 2)
        BGrain = (((gdBodyWidth) + BCrotchExt - (gdBodyWidth - BHip)) / 2)
        FHem = ((udtSetting.PantHemCir / 2) - 0.25)
        BHem = ((udtSetting.PantHemCir / 2) + 0.25)

        If udtSetting.SSMove = 0 Then
            'do nothing
        ElseIf udtSetting.SSMove > 0 Then
            FHem = (FHem + udtSetting.SSMove)
            BHem = (BHem - udtSetting.SSMove)
        ElseIf udtSetting.SSMove < 0 Then
            FHem = (FHem + udtSetting.SSMove)
            BHem = (BHem + Math.Abs(udtSetting.SSMove))
        Else
            'do nothing
        End If

        '------------- Calculate Waist Darts ----------
        Call CalcPantDartUptake(FDart, BDart, SDart)

        ' Centre waists stay on the centre lines, while the side waists move toward the centre by
        ' the side intake SDart.
        CfWaistPt.X = 0
        CfWaistPt.Y = CFront
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = CBack
        FSideWaist.X = -(FHip - SDart)
        FSideWaist.Y = Sideseam
        BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.Y = Sideseam

        '-- CF BF extension from hip
        Crotch = gdCrotchDepth + udtSetting.CrotchEase
        ' Culotte crotch points reach half the hip quarter less 0.75 beyond each centre line, plus
        ' the user offset; for example FHip 10 gives 4.25 for the front.
        FCrotchPt.X = (FHip / 2) - 0.75 + udtSetting.FCrotchExt
        FCrotchPt.Y = FSideWaist.Y - Crotch
        BCrotchPt.X = -(gdBodyWidth + ((BHip / 2) - 0.75) + udtSetting.BCrotchExt)
        BCrotchPt.Y = BSideWaist.Y - Crotch

        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)

        FMidHip.X = 0
        FMidHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BMidHip.X = CbWaistPt.X
        BMidHip.Y = BSideWaist.Y - udtSetting.HipDepth

        '--drop waist.
        If udtSetting.CfDrop > 0 Then
            ' The culotte drop uses the module-level FMidHip and BMidHip, set just above from
            ' the centre waist points. Only positive drops are
            ' applied.
            Locate(CfWaistPt, FMidHip, udtSetting.CfDrop, CfWaistPt)
        End If
        ' Only positive back drops apply; the centre back waist is written back in place, measured
        ' toward the back mid-hip.
        If udtSetting.CbDrop > 0 Then
            Locate(CbWaistPt, BMidHip, udtSetting.CbDrop, CbWaistPt)
        End If
        '-- drop side waist.
        If udtSetting.SsDrop > 0 Then
            '-- drop front side waist.
            Locate(FSideWaist, FSideHip, udtSetting.SsDrop, FSideWaist)
            '-- drop back side waist.
            Locate(BSideWaist, BSideHip, udtSetting.SsDrop, BSideWaist)
        End If

        ' The waist lines are re-measured after the drops; when either differs from its pre-drop
        ' length the dart intakes are computed again.
        FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLen = LINELENGTH(CbWaistPt, BSideWaist)

        If FWaistLen = FWaistLenBefore And BWaistLen = BWaistLenBefore Then
            'Do nothing
        Else
            Call CalcPantDartUptake(FDart, BDart, SDart)
        End If


    End Sub
    ''' <summary>
    ''' Splits the half-body hip-waist difference into front, back and side intakes. The piece
    ''' enlarged by the side seam shift gets the smaller share: no shift gives 30/30/40 percent, a
    ''' negative shift 40/20/40, a positive one 20/40/40. Each darted piece's share is divided by
    ''' its dart count plus one and rounded to three places; a piece with no darts keeps the value
    ''' passed in, and the side share is halved.
    ''' </summary>
    Friend Sub CalcPantDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)

        Dim HipDiff As Double, FDartPercent As Double, BDartPercent As Double, SDartPercent As Double

        Select Case giGarmentType
            Case Is = 5
                ' Type 5 measures against the body waist, other types against the low waist
                ' setting. Example: HipCir 38, HipEase 2, LowWaist 28 and WaistEase 1 give HipDiff
                ' 20 - 14.5 = 5.5.
                HipDiff = ((udtMeas.HipCir + udtSetting.HipEase) / 2) - ((udtMeas.WaistCir + udtSetting.WaistEase) / 2)
            Case Else
                HipDiff = ((udtMeas.HipCir + udtSetting.HipEase) / 2) - ((udtSetting.LowWaist + udtSetting.WaistEase) / 2)
        End Select

        If udtSetting.SSMove = 0 Then
            FDartPercent = 0.3
            BDartPercent = 0.3
            SDartPercent = 0.4
        ElseIf udtSetting.SSMove < 0 Then
            FDartPercent = 0.4
            BDartPercent = 0.2
            SDartPercent = 0.4
        ElseIf udtSetting.SSMove > 0 Then
            FDartPercent = 0.2
            BDartPercent = 0.4
            SDartPercent = 0.4
        End If

        ' With one front dart and no shift: 5.5 × 0.3 / 2 = 0.825; the side intake is 5.5 × 0.4 /
        ' 2 = 1.1.
        If udtStyle.NumFWaistDarts > 0 Then
            FDart = Math.Round(HipDiff * FDartPercent / (udtStyle.NumFWaistDarts + 1), 3)
        End If
        If udtStyle.NumBWaistDarts > 0 Then
            BDart = Math.Round(HipDiff * BDartPercent / (udtStyle.NumBWaistDarts + 1), 3)
        End If

        SDart = Math.Round(HipDiff * SDartPercent / 2, 3)

    End Sub


#End Region

#Region "Layout"

    ''' <summary>
    ''' Draws the front waist with one dart. It refreshes the module pattern values through
    ''' GetPantDimensions, writing the side waist back through FSideWaist, places the legs and point
    ''' from FDartPosition, FDart and LFDartLength, draws the waist in two segments around the dart
    ''' and stores their sum in gdFWaistLength. High and faced waistlines get markings and a band
    ''' instead of a trued dart.
    ''' </summary>
    Friend Sub DrawOneFrontPantDart(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)
        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        '-- first front dart.
        '-- point on waist above dart
        RDart1.X = (CfWaistPt.X - udtSetting.FDartPosition)
        RDart1.Y = CfWaistPt.Y
        '-- center front dart.
        DartPt1.X = (CfWaistPt.X - (udtSetting.FDartPosition + (FDart / 2)))
        ' The dart point is centred on the intake, LFDartLength below the waist, with the two legs
        ' FDart apart on the waist.
        DartPt1.Y = (CfWaistPt.Y - udtSetting.LFDartLength)
        '-- center back dart.
        LDart1.X = (CfWaistPt.X - (udtSetting.FDartPosition + FDart))
        LDart1.Y = CfWaistPt.Y

        '-- draw the dart in pants.
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            ' High and faced waistlines draw each waist segment with DrawMarkings instead of as a
            ' pattern line; the same test is repeated for every segment.
            Call DrawMarkings(CfWaistPt, RDart1)
        Else
            Call AddLineBP(CfWaistPt, RDart1)
        End If
        ' Only the pieces of waist between the darts count toward the length, so each segment is
        ' measured as it is drawn.
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)
        '-- draw the center back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        '-- draw the right back dart leg.
        Call DrawDartLeg(DartPt1, LDart1)
        Dim CheckPt, MidDart As Point2d
        '-- draw the highwaist line
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                ' Wrap pants: GetHip overwrites the module FHip, the side hip moves out by half
                ' that quarter, and the side waist is put straight above it; for example side hip
                ' X -10 with FHip 10 becomes -15.
                Call GetHip(FHip, BHip)
                FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
                FSideWaist.X = FSideHip.X

        End Select
        CheckPt.X = FSideWaist.X + 0.25
        CheckPt.Y = FSideWaist.Y - 0.05
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(LDart1, FSideWaist)
        Else
            Call AddLineBP(LDart1, FSideWaist)
        End If
        ' Measured after the wrap adjustment, so the total includes the widened side segment.
        gdFWaistLength = WaistLen1 + LINELENGTH(LDart1, FSideWaist)
        '--------------------------------------------------------------------------------------
        '   Draw Darts
        '--------------------------------------------------------------------------------------
        Select Case udtStyleText.LWaistline

            Case "High Waist"

                '-- 2.5 inches below hip line.
                CheckPt.X = FSideHip.X
                ' The band's lower edge is found 2.5 below the waist on both edges: LocatePtArc
                ' down the side seam with a helper 0.25 above the side hip, and Locate down the
                ' centre front toward FMidHip.
                CheckPt.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, CheckPt, FSideHip, 2.5, LeftBot)
                Call Locate(CfWaistPt, FMidHip, 2.5, RightBot)
                Call DrawPantsFrontHighWaist(RDart1, LDart1, CfWaistPt, RightBot, FSideWaist, LeftBot)
            Case "Faced/Elastic Waist"
                CheckPt.X = FSideHip.X
                CheckPt.Y = FSideHip.Y + 0.25
                ' The faced band uses ElasticWidth as its depth; the second and third dart points
                ' passed here are the module-level fields, which this routine does not set.
                Call LocatePtArc(FSideWaist, CheckPt, FSideHip, udtSetting.ElasticWidth, LeftBot)
                Call Locate(CfWaistPt, FMidHip, udtSetting.ElasticWidth, RightBot)
                Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)

        End Select

        '-- draw the front darts.
        If udtStyleText.LWaistline <> "High Waist" And udtStyleText.LWaistline <> "Faced/Elastic Waist" Then
            ' MidDart serves only as the output slot for the truing step.
            Call TrueFirstFrontDart(RDart1, LDart1, MidDart, DartPt1)
        End If
    End Sub

    ''' <summary>
    ''' Front waist with two darts. The second dart is centred midway between the first dart's
    ''' centre at waist level and the side waist, spans FDart and is 0.25 shorter than the first.
    ''' The waistline type comes from LWaist codes 5 and 11 rather than the waistline text, and only
    ''' code 11 draws the faced band.
    ''' </summary>
    Friend Sub DrawTwoFrontPantDarts(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
                                     ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        '-- first front dart.
        '-- point on waist above dart
        RDart1.X = (CfWaistPt.X - udtSetting.FDartPosition)
        RDart1.Y = CfWaistPt.Y
        '-- center front dart.
        DartPt1.X = (CfWaistPt.X - (udtSetting.FDartPosition + (FDart / 2)))
        DartPt1.Y = (CfWaistPt.Y - udtSetting.LFDartLength)
        '-- center back dart.
        LDart1.X = (CfWaistPt.X - (udtSetting.FDartPosition + FDart))
        LDart1.Y = CfWaistPt.Y
        '-- second front dart.
        Dim CheckPt, DartTop As Point2d
        DartTop.X = DartPt1.X
        DartTop.Y = LDart1.Y
        Dim LegMid As Point2d = LocateMid1(DartTop, FSideWaist)
        ' Legs lie half an intake either side of the centre, along the line toward the first
        ' dart's far leg.
        Call Locate(LegMid, LDart1, FDart / 2, RDart2)
        Call Locate(LegMid, LDart1, -(FDart / 2), LDart2)
        ' The dart point is first put LFDartLength - 0.25 along the waist line, then turned by
        ' -gdRAngle about the centre at that same length, swinging it off the waist line.
        Call Locate(LegMid, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        Call LinePt(LegMid, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)
        '-- draw the dart in pants.
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CfWaistPt, RDart1)
        Else
            Call AddLineBP(CfWaistPt, RDart1)
        End If
        ' WaistLen1 to WaistLen3 are module fields, so any earlier routine's values are
        ' overwritten here.
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)
        '-- draw the center back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        '-- draw the right back dart leg.
        Call DrawDartLeg(DartPt1, LDart1)
        '-- draw the middle back dart leg.
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart1, RDart2)
        Else
            Call AddLineBP(LDart1, RDart2)
        End If
        WaistLen2 = LINELENGTH(LDart1, RDart2)
        Call DrawDartLeg(RDart2, DartPt2)
        '-- draw the left back dart leg.
        Call DrawDartLeg(LDart2, DartPt2)


        '-- draw the highwaist line
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
                FSideWaist.X = FSideHip.X

        End Select

        CheckPt.X = FSideWaist.X + 0.25
        CheckPt.Y = FSideWaist.Y - 0.05

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart2, FSideWaist)
        Else
            Call AddLineBP(LDart2, FSideWaist)
        End If
        ' Sum of the three waist segments, with both intakes excluded.
        gdFWaistLength = WaistLen1 + WaistLen2 + LINELENGTH(LDart2, FSideWaist)
        '---------------------------------------------------------------------------------
        '   Draw Darts for elastic waist
        '---------------------------------------------------------------------------------
        If udtStyle.LWaist = 11 Then
            CheckPt.X = FSideHip.X
            CheckPt.Y = FSideHip.Y + 0.25
            Call LocatePtArc(FSideWaist, CheckPt, FSideHip, udtSetting.ElasticWidth, LeftBot)
            Call Locate(CfWaistPt, FMidHip, udtSetting.ElasticWidth, RightBot)
            Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
        End If
        '-- draw the front darts.
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then     ' High or elastic waist: don't draw darts

            ' LegMid is overwritten by each truing call, which writes that dart's raised midpoint
            ' into it.
            Call TrueFirstFrontDart(RDart1, LDart1, LegMid, DartPt1)
            Call TrueSecondFrontDart(RDart2, LDart2, LegMid, DartPt2)

        End If


    End Sub
    ''' <summary>
    ''' Front waist with three darts: the later darts are centred one and two thirds of the way from
    ''' the first dart's centre to the side waist, the second 0.25 and the third 0.5 shorter than
    ''' the first. Only the faced/elastic waistline draws a band here; a high waistline draws
    ''' markings and skips truing.
    ''' </summary>
    Friend Sub DrawThreeFrontPantDarts(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
                                       ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d, _
                                        ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, ByRef DartPt3 As Point2d)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        Dim DartTop As Point2d
        Dim LegMid1, LegMid2 As Point2d
        Dim ll1 As Double

        '-- first front dart.
        '-- point on waist above dart
        RDart1.X = (CfWaistPt.X - udtSetting.FDartPosition)
        RDart1.Y = CfWaistPt.Y
        '-- center front dart.
        DartPt1.X = (CfWaistPt.X - (udtSetting.FDartPosition + (FDart / 2)))
        DartPt1.Y = (CfWaistPt.Y - udtSetting.LFDartLength)
        '-- center back dart.
        LDart1.X = (CfWaistPt.X - (udtSetting.FDartPosition + FDart))
        LDart1.Y = CfWaistPt.Y

        '-- top of the first dart on the waist.
        DartTop.X = DartPt1.X
        DartTop.Y = LDart1.Y
        '-- set first leg mid.
        ll1 = LINELENGTH(DartTop, FSideWaist)
        ' Both later darts use the same step, ll1 / 3, measured from the first dart's centre, so
        ' they sit at one and two thirds of that line.
        Call Locate(DartTop, FSideWaist, (ll1 / 3), LegMid1)

        '-- second front dart.
        Call Locate(LegMid1, LDart1, FDart / 2, RDart2)
        Call Locate(LegMid1, LDart1, -(FDart / 2), LDart2)
        Call Locate(LegMid1, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        Call LinePt(LegMid1, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)
        '-- set second leg mid.
        Call Locate(LegMid1, FSideWaist, (ll1 / 3), LegMid2)
        '-- third front dart.
        Call Locate(LegMid2, LDart2, FDart / 2, RDart3)
        ' The third dart's legs and point are aligned along the line back to LDart2, the second
        ' dart's side-facing leg.
        Call Locate(LegMid2, LDart2, -(FDart / 2), LDart3)
        Call Locate(LegMid2, LDart2, udtSetting.LFDartLength - 0.5, DartPt3)
        Call LinePt(LegMid2, DartPt3, udtSetting.LFDartLength - 0.5, -gdRAngle, DartPt3)
        '-- draw the dart in pants.
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(CfWaistPt, RDart1)
        Else
            Call AddLineBP(CfWaistPt, RDart1)
        End If
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)
        '-- draw the center back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        '-- draw the right back dart leg.
        Call DrawDartLeg(DartPt1, LDart1)
        '-- draw the middle back dart leg.
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(LDart1, RDart2)
        Else
            Call AddLineBP(LDart1, RDart2)
        End If
        WaistLen2 = LINELENGTH(LDart1, RDart2)
        Call DrawDartLeg(RDart2, DartPt2)
        '-- draw the left back dart leg.
        Call DrawDartLeg(LDart2, DartPt2)
        '-- draw the second middle back dart leg.
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(LDart2, RDart3)
        Else
            Call AddLineBP(LDart2, RDart3)
        End If
        WaistLen3 = LINELENGTH(LDart2, RDart3)
        Call DrawDartLeg(RDart3, DartPt3)
        '-- draw the left back dart leg.
        Call DrawDartLeg(LDart3, DartPt3)


        '-- draw the highwaist line
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
                FSideWaist.X = FSideHip.X

        End Select

        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(LDart3, FSideWaist)
        Else
            Call AddLineBP(LDart3, FSideWaist)
        End If
        ' Four waist segments, with all three intakes left out.
        gdFWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + LINELENGTH(LDart3, FSideWaist)
        '--------------------------------------------------------------------------------------
        '   Draw Darts
        '--------------------------------------------------------------------------------------
        If udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.ElasticWidth, LeftBot)
            Call Locate(CfWaistPt, FMidHip, udtSetting.ElasticWidth, RightBot)
            Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
        End If

        '-- draw the front darts.
        If udtStyleText.LWaistline <> "High Waist" And udtStyleText.LWaistline <> "Faced/Elastic Waist" Then
            Call TrueFirstFrontDart(RDart1, LDart1, LegMid1, DartPt1)
            Call TrueSecondFrontDart(RDart2, LDart2, LegMid1, DartPt2)
            Call TrueSecondFrontDart(RDart3, LDart3, LegMid2, DartPt3)
        End If
    End Sub

    ''' <summary>
    ''' Elastic-waist front: halves the module-level FDart, computes a second dart's legs and point
    ''' and returns them through the parameters, and draws the first dart with the two waist
    ''' segments around it.
    ''' </summary>
    Friend Sub DrawElasticFrontPantDarts(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d _
            , ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d _
            , ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        Dim LegMid As Point2d, ll1 As Double
        Dim RDart21 As Point2d

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        '-- Set front dart adjustment.
        FDart = (FDart / 2)

        '-- first front dart.
        '-- point on waist above dart
        RDart21.X = -(udtSetting.FDartPosition + FDart)
        RDart21.Y = CfWaistPt.Y
        '-- find the middle of the second leg.
        ll1 = LINELENGTH(RDart21, FSideWaist) / 3
        ' The second dart is centred one third of the way from its reference point to the side
        ' waist, with its point turned off the line by -gdRAngle at the full LFDartLength.
        Call Locate(RDart21, FSideWaist, ll1, LegMid)
        Call Locate(LegMid, RDart21, FDart / 2, RDart2)
        Call Locate(LegMid, RDart21, -(FDart / 2), LDart2)
        '-- point on waist above dart
        Call Locate(LegMid, RDart21, udtSetting.LFDartLength, DartPt2)
        Call LinePt(LegMid, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

        '-- center front dart.
        RDart1.X = (CfWaistPt.X - udtSetting.FDartPosition)
        RDart1.Y = CfWaistPt.Y
        ' The first dart's point and far leg are measured from RDart1, with the halved intake.
        DartPt1.X = (RDart1.X - (FDart / 2))
        DartPt1.Y = (CfWaistPt.Y - udtSetting.LFDartLength)
        '-- center back dart.
        LDart1.X = (RDart1.X - (FDart))
        LDart1.Y = CfWaistPt.Y

        '-- draw the dart in pants.
        Call AddLineBP(CfWaistPt, RDart1)
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)
        '-- draw the center back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        '-- draw the right back dart leg.
        Call DrawDartLeg(DartPt1, LDart1)

        ' The side segment runs from the side waist to the first dart's far leg, so gdFWaistLength
        ' holds two segments.
        Call AddLineBP(FSideWaist, LDart1)
        WaistLen2 = LINELENGTH(FSideWaist, LDart1)
        gdFWaistLength = WaistLen1 + WaistLen2
        '--------------------------------------------------------------------------------------
        Call TrueFirstFrontDart(RDart1, LDart1, LegMid, DartPt1)

    End Sub
    ''' <summary>
    ''' Elastic back with one drawn dart: halves the module BDart, draws the centre back and side
    ''' waist segments around a dart set BDartPosition from the centre back, stores their sum in
    ''' gdBWaistLength and trues the dart.
    ''' </summary>
    Friend Sub DrawElasticPantBackDarts(ByRef BSideWaist As Point2d)

        Dim CenterWaist, LegMid, RDart1 As Point2d
        Dim RDart21, LDart21, RDartLeg, LDartPt11, RDart2, LDart2 As Point2d
        Dim ll1, ll2 As Double

        '-- set layer to back pants.
        gActiveCAD.SetLayer(-1, 112)
        ' Layer and colour are set before any back line is drawn so every line of the piece lands
        ' on them.
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        '-- calculate back darts.
        BDart = (BDart / 2)

        '-- center back dart.
        CenterWaist.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y

        '-- get first center back dart leg midpoint.
        ll1 = LINELENGTH(CenterWaist, BSideWaist) / 3
        Call Locate(CenterWaist, BSideWaist, ll1, LegMid)

        '-- first back dart.
        '-- point on waist above dart
        Call Locate(LegMid, CenterWaist, -(BDart / 2), LDart21)
        '-- center back dart.
        Call Locate(LegMid, CenterWaist, BDart / 2, RDartLeg)

        LDartPt11.X = LegMid.X
        LDartPt11.Y = CbWaistPt.Y - udtSetting.LBDartLength

        RDart2.X = CbWaistPt.X + (udtSetting.BDartPosition)
        RDart2.Y = CbWaistPt.Y

        ' LDart2 here is the first dart's point, half an intake past its near leg and LBDartLength
        ' below the waist.
        LDart2.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart / 2))
        LDart2.Y = CbWaistPt.Y - udtSetting.LBDartLength

        RDart21.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart))
        RDart21.Y = CbWaistPt.Y

        ll1 = LINELENGTH(LDart21, LDartPt11)
        ll2 = LINELENGTH(RDartLeg, LDartPt11)
        ll1 = ll2 - ll1
        ' Trues LDart21 against RDartLeg by pushing it away from their shared point by the length
        ' difference.
        Call Locate(LDart21, LDartPt11, -ll1, LDart21)

        '-- draw the dart in pants.
        RDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        RDart1.Y = CbWaistPt.Y

        Call AddLineBP(CbWaistPt, RDart1)
        WaistLen1 = LINELENGTH(CbWaistPt, RDart1)

        Call DrawDartLeg(RDart2, LDart2)
        '-- draw the left back dart leg.
        Call DrawDartLeg(RDart21, LDart2)
        Call AddLineBP(RDart21, BSideWaist)
        WaistLen2 = LINELENGTH(RDart21, BSideWaist)
        ' Two waist segments around the single drawn dart.
        gdBWaistLength = WaistLen1 + WaistLen2
        '--------------------------------------------------------------------------------------
        '   Draw Darts
        '--------------------------------------------------------------------------------------

        Call TrueFirstBackDart(RDart21, RDart2, LegMid, LDart2)


    End Sub
    ''' <summary>
    ''' Wild-cut elastic back: refreshes the pattern through GetPantDimensions, writing the caller's
    ''' side waist and centre back waist, builds one full-intake back dart, rotates the waist and
    ''' dart points about the module back side hip by the wild-cut angle, then draws and trues it.
    ''' The rotated start of the dart goes into the module field CbDartPt.
    ''' </summary>
    Friend Sub DrawWildCutElasticPantBackDarts(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)
        Dim CenterWaist, LegMid, LDart11 As Point2d
        Dim LDart1, RDart1, DartPt1 As Point2d
        Dim LegLength, ll2 As Double

        '-- set layer to back pants.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        '-- first back dart.
        '-- center back dart.
        CenterWaist.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y

        '-- point on waist above dart
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Call Locate(CenterWaist, BSideWaist, LegLength, LegMid)
        '   Draw Darts
        '--------------------------------------------------------------------------------------
        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y
        '-- center back dart.
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - (udtSetting.LBDartLength)
        '-- point on waist above dart
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart))
        RDart1.Y = CbWaistPt.Y

        '   Rotate darts
        dAngle = DEG2RAD(gdWildCutAngle)
        ' LDart11 equals LDart1's pre-rotation position; rotating this copy gives CbDartPt, the
        ' end of the first waist segment, alongside the rotated LDart1.
        LDart11.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart11.Y = CbWaistPt.Y
        ll2 = LINELENGTH(BSideHip, LDart11)
        ' Each rotation passes the point's current distance from BSideHip with the negated angle,
        ' as in CalculateWildCut; BSideHip itself is not moved.
        LinePt(BSideHip, LDart11, ll2, -dAngle, CbDartPt)
        '   Rotate back waist and center back line
        ll2 = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, ll2, -dAngle, CbWaistPt)
        '   Rotate starting end of first back dart leg
        ll2 = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, ll2, -dAngle, LDart1)
        '   Rotate end of second back dart leg
        ll2 = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, ll2, -dAngle, RDart1)
        '   Rotate dart point
        ll2 = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, ll2, -dAngle, DartPt1)
        '   Rotate side waist
        ll2 = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, ll2, -dAngle, BSideWaist)

        '-- draw the back darts.
        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)
        '-- draw the start of the center back dart leg.
        Call DrawDartLeg(LDart1, DartPt1)
        '-- draw the end of the second back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        Call AddLineBP(RDart1, BSideWaist)
        WaistLen2 = LINELENGTH(RDart1, BSideWaist)
        gdBWaistLength = WaistLen1 + WaistLen2
        '-- true the back dart.
        Call TrueFirstBackDart(RDart1, LDart1, LegMid, DartPt1)

    End Sub
    ''' <summary>
    ''' Back waist with one dart, using the module back points. LDart1 is the near leg at
    ''' BDartPosition from the centre back, RDart1 the far leg one intake further, and the point is
    ''' centred LBDartLength below. High and faced waistlines get markings plus a band and skip
    ''' truing.
    ''' </summary>
    Friend Sub DrawOneBackPantDart()

        '-- set layer to back pants.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        '-- first back dart.
        '-- center back dart.
        CenterWaist.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y

        ' Writes the shared LegLength; LegMid is local and only serves as the truing output slot.
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        '-- point on waist above dart
        Dim LegMid As Point2d
        Call Locate(CenterWaist, BSideWaist, LegLength, LegMid)
        '   Draw Darts
        '--------------------------------------------------------------------------------------
        Dim RDart1, LDart1 As Point2d
        '-- first back dart.
        '-- point on waist above dart
        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y
        '-- center back dart.
        Dim DartPt1 As Point2d
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        '-- point on waist above dart
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        ' dpP1 starts as the near dart leg for the first waist segment and is reused below as the
        ' helper 0.25 above the side hip.
        dpP1.X = CbWaistPt.X + udtSetting.BDartPosition
        dpP1.Y = CbWaistPt.Y

        '-- draw the dart in pants.
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(CbWaistPt, dpP1)
        Else
            Call AddLineBP(CbWaistPt, dpP1)
        End If
        WaistLen1 = LINELENGTH(CbWaistPt, dpP1)

        '-- draw the center back dart leg.
        Call DrawDartLeg(LDart1, DartPt1)
        '-- draw the left back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        '-- draw the highwaist line
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                ' Wrap pants widen the back toward larger X by half the back hip quarter: with
                ' gdBodyWidth 20 and BHip 10 the side hip at -10 becomes -5, and the side waist is
                ' put straight above it.
                BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                BSideWaist.X = BSideHip.X

        End Select
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(RDart1, BSideWaist)
        Else
            Call AddLineBP(RDart1, BSideWaist)
        End If
        WaistLen2 = LINELENGTH(RDart1, BSideWaist)
        gdBWaistLength = WaistLen1 + WaistLen2
        If udtStyleText.LWaistline = "High Waist" Then
            '-- 2.5 inches below hip line.
            Call Locate(CbWaistPt, BMidHip, 2.5, LeftBot)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, 2.5, RightBot)
            Call DrawPantsBackHighWaist(RDart1, LDart1, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If
        If udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call Locate(CbWaistPt, BMidHip, udtSetting.ElasticWidth, LeftBot)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.ElasticWidth, RightBot)
            ' RDart2, LDart2, RDart3 and LDart3 here are the module fields; this routine does not
            ' set them.
            Call DrawPantsBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If

        '-- draw the back darts.
        If udtStyleText.LWaistline <> "High Waist" And udtStyleText.LWaistline <> "Faced/Elastic Waist" Then
            Call TrueFirstBackDart(RDart1, LDart1, LegMid, DartPt1)
        End If

    End Sub
    ''' <summary>
    ''' Wild-cut back with one dart: the same dart layout as DrawOneBackPantDart, but the points are
    ''' rotated about BSideHip first and every waist segment is a pattern line, with no band. The
    ''' side waist and centre back waist flow back to the caller through the ByRef parameters.
    ''' </summary>
    Friend Sub DrawWildCutOneBackPantDart(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)

        '-- set layer to back pants.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        Dim CenterWaist, LDart1, RDart1, DartPt1 As Point2d, LegMid As Point2d
        Dim LDart11 As Point2d
        Dim LegLength, ll2 As Double
        '-- first back dart.
        '-- center back dart.
        CenterWaist.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        '-- point on waist above dart
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Call Locate(CenterWaist, BSideWaist, LegLength, LegMid)
        '   Draw Darts
        '--------------------------------------------------------------------------------------
        '-- first back dart.
        '-- point on waist above dart
        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y
        '-- center back dart.
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        '-- point on waist above dart
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        '   Rotate darts
        dAngle = DEG2RAD(gdWildCutAngle)
        LDart11.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart11.Y = CbWaistPt.Y
        ll2 = LINELENGTH(BSideHip, LDart11)
        ' CbDartPt is the rotated copy of the near leg's waist position and ends the first waist
        ' segment.
        LinePt(BSideHip, LDart11, ll2, -dAngle, CbDartPt)
        '   Rotate back waist and center back line
        ll2 = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, ll2, -dAngle, CbWaistPt)
        '   Rotate starting end of first back dart leg
        ll2 = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, ll2, -dAngle, LDart1)
        '   Rotate end of second back dart leg
        ll2 = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, ll2, -dAngle, RDart1)
        '   Rotate end of first back dart leg, beginning of second
        ll2 = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, ll2, -dAngle, DartPt1)
        '   Rotate side waist
        ll2 = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, ll2, -dAngle, BSideWaist)

        '-- draw the dart in pants.
        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)
        '-- draw the center back dart leg.
        Call DrawDartLeg(LDart1, DartPt1)
        '-- draw the left back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        '-- draw the highwaist line
        Select Case udtStyleText.LStyle
            ' The wrap adjustment runs after the rotation and sets the side waist X from the
            ' widened side hip, which is not rotated.
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                BSideWaist.X = BSideHip.X

        End Select

        Call AddLineBP(RDart1, BSideWaist)
        WaistLen2 = LINELENGTH(RDart1, BSideWaist)
        gdBWaistLength = WaistLen1 + WaistLen2

        '-- draw the back darts.
        Call TrueFirstBackDart(RDart1, LDart1, LegMid, DartPt1)
    End Sub

    ''' <summary>
    ''' Back waist with two darts. Here the first dart's near leg is RDart1, at BDartPosition, and
    ''' LDart1 is the far leg one intake further. The second dart is centred midway between the
    ''' first dart's centre and the side waist, 0.25 shorter, with its point turned by +gdRAngle,
    ''' the opposite sign to the front routines.
    ''' </summary>
    Friend Sub DrawTwoBackPantDarts()

        '-- set layer to back pants.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)


        '-- center back dart.
        Dim WaistPt, CenterWaist, LegMid As Point2d
        Dim RDart1, LDart1, DartPt1, RDart2, LDart2, LDartPt As Point2d
        Dim ll1, ll2 As Double
        RDart1.X = CbWaistPt.X + modStructures.udtSetting.BDartPosition
        RDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - (udtSetting.LBDartLength)
        LDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart))
        LDart1.Y = CbWaistPt.Y

        CenterWaist.X = DartPt1.X
        CenterWaist.Y = RDart1.Y
        Call LocateMid(CenterWaist, BSideWaist, LegMid)
        '-- second back dart.
        Call Locate(LegMid, RDart1, BDart / 2, LDart2)
        ' LDart2 lies half an intake toward the first dart and RDart2 half an intake toward the
        ' side.
        Call Locate(LegMid, RDart1, -(BDart / 2), RDart2)
        Call Locate(LegMid, RDart1, udtSetting.LBDartLength - 0.25, LDartPt)
        Call LinePt(LegMid, LDartPt, udtSetting.LBDartLength - 0.25, gdRAngle, LDartPt)

        ' Trues the second dart so both legs are equally long, by moving RDart2 away from the
        ' point by the difference.
        ll1 = LINELENGTH(RDart2, LDartPt)
        ll2 = LINELENGTH(LDart2, LDartPt)
        ll1 = ll2 - ll1
        Call Locate(RDart2, LDartPt, -ll1, RDart2)
        '--------------------------------------------------------------------------------------
        '   Draw Darts
        '--------------------------------------------------------------------------------------
        '-- draw the dart in pants.
        WaistPt.X = CbWaistPt.X + udtSetting.BDartPosition
        WaistPt.Y = CbWaistPt.Y
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(CbWaistPt, WaistPt)
        Else
            Call AddLineBP(CbWaistPt, WaistPt)
        End If
        WaistLen1 = LINELENGTH(CbWaistPt, WaistPt)
        '-- draw the center back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        '-- draw the left back dart leg.
        Call DrawDartLeg(LDart1, DartPt1)
        '-- draw the middle back waist line.
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(LDart1, LDart2)
        Else
            Call AddLineBP(LDart1, LDart2)
        End If
        WaistLen2 = LINELENGTH(LDart1, LDart2)
        '-- draw the second back dart legs.
        Call DrawDartLeg(LDart2, LDartPt)
        Call DrawDartLeg(RDart2, LDartPt)
        '-- draw the highwaist line
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                BSideWaist.X = BSideHip.X

        End Select

        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(RDart2, BSideWaist)
        Else
            Call AddLineBP(RDart2, BSideWaist)
        End If
        ' Three waist segments: centre back to the first dart, between the darts, and the second
        ' dart to the side.
        gdBWaistLength = WaistLen1 + WaistLen2 + LINELENGTH(RDart2, BSideWaist)
        '---------------------------------------------------------------------------------
        '   Draw Darts for back elastic waist.
        '------------------------------------------------------------------------------------
        If udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call Locate(CbWaistPt, BMidHip, udtSetting.ElasticWidth, LeftBot)
            WaistPt.X = BSideHip.X
            WaistPt.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, WaistPt, BSideHip, udtSetting.ElasticWidth, RightBot)
            ' The first two arguments pass LDart1 then RDart1, the far leg before the near one.
            Call DrawPantsBackFacedWaist(LDart1, RDart1, RDart2, LDart2, RDart3, LDart3, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If

        '-- draw the back darts.
        If udtStyleText.LWaistline <> "High Waist" And udtStyleText.LWaistline <> "Faced/Elastic Waist" Then
            ' LegMid is reused as the output slot; each truing call overwrites it.
            Call TrueFirstBackDart(LDart1, RDart1, LegMid, DartPt1)
            Call TrueSecondBackDart(RDart2, LDart2, LegMid, LDartPt)
        End If

    End Sub

    ''' <summary>
    ''' Wild-cut back with two darts: the same layout and truing as DrawTwoBackPantDarts, then every
    ''' waist and dart point, both dart points included, is rotated about BSideHip before drawing.
    ''' All segments are drawn as pattern lines, and gdBWaistLength is measured between the rotated
    ''' points.
    ''' </summary>
    Friend Sub DrawWildCutTwoBackPantDarts(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)

        '-- set layer to back pants.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)


        '-- center back dart.
        Dim LDart1, RDart1, DartPt1, LDartPt, CenterWaist, LegMid As Point2d
        Dim RDart2, LDart2, LDart11 As Point2d
        Dim ll1, ll2 As Double

        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition)
        RDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - (udtSetting.LBDartLength)
        LDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart))
        LDart1.Y = CbWaistPt.Y

        CenterWaist.X = DartPt1.X
        CenterWaist.Y = RDart1.Y
        Call LocateMid(CenterWaist, BSideWaist, LegMid)
        '-- second back dart.
        Call Locate(LegMid, RDart1, BDart / 2, LDart2)
        Call Locate(LegMid, RDart1, -(BDart / 2), RDart2)
        Call Locate(LegMid, RDart1, udtSetting.LBDartLength - 0.25, LDartPt)
        Call LinePt(LegMid, LDartPt, udtSetting.LBDartLength - 0.25, gdRAngle, LDartPt)

        ll1 = LINELENGTH(RDart2, LDartPt)
        ll2 = LINELENGTH(LDart2, LDartPt)
        ll1 = ll2 - ll1
        Call Locate(RDart2, LDartPt, -ll1, RDart2)

        '   Rotate Darts
        dAngle = DEG2RAD(gdWildCutAngle)
        '-- set dart point on waist.
        LDart11.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart11.Y = CbWaistPt.Y
        ll2 = LINELENGTH(BSideHip, LDart11)
        ' CbDartPt is the rotated copy of the first dart's near leg and ends the first waist
        ' segment.
        LinePt(BSideHip, LDart11, ll2, -dAngle, CbDartPt)
        '-- Rotate the remaining points.
        ll2 = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, ll2, -dAngle, CbWaistPt)
        ll2 = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, ll2, -dAngle, RDart1)
        ll2 = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, ll2, -dAngle, LDart2)
        ll2 = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, ll2, -dAngle, LDart1)
        ll2 = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, ll2, -dAngle, RDart2)
        ll2 = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, ll2, -dAngle, DartPt1)
        ll2 = LINELENGTH(BSideHip, LDartPt)
        LinePt(BSideHip, LDartPt, ll2, -dAngle, LDartPt)
        ll2 = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, ll2, -dAngle, BSideWaist)

        '-- draw the dart in pants.
        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)
        '-- draw the center back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        '-- draw the left back dart leg.
        Call DrawDartLeg(LDart1, DartPt1)
        '-- draw the middle back waist line.
        Call AddLineBP(LDart1, LDart2)
        WaistLen2 = LINELENGTH(LDart1, LDart2)
        Call DrawDartLeg(LDart2, LDartPt)
        '-- draw the left back dart leg.
        Call DrawDartLeg(RDart2, LDartPt)
        '-- draw the highwaist line
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                BSideWaist.X = BSideHip.X

        End Select
        '-- 10/05/00
        '-- draw the back lower waist.
        Call AddLineBP(RDart2, BSideWaist)
        ' The side segment is measured after the wrap adjustment, so it uses the side waist as
        ' finally placed.
        gdBWaistLength = WaistLen1 + WaistLen2 + LINELENGTH(RDart2, BSideWaist)
        '-- draw the back darts.
        Call TrueFirstBackDart(LDart1, RDart1, LegMid, DartPt1)
        Call TrueSecondBackDart(RDart2, LDart2, LegMid, LDartPt)

    End Sub

    ''' <summary>
    ''' Back waist with three darts: the second and third are centred one and two thirds of the way
    ''' from the first dart's centre to the side waist, shortened by 0.25 and 0.5, with their points
    ''' turned by gdRAngle. Only the second dart's legs are trued before drawing.
    ''' </summary>
    Friend Sub DrawThreeBackPantDarts(ByRef BSideWaist As Point2d)

        '-- set layer to back pants.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        '-- calculate back darts.
        Dim ll1, ll2 As Double

        '-- first back dart.
        '-- center back dart.
        Dim RDart1, DartPt1, LDart1 As Point2d
        Dim RDart2, DartPt2, LDart2 As Point2d
        Dim RDart3, DartPt3, LDart3 As Point2d
        Dim CenterWaist As Point2d

        RDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        RDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        LDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart))
        LDart1.Y = CbWaistPt.Y

        CenterWaist.X = DartPt1.X
        CenterWaist.Y = RDart1.Y
        '-- Set first leg mid.
        Dim LegMid2, LegMid3 As Point2d
        ll1 = LINELENGTH(CenterWaist, BSideWaist)
        Call Locate(CenterWaist, BSideWaist, ll1 / 3, LegMid3)
        '-- second back dart.
        Call Locate(LegMid3, RDart1, BDart / 2, LDart2)
        Call Locate(LegMid3, RDart1, -(BDart / 2), RDart2)
        Call Locate(LegMid3, RDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        Call LinePt(LegMid3, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)
        '-- third back dart.
        Call Locate(LegMid3, BSideWaist, ll1 / 3, LegMid2)
        ' Third dart legs are aligned toward LDart2; LDart3 lies on the centre-back side and
        ' RDart3 on the side-seam side.
        Call Locate(LegMid2, LDart2, BDart / 2, LDart3)
        Call Locate(LegMid2, LDart2, -(BDart / 2), RDart3)
        Call Locate(LegMid2, LDart2, udtSetting.LBDartLength - 0.5, DartPt3)
        Call LinePt(LegMid2, DartPt3, udtSetting.LBDartLength - 0.5, gdRAngle, DartPt3)
        '   True the second dart legs
        ll1 = LINELENGTH(RDart2, DartPt2)
        ll2 = LINELENGTH(LDart2, DartPt2)
        ll1 = ll2 - ll1
        Call Locate(RDart2, DartPt2, -ll1, RDart2)

        '-- first back dart.
        '-- point on waist above dart
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(CbWaistPt, RDart1)
        Else
            Call AddLineBP(CbWaistPt, RDart1)
        End If


        WaistLen1 = LINELENGTH(CbWaistPt, RDart1)

        '-- draw the center back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        '-- draw the left back dart leg.
        Call DrawDartLeg(LDart1, DartPt1)
        '-- draw the center back waist line.
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(LDart1, LDart2)
        Else
            Call AddLineBP(LDart1, LDart2)
        End If

        WaistLen2 = LINELENGTH(LDart1, LDart2)
        '-- draw the second back dart legs.
        Call DrawDartLeg(LDart2, DartPt2)
        Call DrawDartLeg(RDart2, DartPt2)
        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(RDart2, LDart3)
        Else
            Call AddLineBP(RDart2, LDart3)
        End If
        WaistLen3 = LINELENGTH(RDart2, LDart3)
        '-- draw the third back dart legs.
        Call DrawDartLeg(LDart3, DartPt3)
        Call DrawDartLeg(RDart3, DartPt3)
        '-- draw the highwaist line
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                BSideWaist.X = BSideHip.X

        End Select

        If udtStyleText.LWaistline = "High Waist" Or udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call DrawMarkings(RDart3, BSideWaist)
        Else
            Call AddLineBP(RDart3, BSideWaist)
        End If

        ' Four waist segments, with all three intakes left out.
        gdBWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + LINELENGTH(RDart3, BSideWaist)
        '---------------------------------------------------------------------------------
        '   Draw Darts for back elastic.
        '---------------------------------------------------------------------------------
        If udtStyleText.LWaistline = "Faced/Elastic Waist" Then
            Call Locate(CbWaistPt, BMidHip, udtSetting.ElasticWidth, LeftBot)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.ElasticWidth, RightBot)
            Call DrawPantsBackFacedWaist(LDart1, RDart1, RDart2, LDart2, RDart3, LDart3, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If

        '-- draw the back darts.
        If udtStyleText.LWaistline <> "High Waist" And udtStyleText.LWaistline <> "Faced/Elastic Waist" Then
            Call TrueFirstBackDart(LDart1, RDart1, LegMid3, DartPt1)
            Call TrueSecondBackDart(RDart2, LDart2, LegMid3, DartPt2)
            ' LegMid3 and LegMid2 serve only as output slots for the truing calls.
            Call TrueThirdBackDart(RDart3, LDart3, LegMid2, DartPt3)
        End If


    End Sub

    ''' <summary>
    ''' Wild-cut back with three darts: builds the same layout as DrawThreeBackPantDarts, then
    ''' rotates all waist and dart points about BSideHip. The thirds markers LegMid1 and LegMid2
    ''' stay unrotated and are overwritten by truing. Every segment is drawn as a pattern line.
    ''' </summary>
    Friend Sub DrawWildCutThreeBackPantDarts(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)
        '-- set layer to back pants.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        '-- calculate back darts.
        Dim ll1, ll2, ll3 As Double
        Dim RDart1, DartPt1, LDart1 As Point2d
        Dim RDart2, DartPt2, LDart2 As Point2d
        Dim RDart3, DartPt3, LDart3 As Point2d
        Dim CenterWaist, LegMid1, LegMid2, LDart11 As Point2d

        '-- first back dart.
        '-- center back dart.
        RDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        RDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        LDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart))
        LDart1.Y = CbWaistPt.Y

        '   Get start of our first back dart
        CenterWaist.X = DartPt1.X
        CenterWaist.Y = RDart1.Y
        '   Get length of line we're working with
        ll1 = LINELENGTH(CenterWaist, BSideWaist)
        ' The thirds are of the line from the first dart's centre to the side waist, as in the
        ' unrotated routine.
        Call Locate(CenterWaist, BSideWaist, ll1 / 3, LegMid1)

        '-- second back dart.
        Call Locate(LegMid1, RDart1, BDart / 2, LDart2)
        Call Locate(LegMid1, RDart1, -(BDart / 2), RDart2)
        Call Locate(LegMid1, RDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        Call LinePt(LegMid1, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)

        '-- third back dart.
        Call Locate(LegMid1, BSideWaist, ll1 / 3, LegMid2)
        Call Locate(LegMid2, LDart2, BDart / 2, LDart3)
        Call Locate(LegMid2, LDart2, -(BDart / 2), RDart3)
        Call Locate(LegMid2, LDart2, udtSetting.LBDartLength - 0.5, DartPt3)
        Call LinePt(LegMid2, DartPt3, udtSetting.LBDartLength - 0.5, gdRAngle, DartPt3)

        '   True the second dart legs
        ll2 = LINELENGTH(RDart2, DartPt2)
        ' The second dart's legs are trued before the rotation.
        ll3 = LINELENGTH(LDart2, DartPt2)
        ll2 = ll3 - ll2
        Call Locate(RDart2, DartPt2, -ll2, RDart2)

        '   Rotate darts.
        dAngle = DEG2RAD(gdWildCutAngle)
        LDart11.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart11.Y = CbWaistPt.Y
        ll1 = LINELENGTH(BSideHip, LDart11)
        ' CbDartPt is the rotated copy of the first dart's near leg and ends the first waist
        ' segment.
        LinePt(BSideHip, LDart11, ll1, -dAngle, CbDartPt)
        '-- rotate the remaining points.
        ll1 = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, ll1, -dAngle, CbWaistPt)
        ll1 = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, ll1, -dAngle, RDart1)
        ll1 = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, ll1, -dAngle, LDart2)
        ll1 = LINELENGTH(BSideHip, LDart3)
        LinePt(BSideHip, LDart3, ll1, -dAngle, LDart3)
        ll1 = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, ll1, -dAngle, LDart1)
        ll1 = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, ll1, -dAngle, RDart2)
        ll1 = LINELENGTH(BSideHip, RDart3)
        LinePt(BSideHip, RDart3, ll1, -dAngle, RDart3)
        ll1 = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, ll1, -dAngle, DartPt1)
        ll1 = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, ll1, -dAngle, DartPt2)
        ll1 = LINELENGTH(BSideHip, DartPt3)
        LinePt(BSideHip, DartPt3, ll1, -dAngle, DartPt3)
        ll1 = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, ll1, -dAngle, BSideWaist)

        '-- draw the dart in pants.
        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)
        '-- draw the center back dart leg.
        Call DrawDartLeg(RDart1, DartPt1)
        '-- draw the left back dart leg.
        Call DrawDartLeg(LDart1, DartPt1)
        '-- draw the center back waist line.
        Call AddLineBP(LDart1, LDart2)
        WaistLen2 = LINELENGTH(LDart1, LDart2)
        '-- draw the second back dart legs.
        Call DrawDartLeg(LDart2, DartPt2)
        Call DrawDartLeg(RDart2, DartPt2)
        Call AddLineBP(RDart2, LDart3)
        WaistLen3 = LINELENGTH(RDart2, LDart3)
        '-- draw the third back dart legs.
        Call DrawDartLeg(LDart3, DartPt3)
        Call DrawDartLeg(RDart3, DartPt3)
        '-- draw the highwaist line
        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                BSideWaist.X = BSideHip.X

        End Select

        Call AddLineBP(RDart3, BSideWaist)

        gdBWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + LINELENGTH(RDart3, BSideWaist)

        '-- draw the back darts.
        Call TrueFirstBackDart(LDart1, RDart1, LegMid1, DartPt1)
        Call TrueSecondBackDart(RDart2, LDart2, LegMid1, DartPt2)
        Call TrueThirdBackDart(RDart3, LDart3, LegMid2, DartPt3)

    End Sub
    ''' <summary>
    ''' Computes the first front dart's near leg, far leg and point without drawing, after
    ''' refreshing the module pattern values; the legs are offset from CfWaistPt along its waist
    ''' level.
    ''' </summary>
    Friend Sub CalcOneFrontPantDartPoint(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)
        Dim LegLength As Double
        Dim FrontHipBreakPoint As Point2d

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        FrontHipBreakPoint.X = -(udtSetting.FDartPosition + FDart)
        FrontHipBreakPoint.Y = CfWaistPt.Y
        LegLength = LINELENGTH(FrontHipBreakPoint, FSideWaist) / 3
        '-- first front dart.
        '-- point on waist above dart
        RDart1.X = (CfWaistPt.X - udtSetting.FDartPosition)
        RDart1.Y = CfWaistPt.Y
        '-- center front dart.
        DartPt1.X = (CfWaistPt.X - (udtSetting.FDartPosition + (FDart / 2)))
        DartPt1.Y = (CfWaistPt.Y - udtSetting.LFDartLength)
        '-- center back dart.
        LDart1.X = (CfWaistPt.X - (udtSetting.FDartPosition + FDart))
        LDart1.Y = CfWaistPt.Y

    End Sub
    ''' <summary>
    ''' Computes two front darts without drawing. The second is centred one third of the way from
    ''' the first dart's far leg, measured from X 0, to the side waist. It spans FDart and has its
    ''' point at the full LFDartLength, turned off the line by -gdRAngle.
    ''' </summary>
    Friend Sub CalcTwoFrontPantDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
                                 ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        Dim LegLength As Double
        Dim FrontHipBreakPoint As Point2d
        Dim LegMid As Point2d


        FrontHipBreakPoint.X = -(udtSetting.FDartPosition + FDart)
        FrontHipBreakPoint.Y = CfWaistPt.Y
        LegLength = LINELENGTH(FrontHipBreakPoint, FSideWaist) / 3

        Call Locate(FrontHipBreakPoint, FSideWaist, LegLength, LegMid)
        Call Locate(LegMid, FrontHipBreakPoint, FDart / 2, RDart2)
        Call Locate(LegMid, FrontHipBreakPoint, -(FDart / 2), LDart2)
        Call Locate(LegMid, FrontHipBreakPoint, udtSetting.LFDartLength, DartPt2)
        Call LinePt(LegMid, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

        '-- first front dart.
        '-- point on waist above dart
        RDart1.X = (CfWaistPt.X - udtSetting.FDartPosition)
        RDart1.Y = CfWaistPt.Y
        '-- center front dart.
        DartPt1.X = (CfWaistPt.X - (udtSetting.FDartPosition + (FDart / 2)))
        DartPt1.Y = (CfWaistPt.Y - udtSetting.LFDartLength)
        '-- center back dart.
        LDart1.X = (CfWaistPt.X - (udtSetting.FDartPosition + FDart))
        LDart1.Y = CfWaistPt.Y

    End Sub
    ''' <summary>
    ''' Computes the first back dart's near leg LDart1, far leg RDart1 and point without drawing,
    ''' after refreshing the module pattern values; the point is centred LBDartLength below the
    ''' waist.
    ''' </summary>
    Friend Sub CalcOneBackPantDartPoint(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)

        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        '-- first back dart.
        '-- center back dart.
        Dim BackHipBreakPoint As Point2d

        BackHipBreakPoint.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        BackHipBreakPoint.Y = CbWaistPt.Y
        '-- point on waist above dart
        Dim LegLength As Double

        LegLength = LINELENGTH(BackHipBreakPoint, BSideWaist) / 3
        '-- first back dart.
        '-- point on waist above dart
        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y
        '-- center back dart.
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        '-- point on waist above dart
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
    End Sub

    ''' <summary>
    ''' Computes two back darts without drawing. The second is centred one third of the way from the
    ''' first dart's far leg to the side waist. Its point is straight below that centre,
    ''' LBDartLength under the centre back waist level, and RDart2 is trued to LDart2's leg length.
    ''' </summary>
    Friend Sub CalcTwoBackPantDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
                                ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)
        '-- get the pants dimensions.
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                               FSideHip, BSideHip, FCrotchPt, BCrotchPt, _
                               FMidCrotch, BMidCrotch, _
                               FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                               FDart, BDart, SDart)

        '-- first back dart.
        '-- center back dart.
        Dim BackHipBreakPoint As Point2d
        Dim LegMid1 As Point2d
        Dim LegLength As Double

        BackHipBreakPoint.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        BackHipBreakPoint.Y = CbWaistPt.Y
        LegLength = LINELENGTH(BackHipBreakPoint, BSideWaist) / 3
        '-- first back dart.
        '-- point on waist above dart
        Call Locate(BackHipBreakPoint, BSideWaist, LegLength, LegMid1)
        Call Locate(LegMid1, BackHipBreakPoint, -(BDart / 2), RDart2)
        Call Locate(LegMid1, BackHipBreakPoint, BDart / 2, LDart2)
        DartPt2.X = LegMid1.X
        DartPt2.Y = (CbWaistPt.Y - udtSetting.LBDartLength)
        '-- first back dart.
        '-- point on waist above dart
        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y
        '-- center back dart.
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        '-- point on waist above dart
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        Dim ll1, ll2 As Double
        '-- 7/17/00
        ll1 = LINELENGTH(RDart2, DartPt2)
        ll2 = LINELENGTH(LDart2, DartPt2)
        ll1 = ll2 - ll1
        Call Locate(RDart2, DartPt2, -ll1, RDart2)
        '-- 7/17/00

    End Sub
    ''' <summary>
    ''' Computes three back darts without drawing and without calling GetPantDimensions, so
    ''' CbWaistPt, BSideWaist and BDart must already hold values from an earlier refresh. The second
    ''' dart is centred a third of the way from the first dart's far leg, the third a third back
    ''' from the side waist; both points sit straight below their centres, and only the second dart
    ''' is trued.
    ''' </summary>
    Friend Sub CalcThreeBackPantDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
                                ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d, _
                                ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, ByRef DartPt3 As Point2d)

        '-- first back dart.
        '-- center back dart.
        Dim BackHipBreakPoint As Point2d
        Dim LegMid1, LegMid2 As Point2d
        Dim LegLength As Double

        '-- first back dart.
        '-- center back dart.
        BackHipBreakPoint.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        BackHipBreakPoint.Y = CbWaistPt.Y
        LegLength = LINELENGTH(BackHipBreakPoint, BSideWaist) / 3
        '-- first back dart.
        '-- point on waist above dart
        Call Locate(BSideWaist, BackHipBreakPoint, LegLength, LegMid1)
        Call Locate(BackHipBreakPoint, BSideWaist, LegLength, LegMid2)
        Call Locate(LegMid2, BackHipBreakPoint, -(BDart / 2), RDart2)
        Call Locate(LegMid2, BackHipBreakPoint, BDart / 2, LDart2)
        ' LDart3 lies half an intake toward the centre back and RDart3 half an intake toward the
        ' side.
        Call Locate(LegMid1, BSideWaist, -(BDart / 2), LDart3)
        Call Locate(LegMid1, BSideWaist, (BDart / 2), RDart3)
        '-- second back dart.
        '-- point on waist above dart
        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y
        '-- center back dart.
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        '-- point on waist above dart
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        DartPt2.X = LegMid2.X
        DartPt2.Y = (CbWaistPt.Y - udtSetting.LBDartLength)

        DartPt3.X = LegMid1.X
        DartPt3.Y = (CbWaistPt.Y - udtSetting.LBDartLength)

        Dim ll1, ll2 As Double
        '-- 7/17/00
        ll1 = LINELENGTH(RDart2, DartPt2)
        ll2 = LINELENGTH(LDart2, DartPt2)
        ll1 = ll2 - ll1
        Call Locate(RDart2, DartPt2, -ll1, RDart2)
        '-- 7/17/00

    End Sub
#End Region

#Region "Marking"


    ''' <summary>
    ''' Looks up the front jeans crotch extension from the hip circumference. Values below 32 give
    ''' 1.375. From 32 to 36 it rises 0.125 per unit, stays flat at 2 from 36 up to 40, then rises
    ''' 0.125 per 2 units and caps at 4 from 70. Example: HipCir 41 gives 2.125.
    ''' </summary>
    Friend Function JEANSCROTCH() As Double

        Dim CrotchExt As Double

        '-- 9/6/01 (split)



        If udtMeas.HipCir = 0 Then CrotchExt = 0
        If udtMeas.HipCir < 32 Then CrotchExt = 1.375
        If udtMeas.HipCir >= 32 And udtMeas.HipCir < 33 Then CrotchExt = 1.5
        If udtMeas.HipCir >= 33 And udtMeas.HipCir < 34 Then CrotchExt = 1.625
        If udtMeas.HipCir >= 34 And udtMeas.HipCir < 35 Then CrotchExt = 1.75
        If udtMeas.HipCir >= 35 And udtMeas.HipCir < 36 Then CrotchExt = 1.875
        If udtMeas.HipCir >= 36 And udtMeas.HipCir < 40 Then CrotchExt = 2#
        If udtMeas.HipCir >= 40 And udtMeas.HipCir < 42 Then CrotchExt = 2.125
        If udtMeas.HipCir >= 42 And udtMeas.HipCir < 44 Then CrotchExt = 2.25
        If udtMeas.HipCir >= 44 And udtMeas.HipCir < 46 Then CrotchExt = 2.375
        If udtMeas.HipCir >= 46 And udtMeas.HipCir < 48 Then CrotchExt = 2.5
        If udtMeas.HipCir >= 48 And udtMeas.HipCir < 50 Then CrotchExt = 2.625
        If udtMeas.HipCir >= 50 And udtMeas.HipCir < 52 Then CrotchExt = 2.75
        If udtMeas.HipCir >= 52 And udtMeas.HipCir < 54 Then CrotchExt = 2.875
        If udtMeas.HipCir >= 54 And udtMeas.HipCir < 56 Then CrotchExt = 3#
        If udtMeas.HipCir >= 56 And udtMeas.HipCir < 58 Then CrotchExt = 3.125
        If udtMeas.HipCir >= 58 And udtMeas.HipCir < 60 Then CrotchExt = 3.25
        If udtMeas.HipCir >= 60 And udtMeas.HipCir < 62 Then CrotchExt = 3.375
        If udtMeas.HipCir >= 62 And udtMeas.HipCir < 64 Then CrotchExt = 3.5
        If udtMeas.HipCir >= 64 And udtMeas.HipCir < 66 Then CrotchExt = 3.625
        If udtMeas.HipCir >= 66 And udtMeas.HipCir < 68 Then CrotchExt = 3.75
        If udtMeas.HipCir >= 68 And udtMeas.HipCir < 70 Then CrotchExt = 3.875
        If udtMeas.HipCir >= 70 Then CrotchExt = 4#
        JEANSCROTCH = CrotchExt
        '-- 9/6/01 (endsplit)

    End Function

    ''' <summary>
    ''' Draws the trued waist over a front dart: the midpoint of the two legs is raised 0.125 and
    ''' joined to each leg end, and the dart centre line runs from that raised point to the dart
    ''' point. The incoming MidDart value is overwritten.
    ''' </summary>
    Friend Sub TrueFirstFrontDart(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef MidDart As Point2d, ByRef DartPt1 As Point2d)
        '-- draw the first trued up dart on the front pants.
        Call LocateMid(RDart1, LDart1, MidDart)
        ' Lower points have smaller Y in this layout, so adding 0.125 lifts the peak above the
        ' waist line.
        MidDart.Y = (MidDart.Y + 0.125)
        Call AddLineBP(MidDart, RDart1)
        Call AddLineBP(MidDart, LDart1)
        Call DrawDartCenter(MidDart, DartPt1)
    End Sub
    ''' <summary>
    ''' Same truing as the first front dart, applied to the second dart's legs; the caller's
    ''' MidDart2 is overwritten with the raised midpoint.
    ''' </summary>
    Friend Sub TrueSecondFrontDart(ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt2 As Point2d)

        '-- draw the second trued up dart on the front pants.
        Call LocateMid(RDart2, LDart2, MidDart2)
        MidDart2.Y = (MidDart2.Y + 0.125)
        Call AddLineBP(MidDart2, RDart2)
        Call AddLineBP(MidDart2, LDart2)
        Call DrawDartCenter(MidDart2, DartPt2)
    End Sub

    ''' <summary>
    ''' Trues a back dart the same way: raised midpoint, two short waist lines to the legs, then the
    ''' centre line to the dart point. The caller's MidDart2 is overwritten.
    ''' </summary>
    Public Sub TrueFirstBackDart(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt1 As Point2d)

        '-- draw the first trued up dart on the back pants.
        Call LocateMid(RDart1, LDart1, MidDart2)

        MidDart2.Y = (MidDart2.Y + 0.125)
        Call AddLineBP(MidDart2, RDart1)
        Call AddLineBP(MidDart2, LDart1)
        Call DrawDartCenter(MidDart2, DartPt1)

    End Sub
    ''' <summary>
    ''' Same truing for the second back dart; its legs are expected already equal, as the callers
    ''' true them first.
    ''' </summary>
    Public Sub TrueSecondBackDart(ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt2 As Point2d)
        '-- draw the second trued up dart on the back pants.
        Call LocateMid(RDart2, LDart2, MidDart2)
        MidDart2.Y = (MidDart2.Y + 0.125)
        Call AddLineBP(MidDart2, RDart2)
        Call AddLineBP(MidDart2, LDart2)
        Call DrawDartCenter(MidDart2, DartPt2)

    End Sub
    ''' <summary>
    ''' Same truing for the third back dart; the callers do not equalise its legs first.
    ''' </summary>
    Friend Sub TrueThirdBackDart(ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, ByRef MidDart3 As Point2d, ByRef DartPt3 As Point2d)

        '-- draw the third trued up dart on the back pants.
        Call LocateMid(RDart3, LDart3, MidDart3)
        MidDart3.Y = (MidDart3.Y + 0.125)
        Call AddLineBP(MidDart3, RDart3)
        Call AddLineBP(MidDart3, LDart3)
        Call DrawDartCenter(MidDart3, DartPt3)
    End Sub


#End Region

End Module
