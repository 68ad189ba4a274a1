' Picks which named back-drawing symbols to place for a garment and places each one by passing its
' name, together with a local Point2d, to PlaceBackDrawingSymbolBP. Every method reads the shared
' style state (udtStyle, udtStyleText, udtSetting and globals such as giGarmentType and
' gdSideseam), returns nothing and keeps no state of its own between calls. The chosen symbols
' therefore depend only on those values at the moment of the call. Three of the methods first turn
' the finished length into a count of one to three lengths, by comparing it with the knee depth
' and with the point halfway from the knee depth to the sideseam length. That count then decides
' which length symbols are chosen or added. Within each method symbols are placed in the order the
' calls appear, and a combination of values that matches no case places nothing.
Partial Module modPMVBackDrawings

    ''' <summary>
    ''' Places the back extension symbols for the chosen closure, and for an open back also a collar
    ''' or neckline symbol. The count in iMultiSheaths stacks extension symbols rather than
    ''' replacing them: 1 places only the base extension, 2 adds the sheath extension, and 3 adds
    ''' both the sheath and the long extension, always after the base one.
    ''' </summary>
    Friend Sub GetCurvesNecklineExtensionBackDrawing()
        Dim str As String
        ' Passed unchanged to every placement call in this method; nothing here assigns it.
        Dim ptStart As Point2d
        Dim iMultiSheaths As Integer

        ' Garment types 10 and 13 are fixed at a count of 1, so they never get sheath or long
        ' extensions whatever their finished length; every other type derives the count from the
        ' lengths below, and every branch assigns it, so it is always 1, 2 or 3.
        Select Case giGarmentType
            Case 10
                iMultiSheaths = 1
            Case 13
                iMultiSheaths = 1
            Case Else
                'set valves to select the correct study
                If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                    ' The threshold is the midpoint between KneeDepth and gdSideseam: with
                    ' gdSideseam 40 and KneeDepth 24 it is 40 - (40 - 24) / 2 = 32, so a FinLength
                    ' of 35 gives a count of 3.
                    iMultiSheaths = 3 'short, medium, long  'Shaped like long
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                    ' A FinLength from KneeDepth up to and including the midpoint gives 2, e.g. 24
                    ' to 32 in the example above; a FinLength of exactly 32 stays at 2 because the
                    ' first test is strictly greater.
                    iMultiSheaths = 2 'short, medium       'Shaped like knee and above
                Else
                    ' Anything shorter than KneeDepth, e.g. a FinLength of 20 with KneeDepth 24,
                    ' gives 1, so only base symbols are placed.
                    iMultiSheaths = 1 'short only         'Shaped like above knee only
                End If

        End Select

        ' Only UClosure values 6 and 4 get closure-specific extensions; every other value falls to
        ' Case Else, which places something only when the back has BDarts 4.
        Select Case udtStyle.UClosure
            Case 6   '1      'Curves closure
                ' A Peplum style places no symbol at all on this path, not even the base
                ' extension.
                If udtStyle.StyleName = "Peplum" Then
                    'for the peplum
                Else
                    ' The base extension is placed first for every non-Peplum curves closure,
                    ' before any sheath or long extension.
                    str = "SngExtension"
                    PlaceBackDrawingSymbolBP(str, ptStart)
                    'multiple sheaths in back
                    Select Case iMultiSheaths
                        Case 2
                            ' Count 2 adds only the sheath extension on top of the base.
                            str = "SngSheathExtension"
                            PlaceBackDrawingSymbolBP(str, ptStart)
                        ' Count 3 places the sheath extension as well as the long extension, not
                        ' the long one alone; count 1 matches no case and leaves only the base.
                        Case 3
                            str = "SngSheathExtension"
                            PlaceBackDrawingSymbolBP(str, ptStart)
                            str = "SngLongExtension"
                            PlaceBackDrawingSymbolBP(str, ptStart)
                    End Select
                End If

            Case 4   '3      'Zipper closure
                ' Same Peplum rule as the curves closure: nothing is placed.
                If udtStyle.StyleName = "Peplum" Then
                    'for the peplum
                Else
                    ' The zipper base extension is placed even for a flounced skirt; only the
                    ' sheath and long extensions below are skipped for it.
                    str = "ZipperExtension"
                    PlaceBackDrawingSymbolBP(str, ptStart)
                    'multiple sheaths in back
                    If udtStyleText.LStyle = "Flounced" Then
                        'no back extension for a flounced skirt
                    Else
                        ' Same stacking as the curves closure, using the zipper symbol names.
                        Select Case iMultiSheaths
                            Case 2
                                str = "ZipSheathExtension"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 3
                                str = "ZipSheathExtension"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                                str = "ZipLongExtension"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                    End If
                End If

            Case Else
                ' With any BDarts value other than 4 this branch places nothing, neither a collar
                ' nor an extension.
                If udtStyle.BDarts = 4 Then 'open collar in back
                    '___Collar design
                    If udtStyle.CollarStyle = 0 Then  'IF NOT NECKLINE SELECTED
                        ' With no collar chosen, only back neckline 1 produces a symbol; every
                        ' other neckline places no neckline symbol, though the open extension
                        ' below is still placed.
                        Select Case udtStyle.BNeckline
                            Case 1   'BNK
                                str = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                                '----------------------------
                            Case Else
                                'no drawing
                        End Select
                        '____COLLAR BUILT ON THE PATTERN
                    Else
                        ' CollarStyle values not listed here, such as 3, 15, 23 or 38, place no
                        ' collar symbol but still fall through to the open extensions after this
                        ' Select.
                        Select Case udtStyle.CollarStyle 'for open collar
                            Case 1
                                ' "1 Shirt"
                                str = "FOpenBFlat"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            ' Places the same FOpenBFlat symbol as CollarStyle 1; the two cases
                            ' are kept apart but give the same result.
                            Case 2, 7, 13, 14, 18, 21, 25, 26, 27, 36, 41, 43
                                ' "2 Notched"
                                str = "FOpenBFlat"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 4, 5, 6, 10
                                ' "4 Mandarin"
                                '  "5 Butterfly"
                                '  "6 Decorative Mandarin"
                                str = "FOpenBackCollar"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            ' CollarStyle 37 has its own back collar symbol instead of one from
                            ' the FOpenB group.
                            Case 37
                                str = "SportBackCollar"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 8, 11
                                ' "8 Open Knit Band Collar"
                                str = "FOpenBKnitBand"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 9
                                '"9 Turtleneck sleeve"
                                str = "BackTurtleNeck"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 12    'ruffle
                                str = "FOpenBRuffle"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 16  'fitted hood
                                str = "FOpenBFittedHood"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 17  'Draped Hood
                                str = "FOpenBDrapedHood"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 29 'ribbing
                                str = "FOpenBRibbing"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 19, 20 'sailor collar
                                str = "FOpenBSailor"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 22 'flounced collar
                                str = "FOpenBFlounce"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            ' These styles reuse FOpenBJewel, the same symbol the no-collar path
                            ' places for back neckline 1.
                            Case 28, 31, 33
                                ' "28 shawl collar"
                                ' "31 french mock shirt band collar"
                                ' "33 Halter neck"
                                str = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 24 '"24 Scoop collar"
                                str = "FOpenBScoopCollar"
                                PlaceBackDrawingSymbolBP(str, ptStart)

                            Case 30
                                str = "FOpenBDarted"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 32 '"32 wrap tie collar"
                                str = "BackWrapTieCollar"
                                PlaceBackDrawingSymbolBP(str, ptStart)

                            Case 34
                                str = "FOpenBMockFlat"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 35
                                str = "FOpenBGathered"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                    End If

                    'multiple sheaths in back
                    str = "OpenExtension"
                    ' The open extension is placed for every BDarts 4 back, after whichever collar
                    ' or neckline symbol was chosen, and the sheath and long extensions then stack
                    ' on it exactly as in the closure cases.
                    PlaceBackDrawingSymbolBP(str, ptStart)
                    Select Case iMultiSheaths
                        Case 2
                            str = "OpenSheathExtension"
                            PlaceBackDrawingSymbolBP(str, ptStart)
                        Case 3
                            str = "OpenSheathExtension"
                            PlaceBackDrawingSymbolBP(str, ptStart)
                            str = "OpenLongExtension"
                            PlaceBackDrawingSymbolBP(str, ptStart)
                    End Select
                End If

        End Select


    End Sub


    ''' <summary>
    ''' Chooses one pants hem symbol from the hemline text and the length option, and for long pants
    ''' (and for Handkerchief and plain hems, also capri) from the leg style as well. Apart from
    ''' Stirrups, which ignores length, only length options 1 to 5 are matched, and any other length
    ''' or unlisted leg style places nothing.
    ''' </summary>
    Friend Sub OLDGetPantsBackHemlineDrawing()  '8.2
        Dim iLengths As Integer
        Dim ptStart As Point2d
        Dim str As String

        ' Read once so every hemline branch works from the same length option.
        iLengths = udtStyle.PantLenOption
        ' Hemline text is compared as whole strings; any text not listed here falls to the plain
        ' hem in Case Else.
        Select Case udtStyleText.PantsHemline
            Case "Stirrups"
                ' Stirrups depend only on leg style, not on length, and only leg styles 1 and 2
                ' have a drawing.
                Select Case udtStyle.PantLegStyle
                    Case 2
                        str = "TaperedStirrups"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 1
                        str = "SlimStirrups"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case Else
                        'no drawing for stirrups
                End Select
            Case "Band"
                ' Band uses one symbol per length; even the long pant does not look at leg style.
                Select Case iLengths
                    Case 1
                        str = "BandShorts"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 2
                        str = "BandBermuda"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 3
                        str = "BandKnee"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 4
                        str = "BandCapri"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 5    'long pant
                        'straight band no flare in the leg
                        str = "StraightBand"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                End Select
            Case "Godets"
                ' Godets use one symbol for each shorter length and split only the long pant by
                ' leg style.
                Select Case iLengths
                    Case 1
                        str = "GodetShorts"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 2
                        str = "GodetBermuda"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 3
                        str = "GodetKnee"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 4
                        str = "GodetCapri"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 5    'long pant
                        ' For long Godets only leg styles 1 and 2 have drawings; every other leg
                        ' style places nothing.
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                str = "TaperedGodet"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 1
                                str = "SlimGodet"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case Else
                                'flared leg, no drawing
                        End Select
                End Select
            Case "Flounce"
                ' Flounce handles all five leg styles for long pants, while capri and shorter
                ' lengths use one symbol each regardless of leg style.
                Select Case iLengths
                    Case 1
                        str = "FlounceShorts"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 2
                        str = "FlounceBermuda"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 3
                        str = "FlounceKnee"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 4
                        str = "FlounceCapri"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 5    'long pant
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                str = "TaperedFlounce"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 1
                                str = "SlimFlounce"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 3
                                str = "FlaredFlounce"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 5
                                str = "BootCutFlounce"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 4
                                str = "StraightFlounce"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                End Select
            Case "Cuffs"
                ' Cuffs follow the same layout as Flounce: one symbol per shorter length and a
                ' choice among all five leg styles only for long pants.
                Select Case iLengths
                    Case 1
                        str = "CuffsShorts"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 2
                        str = "CuffsBermuda"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 3
                        str = "CuffsKnee"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 4
                        str = "CuffsCapri"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 5    'long pant
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                str = "TaperedCuffs"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 1
                                str = "SlimCuffs"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 3
                                str = "FlaredCuffs"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 5
                                str = "BootCutCuffs"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 4
                                str = "StraightCuffs"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                End Select
            Case "Ruffles"
                ' Ruffles follow the same layout as Flounce and Cuffs, with the long pant split
                ' over all five leg styles.
                Select Case iLengths
                    Case 1
                        str = "RufflesShorts"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 2
                        str = "RufflesBermuda"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 3
                        str = "RufflesKnee"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 4
                        str = "RufflesCapri"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 5    'long pant
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                str = "TaperedRuffles"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 1
                                str = "SlimRuffles"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 3
                                str = "FlaredRuffles"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 5
                                str = "BootCutRuffles"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 4
                                str = "StraightRuffles"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                End Select
            Case "Handkerchief"
                ' Handkerchief is the only named hemline that also splits the capri length by leg
                ' style; for capri only leg styles 1, 2 and 4 have drawings.
                Select Case iLengths
                    Case 1
                        str = "HandkerchiefShorts"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 2
                        str = "HandkerchiefBermuda"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 3
                        str = "HandkerchiefKnee"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 4    'capri pant
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                'tapered leg
                                str = "HandkerchiefTaperedCapri"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 1
                                'slim leg
                                str = "HandkerchiefCapri"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 4
                                'straight leg
                                str = "HandkerchiefStraightCapri"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case Else
                                'no drawing for flared leg
                        End Select
                    Case 5    'long pant
                        ' Long Handkerchief pants cover all five leg styles, unlike the capri
                        ' length above.
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                'tapered leg
                                str = "TaperedHandkerchief"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 1
                                'slim leg
                                str = "SlimHandkerchief"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 3
                                'flared leg
                                str = "FlaredHandkerchief"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 5
                                'bootcut leg
                                str = "BootCutHandkerchief"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 4
                                'straight leg
                                str = "StraightHandkerchief"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                End Select
            Case "Ribbing"
                ' Ribbing uses one symbol per shorter length and splits only the long pant by leg
                ' style.
                Select Case iLengths
                    Case 1
                        str = "RibbingShorts"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 2
                        str = "RibbingBermuda"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 3
                        str = "RibbingKnee"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 4
                        str = "RibbingCapri"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 5    'long pant
                        ' Long Ribbing has drawings for leg styles 1, 2 and 4 only; leg styles 3
                        ' and 5 place nothing.
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                str = "TaperedRibbing"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 1
                                str = "SlimRibbing"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 4
                                str = "StraightRibbing"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case Else
                                'no drawing for flared ribbing
                        End Select
                End Select
            Case Else
                ' The default hem splits both capri and long lengths by all five leg styles;
                ' lengths 1 to 3 use one symbol each.
                Select Case iLengths
                    'straight straight
                    Case 1
                        str = "ShortsHem"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 2
                        str = "BermudaHem"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 3
                        str = "KneeHem"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 4
                        ' Leg style values outside 1 to 5 place no capri hem.
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                'tapered leg
                                str = "CapriHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 1
                                'skinny leg
                                str = "SlimCapriHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 3
                                'flared leg
                                str = "FlaredCapriHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 5
                                'bootcut leg
                                str = "BootCutCapriHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 4
                                'straight leg
                                str = "StraightCapriHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                    Case 5    'long pant
                        ' Leg style values outside 1 to 5 place no long hem.
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                'tapered leg
                                str = "TaperedHemLong"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 1
                                'skinny leg
                                str = "SlimHemLong"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 3
                                'flared leg
                                str = "FlaredHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 5
                                'bootcut leg
                                str = "BootCutHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 4
                                'straight leg
                                str = "StraightHemLong"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select

                End Select

        End Select
    End Sub


    ''' <summary>
    ''' Places the back side-seam symbols from waist fit, hemline sweep, skirt style text and sleeve
    ''' style, adding knee and long symbols by the length count. Waist fits 1 and 2 share one path,
    ''' 3 takes another, and any other waist fit places nothing.
    ''' </summary>
    Friend Sub OLDGetSideShapeBackDrawing()
        Dim iMultiSheaths As Integer
        Dim ptStart As Point2d
        Dim str As String
        'set valves to select the correct study
        If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
            ' Same midpoint test as in GetCurvesNecklineExtensionBackDrawing, e.g. gdSideseam 40
            ' and KneeDepth 24 give a threshold of 32, but without the garment-type override, so
            ' types 10 and 13 can reach counts 2 and 3 here.
            iMultiSheaths = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
            iMultiSheaths = 2
        Else
            iMultiSheaths = 1
        End If
        Select Case udtStyle.WaistFit
            Case 1, 2
                'fitted waist
                Select Case udtStyle.SleeveStyle
                    ' Sleeve styles 22 and 23 take the kimono variant of the upper side; all
                    ' others take the standard one.
                    Case 22, 23
                        str = "KimonoFittedUpperSide"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case Else
                        str = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                End Select

                ' In the fitted path the casing symbol is placed after the upper side; the
                ' straight-waist path below places it before.
                If udtStyle.Casing Then
                    str = "ShirtCasing"
                    PlaceBackDrawingSymbolBP(str, ptStart)
                End If

                ' Sweep values other than 1 and 2 leave only the upper side and any casing.
                Select Case udtStyle.HemlineSweep
                    Case 1   'straight
                        ' Lower-side symbols are placed only for these three skirt style texts;
                        ' any other text places no lower side and no length symbols.
                        Select Case udtStyleText.LStyle
                            Case "No Skirt", "Classic", "Gored"
                                str = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(str, ptStart)  'multiple sheaths
                                ' Count 3 adds both the knee and long straight symbols, count 2
                                ' only the knee one, and count 1 nothing after the lower side.
                                Select Case iMultiSheaths
                                    Case 3
                                        str = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(str, ptStart)
                                        ' A Fish Tail hem drops the long symbol but keeps the knee
                                        ' symbol placed just above.
                                        If udtStyleText.HemShape = "Fish Tail" Then
                                            'not for fishtail
                                        Else
                                            str = "StraightLong"
                                            PlaceBackDrawingSymbolBP(str, ptStart)
                                        End If
                                    Case 2
                                        str = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(str, ptStart)
                                End Select
                        End Select
                    Case 2   'flared
                        Select Case udtStyleText.LStyle
                            Case "No Skirt", "Classic", "Gored"
                                'multiple sheaths
                                Select Case iMultiSheaths
                                    Case 3
                                        str = "FittedLowerSide"
                                        PlaceBackDrawingSymbolBP(str, ptStart)
                                        ' For count 3 the long symbol is placed before the knee
                                        ' symbol, and both are included.
                                        str = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(str, ptStart)
                                        str = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(str, ptStart)
                                    Case 2
                                        str = "FittedLowerSide"
                                        PlaceBackDrawingSymbolBP(str, ptStart)
                                        str = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(str, ptStart)
                                    Case Else
                                        str = "FlaredLowerSide"
                                        PlaceBackDrawingSymbolBP(str, ptStart)
                                End Select
                        End Select
                    Case Else
                        'no hem corresponds to straight 0
                End Select
            ' For the straight waist only sweeps 1 and 2 are handled; other sweeps place nothing.
            Case 3       'straight
                Select Case udtStyle.HemlineSweep
                    Case 1  'straight no skirt 0
                        ' With a casing the straight waist reuses the fitted upper and lower side
                        ' symbols, casing first; without a casing a single straight side seam
                        ' symbol is used instead.
                        If udtStyle.Casing Then
                            str = "ShirtCasing"
                            PlaceBackDrawingSymbolBP(str, ptStart)
                            Select Case udtStyle.SleeveStyle
                                Case 22, 23
                                    str = "KimonoFittedUpperSide"
                                    PlaceBackDrawingSymbolBP(str, ptStart)
                                Case Else
                                    str = "FittedUpperSide"
                                    PlaceBackDrawingSymbolBP(str, ptStart)
                            End Select
                            str = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(str, ptStart)
                        Else
                            Select Case udtStyle.SleeveStyle
                                Case 22, 23
                                    str = "KimonoStSideStShort"
                                    PlaceBackDrawingSymbolBP(str, ptStart)
                                Case Else
                                    str = "StraightSideseam"
                                    PlaceBackDrawingSymbolBP(str, ptStart)
                            End Select
                        End If
                        ' No hem-shape test applies here: count 3 adds both the knee and long
                        ' symbols whatever the hem shape.
                        Select Case iMultiSheaths
                            Case 3
                                str = "StraightKnee"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                                str = "StraightLong"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 2
                                str = "StraightKnee"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                    Case 2  'straight flared 1
                        ' A flared straight sweep places exactly one symbol chosen by count, with
                        ' no separate side seam symbol; the kimono variant exists only for the
                        ' short case, so counts 2 and 3 ignore sleeve style.
                        Select Case iMultiSheaths
                            Case 3
                                str = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 2
                                str = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case Else  'just short
                                Select Case udtStyle.SleeveStyle
                                    Case 22, 23
                                        str = "KimonoStSideFlaredShort"
                                        PlaceBackDrawingSymbolBP(str, ptStart)
                                    Case Else
                                        str = "StraightSideFlaredShort"
                                        PlaceBackDrawingSymbolBP(str, ptStart)
                                End Select
                        End Select
                End Select
        End Select

    End Sub


    ''' <summary>
    ''' Places one back hem symbol chosen by the hem shape text and, for every shape except Fish
    ''' Tail, by the length count as well.
    ''' </summary>
    Friend Sub OLDGetHemShapeBackDrawing()
        Dim iMultiSheaths As Integer
        Dim ptStart As Point2d
        Dim str As String
        'set valves to select the correct study
        If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
            ' Same midpoint thresholds as the other two length counts; each of the three copies of
            ' this test must be edited separately for them to stay in step.
            iMultiSheaths = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
            iMultiSheaths = 2
        Else
            iMultiSheaths = 1
        End If

        'Get the specific Hem shape and decide on the Back Drawing
        Select Case udtStyleText.HemShape
            ' Hem shape text is matched as whole strings; any text not listed is treated as a
            ' straight hem in Case Else.
            Case "Curved"
                Select Case iMultiSheaths
                    Case 3  'long
                        str = "CurvedHemLong"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 2  'knee
                        str = "CurvedHemKnee"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case Else 'short
                        str = "CurvedHem"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                End Select
            ' V-Back is drawn with the VFrontHem symbol names as they stand.
            Case "V-Back"
                Select Case iMultiSheaths
                    Case 3  'long
                        str = "VFrontHemLong"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case 2  'knee
                        str = "VFrontHemKnee"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                    Case Else 'short
                        str = "VFrontHem"
                        PlaceBackDrawingSymbolBP(str, ptStart)
                End Select
            Case "V-Side"
                ' Front dart styles 8, 9 and 12 take the princess variant of the side V hem; every
                ' other FDarts value takes the plain one.
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        Select Case iMultiSheaths
                            Case 3  'long
                                str = "SideVHemPrincessLong"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 2  'knee
                                str = "SideVHemPrincessKnee"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case Else 'short
                                str = "SideVHemPrincess"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                    Case Else
                        Select Case iMultiSheaths
                            Case 3  'long
                                str = "SideVHemLong"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 2  'knee
                                str = "SideVHemKnee"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case Else 'short
                                str = "SideVHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                End Select
            ' Fish Tail places one symbol regardless of the length count.
            Case "Fish Tail"
                str = "FishtailBack"
                PlaceBackDrawingSymbolBP(str, ptStart)
            Case Else
                'straight hem, Flare is optional-- FlareX = 0 when not applicable.
                Select Case udtStyle.HemlineSweep
                    ' Sweep values other than 1, 2 and 3 place no hem symbol.
                    Case 1   'straight (some flare 0.5")
                        Select Case iMultiSheaths
                            Case 3
                                str = "StraightLongHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 2
                                str = "StraightKneeHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case Else
                                str = "StraightShortHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select

                    Case 2   'flared (at least 1")
                        Select Case iMultiSheaths
                            Case 3
                                str = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 2
                                str = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case Else
                                str = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                    ' A tapered sweep has no short symbol of its own: count 1 places
                    ' StraightShortHem, the same symbol as the straight sweep.
                    Case 3   'tapered 0
                        Select Case iMultiSheaths
                            Case 3
                                str = "TaperedLongHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case 2
                                str = "TaperedKneeHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                            Case Else
                                str = "StraightShortHem"
                                PlaceBackDrawingSymbolBP(str, ptStart)
                        End Select
                End Select
        End Select
    End Sub

End Module
