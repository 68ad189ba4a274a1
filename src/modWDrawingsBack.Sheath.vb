' Builds the back-view sketch of the current garment on the gsDrawBackCAD canvas by placing named
' drawing symbols chosen from modStructures.udtStyle and udtSetting. GetSheathBackDrawing works in
' stages. It sorts the finished length into one of three bands, then hides and clears the canvas,
' then places armhole and sleeve symbols, then a body-specific set keyed on UStyle, then kick and
' side box pleats. After that it hands darts, side shape, hem shape, neckline, yoke, sleeve and
' hemline treatment to other routines of this module. Every symbol goes through
' modFunctionCalls.PlaceBackDrawingSymbolBP with the same UnitCenter, which this routine never
' assigns, so each call receives the variable's default. The canvas stays hidden while symbols
' accumulate and is shown and zoomed only at the end, so the clear must come before any placement.
Partial Friend Module modWDrawingsBack

    ''' <summary>
    ''' Redraws the whole back view from scratch on each call. Its result is the set of symbols left
    ''' on gsDrawBackCAD, not a return value. Several selectors are checked more than once (UStyle
    ''' three times, SleeveStyle twice, CbBoxPleat in several branches), so one style can collect
    ''' symbols from several stages. A value that no Case lists simply adds nothing at that stage
    ''' rather than failing.
    ''' </summary>
    Friend Sub GetSheathBackDrawing()
        Dim UnitCenter As Point2d
        Dim sName As String

        'Set Length flag
        If modStructures.udtSetting.FinLength > gdSideseam - ((gdSideseam - modStructures.udtSetting.KneeDepth) / 2) Then
            ' The threshold is the midpoint between KneeDepth and gdSideseam, because gdSideseam
            ' minus half the gap equals their average. With gdSideseam 40 and KneeDepth 24 the
            ' midpoint is 40 - 8 = 32, so a FinLength of 35 gives band 3 (long). iLength is not
            ' declared here, so the band keeps its value after this routine returns.
            iLength = 3
        ElseIf modStructures.udtSetting.FinLength >= modStructures.udtSetting.KneeDepth And _
                modStructures.udtSetting.FinLength <= gdSideseam - ((gdSideseam - modStructures.udtSetting.KneeDepth) / 2) Then
            ' Band 2 (knee) covers KneeDepth through the midpoint, inclusive at both ends. With
            ' the numbers above, a FinLength of 24, 28 or 32 gives 2. If KneeDepth exceeds
            ' gdSideseam, the midpoint falls below KneeDepth and this band can never be reached.
            ' For example, KneeDepth 30 and gdSideseam 20 give a midpoint of 25, so no FinLength
            ' is both at least 30 and at most 25.
            iLength = 2
        Else
            ' Band 1 (short) is anything below KneeDepth, for example a FinLength of 20 with
            ' KneeDepth 24. Because the three branches cover every value, iLength is always 1, 2
            ' or 3 after this block.
            iLength = 1
        End If

        ' Hidden before anything is cleared or placed, and made visible again only at the bottom
        ' of the routine.
        gsDrawBackCAD.Visible = False
        ' Each placement below only adds to the canvas, so without this clear the symbols from the
        ' previous style would stay under the new ones.
        gsDrawBackCAD.ClearDrawing()

        ' SleeveStyle 27 skips this whole armhole block. The same value is tested again for the
        ' off-shoulder body further down. Because 27 is still greater than zero, the sleeve
        ' routine near the end still runs for it.
        If modStructures.udtStyle.SleeveStyle <> 27 Then 'Not strapped
            ' SleeveStyles 31 and 7 always get the plain Classic armhole, whatever the style name,
            ' neckline or armhole type.
            If modStructures.udtStyle.SleeveStyle = 31 Or modStructures.udtStyle.SleeveStyle = 7 Then
                sName = "Classic"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
            Else

                Select Case modStructures.udtStyle.StyleName
                    ' These style names place no armhole symbol here. The empty Case stops them
                    ' from reaching the neckline and armhole-type tests below.
                    Case "Strapped", "D1103-W", "Bias Cut", "One Shoulder", "Off Shoulder", "Asian"
                    Case Else
                        ' BNeckline 23 places both arm pieces unconditionally, while 22 always
                        ' places the lower piece and adds the upper piece only for a positive
                        ' SleeveStyle.
                        Select Case modStructures.udtStyle.BNeckline
                            Case 23
                                sName = "ClassicUpperArm"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "ClassicLowerArm"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            Case 22
                                ' SleeveStyle zero or negative leaves out the upper arm piece.
                                ' Values 27, 31 and 7 never reach this test because of the checks
                                ' above.
                                If modStructures.udtStyle.SleeveStyle > 0 Then
                                    sName = "ClassicUpperArm"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                End If
                                sName = "ClassicLowerArm"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            Case Else
                                ' ArmholeType 2 and 3 both draw Casual. Values outside 1 to 5
                                ' place nothing at this stage.
                                Select Case modStructures.udtStyle.ArmholeType
                                    Case 1
                                        sName = "Classic"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                    Case 2
                                        sName = "Casual"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                    Case 3
                                        sName = "Casual"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                    Case 4 'Sleeveless
                                        ' The Jumper style gets no Sleeveless armhole, even when
                                        ' its armhole type is 4.
                                        If modStructures.udtStyle.StyleName <> "Jumper" Then
                                            sName = "Sleeveless"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                        End If
                                    Case 5
                                        sName = "StraightArm"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                End Select
                        End Select
                End Select
            End If
        End If

        ' This second stage adds body symbols keyed on UStyle. The empty cases (5, 6, 9, 10, 24,
        ' 31) and the unlisted values 1 to 3 add nothing here, but the dart, side-shape, neckline
        ' and later stages may still draw for them.
        Select Case modStructures.udtStyle.UStyle
            Case 4 'Yoke = modGlobals.gnYoke
                'sub/side shape drawing
                sName = "BackYoke"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                ' The box pleat is added only for the yoke body, and its length variant follows
                ' the band computed at the top.
                If modStructures.udtStyle.CbBoxPleat = True Then
                    ' No Case Else is needed because iLength is always 1, 2 or 3, so exactly one
                    ' pleat symbol is placed.
                    Select Case iLength
                        Case 1
                            sName = "YokeCbPleatShort"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        Case 2
                            sName = "YokeCbPleatKnee"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        Case 3
                            sName = "YokeCbPleatLong"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    End Select
                End If
            Case 5 'Basic = modGlobals.gnBasic 'sub/side and hem drawing
            Case 6 'Flared = modGlobals.gnFlared
            Case 7 'Skirts
                ' A short skirt (band 1) gets no side or hem symbols here. This differs from
                ' bodies 15, 16 and 17, whose Case Else draws the knee pieces for short lengths.
                Select Case iLength
                    Case 2 'knee
                        sName = "StraightSideFlaredKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "FlaredKneeHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 3 'Long
                        sName = "StraightSideFlaredLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "FlaredLongHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select
            Case 8 'Cocktail Dress
                ' The cocktail body reuses the Jumper symbol.
                sName = "Jumper"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
            Case 9 'Coverup Dress
            Case 10 'Strapless Dress
            Case 11 'Halter Dress
                ' The halter pleat only depends on CbBoxPleat and the band. The halter's back and
                ' closure symbols come later, in the neckline stage.
                If modStructures.udtStyle.CbBoxPleat Then
                    'Jewel Pleat
                    Select Case iLength
                        Case 3
                            sName = "JewelBoxPleatLong"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        Case 2
                            sName = "JewelBoxPleatKnee"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        Case 1
                            sName = "JewelBoxPleatShort"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    End Select
                End If
            Case 12 'Kimono
                sName = "Kimono"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                sName = "Dolman"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
            Case 13 'Raglan
                ' Only back necklines 1, 2, 3, 5 and 6 have a raglan symbol. Any other value
                ' leaves the raglan body without a neckline piece at this stage.
                Select Case modStructures.udtStyle.BNeckline
                    Case 1
                        sName = "RaglanBJewelNeck"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 3
                        sName = "RaglanVNeck"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 2
                        sName = "RaglanScoopNeck"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 5
                        sName = "RaglanCurvedVeeNeck"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 6
                        sName = "RaglanSquareNeck"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select
            Case 14 'Cape
                sName = "Kimono"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
            Case 15 'Skirt5
                ' Case Else sends both short and knee bands to the knee side and hem. For example,
                ' iLength 1 draws StraightSideFlaredKnee and FlaredKneeHem.
                Select Case iLength
                    Case 3
                        sName = "StraightSideFlaredLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "FlaredLongHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case Else
                        sName = "StraightSideFlaredKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "FlaredKneeHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select
            Case 16 'Sundress
                ' The sundress always gets the tie-back and both fitted side pieces, whatever the
                ' length band. Only the flare and hem pieces vary with length.
                sName = "BeltedTieBack"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                sName = "FittedUpperSide"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                sName = "FittedLowerSide"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                Select Case iLength
                    Case 3
                        sName = "FlaredLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "FlaredLongHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case Else
                        sName = "FlaredKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "FlaredKneeHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select
            Case 17 'Sarong
                ' Same length rule as body 15: anything but long falls to the knee side and hem.
                Select Case iLength
                    Case 3
                        sName = "StraightSideFlaredLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "FlaredLongHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case Else
                        sName = "StraightSideFlaredKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "FlaredKneeHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select
            Case 18 'Caftan
                ' A short caftan (band 1) places no caftan symbol.
                Select Case iLength
                    Case 2
                        sName = "CaftanKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 3
                        sName = "CaftanLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select
            Case 19 'A-Line Dress
                ' For the A-line body, both the pleat and FOpenJewel depend on CbBoxPleat, so
                ' without a pleat this body adds nothing here.
                If modStructures.udtStyle.CbBoxPleat = True Then
                    Select Case iLength
                        Case 3
                            sName = "JewelBoxPleatLong"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        Case 2
                            sName = "JewelBoxPleatKnee"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        Case 1
                            sName = "JewelBoxPleatShort"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    End Select
                    sName = "FOpenJewel"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End If
            Case 20 'Evening Dress
                ' Closures 1 and 3 get their own tie top and skip the pleat. Every other closure
                ' value gets BackTieTop, plus a pleat and FOpenScoop when CbBoxPleat is set.
                Select Case modStructures.udtStyle.BClosure
                    Case 1
                        sName = "ZipTieTop"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 3
                        sName = "SngTieTop"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case Else
                        sName = "BackTieTop"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        If modStructures.udtStyle.CbBoxPleat = True Then
                            Select Case iLength
                                Case 3
                                    sName = "JewelBoxPleatLong"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                Case 2
                                    sName = "JewelBoxPleatKnee"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                Case 1
                                    sName = "JewelBoxPleatShort"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            End Select
                            sName = "FOpenScoop"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        End If
                End Select
                ' Runs for every closure of this body. The neckline stage below has an empty Case
                ' 20, so GetNecklineBackDrawing is not called for it as well.
                GetNecklineExtensionBackDrawing()
            Case 21 'Strapped Dress
                sName = "ClassicLowerArm"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                ' Strap styles 1, 2 and 3 all draw the same WideStraps symbol. Zero or any other
                ' value leaves only ClassicLowerArm.
                Select Case modStructures.udtStyle.StrapStyle
                    Case 1
                        sName = "WideStraps"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 2
                        sName = "WideStraps"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 3
                        sName = "WideStraps"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select
            Case 22 'Strapless Dress
                sName = "StraplessBack"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                sName = "StraplessBackPrincess"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                ' The two strapless back pieces are always placed. Closure 3 or 1 adds one more
                ' piece, and other closure values add nothing more.
                Select Case modStructures.udtStyle.BClosure
                    Case 3
                        sName = "SngStraplessBack"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 1
                        sName = "ZipStraplessBack"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select
                ' Called here directly because UStyle 22 is in the empty first Case of the
                ' neckline stage below.
                GetNecklineExtensionBackDrawing()
            Case 23 'Bias Cut Dress
                sName = "BiasCut"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                ' As with the strapped body, strap styles 1 to 3 share one Straps symbol.
                Select Case modStructures.udtStyle.StrapStyle
                    Case 1
                        sName = "Straps"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 2
                        sName = "Straps"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 3
                        sName = "Straps"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select
            Case 24 'Asian
            Case 25 'One Shoulder Dress
                sName = "OneShoulderBack"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
            Case 26 'OffShoulder Dress
                ' ClassicShoulder is placed even when SleeveStyle is 27.
                sName = "ClassicShoulder"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)

                ' Exit Select leaves the UStyle Select at once, so a strapped off-shoulder gets
                ' only the shoulder. The arm pieces are skipped, and execution continues at the
                ' kick pleat test.
                If modStructures.udtStyle.SleeveStyle = 27 Then Exit Select

                sName = "ClassicUpperArm"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                sName = "ClassicLowerArm"
                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)

            Case 27 'ACVA
                ' Styleline picks the top piece. Any value other than 1 to 3 places no top, but
                ' the length symbols after this inner Select are still drawn.
                Select Case modStructures.udtStyle.Styleline
                    Case 1   'ACV
                        ' CasingStyle 0 gives a plain camisole and straight side seam. 1 gives the
                        ' casing with fitted sides. Other values draw nothing for Styleline 1.
                        Select Case modStructures.udtStyle.CasingStyle
                            Case 0 'None
                                sName = "CamisoleBack"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "StraightSideseam"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            Case 1 'WaistlineCasing
                                sName = "WaistlineCasing"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "FittedUpperSide"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "FittedLowerSide"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        End Select
                    Case 2   'CV
                        sName = "CamisoleBack"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        ' Unlike Styleline 1, the camisole back is placed before the casing
                        ' choice, so it appears even when CasingStyle matches neither case.
                        Select Case modStructures.udtStyle.CasingStyle
                            Case 0
                                sName = "StraightSideseam"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            Case 1 'WaistlineCasing
                                sName = "WaistlineCasing"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "FittedUpperSide"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "FittedLowerSide"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        End Select

                    Case 3  'A
                        sName = "StraightSideseam"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "CamisoleBack"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "CenterFrontBraTopBack"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        'lengths
                        Select Case iLength
                            Case 2 'knee
                                sName = "CenterFrontKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            Case 3 'long
                                sName = "CenterFrontLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        End Select

                End Select

                ' Applies to every Styleline of this body. The long band stacks the knee piece,
                ' the long piece and the long hem, while the short band adds no length or hem
                ' symbol.
                Select Case iLength
                    Case 2 'knee
                        sName = "StraightKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "StraightKneeHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 3 'long
                        sName = "StraightKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "StraightLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "StraightLongHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select

            Case 28 'Sundress
                ' HemlineSweep values other than 1 and 2 place nothing for this sundress. The body
                ' then has only whatever the later stages add.
                Select Case modStructures.udtStyle.HemlineSweep
                    Case 1 'straight
                        sName = "StraightSundress"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        'lengths
                        Select Case iLength
                            Case 2 'knee
                                sName = "StraightKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "StraightKneeHem"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            Case 3 'long
                                sName = "StraightKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "StraightLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "StraightLongHem"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        End Select

                    Case 2 'flared
                        sName = "FlaredSundress"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        'lengths
                        Select Case iLength
                            Case 2 'knee
                                sName = "FlaredKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "FlaredKneeHem"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            Case 3 'long
                                sName = "FlaredKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "FlaredLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "FlaredLongHem"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        End Select
                End Select

            Case 29 'Peasant
                ' Same structure as body 28, with the peasant top in place of the sundress top.
                Select Case modStructures.udtStyle.HemlineSweep
                    Case 1 'straight
                        sName = "StraightPeasant"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        'lengths
                        Select Case iLength
                            Case 2 'knee
                                sName = "StraightKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "StraightKneeHem"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            Case 3 'long
                                sName = "StraightKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "StraightLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "StraightLongHem"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        End Select

                    Case 2 'flared
                        sName = "FlaredPeasant"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        'lengths
                        Select Case iLength
                            Case 2 'knee
                                sName = "FlaredKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "FlaredKneeHem"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            Case 3 'long
                                sName = "FlaredKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "FlaredLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                sName = "FlaredLongHem"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        End Select
                End Select

            Case 30 'Slant Seam
                ' A short slant seam (band 1) places no seam or hem.
                Select Case iLength
                    Case 2 'Knee
                        sName = "SlantSeamKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "FlaredKneeHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 3 'Long
                        sName = "SlantSeamLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        sName = "FlaredLongHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select

            Case 31 'A-Line
        End Select

        ' Kick pleats are checked for every UStyle after the body stage, so they can add to any
        ' pleat or hem placed above.
        If modStructures.udtStyle.BKickPleat Then
            Select Case iLength
                Case 3
                    sName = "KickPleatLong"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                Case 2
                    sName = "KickPleatKnee"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                Case 1
                    sName = "KickPleatShort"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
            End Select
        End If

        ' Side box pleats are also checked for every body. The band picks Long, Knee or Short for
        ' every piece in the set.
        If modStructures.udtStyle.SideBoxPleat Then
            Select Case iLength
                Case 3
                    sName = "SidePleatLong"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    ' BDarts 5 to 8 add a princess pleat. Two separate Selects are used because a
                    ' Select stops at its first match, and BDarts 8 must draw both the princess
                    ' and the panel pleat, for three side-pleat symbols in all.
                    Select Case modStructures.udtStyle.BDarts
                        Case 5, 6, 7, 8
                            sName = "SidePleatPrincessLong"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    End Select
                    Select Case modStructures.udtStyle.BDarts
                        Case 8
                            sName = "SidePleatPanelLong"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    End Select
                Case 2
                    sName = "SidePleatKnee"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Select Case modStructures.udtStyle.BDarts
                        Case 5, 6, 7, 8
                            sName = "SidePleatPrincessKnee"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    End Select
                    Select Case modStructures.udtStyle.BDarts
                        Case 8
                            sName = "SidePleatPanelKnee"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    End Select
                Case 1
                    sName = "SidePleatShort"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Select Case modStructures.udtStyle.BDarts
                        Case 5, 6, 7, 8
                            sName = "SidePleatPrincessShort"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    End Select
                    Select Case modStructures.udtStyle.BDarts
                        Case 8
                            sName = "SidePleatPanelShort"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    End Select
            End Select
        End If

        Select Case modStructures.udtStyle.UStyle
            ' Back darts are drawn only for these bodies. For example, 5, 6, 7, 9, 15 to 19, 23
            ' and 27 to 30 get none.
            Case 1, 2, 3, 4, 8, 10, 11, 12, 13, 14, 20, 21, 22, 24, 25, 26, 31
                GetBackDartsDrawing()
        End Select

        ' FDarts 11 skips both side shape and hem shape for every body, before UStyle is even
        ' checked.
        If modStructures.udtStyle.FDarts <> 11 Then '**** ACVA style have different FD especially for A
            Select Case modStructures.udtStyle.UStyle
                ' Bodies 7, 15 to 18 and 27 to 30 are left out, so they rely on the side and hem
                ' symbols placed in the body stage above.
                Case 1, 2, 3, 4, 5, 6, 8, 9, 10, 11, 12, 13, 14, 19, 20, 21, _
                    22, 23, 24, 25, 26, 31
                    GetSideShapeBackDrawing()
                    'Hem shape is drawn on side shape, therefore don't draw
                    'hem shape if side shape is not drawn during back drawings
                    If modStructures.udtStyle.HemlineTreatment <> 6 Then  'new hem
                        GetHemShapeBackDrawing()
                    End If
            End Select
        End If

        Select Case modStructures.udtStyle.UStyle
            ' This third UStyle pass handles necklines. The empty cases (22, 23, 25, 27, 28, 29,
            ' 21, 24, 19, 20) get no neckline here. Bodies 20 and 22 already called
            ' GetNecklineExtensionBackDrawing in the body stage.
            Case 22, 23, 25, 27, 28, 29 'these garments are given side shape at Front
            Case 21
            Case 24
            Case 19
            Case 10 'Strapless Dress
                ' Closure 3 or 1 draws a closure neckline plus its straight extension. Any other
                ' value draws the open square neck, with a center-back pleat when CbBoxPleat is
                ' set.
                Select Case modStructures.udtStyle.BClosure
                    Case 3 'Square Neckline with Sngle closure
                        sName = "SundressSngSqNeck"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        'ADD STRAIGHT EXTENSION to neckline.
                        sName = "SngExtension"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 1 'Square Neckline with Zip closure
                        sName = "SundressZipSqNeck"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        'ADD STRAIGHT EXTENSION to neckline.
                        sName = "ZipperExtension"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case Else 'No closure
                        sName = "SundressBackSqNeck"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        ' This pleat is separate from the body stage, which adds nothing for
                        ' UStyle 10, so a strapless body gets a pleat only through this path.
                        If modStructures.udtStyle.CbBoxPleat Then
                            'Jewel Pleat
                            Select Case iLength
                                Case 3
                                    sName = "JewelBoxPleatLong"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                Case 2
                                    sName = "JewelBoxPleatKnee"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                                Case 1
                                    sName = "JewelBoxPleatShort"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                            End Select
                        End If
                End Select
                ' Runs after any of the three closure branches, so every strapless back gets the
                ' neckline extension.
                GetNecklineExtensionBackDrawing()
            Case 11 '"Halter Dress" : Closure
                ' Same closure mapping as the strapless body: 3 and 1 add an extension symbol, and
                ' other values draw the plain halter back. A halter with CbBoxPleat also keeps the
                ' pleat placed in the body stage.
                Select Case modStructures.udtStyle.BClosure
                    Case 3
                        sName = "HalterBackSng"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        'ADD STRAIGHT EXTENSION to neckline.
                        sName = "SngExtension"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case 1
                        sName = "HalterBackZip"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                        'ADD STRAIGHT EXTENSION to neckline.
                        sName = "ZipperExtension"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                    Case Else
                        sName = "HalterBack"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(sName, UnitCenter)
                End Select
                GetNecklineExtensionBackDrawing()
            Case 20
            Case Else
                ' Every body not listed above, including unlisted values such as 1 to 9, gets the
                ' general back neckline.
                GetNecklineBackDrawing()
        End Select

        ' The yoke routine depends only on UYoke. It can run alongside the BackYoke symbol placed
        ' for UStyle 4, or without it.
        If modStructures.udtStyle.UYoke > 0 Then
            GetYokeBackDrawing()
        End If
        'draw Back Armhole (Classic, Sleeveless, Casual and Strapless)
        If modStructures.udtStyle.SleeveStyle > 0 Then
            ' The one-shoulder body uses the left-only sleeve routine, and all other bodies use
            ' the general one. A SleeveStyle of zero or less skips both.
            Select Case modStructures.udtStyle.UStyle
                Case 25
                    GetSleeveLeftBackDrawing()
                Case Else
                    GetSleeveBackDrawing()
            End Select
        End If

        'draw hemline treatment Back Drawing
        If modStructures.udtStyle.HemlineTreatment > 0 Then
            ' Hemline treatment is drawn whenever HemlineTreatment is positive, including 6.
            ' Treatment 6 only suppresses the hem shape in the side-shape stage.
            GetHemlineTreatmentBackDrawing()
        End If

        ' Clears any selection left by the placements before the drawing is shown.
        gsDrawBackCAD.DeSelectAll()

        ' Shown only now, after every stage has placed its symbols. ZoomAllTool is then applied to
        ' the finished drawing.
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

End Module
