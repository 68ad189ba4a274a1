Partial Module modWDrawings
    ''' <summary>
    ''' Builds the front sketch on gsDrawFrontCAD from udtSetting, udtStyle and udtStyleText, then
    ''' calls GetSkirtBackDrawing for the back. Each step only adds named symbols, so the order of
    ''' the steps is the order the pieces are stacked: body, pleat overlays, darts and princess
    ''' seams, closure, waist, hem shape, hem treatment and pocket. iLength is not local. It is set
    ''' first, before any piece is chosen, and keeps its value after this sub returns.
    ''' </summary>
    Friend Sub GetSkirtDrawing()

        'PURPOSE: To input the pieces and text for the skirt drawing

        'Calls back to modFunctionCalls
        'Calls GetHemShapeDrawing, GetHemlineTreatment, GetPeplumDrawing, GetPantsPocketDrawing
        'Calls its counterpart in modWDrawingsBack, GetSkirtBackDrawing

        Dim strItemName As String
        ' ptStart is never assigned in this sub, so every PlaceDrawingSymbolBP call below receives
        ' this same unassigned value. A change that assigns it partway through would change the
        ' argument only for the pieces placed after that point.
        Dim ptStart As Point2d

        'get length of skirt for drawing
        If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
            ' The cut-off is halfway between knee depth and the side seam length. Example:
            ' gdSideseam 40 and KneeDepth 24 give 40 - (40 - 24) / 2 = 32. A FinLength of 33 draws
            ' long, and 32 or less draws knee. A length equal to the cut-off falls to the ElseIf,
            ' not here.
            iLength = 3         'long
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
            ' With gdSideseam 40 and KneeDepth 24, any FinLength from 24 to 32 lands here, because
            ' the upper bound is the same cut-off the If tested. This branch and the Else both
            ' give 2, so only the If test decides between knee and long, and the KneeDepth
            ' comparison does not change the result.
            iLength = 2         'knee
        Else
            ' A finished length shorter than the knee depth is also drawn at knee length, so after
            ' this block iLength is 2 or 3.
            iLength = 2         'knee
        End If

        'clear previous drawing
        With gsDrawFrontCAD
            ' The control stays hidden while pieces are placed and is shown again only after
            ' DeSelectAll near the end. Any new exit between these two points would leave the
            ' front sketch hidden.
            gsDrawFrontCAD.Visible = False
            ' Every block after this only adds pieces, and nothing else in this sub removes one.
            ' This call therefore has to come before the first placement.
            .ClearDrawing()
            'draw it
            Select Case udtStyle.StyleName

                ' For the numbered styles, udtStyle.HemlineSweep picks the body: 1 straight, 2
                ' flared, 3 tapered. Any other value places no body piece here, but the overlays,
                ' closure and waist below are still added.
                Case "S1100-W", "S1101-W", "S1102-W", "S1103-W", "S1104-W", "S1105-W"
                    ' Worked example: S1101-W with HemlineSweep 1, a long iLength and a HemShape
                    ' other than Fish Tail places FittedLowerSide, then StraightLong, then
                    ' StraightKnee. The same style at knee length places only FittedLowerSide and
                    ' StraightKnee.
                    Select Case udtStyle.HemlineSweep
                        Case 1      'straight
                            ' The hip curve takes the place of FittedLowerSide rather than adding
                            ' to it, so exactly one upper side piece is placed whichever way the
                            ' test goes. The same Jeans or Hip Hugger test picks the side piece in
                            ' the flared and tapered branches, and the closure and waist pieces
                            ' further down.
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipHuggerHipCurve"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Else
                                strItemName = "FittedLowerSide"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End If

                            ' A long skirt is built from two stacked pieces. The knee piece is
                            ' placed for both lengths, and the long piece adds the part below it.
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    ' With a Fish Tail hem shape the straight long piece is left
                                    ' out, and only the knee piece is placed even for a long
                                    ' skirt.
                                    If udtStyleText.HemShape <> "Fish Tail" Then
                                        strItemName = "StraightLong"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End If
                                    ' For a long skirt the knee piece is placed after the long
                                    ' piece. When the Fish Tail test skips StraightLong, the body
                                    ' ends with the same two pieces a knee skirt gets.
                                    strItemName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 2      'flared
                            ' The flared body depends on udtStyle.LDarts. Values 0, 1, 3 and 4
                            ' give a fitted side with flare. Value 2 gives the flared pleated body
                            ' with no FittedLowerSide. Any other value places no body piece.
                            Select Case udtStyle.LDarts
                                ' Example: LDarts 3 on a non-hip style at long length gives
                                ' FittedLowerSide, FlaredKnee and FlaredLong. LDarts 2 at the same
                                ' length gives FlaredPleatedLong alone.
                                Case 0, 1, 3, 4
                                    If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                        strItemName = "HipHuggerHipCurve"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Else
                                        strItemName = "FittedLowerSide"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End If

                                    Select Case iLength
                                        Case 3      'long
                                            strItemName = "FlaredKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            strItemName = "FlaredLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        ' Case Else covers knee. A flared knee adds its own hem
                                        ' piece, while a long skirt draws FlaredLong below the
                                        ' knee piece instead.
                                        Case Else
                                            strItemName = "FlaredKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            strItemName = "FlaredKneeHem"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                                Case 2      'flared pleated
                                    ' Only the flared pleated piece for the length is placed, with
                                    ' no side piece before it. Since the opening test leaves
                                    ' iLength at 2 or 3, one of these two cases always matches.
                                    Select Case iLength
                                        Case 2      'knee
                                            strItemName = "FlaredPleatedKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case 3      'long
                                            strItemName = "FlaredPleatedLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select
                            End Select

                        Case 3      'tapered
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipHuggerHipCurve"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Else
                                strItemName = "FittedLowerSide"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End If

                            ' Worked example for the tapered body: knee length gives
                            ' FittedLowerSide and TaperedKnee, and long length gives
                            ' FittedLowerSide, StraightKnee and TaperedLong, in that order.
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "TaperedKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                ' A long tapered body keeps the straight knee piece and tapers
                                ' only below it. TaperedKnee is used here only at knee length.
                                Case 3      'long
                                    strItemName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "TaperedLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                    End Select

                ' S1106-W ignores the numeric sweep for the body. It always draws the flared body
                ' and then adds a petal overlay chosen by the sweep text.
                Case "S1106-W"
                    'hemline width is always flared, (straight/flared/tapered)
                    'fullness is either circular or gathered
                    strItemName = "FittedLowerSide"
                    ' FittedLowerSide is placed without a Jeans or Hip Hugger test, so S1106-W
                    ' never uses the hip curve.
                    Call PlaceDrawingSymbolBP(strItemName, ptStart)

                    ' Unlike the flared branch of the other numbered styles, the long case here
                    ' also adds FlaredLongHem after FlaredLong, so a long S1106-W ends with three
                    ' flared pieces. At knee length it places FlaredKnee and FlaredKneeHem, the
                    ' same pair as the other flared bodies.
                    Select Case iLength
                        Case 2      'knee
                            strItemName = "FlaredKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            strItemName = "FlaredKneeHem"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3      'long
                            strItemName = "FlaredKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            strItemName = "FlaredLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            strItemName = "FlaredLongHem"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                    ' The petal overlay is chosen by the text form of the sweep, so these strings
                    ' must match the values held in udtStyleText. A sweep text not listed here
                    ' adds no petal piece.
                    Select Case udtStyleText.HemlineSweep
                        Case "Straight"
                            Select Case iLength
                                Case 3      'long
                                    strItemName = "StraightPetalLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                ' Case Else covers every length other than 3, so knee is the
                                ' fallback.
                                Case Else   'knee
                                    strItemName = "StraightPetalKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case "Flared"
                            Select Case iLength
                                Case 3      'long
                                    strItemName = "FlaredPetalLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case Else   'knee
                                    strItemName = "FlaredPetalKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        ' Example: sweep text Tapered at long length adds TaperedPetalLong over
                        ' the flared body built above. The sketch then holds FittedLowerSide,
                        ' FlaredKnee, FlaredLong, FlaredLongHem and TaperedPetalLong, in that
                        ' order.
                        Case "Tapered"
                            Select Case iLength
                                Case 3      'long
                                    strItemName = "TaperedPetalLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case Else   'knee
                                    strItemName = "TaperedPetalKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                    End Select

                Case "S1107-W" 'flounced skirt
                    ' The flounced skirt uses the same fitted side at knee and long length, and
                    ' the tier piece chosen below does not depend on iLength either.
                    strItemName = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(strItemName, ptStart)

                    ' FittedLowerSide is the only piece shared by all flounce types. The tier
                    ' piece depends on both the flounce text and udtStyle.NumTiers, and a flounce
                    ' text not listed adds nothing more.
                    Select Case udtStyleText.SkirtFlounce
                        Case "Circular"
                            ' NumTiers is not the tier count. 1 draws three tiers, 2 draws four
                            ' and 3 draws five, so the count is NumTiers + 2. Any other value
                            ' draws no tier piece and leaves only the fitted side.
                            Select Case udtStyle.NumTiers
                                ' Example: SkirtFlounce Circular with NumTiers 2 places
                                ' FittedLowerSide and then FourTieredFlounced. NumTiers 0 or 4
                                ' leaves FittedLowerSide as the only body piece.
                                Case 1
                                    strItemName = "ThreeTieredFlounced"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 2
                                    strItemName = "FourTieredFlounced"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "FiveTieredFlounced"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                        Case "Gathered"
                            ' Every flounce text uses the same NumTiers mapping, where 1, 2 and 3
                            ' give the three-, four- and five-tier piece. Adding a tier count
                            ' means adding a case to each of these blocks.
                            Select Case udtStyle.NumTiers
                                Case 1
                                    strItemName = "ThreeTieredGathered"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 2
                                    strItemName = "FourTieredGathered"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "FiveTieredGathered"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                        Case "Pleated"
                            Select Case udtStyle.NumTiers
                                Case 1
                                    strItemName = "ThreeTieredPleated"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 2
                                    strItemName = "FourTieredPleated"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "FiveTieredPleated"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                        Case "Handkerchief"
                            Select Case udtStyle.NumTiers
                                Case 1
                                    strItemName = "ThreeTieredHandkerchief"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 2
                                    strItemName = "FourTieredHandkerchief"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "FiveTieredHandkerchief"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                        Case "Petal"
                            Select Case udtStyle.NumTiers
                                Case 1
                                    strItemName = "ThreeTieredPetal"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 2
                                    strItemName = "FourTieredPetal"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "FiveTieredPetal"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                        Case "Points"
                            Select Case udtStyle.NumTiers
                                Case 1
                                    strItemName = "ThreeTieredPoints"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 2
                                    strItemName = "FourTieredPoints"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "FiveTieredPPoints"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                    End Select

                Case "S1108-W"
                    ' S1108-W places one front piece and no FittedLowerSide. Later blocks give it
                    ' no front waist darts and no hem shape, and with a side closure it takes
                    ' CircleSideZipperKnee.
                    Select Case iLength
                        Case 3      'long
                            strItemName = "S1108FrontLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case Else   'knee
                            strItemName = "S1108Front"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                Case "S1109-W"
                    ' S1109-W takes its upper part from GetPeplumDrawing instead of
                    ' FittedLowerSide. Only the straight lower body is added here.
                    Call GetPeplumDrawing(1)

                    ' The lower body stacks like the straight numbered bodies, long piece first
                    ' and then the knee piece. There is no Fish Tail test here, so a long S1109-W
                    ' always gets StraightLong.
                    Select Case iLength
                        Case 2      'knee
                            strItemName = "StraightKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3      'long
                            strItemName = "StraightLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            strItemName = "StraightKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                ' S1110-W handles only sweeps 1 and 2. A tapered sweep (3) draws no body piece.
                Case "S1110-W"
                    ' S1110-W places no FittedLowerSide, so the gathered piece for the sweep and
                    ' length is its whole body. Example: sweep 2 at knee length gives
                    ' FlaredGatheredKnee alone.
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            'straight
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "StraightGatheredKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "StraightGatheredLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                        Case 2
                            'flared
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "FlaredGatheredKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "FlaredGatheredLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                    End Select

                ' The Pleats overlay is added only after the straight and tapered bodies. The
                ' flared body uses the FlaredPleated pieces, which already carry the pleats.
                Case "Pleated"
                    ' Example: Pleated with sweep 3 at long length gives FittedLowerSide,
                    ' StraightKnee, TaperedLong and then Pleats. With sweep 2 at knee length it
                    ' gives FittedLowerSide and FlaredPleatedKnee only, and the flared pleated
                    ' skirt later gets no hem shape either.
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            'straight
                            strItemName = "FittedLowerSide"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)

                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "StraightLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                            ' Pleats comes after the length pieces in both the straight and
                            ' tapered cases, so it is stacked over the body at either length.
                            strItemName = "Pleats"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)

                        Case 2
                            'flared
                            strItemName = "FittedLowerSide"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)

                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "FlaredPleatedKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "FlaredPleatedLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 3
                            'tapered
                            strItemName = "FittedLowerSide"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)

                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "TaperedKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "TaperedLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                            strItemName = "Pleats"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                Case "Gored"
                    ' Gored adds no pleat or seam overlay of its own in this block. Its princess
                    ' and panel lines come only from the side pleat block further down, when
                    ' SideBoxPleat is set. Gored is also not among the styles passed to
                    ' GetHemShapeDrawing at the end.
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            'straight
                            strItemName = "FittedLowerSide"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)

                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "StraightLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 2
                            'flared
                            Select Case udtStyle.LDarts
                                ' In the flared gored branch only LDarts 1 places the fitted side.
                                ' Any other value leaves the flared pieces without a side piece
                                ' above them, whereas the flared numbered styles accept 0, 1, 3
                                ' and 4.
                                Case 1
                                    strItemName = "FittedLowerSide"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                            ' The flared gored body has no hem piece at either length. Knee gives
                            ' FlaredKnee alone, and long gives FlaredKnee followed by FlaredLong.
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "FlaredKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "FlaredKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "FlaredLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 3
                            'tapered
                            strItemName = "FittedLowerSide"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)

                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "TaperedKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "TaperedLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                    End Select

                ' A circle skirt is one piece per length, with no FittedLowerSide.
                Case "Circle"
                    ' Each length gets one circle piece and nothing else. With LClosure 5, the
                    ' circle skirt also takes a side zipper chosen by length further down:
                    ' CircleSideZipperKnee or CircleSideZipper.
                    Select Case iLength
                        Case 2      'knee
                            strItemName = "CircleSkirtKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3      'long
                            strItemName = "CircleSkirtLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                ' Every yoked skirt starts with the fitted side and the short hem piece. The yoke
                ' type in udtStyle.LYoke then adds its own body.
                Case "Yoked"
                    ' These two pieces are placed before the LYoke test. A yoked skirt therefore
                    ' keeps FittedLowerSide and StraightShortHem even when LYoke matches no case
                    ' below.
                    strItemName = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    strItemName = "StraightShortHem"
                    Call PlaceDrawingSymbolBP(strItemName, ptStart)

                    Select Case udtStyle.LYoke
                        ' The sculpted yoke follows the numeric sweep. For the tapered sweep, the
                        ' long case stacks TaperedKnee and TaperedLong. The numbered styles and
                        ' Pleated instead place StraightKnee under TaperedLong, so a shared change
                        ' to the tapered pieces has to account for both forms.
                        Case 1
                            'sculpted w/ sweep
                            Select Case udtStyle.HemlineSweep
                                Case 1
                                    'straight
                                    Select Case iLength
                                        Case 2      'knee
                                            strItemName = "StraightKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case 3      'long
                                            strItemName = "StraightLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            strItemName = "StraightKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                                Case 2
                                    'flared
                                    Select Case iLength
                                        Case 2      'knee
                                            strItemName = "FlaredKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case 3      'long
                                            strItemName = "FlaredKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            strItemName = "FlaredLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                                Case 3
                                    'tapered
                                    Select Case iLength
                                        Case 2      'knee
                                            strItemName = "TaperedKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case 3      'long
                                            strItemName = "TaperedKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            strItemName = "TaperedLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                            End Select

                        ' The gathered yoke is one piece per length. LYoke 2 is not among the yoke
                        ' values passed to GetHemShapeDrawing at the end, so this yoke gets no hem
                        ' shape.
                        Case 2
                            'gathered yoke
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "GatheredYokeKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "GatheredYokeLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        ' The flat yoke is the only yoke type with princess seam lines. Example:
                        ' sweep 1 at long length with HemlineTreatment 0 and NumGores 2 gives
                        ' StraightLong, StraightKnee, PrincessKnee, PrincessLong, SidePrincessKnee
                        ' and SidePrincessLong. These follow the two pieces placed for every yoke.
                        Case 3
                            'flat yoke
                            Select Case udtStyle.HemlineSweep
                                Case 1
                                    'straight
                                    Select Case iLength
                                        Case 2      'knee
                                            strItemName = "StraightKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case 3      'long
                                            strItemName = "StraightLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            strItemName = "StraightKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                                    ' HemlineTreatment 6 leaves out the princess seam lines. The
                                    ' same test guards the princess lines of S1104-W and S1105-W
                                    ' and the GetHemShapeDrawing calls at the end, so these places
                                    ' have to change together.
                                    If udtStyle.HemlineTreatment <> 6 Then
                                        ' No PrincessShort is placed in the yoke branches, unlike
                                        ' S1104-W and S1105-W, so the yoke's princess lines start
                                        ' at the knee piece.
                                        Select Case iLength
                                            Case 2
                                                strItemName = "PrincessKnee"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            Case 3
                                                strItemName = "PrincessKnee"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                strItemName = "PrincessLong"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        End Select
                                    End If

                                    ' Only NumGores 2 adds the side princess lines. Any other
                                    ' count keeps just the centre princess seam.
                                    Select Case udtStyle.NumGores
                                        ' The side princess lines sit outside the HemlineTreatment
                                        ' test. A treatment of 6 removes the centre princess lines
                                        ' but keeps these.
                                        Case 2
                                            Select Case iLength
                                                Case 2      'knee
                                                    strItemName = "SidePrincessKnee"
                                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                Case 3      'long
                                                    strItemName = "SidePrincessKnee"
                                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                    strItemName = "SidePrincessLong"
                                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            End Select
                                    End Select

                                ' A flared flat yoke gets no side princess lines, whatever
                                ' NumGores holds. Only the straight and tapered sweeps test it.
                                Case 2
                                    'flared
                                    Select Case iLength
                                        Case 2      'knee
                                            strItemName = "FlaredKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case 3      'long
                                            strItemName = "FlaredKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            strItemName = "FlaredLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select
                                    ' A flared flat yoke uses the drop flared princess pieces, one
                                    ' per length rather than stacked.
                                    If udtStyle.HemlineTreatment <> 6 Then
                                        Select Case iLength
                                            Case 2
                                                strItemName = "DropFlaredPrincessKnee"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            Case 3
                                                strItemName = "DropFlaredPrincessLong"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        End Select
                                    End If

                                ' The tapered flat yoke repeats the straight case with tapered
                                ' body pieces: TaperedKnee, plus TaperedLong at long length. The
                                ' same princess and side princess rules follow, so a change to
                                ' those rules in one sweep has to be made in the other too.
                                Case 3
                                    'tapered
                                    Select Case iLength
                                        Case 2      'knee
                                            strItemName = "TaperedKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case 3      'long
                                            strItemName = "TaperedKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            strItemName = "TaperedLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                                    If udtStyle.HemlineTreatment <> 6 Then
                                        Select Case iLength
                                            Case 2
                                                strItemName = "PrincessKnee"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            Case 3
                                                strItemName = "PrincessKnee"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                strItemName = "PrincessLong"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        End Select
                                    End If

                                    Select Case udtStyle.NumGores
                                        Case 2
                                            Select Case iLength
                                                Case 2      'knee
                                                    strItemName = "SidePrincessKnee"
                                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                Case 3      'long
                                                    strItemName = "SidePrincessKnee"
                                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                    strItemName = "SidePrincessLong"
                                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            End Select
                                    End Select

                            End Select

                        ' LYoke 4 to 7 each place one piece per length and no princess lines. None
                        ' of them reaches GetHemShapeDrawing, which for yoked skirts is limited to
                        ' LYoke 1 and 3.
                        Case 4
                            'drop w/ gathers
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "DropPleatedKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "DropPleatedLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 5
                            'handkerchief
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "DropHandkerchiefKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "DropHandkerchiefLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 6
                            'side drape
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "SideDrapeFront"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "SideDrapeFrontLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 7
                            'circle
                            Select Case iLength
                                ' Any length other than 3 takes the knee circle yoke.
                                Case 3
                                    strItemName = "CircleYokeLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case Else
                                    strItemName = "CircleYokeKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                    End Select

                ' Knife Pleats stacks its pleat piece on the fitted side. It is one of the four
                ' styles whose waist comes from its own case in the closure block below, so it
                ' never gets the extension pieces of the general closure block.
                Case "Knife Pleats"
                    strItemName = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    Select Case iLength
                        Case 2      'knee
                            strItemName = "KnifePleatsKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3      'long
                            strItemName = "KnifePleatsLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                ' Slinky is built like Knife Pleats, with the fitted side and then one piece for
                ' the length. It shares the Knife Pleats waist handling below.
                Case "Slinky"
                    strItemName = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    Select Case iLength
                        Case 2      'knee
                            strItemName = "SlinkyKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3      'long
                            strItemName = "SlinkyLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                ' The inset hem body is the straight body of the numbered styles: FittedLowerSide,
                ' then StraightKnee at knee length, or StraightLong then StraightKnee at long
                ' length.
                Case "Inset Hem"
                    strItemName = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    Select Case iLength
                        Case 2      'knee
                            strItemName = "StraightKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3      'long
                            strItemName = "StraightLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            strItemName = "StraightKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select
                    ' For Inset Hem, InsetPleats 1 adds the side pleat pieces and 2 adds the
                    ' princess seam from the short piece down. Any other value leaves only the
                    ' straight body.
                    Select Case udtStyle.InsetPleats
                        Case 1      'side pleats
                            ' Example: InsetPleats 1 at knee length adds InsetPleatsKnee after
                            ' FittedLowerSide and StraightKnee.
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "InsetPleatsKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "InsetPleatsLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 2      'princess
                            ' PrincessShort is placed at every length. The knee and long princess
                            ' pieces here are not gated by HemlineTreatment, unlike the same
                            ' pieces under S1104-W and S1105-W, so a treatment of 6 still shows
                            ' the full princess seam on an inset hem skirt.
                            strItemName = "PrincessShort"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Select Case iLength
                                Case 2      'knee
                                    strItemName = "PrincessKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3      'long
                                    strItemName = "PrincessKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "PrincessLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                    End Select

                Case "Handkerchief"
                    ' Handkerchief is a single piece per length with no fitted side. It then takes
                    ' the general closure and waist pieces below.
                    Select Case iLength
                        Case 2      'knee
                            strItemName = "HandkerchiefKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3      'long
                            strItemName = "HandkerchiefLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                ' Tiered ignores the length and uses the same NumTiers + 2 rule as the flounced
                ' skirt. Any other NumTiers value places nothing.
                Case "Tiered"
                    ' Example: NumTiers 3 gives FiveTieredSkirt at either length. Tiered places no
                    ' FittedLowerSide.
                    Select Case udtStyle.NumTiers
                        Case 1
                            strItemName = "ThreeTieredSkirt"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 2
                            strItemName = "FourTieredSkirt"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3
                            strItemName = "FiveTieredSkirt"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                Case "Paper Bag"
                    ' The paper bag body is one piece per length. Its closure is chosen separately
                    ' in the Paper Bag case of the closure block, which places no waist piece.
                    Select Case iLength
                        Case 2      'knee
                            strItemName = "PaperBagKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3      'long
                            strItemName = "PaperBagLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                Case "Asymmetrical"
                    ' Asymmetrical, Eight Panel and Swirl each map iLength 2 and 3 to one piece,
                    ' with no fitted side and no extra overlay. All three then take the general
                    ' closure and waist pieces.
                    Select Case iLength
                        Case 2      'knee
                            strItemName = "AsymmetricalKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3      'long
                            strItemName = "AsymmetricalLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                Case "Eight Panel"
                    ' Eight Panel goes through the general closure block like other styles. The
                    ' exception is a side closure (LClosure 5), which places no zipper piece for
                    ' it, just as for Swirl.
                    Select Case iLength
                        Case 2
                            strItemName = "PanelKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3
                            strItemName = "PanelLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                Case "Swirl"
                    Select Case iLength
                        Case 2      'knee
                            strItemName = "SwirlSkirtKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3      'long
                            strItemName = "SwirlSkirtLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                ' Sarong is a single piece whatever the length, and it also gets no closure or
                ' waist pieces below.
                Case "Sarong"
                    ' Box, kick and side pleats can still be placed over the sarong when their
                    ' flags are set, since those blocks do not test the style.
                    strItemName = "SarongSkirtFront"
                    Call PlaceDrawingSymbolBP(strItemName, ptStart)

                ' Chevron depends on both length and NumTiers. The tier count in the piece name is
                ' NumTiers + 2.
                Case "Chevron"
                    ' Example: long length with NumTiers 1 gives Chevron3TierLong. A NumTiers
                    ' outside 1 to 3 places no Chevron piece at either length, leaving only the
                    ' overlays, closure and waist that later blocks add.
                    Select Case iLength
                        Case 2
                            Select Case udtStyle.NumTiers
                                Case 1
                                    strItemName = "Chevron3TierKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 2
                                    strItemName = "Chevron4TierKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "Chevron5TierKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                        Case 3
                            Select Case udtStyle.NumTiers
                                Case 1
                                    strItemName = "Chevron3TierLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 2
                                    strItemName = "Chevron4TierLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "Chevron5TierLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select
                    End Select

                Case "Side Button"
                    ' Side Button has no closure case of its own, so LClosure still picks its
                    ' closure pieces in the general block below, as for other styles.
                    Select Case iLength
                        Case 2
                            strItemName = "SideButtonKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 3
                            strItemName = "SideButtonLong"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

            End Select

            'box pleat
            If udtStyle.CFBoxPleat = True Then
                ' The box pleat, kick pleat and side pleat blocks run for every style after the
                ' body, so they are drawn over it. Each adds one piece chosen by length, and more
                ' than one can be set at once.
                Select Case iLength
                    ' Example: CFBoxPleat set on a long skirt adds BoxPleatLong. The cases are
                    ' listed long first, but only the case equal to iLength runs.
                    Case 3
                        strItemName = "BoxPleatLong"
                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    Case 2
                        strItemName = "BoxPleatKnee"
                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    Case 1
                        strItemName = "BoxPleatShort"
                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                End Select
            End If

            'front kick pleat
            If udtStyle.FKickPleat = True Then
                ' The kick pleat follows the box pleat rule of one piece matching the length. With
                ' both flags set, the box pleat is placed first and the kick pleat after it.
                Select Case iLength
                    Case 3
                        strItemName = "KickPleatLong"
                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    Case 2
                        strItemName = "KickPleatKnee"
                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    Case 1
                        strItemName = "KickPleatShort"
                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                End Select
            End If

            'side part roman pleat
            If udtStyle.SideBoxPleat = True Then
                ' Side pleats add princess lines only for Gored, and a panel line only when Gored
                ' also has NumGores 2.
                Select Case iLength
                    ' Example: Gored with NumGores 2 at long length adds SidePleatLong,
                    ' SidePleatPrincessLong and SidePleatPanelLong. Every other style gets only
                    ' the SidePleat piece for the length.
                    Case 3
                        strItemName = "SidePleatLong"
                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Select Case udtStyle.StyleName
                            Case "Gored"
                                strItemName = "SidePleatPrincessLong"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Select Case udtStyle.NumGores
                                    Case 2
                                        strItemName = "SidePleatPanelLong"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select
                        End Select
                    Case 2
                        strItemName = "SidePleatKnee"
                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Select Case udtStyle.StyleName
                            Case "Gored"
                                strItemName = "SidePleatPrincessKnee"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)

                                Select Case udtStyle.NumGores
                                    Case 2
                                        strItemName = "SidePleatPanelKnee"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select
                        End Select
                    Case 1
                        strItemName = "SidePleatShort"
                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Select Case udtStyle.StyleName
                            Case "Gored"
                                strItemName = "SidePleatPrincessShort"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Select Case udtStyle.NumGores
                                    Case 2
                                        strItemName = "SidePleatPanelShort"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select
                        End Select
                End Select
            End If

            ' Front waist darts are drawn only for S1100-W, S1103-W and S1107-W, and not with a
            ' yoke waist (LWaist 9) or a flared sweep (2). NumFWaistDarts 1 to 4 picks WaistDart1
            ' to WaistDart4. A value of 0 or more than 4 draws no dart.
            Select Case udtStyle.StyleName
                ' Example: S1103-W with LWaist 1, HemlineSweep 1 and NumFWaistDarts 2 adds
                ' WaistDart2. The same style with LWaist 9, or with sweep 2, adds no dart whatever
                ' the dart count.
                Case "S1100-W", "S1103-W", "S1107-W"
                    If udtStyle.LWaist <> 9 And udtStyle.HemlineSweep <> 2 Then
                        Select Case udtStyle.NumFWaistDarts
                            Case 1
                                strItemName = "WaistDart1"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Case 2
                                strItemName = "WaistDart2"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Case 3
                                strItemName = "WaistDart3"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Case 4
                                strItemName = "WaistDart4"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        End Select
                    End If

                ' S1102-W always gets exactly one dart, with no waist or sweep test.
                Case "S1102-W"
                    ' The single dart is placed regardless of LWaist, HemlineSweep and
                    ' NumFWaistDarts, so a yoke waist or flared S1102-W still shows WaistDart1.
                    strItemName = "WaistDart1"
                    Call PlaceDrawingSymbolBP(strItemName, ptStart)

                Case "S1104-W", "S1105-W" 'princess seams
                    ' For a straight or tapered princess, the short piece is always drawn and the
                    ' lower parts by length unless HemlineTreatment is 6. The side princess lines
                    ' need NumGores 2 and are not gated by the treatment.
                    Select Case udtStyle.HemlineSweep
                        ' Example: S1104-W with sweep 1 at long length, HemlineTreatment 0 and
                        ' NumGores 2 adds PrincessShort, PrincessKnee, PrincessLong,
                        ' SidePrincessShort, SidePrincessKnee and SidePrincessLong. With treatment
                        ' 6, only PrincessShort and the three side princess pieces remain.
                        Case 1, 3
                            'straight, tapered
                            strItemName = "PrincessShort"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            If udtStyle.HemlineTreatment <> 6 Then
                                Select Case iLength
                                    Case 2
                                        strItemName = "PrincessKnee"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Case 3
                                        strItemName = "PrincessKnee"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        strItemName = "PrincessLong"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select
                            End If
                            Select Case udtStyle.NumGores
                                Case 2
                                    strItemName = "SidePrincessShort"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Select Case iLength
                                        Case 2
                                            strItemName = "SidePrincessKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case 3
                                            strItemName = "SidePrincessKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            strItemName = "SidePrincessLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select
                            End Select

                        ' For a flared princess the treatment test covers everything, panels
                        ' included, so HemlineTreatment 6 leaves no princess lines at all. The
                        ' knee and long pieces here are single pieces, not stacked.
                        Case 2
                            'flare
                            If udtStyle.HemlineTreatment <> 6 Then
                                Select Case iLength
                                    Case 1
                                        strItemName = "PrincessShort"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Case 2
                                        strItemName = "FlaredPrincessKnee"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Case 3
                                        strItemName = "FlaredPrincessLong"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select
                                Select Case udtStyle.NumGores
                                    Case 2
                                        ' FlaredPrincessPanelKnee is placed at any length when
                                        ' NumGores is 2, and a long skirt adds
                                        ' FlaredPrincessPanelLong after it. Example: long length
                                        ' with NumGores 2 gives FlaredPrincessLong,
                                        ' FlaredPrincessPanelKnee and FlaredPrincessPanelLong.
                                        strItemName = "FlaredPrincessPanelKnee"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Select Case iLength
                                            Case 3
                                                strItemName = "FlaredPrincessPanelLong"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        End Select
                                End Select
                            End If

                    End Select

            End Select

            ' Paper Bag, Sarong, Knife Pleats and Slinky have their own closure and waist handling
            ' here. Every other style goes to Case Else, which places the closure and then the
            ' general waist block. That waist block sits inside Case Else, so it never runs for
            ' those four styles.
            Select Case udtStyle.StyleName
                Case "Paper Bag" 'paperbag skirt has no pleats. zipper or button extension instead
                    ' A paper bag handles only LClosure 1, 3 and 5. Other values add no closure
                    ' piece, and no waist piece is drawn for a paper bag either way.
                    Select Case udtStyle.LClosure
                        ' Example: a paper bag with LClosure 1 at long length gives PaperBagSng,
                        ' SngSheathExtension and SngLongExtension. Here SngSheathExtension is
                        ' placed without a length test, whereas the general closure block places
                        ' it only inside its length select.
                        Case 1  'sng
                            strItemName = "PaperBagSng"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            strItemName = "SngSheathExtension"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Select Case iLength
                                Case 3
                                    strItemName = "SngLongExtension"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 3
                            'zip
                            strItemName = "PaperBagZip"
                            ' The zip closure follows the same pattern. The knee zip extension is
                            ' placed at any length, and the long extension is added only for a
                            ' long skirt.
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            strItemName = "SkirtZipExtensionKnee"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Select Case iLength
                                Case 3
                                    strItemName = "SkirtZipExtensionLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 5
                            'side
                            strItemName = "SideZipper"
                            ' A side closure places only SideZipper here, with nothing chosen by
                            ' length.
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)

                    End Select

                ' Listed so that Sarong gets no closure or waist pieces instead of falling to Case
                ' Else.
                Case "Sarong"

                Case "Knife Pleats", "Slinky"
                    ' Example: LWaist 6 with LClosure 3 gives SngButtonWaistband and then
                    ' ZipperWaist, while with LClosure 1 it gives ZipperWaist alone. LWaist 5 and
                    ' 7, which the general waist block handles, add nothing for these two styles.
                    Select Case udtStyle.LWaist
                        ' All three waist types get ZipperWaist, and a zip closure (LClosure 3)
                        ' also adds the button waistband. LWaist values not listed add no waist
                        ' piece.
                        Case 1, 6, 8    '1 button, 3 buttons, contour
                            If udtStyle.LClosure = 3 Then
                                strItemName = "SngButtonWaistband"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End If
                            strItemName = "ZipperWaist"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        ' Facing and yoke waists both map to FacingWaist here, so these styles get
                        ' none of the yoke or fly-front waist pieces of the general block.
                        Case 2, 9   'facing, yoke
                            strItemName = "FacingWaist"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                        Case 12
                            strItemName = "CurvedWaistband"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                    End Select

                Case Else
                    ' LClosure 1 is button extension (sng), 2 wrap, 3 zip, 5 side, and 9 and 10
                    ' add a fly front. Any other value adds no closure piece, but the waist block
                    ' below still runs.
                    Select Case udtStyle.LClosure
                        ' Example: a regular skirt with LClosure 1 and LWaist 8 at long length
                        ' gives SngExtension, SngButtonWaistband, SngSheathExtension and
                        ' SngLongExtension. The waist block after this select then adds
                        ' ZipperWaist.
                        Case 1  'sng
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipSngExtension"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Select Case udtStyle.LWaist
                                    Case 1, 4, 6, 8, 11
                                        strItemName = "HipSngButtonWaistband"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    ' LWaist 5 is listed with no piece for the hip styles, so a
                                    ' high waist on Jeans or Hip Hugger adds no button here. The
                                    ' regular skirt branch places HighWaistButton for the same
                                    ' value.
                                    Case 5
                                End Select

                            Else
                                strItemName = "SngExtension"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Select Case udtStyle.LWaist
                                    Case 1, 4, 6, 8, 11
                                        strItemName = "SngButtonWaistband"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Case 5
                                        strItemName = "HighWaistButton"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select
                            End If

                            ' The sheath and long extensions are the same for hip and regular
                            ' styles. Both lengths get SngSheathExtension, and long adds
                            ' SngLongExtension after it.
                            Select Case iLength
                                Case 2
                                    strItemName = "SngSheathExtension"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "SngSheathExtension"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "SngLongExtension"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 2  'wrap
                            ' Example: a regular skirt with LClosure 2, wrap shape Diagonal and
                            ' LWaist 1 at knee length gives WrapButtonWaistband and DiagonalKnee.
                            ' No WrapExtension is placed, because Diagonal fails the Straight or
                            ' Round Front test.
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                ' Only the Straight and Round Front shapes get the wrap extension
                                ' at the waist. The other wrap shapes get only their edge piece
                                ' below.
                                If udtStyleText.SkirtWrapShape = "Straight" Or udtStyleText.SkirtWrapShape = "Round Front" Then
                                    strItemName = "HipWrapExtension"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End If

                                Select Case udtStyle.LWaist
                                    Case 1, 4, 6, 8, 11 '1 button, contour, cont button, 3 btn
                                        strItemName = "HipWrapButtonWaistband"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    ' LWaist 5 and 7 are listed with no piece, so a high or
                                    ' elastic waist on a wrap gets no button waistband here. The
                                    ' waist block after this select still places its own pieces
                                    ' for those values.
                                    Case 5
                                    Case 7
                                End Select

                            Else
                                'regular skirt
                                If udtStyleText.SkirtWrapShape = "Straight" Or udtStyleText.SkirtWrapShape = "Round Front" Then
                                    strItemName = "WrapExtension"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End If

                                Select Case udtStyle.LWaist
                                    Case 1, 4, 6, 8, 11
                                        strItemName = "WrapButtonWaistband"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Case 5
                                    Case 7
                                End Select

                            End If

                            ' The lower wrap edge comes from the wrap shape text, and a shape not
                            ' listed draws no edge. Only Straight stacks knee and long pieces. The
                            ' others use one piece per length, with Case Else taking knee.
                            Select Case udtStyleText.SkirtWrapShape
                                ' Example: Straight at long length places WrapExtensionKnee and
                                ' then WrapExtensionLong. Round Front at long length places only
                                ' RoundedLong.
                                Case "Straight"
                                    Select Case iLength
                                        Case 3
                                            strItemName = "WrapExtensionKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            strItemName = "WrapExtensionLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case Else
                                            strItemName = "WrapExtensionKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                                Case "Diagonal"
                                    Select Case iLength
                                        Case 3
                                            strItemName = "DiagonalLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case Else
                                            strItemName = "DiagonalKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                                Case "Round Front"
                                    Select Case iLength
                                        Case 3
                                            strItemName = "RoundedLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case Else
                                            strItemName = "RoundedKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                                Case "Curved"
                                    Select Case iLength
                                        Case 3
                                            strItemName = "CurvedLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case Else
                                            strItemName = "CurvedKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                                Case "Petal" 'petal along w/ hemline sweep
                                    ' A petal wrap follows the hemline sweep text, using yoke
                                    ' pieces for Yoked. A sweep text not listed draws no petal
                                    ' edge.
                                    Select Case udtStyle.StyleName
                                        ' Example: a yoked skirt with a Petal wrap and sweep text
                                        ' Flared at long length adds FlaredYokePetalLong. Any
                                        ' other style takes FlaredPetalLong, the same piece
                                        ' S1106-W uses for its petal overlay.
                                        Case "Yoked"
                                            Select Case udtStyleText.HemlineSweep
                                                Case "Straight"
                                                    Select Case iLength
                                                        Case 3
                                                            strItemName = "StraightYokePetalLong"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                        Case Else   'knee
                                                            strItemName = "StraightYokePetalKnee"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                    End Select

                                                Case "Flared"
                                                    Select Case iLength
                                                        Case 3
                                                            strItemName = "FlaredYokePetalLong"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                        Case Else   'knee
                                                            strItemName = "FlaredYokePetalKnee"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                    End Select

                                                Case "Tapered"
                                                    Select Case iLength
                                                        Case 3
                                                            strItemName = "TaperedYokePetalLong"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                        Case Else   'knee
                                                            strItemName = "TaperedYokePetalKnee"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                    End Select
                                            End Select

                                        Case Else   'regular skirt
                                            Select Case udtStyleText.HemlineSweep
                                                Case "Straight"
                                                    Select Case iLength
                                                        Case 3      'long
                                                            strItemName = "StraightPetalLong"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                        Case Else   'knee
                                                            strItemName = "StraightPetalKnee"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                    End Select

                                                Case "Flared"
                                                    Select Case iLength
                                                        Case 3      'long
                                                            strItemName = "FlaredPetalLong"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                        Case Else   'knee
                                                            strItemName = "FlaredPetalKnee"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                    End Select

                                                Case "Tapered"
                                                    Select Case iLength
                                                        Case 3      'long
                                                            strItemName = "TaperedPetalLong"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                        Case Else   'knee
                                                            strItemName = "TaperedPetalKnee"
                                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                                    End Select
                                            End Select
                                    End Select

                                ' Scalloped uses the same one-piece-per-length rule as Diagonal,
                                ' Round Front and Curved.
                                Case "Scalloped"
                                    Select Case iLength
                                        Case 3
                                            strItemName = "ScallopedLong"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        Case Else
                                            strItemName = "ScallopedKnee"
                                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    End Select

                            End Select

                        ' A fly front draws the zip extension, the fly front and a waistband
                        ' button or high-waist zipper, then the same length extension as a plain
                        ' zip.
                        Case 9, 10
                            ' LClosure 9 and 10 take identical pieces. Example: a regular skirt
                            ' with LClosure 9 and LWaist 5 at long length gives SkirtZipExtension,
                            ' FlyFront, HighWaistZipper, SkirtZipExtensionKnee and
                            ' SkirtZipExtensionLong. The waist block then adds FacingWaist and
                            ' HighWaist.
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipSkirtZipExtension"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                strItemName = "HipHuggerFlyFront"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Select Case udtStyle.LWaist
                                    Case 1, 4, 6, 8, 11
                                        strItemName = "HipSngButtonWaistband"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Case 5  'high waist
                                        strItemName = "HighWaistZipper"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select

                            Else    'regular skirt
                                strItemName = "SkirtZipExtension"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                strItemName = "FlyFront"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Select Case udtStyle.LWaist
                                    Case 1, 4, 6, 8, 11
                                        strItemName = "SngButtonWaistband"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Case 5
                                        strItemName = "HighWaistZipper"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select

                            End If

                            ' The knee extension is placed for both lengths, and a long skirt adds
                            ' the long extension below it.
                            Select Case iLength
                                Case 2
                                    strItemName = "SkirtZipExtensionKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "SkirtZipExtensionKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "SkirtZipExtensionLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        ' The zip closure places the same pieces as the fly-front case, without
                        ' FlyFront or HipHuggerFlyFront. The two cases have to be changed together
                        ' to stay alike.
                        Case 3  'zip
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipSkirtZipExtension"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Select Case udtStyle.LWaist
                                    Case 1, 4, 6, 8, 11
                                        strItemName = "HipSngButtonWaistband"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Case 5  'high waist
                                        strItemName = "HighWaistZipper"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select

                            Else    'regular skirt
                                strItemName = "SkirtZipExtension"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Select Case udtStyle.LWaist
                                    Case 1, 4, 6, 8, 11
                                        strItemName = "SngButtonWaistband"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    Case 5
                                        strItemName = "HighWaistZipper"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select

                            End If

                            Select Case iLength
                                Case 2
                                    strItemName = "SkirtZipExtensionKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Case 3
                                    strItemName = "SkirtZipExtensionKnee"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "SkirtZipExtensionLong"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End Select

                        Case 5  'side
                            ' For the hip styles the side closure is HipHuggerSideZipper at any
                            ' length, decided before any other style test.
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipHuggerSideZipper"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Else
                                ' The side zipper piece follows the style. Swirl and Eight Panel
                                ' are listed with no piece so that they do not fall into the
                                ' general SideZipper.
                                Select Case udtStyle.StyleName
                                    ' S1108-W takes the knee circle zipper at either length.
                                    Case "S1108-W"
                                        strItemName = "CircleSideZipperKnee"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    ' For Gathered the side zipper follows the numeric sweep. A
                                    ' sweep other than 1 or 2 places no zipper.
                                    Case "Gathered"
                                        Select Case udtStyle.HemlineSweep
                                            Case 1
                                                strItemName = "GatheredSideZipper"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            Case 2 'flared
                                                strItemName = "FlGatheredSideZipper"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        End Select
                                    Case "Circle"
                                        ' The circle skirt's long zipper piece has no Long suffix.
                                        ' Knee takes CircleSideZipperKnee and long takes
                                        ' CircleSideZipper.
                                        Select Case iLength
                                            Case 2
                                                strItemName = "CircleSideZipperKnee"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                            Case 3
                                                strItemName = "CircleSideZipper"
                                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                        End Select
                                    Case "Swirl", "Eight Panel"
                                    ' Every style not listed above, including the other numbered
                                    ' styles, Pleated, Gored and Yoked, gets the general
                                    ' SideZipper.
                                    Case Else
                                        strItemName = "SideZipper"
                                        Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End Select
                            End If

                    End Select

                    'waist
                    Select Case udtStyle.LWaist
                        ' The waist follows the closure. LWaist 1, 4, 6 and 8 draw the zipper
                        ' waist, 2 and 11 a facing, 3 and 7 elastic, 5 a high waist, 9 a yoke and
                        ' 12 a curved waistband. Other values add no waist piece.
                        Case 1, 4, 6, 8
                            ' This block runs after the closure select for every style that
                            ' reaches this Case Else, so waist pieces are placed over the closure
                            ' pieces. Example: a hip style with LWaist 4 gives HipHuggerWaist, and
                            ' a regular style with LWaist 4 gives ZipperWaist.
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipHuggerWaist"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Else
                                strItemName = "ZipperWaist"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End If

                        Case 2
                            'facing
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipHuggerFacingWaist"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Else
                                strItemName = "FacingWaist"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End If

                        Case 3, 7
                            'elastic waist
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipHuggerElasticWaist"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)

                            Else
                                ' On a regular skirt, elastic also adds gathers under the waist.
                                ' The hip styles get only the elastic waist.
                                strItemName = "ElasticWaist"
                                ' ElasticGathers is placed after ElasticWaist, so it is stacked
                                ' over it.
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                strItemName = "ElasticGathers"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)

                            End If

                        ' The high waist places FacingWaist and HighWaist for every style in this
                        ' block, hip styles included. It adds HighWaistButton only with the button
                        ' extension closure (LClosure 1).
                        Case 5
                            'high waist
                            strItemName = "FacingWaist"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            strItemName = "HighWaist"
                            Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            If udtStyle.LClosure = 1 Then
                                strItemName = "HighWaistButton"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End If

                        ' A yoke waist always places a facing first and then a yoke piece, and
                        ' LClosure 3 switches to the fly-front yoke. Example: a regular skirt with
                        ' LClosure 3 gives FacingWaist and YokedWaistFlyFront, while LClosure 1, 9
                        ' or 10 gives FacingWaist and YokedWaist.
                        Case 9
                            'yoke
                            If udtStyle.LClosure = 3 Then
                                If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                    strItemName = "HipHuggerFacingWaist"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "HipYokedWaistFlyFront"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Else
                                    strItemName = "FacingWaist"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "YokedWaistFlyFront"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End If

                            Else
                                If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                    strItemName = "HipHuggerFacingWaist"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "HipHuggerYokedWaist"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                Else
                                    strItemName = "FacingWaist"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                    strItemName = "YokedWaist"
                                    Call PlaceDrawingSymbolBP(strItemName, ptStart)
                                End If
                            End If

                        ' The curved waistband is the only waist piece for LWaist 12, with no
                        ' facing placed under it.
                        Case 12
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipHuggerCurvedWaistband"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Else
                                strItemName = "CurvedWaistband"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End If

                        ' LWaist 11 gets only a facing here. The closure block above already
                        ' places a button waistband for it under LClosure 1, 2, 3, 9 and 10, so
                        ' the finished sketch can hold both.
                        Case 11
                            'contour
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strItemName = "HipHuggerFacingWaist"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            Else
                                strItemName = "FacingWaist"
                                Call PlaceDrawingSymbolBP(strItemName, ptStart)
                            End If

                    End Select
            End Select

            ' The hem shape is drawn only for the numbered styles, including S1109-W; for Pleated
            ' unless it is flared; and for Yoked only with a sculpted (1) or flat (3) yoke. In
            ' every case it is skipped when HemlineTreatment is 6. The hem treatment and pocket
            ' calls after this block run for every style, and the hem treatment only when
            ' HemlineTreatment is above 0.
            Select Case udtStyle.StyleName
                ' S1106-W, S1107-W, S1108-W and S1110-W are not listed, so they get no hem shape
                ' even though they are numbered styles. Example: S1101-W with HemlineTreatment 2
                ' gets both GetHemShapeDrawing and GetHemlineTreatment, while with treatment 6 it
                ' gets only GetHemlineTreatment.
                Case "S1100-W", "S1101-W", "S1102-W", "S1103-W", "S1104-W", "S1105-W", "S1109-W"
                    If udtStyle.HemlineTreatment <> 6 Then Call GetHemShapeDrawing()

                Case "Pleated"
                    ' A flared pleated skirt gets no hem shape.
                    If udtStyle.HemlineSweep <> 2 Then
                        ' Example: Pleated with sweep 3 and treatment 0 calls GetHemShapeDrawing.
                        ' The same skirt with sweep 2 does not, whatever the treatment.
                        If udtStyle.HemlineTreatment <> 6 Then Call GetHemShapeDrawing()
                    End If

                Case "Yoked"
                    Select Case udtStyle.LYoke
                        ' Only the sculpted and flat yokes reach GetHemShapeDrawing. LYoke 2 and 4
                        ' to 7 skip it.
                        Case 1, 3
                            If udtStyle.HemlineTreatment <> 6 Then Call GetHemShapeDrawing()
                    End Select
            End Select

            'hemline treatment drawing
            If udtStyle.HemlineTreatment > 0 Then Call GetHemlineTreatment()

            'pocket
            Call GetPantsPocketDrawing()

            ' Runs after every piece is placed, so nothing stays selected when the sketch is
            ' shown. The control is made visible before zooming to fit the finished sketch, and
            ' the back drawing is built only after this With block ends.
            gsDrawFrontCAD.DeSelectAll()
            ' The control is made visible only after DeSelectAll, so the sketch is never shown
            ' with a selection. ZoomAllTool then runs while the control is visible.
            gsDrawFrontCAD.Visible = True
            ' Zooming comes last inside the With block, after every piece including the pocket is
            ' placed, so the fit covers all the front pieces placed above.
            .ZoomAllTool()
        End With

        'get skirt back drawing - this is the main skirt back drawing
        Call GetSkirtBackDrawing()

    End Sub

End Module
