' Builds the front view of a jacket sketch by stacking named drawing symbols onto the front CAD
' control, every one anchored at the same point dpP0. GetMJacketDrawing first sorts the finished
' length into one of three bands relative to knee depth and side seam. It then picks an armhole
' symbol, and a torso set chosen by style name, hemline sweep, casing and that band. Front darts,
' neckline, sleeves and upper pocket follow through helper routines. Choices come from the shared
' udtStyle and udtStyleText records and measurements from udtSetting and gdSideseam, and each
' placement passes its name through the shared SymbolName field. The control is hidden while it is
' cleared and rebuilt, shown and fitted to view at the end, and only then is the back view drawn.
Partial Module modMDrawings

    ''' <summary>
    ''' Takes no arguments and returns nothing; everything it needs is read from module-level state
    ''' (udtStyle, udtStyleText, udtSetting, gdSideseam), and its only results are the symbols left
    ''' on gsDrawFrontCAD and the follow-on back drawing, so those records must be filled before it
    ''' is called.
    ''' </summary>
    Friend Sub GetMJacketDrawing()

        ' The control stays hidden from here until every torso, dart, neckline, sleeve and pocket
        ' symbol has been placed, including those added by the helper routines called further
        ' down.
        gsDrawFrontCAD.Visible = False

        ' Band 1, 2 or 3 chosen from FinLength; every later branch keys off this single value
        ' instead of re-testing the measurements, so changing the thresholds here moves all
        ' hem-length symbols together.
        Dim HemLength As Integer
        ' The threshold is the midpoint between KneeDepth and gdSideseam, computed with floating
        ' division: with gdSideseam 40 and KneeDepth 24 it is 40 − (40 − 24)/2 = 32, and with
        ' gdSideseam 41 it is 32.5. A FinLength of 35 against the first case lands in band 3.
        If udtSetting.FinLength > gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            HemLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            HemLength = 2
        Else
            ' Anything below KneeDepth falls through to band 1, e.g. FinLength 20 with KneeDepth
            ' 24.
            HemLength = 1
        End If

        With gsDrawFrontCAD
            ' Clearing first means repeated calls rebuild the sketch from empty rather than
            ' layering a second copy of every symbol over the last one.
            .ClearDrawing()

            ' Sleeve styles 31 and 7 force the J1101-M armhole symbol whatever ArmholeType holds;
            ' ArmholeType is only consulted for other sleeve styles.
            If udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 Then
                SymbolName = "J1101-M"
                ' SymbolName is a shared field overwritten before each placement, and every
                ' placement in this routine uses the same anchor dpP0, so the pieces line up only
                ' through their own geometry relative to that one point.
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Else
                ' ArmholeType 3 and 5 map to the same StraightArm symbol; values outside 1 to 5
                ' place no armhole symbol at all, and the rest of the drawing still proceeds.
                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolName = "J1101-M"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "Casual"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "StraightArm"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "Sleeveless"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 5
                        SymbolName = "StraightArm"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If

            'TORSO
            'Body Style
            Select Case udtStyle.StyleName
                ' J1101-M and Box share one layout. HemlineSweep values other than 1 or 2 place no
                ' side symbols, but the hem shape helper below is still called.
                Case "J1101-M", "Box"
                    'Waist & Sides
                    Select Case udtStyle.HemlineSweep
                        Case 1 'Straight
                            ' With casing the straight side is built from upper and lower fitted
                            ' pieces plus the casing symbol, in place of the single straight side
                            ' seam.
                            Select Case udtStyle.Casing
                                Case False
                                    SymbolName = "StraightSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case True
                                    SymbolName = "FittedUpperSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FittedLowerSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ShirtCasing"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            ' Hem-length pieces are additive: band 1 adds nothing beyond the side
                            ' seam, band 2 adds StraightKnee, and band 3 adds StraightKnee and
                            ' then StraightLong on top, so the long piece extends the knee piece
                            ' rather than replacing it.
                            Select Case HemLength
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        ' The flared path ignores Casing and, unlike the straight path, places
                        ' FlaredSideseam only for band 1; bands 2 and 3 use FlaredKnee in its
                        ' place, with FlaredLong layered on for band 3.
                        Case 2 'Flared
                            'Waist & Sides
                            Select Case HemLength
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select

                    'Hem Shape
                    GetHemShapeDrawing()

                ' Blazer follows the same straight and flared pattern but never checks Casing, so
                ' a blazer with casing set still gets the plain straight side seam.
                Case "Blazer"
                    'Waist & Sides
                    Select Case udtStyle.HemlineSweep
                        Case 1 'Straight
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Select Case HemLength
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 2 'Flared
                            'Waist & Sides
                            Select Case HemLength
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select

                    'Hem Shape
                    GetHemShapeDrawing()

                ' Raglan first places a raglan-specific neckline symbol; FNeckline 4 and 5 are
                ' listed but place nothing, as does any unlisted value. The general neckline
                ' helper further down is still called for Raglan as well.
                Case "Raglan"
                    'Neckline Shape
                    Select Case udtStyle.FNeckline
                        Case 1
                            SymbolName = "RaglanJewelNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "RaglanVNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "RaglanScoopNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 16
                            SymbolName = "RaglanCurvedVeeNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 6
                            SymbolName = "RaglanSquareNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 11
                            SymbolName = "RaglanLapelNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                        Case 5
                    End Select

                    'Waist & Sides
                    Select Case udtStyle.HemlineSweep
                        ' From here the side, hem-length and hem-shape logic is the same as for
                        ' J1101-M and Box, including the casing variant.
                        Case 1 'Straight
                            Select Case udtStyle.Casing
                                Case False
                                    SymbolName = "StraightSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case True
                                    SymbolName = "FittedUpperSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FittedLowerSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ShirtCasing"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            Select Case HemLength
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 2 'Flared
                            'Waist & Sides
                            Select Case HemLength
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select

                    'Hem Shape
                    GetHemShapeDrawing()

                ' Cape ignores HemlineSweep and Casing and supplies its own hem through the
                ' FlaredHem symbols, so GetHemShapeDrawing is not called for it; Case Else covers
                ' band 1.
                Case "Cape"
                    SymbolName = "CapeArms"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case HemLength
                        Case 3
                            SymbolName = "CapeLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FlaredHemLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "CapeKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FlaredHemKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "CapeShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FlaredHemShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Oversized always uses the straight side seam, ignoring HemlineSweep and Casing,
                ' then adds the usual knee and long pieces by band.
                Case "Oversized"
                    SymbolName = "StraightSideseam"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case HemLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    'Hem Shape
                    GetHemShapeDrawing()

                ' Dolman layers its own symbol over the Kimono base and uses only the lower fitted
                ' side; casing adds ShirtCasing but, unlike the straight-casing path, no
                ' FittedUpperSide.
                Case "Dolman"
                    SymbolName = "Kimono"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Dolman"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.Casing
                        Case True
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    Select Case HemLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    'Hem Shape
                    GetHemShapeDrawing()

                ' Kimono is the Dolman set without the Dolman symbol: same lower side, optional
                ' casing and straight knee and long pieces.
                Case "Kimono"
                    SymbolName = "Kimono"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyle.Casing
                        Case True
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    Select Case HemLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    'Hem Shape
                    GetHemShapeDrawing()

                ' Casual ignores HemlineSweep and Casing and always takes the straight side seam
                ' with the additive knee and long pieces.
                Case "Casual"
                    'Waist & Sides
                    SymbolName = "StraightSideseam"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case HemLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    'Hem Shape
                    GetHemShapeDrawing()

                ' Jeans places no hem-length or hem-shape symbols; the closure symbol is added
                ' only for UClosure 1 to 3, and any other value leaves just the base jacket.
                Case "Jeans"
                    SymbolName = "JeansJacket"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyle.UClosure
                        Case 1
                            SymbolName = "JeansJacketSng"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "JeansJacketDbl"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "JeansJacketZip"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Bolero is a single symbol with no side, hem-length or hem-shape work, and it is
                ' also excluded from the neckline step below.
                Case "Bolero"
                    SymbolName = "Bolero"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Cardigan repeats the J1101-M and Box branch exactly, including casing on the
                ' straight path and the flared band rules.
                Case "Cardigan"
                    'Waist & Sides
                    Select Case udtStyle.HemlineSweep
                        Case 1 'Straight
                            Select Case udtStyle.Casing
                                Case False
                                    SymbolName = "StraightSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case True
                                    SymbolName = "FittedUpperSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FittedLowerSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ShirtCasing"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            Select Case HemLength
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 2 'Flared
                            'Waist & Sides
                            Select Case HemLength
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select

                    'Hem Shape
                    GetHemShapeDrawing()

                ' Panel builds in layers: the style line, then panel extensions by band, then the
                ' same side and hem-length logic as J1101-M, then princess-line extensions, and
                ' finally the hem shape.
                Case "Panel"
                    SymbolName = "PanelStyleLine"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    'Waist & Sides
                    Select Case udtStyle.HemlineSweep
                        ' Straight and flared sweeps give identical panel extensions; band 1 adds
                        ' none, so a short panel jacket shows only the style line from this block.
                        Case 1 'Straight
                            Select Case HemLength
                                Case 2
                                    SymbolName = "PanelKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PanelLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2 'Flared
                            Select Case HemLength
                                Case 2
                                    SymbolName = "PanelKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PanelLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                    'Waist & Sides
                    Select Case udtStyle.HemlineSweep
                        ' This block is the full side-seam logic shared with J1101-M, including
                        ' the casing variant and the flared band rules.
                        Case 1 'Straight
                            Select Case udtStyle.Casing
                                Case False
                                    SymbolName = "StraightSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case True
                                    SymbolName = "FittedUpperSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FittedLowerSide"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ShirtCasing"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            Select Case HemLength
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 2 'Flared
                            'Waist & Sides
                            Select Case HemLength
                                Case 1
                                    SymbolName = "FlaredSideseam"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select

                    'Waist & Sides
                    Select Case udtStyle.HemlineSweep
                        ' Princess extensions follow the same band rule as the panel extensions:
                        ' nothing for band 1, PrincessKnee for band 2 and only PrincessLong for
                        ' band 3.
                        Case 1 'Straight
                            Select Case HemLength
                                Case 2
                                    SymbolName = "PrincessKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PrincessLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2 'Flared
                            Select Case HemLength
                                Case 2
                                    SymbolName = "PrincessKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PrincessLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                    'Hem Shape
                    GetHemShapeDrawing()

                ' Poncho places only its own symbol in this section, though the neckline, sleeve
                ' and pocket steps below still run for it.
                Case "Poncho"
                    SymbolName = "Poncho"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Tails places no torso symbol here; later steps still run, and the darts step
                ' does not apply because Tails is not in its style list.
                Case "Tails"

                ' Hooded Wrap picks one whole-body symbol by band, with Case Else covering band 1,
                ' and is skipped by the neckline step below.
                Case "Hooded Wrap"
                    'Waist & Sides
                    Select Case HemLength
                        Case 2
                            SymbolName = "HoodedWrapKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "HoodedWrapLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "HoodedWrapShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Trench Coat ignores HemlineSweep and Casing; after the front symbol it adds the
                ' standard straight knee and long pieces.
                Case "Trench Coat"
                    SymbolName = "TrenchCoatFront"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    'Waist & Sides
                    Select Case HemLength
                        Case 2
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "StraightKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    'Hem Shape
                    Select Case HemLength
                        Case 3
                            SymbolName = "StraightHemLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "StraightHemKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "StraightHemShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Peplum always starts with the fitted waistline and upper side; the belt symbol
                ' is added only when BeltedFront is True.
                Case "Peplum"
                    SymbolName = "FittedWaistline"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedUpperSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    If udtStyle.BeltedFront = True Then
                        SymbolName = "PeplumBelt"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If

                    ' The peplum variant is matched on the text field udtStyleText.PeplumStyle;
                    ' only "Split" and "Waistband" are special, and every other value takes the
                    ' Case Else path.
                    Select Case udtStyleText.PeplumStyle
                        Case "Split"
                            SymbolName = "SplitPeplum"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Waistband"
                            SymbolName = "PeplumWaistband"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Only this default peplum path adds the lower side, the band pieces and
                        ' the hem shape; Split and Waistband end with their single symbol.
                        Case Else
                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Select Case HemLength
                                Case 2
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "StraightKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            'Hem Shape
                            GetHemShapeDrawing()
                    End Select
            End Select

            'Body Darts (Lower)
            Select Case udtStyle.StyleName
                ' Front darts and princess lines are drawn only for these eight styles; every
                ' other style name, including unrecognised ones, skips this block.
                Case "J1101-M", "Box", "Blazer", "Dolman", "Kimono", "Raglan", "Cardigan", "Peplum"

                    'Waist
                    Select Case udtStyle.FDarts
                        ' FDarts 0 means plain torso darts counted by NumFTorsoDarts; a count of 2
                        ' adds the second pair on top of the first, and any count other than 1 or
                        ' 2 places no darts.
                        Case 0
                            Select Case udtStyle.NumFTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "UpperWaistDart2"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ' Each princess variant places its starting line and then the shared
                        ' PrincessShort segment, so the short segment is common to FDarts 1 to 4.
                        Case 1
                            SymbolName = "ShoulderPrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PrincessShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            ' ArmholeType 5 matches neither case, so it gets no armscye princess
                            ' line but still receives PrincessShort below.
                            Select Case udtStyle.ArmholeType
                                Case 1, 2, 3
                                    SymbolName = "ArmscyePrincess"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SleevelessArmscyePrincess"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "PrincessShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "NecklinePrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PrincessShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "CenterPrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PrincessShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select

            'Neckline
            Select Case udtStyle.StyleName
                ' Bolero and Hooded Wrap get no call to the neckline helper; every other style
                ' name, including Raglan and any unrecognised name, does.
                Case "Bolero", "Hooded Wrap"
                Case Else
                    GetNecklineDrawing()
            End Select

            'SLEEVES
            'Sleeve Style
            If udtStyle.SleeveStyle > 0 Then GetSleeveDrawing()

            'POCKETS
            If udtStyleText.UPocket <> "No Pocket" Then GetUpperPocketDrawing()

            ' Sleeves are drawn by now only when SleeveStyle is above zero, and the upper pocket
            ' unless its text is exactly "No Pocket". The deselect result is stored in the shared
            ' bReturnVal without being checked here before the view is fitted.
            bReturnVal = .DeSelectAll()
            .ZoomAllTool()
        End With

        ' The control is shown only after the whole front is built, and the fit-to-view is then
        ' run a second time with the control visible.
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' The back view is drawn only after the front is complete and visible, so anything it
        ' reads from the front drawing state reflects the finished front.
        GetMJacketBackDrawing()

    End Sub

End Module
