' Draws the front view of a sheath-style garment by clearing the gsDrawFrontCAD canvas and placing
' named symbols through PlaceDrawingSymbolBP, then calls GetSheathBackDrawing for the back. The
' choices come from two shared records: udtStyle holds numeric codes and flags, and udtStyleText
' holds the text of the same selections. Some branches test one record and some test the other. A
' length band, stored in iLength, is worked out first and steers every length-dependent symbol.
' The steps run in this order: armhole outline, style body, pleats, darts, side and hem shapes,
' neckline, yoke, sleeves, hemline treatment, pocket, and finally a zoom over the canvas.
Partial Module modWDrawings

    ''' <summary>
    ''' Takes no arguments and returns nothing. Everything it reads comes from udtSetting, udtStyle,
    ''' udtStyleText and gdSideseam, so those must be filled in before it is called. Its only output
    ''' is the symbols left on gsDrawFrontCAD, plus whatever GetSheathBackDrawing draws afterwards.
    ''' </summary>
    Friend Sub GetSheathDrawing()
        Dim sSymbol As String
        Dim bMirror As Boolean
        ' oPoint is never assigned in this routine, and every PlaceDrawingSymbolBP call below
        ' receives this same variable, so no symbol's position is set from a value computed here.
        Dim oPoint As Point2d

        'now for the styleline
        bMirror = True

        ' Splits the finished length into three bands around the midpoint between knee depth and
        ' side seam, because gdSideseam - (gdSideseam - KneeDepth) / 2 equals (gdSideseam +
        ' KneeDepth) / 2. With gdSideseam 40 and KneeDepth 24 the midpoint is 32: FinLength 35
        ' gives band 3, 28 gives band 2 and 20 gives band 1. A length of exactly 32 falls to band
        ' 2 because this test is strict.
        If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
            ' iLength is not declared in this routine, so the band chosen here is held outside it.
            ' Every later Select Case on iLength depends on this assignment happening first.
            iLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
            iLength = 2
        Else
            ' Band 1 catches anything shorter than KneeDepth, including zero or negative lengths.
            iLength = 1
        End If

        ' Everything inside this With block targets the front canvas; the back is drawn only after
        ' End With.
        With gsDrawFrontCAD
            gsDrawFrontCAD.Visible = True
            ' Runs before any placement. Moving a PlaceDrawingSymbolBP call above this line would
            ' put that symbol ahead of the clear.
            .ClearDrawing()

            ' With the Cut On Cap Sleeve text this whole block places no armhole or arm outline.
            ' The Asian case further down runs its own check of the same text.
            If udtStyleText.SleeveStyle <> "Cut On Cap Sleeve" Then
                ' Both cap sleeve texts use the Classic outline whatever the style name, so the
                ' style exclusion list below does not apply to them.
                If udtStyleText.SleeveStyle = "Short Cap Sleeve" Or udtStyleText.SleeveStyle = "Cap Sleeve" Then

                    sSymbol = "Classic"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                Else
                    Select Case udtStyle.StyleName
                        ' These styles get no outline here. Strapped and Asian add their arm lines
                        ' in the style-name block below, and the others rely on their own style
                        ' symbols.
                        Case "Strapped", "D1103-W", "Bias Cut", "One Shoulder", "Off Shoulder", "Asian", "Criss Cross"
                            'do nothing

                        Case Else
                            ' Two neckline texts take precedence over the armhole type: they are
                            ' checked before ArmholeType is consulted.
                            Select Case udtStyleText.FNeckline
                                Case "Sabrina Neck"
                                    sSymbol = "ClassicUpperArm"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                    sSymbol = "ClassicLowerArm"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case "Straight Neck"
                                    ' Straight Neck always gets the lower arm line, but gets the
                                    ' upper arm line only when the numeric sleeve code is
                                    ' positive. Sabrina Neck gets both lines unconditionally.
                                    If udtStyle.SleeveStyle > 0 Then
                                        sSymbol = "ClassicUpperArm"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                    End If

                                    sSymbol = "ClassicLowerArm"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case Else
                                    ' ArmholeType codes 1 to 5 choose the outline. Codes 2 and 3
                                    ' share the Casual symbol, and any other code, including 0,
                                    ' places nothing.
                                    Select Case udtStyle.ArmholeType
                                        Case 1
                                            sSymbol = "Classic"
                                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                        Case 2
                                            sSymbol = "Casual"
                                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                        Case 3
                                            sSymbol = "Casual"
                                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                        Case 4
                                            ' Code 4 places nothing for Jumper; the Jumper case in
                                            ' the style block below places the Jumper symbol
                                            ' instead.
                                            If udtStyle.StyleName <> "Jumper" Then
                                                sSymbol = "Sleeveless"
                                                Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                            End If

                                        Case 5
                                            sSymbol = "StraightArm"
                                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                    End Select

                            End Select
                    End Select
                End If
            End If

            'blank slate for drawing
            Select Case udtStyle.StyleName
                Case "Yoked"
                    ' For the Yoked style the yoke symbol depends on the FYoke flag. Without the
                    ' flag this step adds nothing, leaving darts, sides, hem and neckline to the
                    ' later steps.
                    If udtStyle.FYoke = True Then
                        sSymbol = "Yoked"
                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End If

                Case "Tent"
                    ' Only band 3 gets the long flare. Bands 1 and 2 both use the knee version, so
                    ' a Tent shorter than KneeDepth is still drawn at knee length.
                    Select Case iLength
                        Case 3
                            sSymbol = "StraightSideFlaredLong"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "FlaredLongHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case Else
                            sSymbol = "StraightSideFlaredKnee"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "FlaredKneeHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End Select

                Case "Jumper"
                    sSymbol = "Jumper"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                ' Halter places the same Jumper symbol as the Jumper style.
                Case "Halter"
                    sSymbol = "Jumper"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                ' Dolman places the Kimono outline first and then the Dolman symbol after it.
                Case "Dolman"
                    sSymbol = "Kimono"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                    sSymbol = "Dolman"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                Case "Raglan"
                    ' Any neckline text not listed, including an empty one, falls to the
                    ' jewel-neck raglan symbol.
                    Select Case udtStyleText.FNeckline
                        Case "Vee Neck", "Vee Front Neck"
                            sSymbol = "RaglanVNeck"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Scoop Neck"
                            sSymbol = "RaglanScoopNeck"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Curved Vee Neck"
                            sSymbol = "RaglanCurvedVeeNeck"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Sweetheart Neck"
                            sSymbol = "RaglanSweetheartNeck"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Square Neck"
                            sSymbol = "RaglanSquareNeck"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Lapel Neck"
                            sSymbol = "RaglanLapelNeck"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case Else
                            sSymbol = "RaglanJewelNeck"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End Select

                Case "Kimono"
                    sSymbol = "Kimono"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                Case "Inset Yoke"
                    ' Inset Yoke adds its yoke symbol, then the same long or knee flare pair as
                    ' Tent, with bands 1 and 2 sharing the knee pair.
                    sSymbol = "InsetYoke"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                    Select Case iLength
                        Case 3
                            sSymbol = "StraightSideFlaredLong"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "FlaredLongHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case Else
                            sSymbol = "StraightSideFlaredKnee"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "FlaredKneeHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End Select

                Case "Belted"
                    ' Belted replaces the straight sides with belted sheath sides but reuses the
                    ' flared hem symbols. Bands 1 and 2 again share the knee pair.
                    Select Case iLength
                        Case 3
                            sSymbol = "BeltedSheathLong"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "FlaredLongHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case Else
                            sSymbol = "BeltedSheathKnee"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "FlaredKneeHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End Select

                Case "Pleated"
                    sSymbol = "PleatedSheath"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                    ' The pleat line is placed after the side and hem symbols, in a long or knee
                    ' version only; bands 1 and 2 both take the knee set.
                    Select Case iLength
                        Case 3
                            sSymbol = "StraightSideFlaredLong"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "FlaredLongHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "PleatedSheathLong"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case Else
                            sSymbol = "StraightSideFlaredKnee"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "FlaredKneeHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "PleatedSheathKnee"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End Select

                Case "Caftan"
                    ' Caftan has no Case for band 1 and no Case Else, so a length shorter than
                    ' KneeDepth draws no caftan body here.
                    Select Case iLength
                        Case 2
                            sSymbol = "CaftanKnee"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case 3
                            sSymbol = "CaftanLong"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                    End Select

                ' Nothing is placed for Peasant at this step; its front closure symbols come from
                ' the neckline block further down.
                Case "Peasant"
                    'adding it into the back area

                Case "D1101-W"
                    ' The tie top follows the closure text. Any closure not listed, including an
                    ' empty one, takes the back-tie top and may also gain a centre-front box
                    ' pleat.
                    Select Case udtStyleText.UClosure
                        Case "Button Front"
                            sSymbol = "SngTieTop"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Double Breasted"
                            sSymbol = "DblTieTop"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Front Zipper"
                            sSymbol = "ZipTieTop"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Hidden Placket"
                            sSymbol = "HidTieTop"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case Else
                            sSymbol = "BackTieTop"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            'now for the box pleat
                            If udtStyle.CFBoxPleat = True Then
                                ' The box pleat length follows the band, and for every band the
                                ' FOpenScoop symbol is placed after the pleat.
                                Select Case iLength
                                    Case 3
                                        sSymbol = "JewelBoxPleatLong"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    Case 2
                                        sSymbol = "JewelBoxPleatKnee"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    Case 1
                                        sSymbol = "JewelBoxPleatShort"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                End Select

                                sSymbol = "FOpenScoop"
                                Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End If
                    End Select

                    ' D1101-W gets its neckline extension here because the neckline block below
                    ' skips this style.
                    Call GetNecklineExtensionDrawing()

                Case "Strapped"
                    sSymbol = "ClassicLowerArm"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                    ' StrapStyle codes 1 to 3 pick the strap symbol; any other code leaves only
                    ' the lower arm line placed just above.
                    Select Case udtStyle.StrapStyle
                        Case 1
                            sSymbol = "WideStraps"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case 2
                            sSymbol = "WideTieStraps"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case 3
                            sSymbol = "GatheredWideStraps"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                    End Select

                Case "D1103-W"
                    ' Styleline 1 gives a straight strapless front, 2 a V front and 3 a bra top.
                    ' Any other value places only the neckline extension called after this Select.
                    Select Case udtStyle.Styleline
                        Case 1
                            sSymbol = "StraplessStraightFront"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            ' Back or side closures add nothing to the straight front; only the
                            ' four front closures listed get an extra symbol.
                            Select Case udtStyleText.UClosure
                                Case "Button Front"
                                    sSymbol = "SngStraplessStraight"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case "Double Breasted"
                                    sSymbol = "DblStraplessStraight"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case "Front Zipper"
                                    sSymbol = "ZipStraplessStraight"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case "Hidden Placket"
                                    sSymbol = "HidStraplessStraight"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select

                        Case 2
                            sSymbol = "StraplessVFront"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            ' The V-front seam is drawn only for back zipper, side zipper or back
                            ' button closures. Front closures instead get their closure-specific
                            ' symbol further down.
                            Select Case udtStyleText.UClosure
                                Case "Back Zipper", "Side Zipper", "Back Button"
                                    sSymbol = "StraplessVFrontSeam"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select

                            ' Drop Waist is read from the ULength text. It adds a second seam only
                            ' when combined with one of the same three back or side closures.
                            If udtStyleText.ULength = "Drop Waist" Then
                                Select Case udtStyleText.UClosure
                                    Case "Back Zipper", "Side Zipper", "Back Button"
                                        sSymbol = "StraplessVFrontDropWaist"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                End Select
                            End If

                            Select Case udtStyleText.UClosure
                                Case "Button Front"
                                    sSymbol = "SngStraplessVFront"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case "Double Breasted"
                                    sSymbol = "DblStraplessVFront"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case "Front Zipper"
                                    sSymbol = "ZipStraplessVFront"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case "Hidden Placket"
                                    sSymbol = "HidStraplessVFront"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select

                        Case 3
                            sSymbol = "StraplessBraTop"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End Select

                    ' As with D1101-W, the extension is placed here because the neckline block
                    ' below skips D1103-W.
                    Call GetNecklineExtensionDrawing()

                Case "Bias Cut"
                    sSymbol = "BiasCut"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                    ' All three strap codes place the same Straps symbol; code 0 or any other
                    ' value leaves the bias cut without straps.
                    Select Case udtStyle.StrapStyle
                        Case 1
                            sSymbol = "Straps"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case 2
                            sSymbol = "Straps"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case 3
                            sSymbol = "Straps"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                    End Select

                ' Off Shoulder places nothing at this step, and the neckline block below also
                ' skips it.
                Case "Off Shoulder"

                Case "One Shoulder"
                    sSymbol = "OneShoulder"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                ' Asian is excluded from the armhole block above, so its shoulder and arm lines
                ' come only from here. Cut On Cap Sleeve leaves just the shoulder line.
                Case "Asian"
                    sSymbol = "ClassicShoulder"
                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    Select Case udtStyleText.SleeveStyle
                        Case "Cut On Cap Sleeve"
                        Case Else
                            sSymbol = "ClassicUpperArm"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "ClassicLowerArm"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End Select

                    ' CollarStyle 0 selects the jewel neck symbol, and every other code, negative
                    ' ones included, selects the Asian symbol.
                    Select Case udtStyle.CollarStyle
                        Case 0
                            sSymbol = "AsianJewelNeck"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case Else
                            sSymbol = "Asian"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End Select

                Case "Camisole"
                    ' Styleline picks the camisole top. CasingStyle then picks either a straight
                    ' sideseam (0) or a waistline casing with fitted upper and lower sides (1).
                    ' The skirt lines are added after this Select.
                    Select Case udtStyle.Styleline
                        Case 1
                            sSymbol = "StraightCamisoleStraps"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            Select Case udtStyle.CasingStyle
                                Case 0
                                    sSymbol = "StraightCamisole"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    'adding in straight sideseam
                                    sSymbol = "StraightSideseam"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case 1
                                    sSymbol = "WaistlineCasing"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    'adding in fitted side
                                    sSymbol = "FittedUpperSide"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "FittedLowerSide"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select

                        ' Styleline 2 adds the V shape after the same strap symbol used by
                        ' Styleline 1. With CasingStyle 0 it places no separate straight-camisole
                        ' symbol.
                        Case 2
                            sSymbol = "StraightCamisoleStraps"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "VCamisole"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            Select Case udtStyle.CasingStyle
                                Case 0
                                    'adding in straight sideseam
                                    sSymbol = "StraightSideseam"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case 1
                                    sSymbol = "WaistlineCasing"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    'adding in fitted side
                                    sSymbol = "FittedUpperSide"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "FittedLowerSide"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select

                        ' The bra-top version always uses a straight sideseam and adds a
                        ' centre-front line only for bands 2 and 3.
                        Case 3
                            sSymbol = "StraightSideseam"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "BraTopCamisole"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            Select Case iLength
                                Case 2
                                    sSymbol = "CenterFrontKnee"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case 3
                                    sSymbol = "CenterFrontLong"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select
                    End Select

                    ' Camisole skirt lines build up by band. Band 2 draws the knee section and the
                    ' knee hem. Band 3 draws the knee section, the extension down to long and the
                    ' long hem. Band 1 draws no skirt lines.
                    Select Case iLength
                        Case 2
                            sSymbol = "StraightKnee"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "StraightKneeHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case 3
                            sSymbol = "StraightKnee"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "StraightLong"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "StraightLongHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End Select

                Case "Sundress Nightie"
                    ' HemlineSweep 1 gives a straight version and 2 a flared one; any other value
                    ' places nothing. The length lines stack the same way as for Camisole, and
                    ' band 1 again draws no skirt.
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            sSymbol = "StraightSundress"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            Select Case iLength
                                Case 2
                                    sSymbol = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "StraightKneeHem"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case 3
                                    sSymbol = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "StraightLong"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "StraightLongHem"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select
                        Case 2
                            sSymbol = "FlaredSundress"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            Select Case iLength
                                Case 2
                                    sSymbol = "FlaredKnee"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "FlaredKneeHem"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case 3
                                    sSymbol = "FlaredKnee"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "FlaredLong"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "FlaredLongHem"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select
                    End Select

                Case "Peasant Nightie"
                    ' Has the same structure as Sundress Nightie, with peasant top symbols in
                    ' place of the sundress ones.
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            sSymbol = "StraightPeasant"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            Select Case iLength
                                Case 2
                                    sSymbol = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "StraightKneeHem"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case 3
                                    sSymbol = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "StraightLong"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "StraightLongHem"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select
                        Case 2
                            sSymbol = "FlaredPeasant"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            Select Case iLength
                                Case 2
                                    sSymbol = "FlaredKnee"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "FlaredKneeHem"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                Case 3
                                    sSymbol = "FlaredKnee"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "FlaredLong"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    sSymbol = "FlaredLongHem"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select
                    End Select

                Case "Slant Seam"
                    ' Only bands 2 and 3 are drawn, and the slant seam reuses the flared hem
                    ' symbols.
                    Select Case iLength
                        Case 2
                            sSymbol = "SlantSeamKnee"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "FlaredKneeHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case 3
                            sSymbol = "SlantSeamLong"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            sSymbol = "FlaredLongHem"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    End Select

                Case "Criss Cross"
                    'is there darts
                    Select Case udtStyle.FDarts
                        Case 0
                            sSymbol = "CrissCrossNoDarts"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case Else
                            sSymbol = "CrissCross"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                            'adding the darts
                            sSymbol = "CrissCrossDarts"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                    End Select

            End Select 'styleline

            'check for pleats
            If udtStyle.SideBoxPleat = True Then
                ' The side pleat is added for any style with SideBoxPleat set, after the style
                ' body. Each band places its pleat, then a princess variant for the four princess
                ' dart texts. Princess Panel matches both of the following Selects, so it gets
                ' both the princess and the panel symbols.
                Select Case iLength
                    Case 3
                        sSymbol = "SidePleatLong"
                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Select Case udtStyleText.FDarts
                            Case "Shoulder Princess", "Armscye Princess", "Neckline Princess", "Princess Panel"
                                sSymbol = "SidePleatPrincessLong"
                                Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                        End Select

                        Select Case udtStyleText.FDarts
                            Case "Princess Panel"
                                sSymbol = "SidePleatPanelLong"
                                Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                        End Select

                    Case 2
                        sSymbol = "SidePleatKnee"
                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Select Case udtStyleText.FDarts
                            Case "Shoulder Princess", "Armscye Princess", "Neckline Princess", "Princess Panel"
                                sSymbol = "SidePleatPrincessKnee"
                                Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                        End Select

                        Select Case udtStyleText.FDarts
                            Case "Princess Panel"
                                sSymbol = "SidePleatPanelKnee"
                                Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                        End Select

                    Case 1
                        sSymbol = "SidePleatShort"
                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Select Case udtStyleText.FDarts
                            Case "Shoulder Princess", "Armscye Princess", "Neckline Princess", "Princess Panel"
                                sSymbol = "SidePleatPrincessShort"
                                Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                        End Select

                        Select Case udtStyleText.FDarts
                            Case "Princess Panel"
                                sSymbol = "SidePleatPanelShort"
                                Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                        End Select
                End Select
            End If

            'for the kick pleat
            If udtStyle.FKickPleat = True Then
                ' The kick pleat uses the same band-to-length mapping, independently of the side
                ' pleat, so both can be placed on one drawing.
                Select Case iLength
                    Case 3
                        sSymbol = "KickPleatLong"
                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    Case 2
                        sSymbol = "KickPleatKnee"
                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                    Case 1
                        sSymbol = "KickPleatShort"
                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                End Select
            End If

            ' Only the listed style names get front darts. Styles such as Tent, Belted, Camisole
            ' and Criss Cross are left out, and Criss Cross places its own dart symbol in the
            ' style block above.
            Select Case udtStyle.StyleName
                Case "Classic", "Sleeveless", "Tee Shirt", "Yoked", "Jumper", "Sundress", "Halter", "D1101-W", "Dolman", "Raglan", "Kimono", "Strapped", "D1103-W", "Off Shoulder", "One Shoulder", "Asian"
                    'place the darts
                    Call GetFrontDartsDrawing()
            End Select

            ' A Blouson dart text skips both the side shape and the hem shape for every style.
            If udtStyleText.FDarts <> "Blouson" Then
                'now selecting the different types of fronts; gsDrawSide
                Select Case udtStyle.StyleName
                    ' This list differs from the dart list above: it adds Casual, Tank, Oversized,
                    ' Peasant and Criss Cross, and drops Strapped, Off Shoulder and Asian.
                    Case "Classic", "Sleeveless", "Tee Shirt", "Yoked", "Casual", "Tank", "Jumper", "Oversized", "Sundress", "Halter", "Dolman", "Kimono", "Raglan", "Peasant", "D1101-W", "D1103-W", "One Shoulder", "Criss Cross"
                        Call GetSideShapeDrawing()

                        ' The hem shape is left out when HemlineTreatment is 6 or the closure text
                        ' is Vee Front, while the side shape is still drawn. A HemlineTreatment of
                        ' 6 still reaches GetHemlineTreatment further down, which needs only a
                        ' value above 0.
                        If udtStyle.HemlineTreatment <> 6 Then
                            If udtStyleText.UClosure <> "Vee Front" Then Call GetHemShapeDrawing()
                        End If
                End Select
            End If

            Select Case udtStyle.StyleName
                ' D1101-W and D1103-W already placed their neckline extension in the style block;
                ' Strapped and Off Shoulder get no neckline here at all.
                Case "D1101-W", "D1103-W", "Strapped", "Off Shoulder"
                    'do not need to draw neckline
                Case "Sundress"
                    ' For Sundress the closure picks the neckline family and the matching
                    ' extension. Only Vee Neck and Straight Neck have neckline symbols, so any
                    ' other neckline text gets the extension without a neckline shape.
                    Select Case udtStyleText.UClosure
                        Case "Button Front"
                            Select Case udtStyleText.FNeckline
                                Case "Vee Neck"
                                    sSymbol = "SundressSngVNeck"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                Case "Straight Neck"
                                    sSymbol = "SundressSngSqNeck"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select

                            sSymbol = "SngExtension"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Double Breasted"
                            Select Case udtStyleText.FNeckline
                                Case "Vee Neck"
                                    sSymbol = "SundressDblVNeck"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                Case "Straight Neck"
                                    sSymbol = "SundressDblSqNeck"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select

                            sSymbol = "DblExtension"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Front Zipper"
                            Select Case udtStyleText.FNeckline
                                Case "Vee Neck"
                                    sSymbol = "SundressZipVNeck"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                Case "Straight Neck"
                                    sSymbol = "SundressZipSqNeck"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select

                            sSymbol = "ZipperExtension"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Hidden Placket"
                            Select Case udtStyleText.FNeckline
                                Case "Vee Neck"
                                    sSymbol = "SundressHidVNeck"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                Case "Straight Neck"
                                    sSymbol = "SundressHidSqNeck"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select

                            sSymbol = "HidExtension"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        ' Any other closure uses the back-closure necklines and may add the
                        ' centre-front box pleat. Unlike D1101-W and Peasant, no open-neck symbol
                        ' follows this pleat.
                        Case Else
                            Select Case udtStyleText.FNeckline
                                Case "Vee Neck"
                                    sSymbol = "SundressBackVNeck"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                Case "Straight Neck"
                                    sSymbol = "SundressBackSqNeck"
                                    Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End Select

                            'now for the box pleat
                            'now adding in the front box pleat
                            If udtStyle.CFBoxPleat = True Then
                                Select Case iLength
                                    Case 3
                                        sSymbol = "JewelBoxPleatLong"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    Case 2
                                        sSymbol = "JewelBoxPleatKnee"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    Case 1
                                        sSymbol = "JewelBoxPleatShort"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                End Select
                            End If
                    End Select

                    ' The extension is placed for every Sundress closure, after the
                    ' closure-specific symbols.
                    Call GetNecklineExtensionDrawing()
                Case "Peasant"
                    ' Each Peasant front closure has one combined symbol. Other closures add the
                    ' box pleat and FOpenJewel only when CFBoxPleat is set, and then every Peasant
                    ' gets the neckline extension.
                    Select Case udtStyleText.UClosure
                        Case "Button Front"
                            sSymbol = "SngPeasant"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Double Breasted"
                            sSymbol = "DblPeasant"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Front Zipper"
                            sSymbol = "ZipPeasant"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case "Hidden Placket"
                            sSymbol = "HidPeasant"
                            Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                        Case Else
                            'now adding in the front box pleat
                            If udtStyle.CFBoxPleat = True Then
                                Select Case iLength
                                    Case 3
                                        sSymbol = "JewelBoxPleatLong"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    Case 2
                                        sSymbol = "JewelBoxPleatKnee"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)

                                    Case 1
                                        sSymbol = "JewelBoxPleatShort"
                                        Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                                End Select

                                sSymbol = "FOpenJewel"
                                Call PlaceDrawingSymbolBP(sSymbol, oPoint)
                            End If
                    End Select

                    Call GetNecklineExtensionDrawing()

                Case Else
                    ' All remaining styles draw their neckline through GetNecklineDrawing rather
                    ' than through the extension routine.
                    If udtStyle.StyleName <> "D1101-W" Then Call GetNecklineDrawing()
            End Select

            'yoke
            If udtStyle.UYoke > 0 Then Call GetYokeDrawing()

            ' Sleeves are drawn only for a positive numeric sleeve code. One Shoulder uses the
            ' right-side sleeve routine, and every other style uses the general one.
            If udtStyle.SleeveStyle > 0 Then
                Select Case udtStyle.StyleName
                    Case "One Shoulder"
                        Call GetSleeveRightDrawing()
                    Case Else
                        Call GetSleeveDrawing()
                End Select
            End If

            ' Runs after all outline symbols for any positive HemlineTreatment code, including 6,
            ' which suppressed the hem shape above.
            If udtStyle.HemlineTreatment > 0 Then Call GetHemlineTreatment()

            ' Called unconditionally for every style, after the hemline treatment.
            Call GetUpperPocketDrawing()

            gsDrawFrontCAD.DeSelectAll()
            gsDrawFrontCAD.Visible = True
            ' The zoom comes last, so it covers every symbol placed by this routine and by the
            ' helpers it called.
            .ZoomAllTool()

        End With

        ' Runs once the front is finished, with iLength and the style records left as they were
        ' set or read here.
        Call GetSheathBackDrawing()

    End Sub

End Module
