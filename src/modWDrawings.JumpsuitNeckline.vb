' Places the named drawing symbols that make up a jumpsuit or romper bodice, choosing each symbol
' name from the integer codes in udtStyle and passing it to PlaceDrawingSymbolBP. The work runs in
' three stages in a fixed order: back-closure symbols chosen by UClosure, then either the neckline
' (CollarStyle 0) or the collar (any other CollarStyle), then a crotch symbol that is always
' placed. The neckline and collar stages each make two passes over the same code, first placing
' back-view symbols and then front-view symbols. udtStyle is shared state that this code reads but
' never writes, so callers must fill it before calling. Every placement passes the same Origin.
Partial Module modWDrawings

#Region "Dresses"
#Region "Necklines-Bodices"

    ''' <summary>
    ''' Get the jumpsuit or romper neckline
    ''' </summary>
    Friend Sub GetJumpsuitNecklineDrawing()
        ' Origin is never assigned in this method, so every symbol goes to the same point and
        ' PlaceDrawingSymbolBP must position each one from that single origin. text is reused as
        ' the symbol name and is set again before each call.
        Dim Origin As Point2d, text As String = ""

        ' ** Draw the back closure.
        Select Case udtStyle.UClosure
            ' Closure code 12 places four symbols: the jewel back, its jewel overlay, the diagonal
            ' jewel line, and a diagonal line chosen by length. This stage does not affect the
            ' neckline stage, so with CollarStyle 0 and FNeckline 1, BackJewel is placed a second
            ' time below. Closure codes other than 11 and 12 place nothing here.
            Case Is = 12
                text = "BackJewel"
                PlaceDrawingSymbolBP(text, Origin)
                text = "JewelForJewel"
                PlaceDrawingSymbolBP(text, Origin)

                text = "DiagonalJewel"
                PlaceDrawingSymbolBP(text, Origin)
                ' ULength 2 or 3 selects the empire-level diagonal, and every other length selects
                ' the waist-level one. For example, ULength 3 places DiagonalEmpire, while ULength
                ' 1 or 4 places DiagonalWaist.
                Select Case udtStyle.ULength
                    Case Is = 2, 3
                        text = "DiagonalEmpire"
                        PlaceDrawingSymbolBP(text, Origin)
                    Case Else
                        text = "DiagonalWaist"
                        PlaceDrawingSymbolBP(text, Origin)
                End Select

            ' Closure code 11 places only a vee-front line, using the same ULength split as code
            ' 12: 2 or 3 gives VeeFrontEmpire, and any other value gives VeeFrontWaist.
            Case Is = 11
                Select Case udtStyle.ULength
                    Case Is = 2, 3
                        text = "VeeFrontEmpire"
                        PlaceDrawingSymbolBP(text, Origin)
                    Case Else
                        text = "VeeFrontWaist"
                        PlaceDrawingSymbolBP(text, Origin)
                End Select

        End Select

        ' The neckline is drawn only when there is no collar. A nonzero CollarStyle, including a
        ' negative one, skips every FNeckline-driven symbol except the few that the collar stage
        ' itself reads from FNeckline.
        If udtStyle.CollarStyle = 0 Then   ' ** Draw THE Neckline.
            ' First pass: back-view neckline symbols. For most shapes, a matching "JewelFor"
            ' overlay is added when BNeckline is 1. An FNeckline value with no Case here, such as
            ' 13, places no back symbol.
            Select Case udtStyle.FNeckline
                ' Codes 1, 24, 25 and 33 all share the jewel back. For example, FNeckline 25 with
                ' BNeckline 1 places BackJewel and then JewelForJewel.
                Case Is = 1, 24, 25, 33
                    text = "BackJewel"
                    PlaceDrawingSymbolBP(text, Origin)
                    ' The overlay depends only on BNeckline equalling 1. Any other BNeckline
                    ' value, including 0, leaves the back symbol alone.
                    If udtStyle.BNeckline = 1 Then
                        text = "JewelForJewel"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                Case Is = 2
                    text = "BackScoop"
                    PlaceDrawingSymbolBP(text, Origin)
                    If udtStyle.BNeckline = 1 Then
                        text = "JewelForScoop"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                Case Is = 3
                    text = "BackVNeck"
                    PlaceDrawingSymbolBP(text, Origin)
                    If udtStyle.BNeckline = 1 Then
                        text = "JewelForVNeck"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                Case Is = 16
                    text = "BackCurvedVee"
                    PlaceDrawingSymbolBP(text, Origin)
                    If udtStyle.BNeckline = 1 Then
                        text = "JewelForCurvedVee"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                ' Boat (4), vee boat (17), funnel (7), built-up (15), draped (8), lapel (11),
                ' shawl (12) and wrap (14) place only a back symbol and never consult BNeckline.
                Case Is = 4
                    text = "BackBoat"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 17
                    text = "BackVeeBoat"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 5
                    text = "BackSweetheart"
                    PlaceDrawingSymbolBP(text, Origin)
                    If udtStyle.BNeckline = 1 Then
                        text = "JewelForSweetheart"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                ' Code 27 has its own back symbol but reuses the sweetheart overlay instead of a
                ' dedicated one.
                Case Is = 27
                    text = "BackTaj"
                    PlaceDrawingSymbolBP(text, Origin)
                    If udtStyle.BNeckline = 1 Then
                        text = "JewelForSweetheart"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                Case Is = 6
                    text = "BackSquare"
                    PlaceDrawingSymbolBP(text, Origin)
                    If udtStyle.BNeckline = 1 Then
                        text = "JewelForSquare"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                Case Is = 7
                    text = "BackFunnel"
                    PlaceDrawingSymbolBP(text, Origin)
                ' For code 15, the back view is a zip symbol rather than a "Back"-prefixed one.
                ' The front pass uses FOpenBuiltUp for the same code.
                Case Is = 15
                    text = "ZipBuiltUp"
                    PlaceDrawingSymbolBP(text, Origin)
                ' Code 8 places DrapedNeck in both passes, so that symbol is placed twice for a
                ' draped neck.
                Case Is = 8
                    text = "DrapedNeck"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 9
                    text = "BackTriangle"
                    PlaceDrawingSymbolBP(text, Origin)
                    If udtStyle.BNeckline = 1 Then
                        text = "JewelForTriangle"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                Case Is = 10
                    text = "BackKeyhole"
                    PlaceDrawingSymbolBP(text, Origin)
                    If udtStyle.BNeckline = 1 Then
                        text = "JewelForKeyhole"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                Case Is = 11
                    text = "BackLapel"
                    PlaceDrawingSymbolBP(text, Origin)
                ' For the shawl neckline, the back symbol comes from ShawlType 1 to 4. A ShawlType
                ' outside that range places no back symbol.
                Case Is = 12
                    Select Case udtStyle.ShawlType
                        Case Is = 1
                            text = "BackShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 2
                            text = "BackWingShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 3
                            ' ShawlType 3 is further split by NotchType 1 to 3 into V, square or
                            ' round notch. Any other NotchType places nothing, so the back view is
                            ' left without a shawl symbol.
                            Select Case udtStyle.NotchType
                                Case Is = 1
                                    text = "BackVNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                                Case Is = 2
                                    text = "BackSquareNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                                Case Is = 3
                                    text = "BackRoundNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                            End Select
                        Case Is = 4
                            text = "BackScallopedShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
                ' WrapNeck appears only in this back pass. The front pass has no case for 14, so a
                ' wrap neckline gets no front symbol.
                Case Is = 14
                    text = "WrapNeck"
                    PlaceDrawingSymbolBP(text, Origin)
            End Select
            ' Second pass: front-view symbols for the same FNeckline code. This list differs from
            ' the back list: 22, 23, 18 and 19 appear only here, and 14 appears only above.
            Select Case udtStyle.FNeckline
                Case Is = 1, 24, 25, 33
                    ' The jewel front is suppressed for a style named "Deco", while the back
                    ' symbols placed in the first pass stay. For example, Deco with FNeckline 1
                    ' places BackJewel but no FOpenJewel.
                    If udtStyle.StyleName <> "Deco" Then
                        text = "FOpenJewel"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                Case Is = 2
                    text = "FOpenScoop"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 3
                    text = "FOpenVNeck"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 16
                    text = "FOpenCurvedVee"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 4
                    text = "FOpenBoat"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 17
                    text = "FOpenVeeBoat"
                    PlaceDrawingSymbolBP(text, Origin)
                ' Sweetheart (5) and code 27 share one front symbol, although their back symbols
                ' differ.
                Case Is = 5, 27
                    text = "FOpenSweetheart"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 6
                    text = "FOpenSquare"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 7
                    text = "FOpenFunnel"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 15
                    text = "FOpenBuiltUp"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 8
                    text = "DrapedNeck"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 9
                    text = "FOpenTriangle"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 10
                    text = "FOpenKeyhole"
                    PlaceDrawingSymbolBP(text, Origin)
                ' Codes 22, 23, 18 and 19 place only front symbols. With CollarStyle 0, their back
                ' view comes from nothing in the first pass.
                Case Is = 22
                    text = "SngStraight"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 23
                    text = "SngSabrina"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 18
                    text = "SngDiamond"
                    PlaceDrawingSymbolBP(text, Origin)
                    ' Diamond is the only front-pass shape that adds a BNeckline overlay. Because
                    ' 18 has no back-pass case, this overlay is the only back-related symbol
                    ' placed for it.
                    If udtStyle.BNeckline = 1 Then
                        text = "JewelForDiamond"
                        PlaceDrawingSymbolBP(text, Origin)
                    End If
                Case Is = 19
                    text = "SngHorseshoe"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 11
                    text = "FOpenLapel"
                    PlaceDrawingSymbolBP(text, Origin)
                ' The front shawl mirrors the back shawl's ShawlType and NotchType nesting
                ' exactly, so both views drop out together for an unlisted ShawlType or NotchType.
                Case Is = 12
                    Select Case udtStyle.ShawlType
                        Case Is = 1
                            text = "FOpenShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 2
                            text = "FOpenWingShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 3
                            Select Case udtStyle.NotchType
                                Case Is = 1
                                    text = "FOpenVNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                                Case Is = 2
                                    text = "FOpenSquareNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                                Case Is = 3
                                    text = "FOpenRoundNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                            End Select
                        Case Is = 4
                            text = "FOpenScallopedShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
            End Select
        Else
            ' Collar stage, first pass: back-view collar symbols keyed on CollarStyle. CollarStyle
            ' values with no Case in either pass, such as 31, 38 or 39, place no collar symbols at
            ' all.
            Select Case udtStyle.CollarStyle
                Case Is = 1    ' ** Collar.
                    ' CollarStyle 1 defers to CollarStyleLine: 1 gives convertible, 2 gives wing
                    ' tip, and 3 gives scalloped. Any other line value places no back collar
                    ' symbol.
                    Select Case udtStyle.CollarStyleLine
                        Case Is = 1
                            text = "BackConvertible"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 2
                            text = "BackWingTip"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 3
                            text = "BackScallopedCollar"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
                ' CollarStyle 2 places the same back symbol as CollarStyle 1 with CollarStyleLine
                ' 1.
                Case Is = 2
                    text = "BackConvertible"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 3
                    text = "BackDressShirt"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 4
                    text = "BackMandarin"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 5
                    text = "BackBand"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 6
                    text = "BackNehru"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 37
                    text = "BackSport"
                    PlaceDrawingSymbolBP(text, Origin)
                ' CollarStyle 7 places the same back symbol as CollarStyle 1 with CollarStyleLine
                ' 2.
                Case Is = 7
                    text = "BackWingTip"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 8
                    text = "BackKnitBand"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 9
                    text = "BackTurtleNeck"
                    PlaceDrawingSymbolBP(text, Origin)
                ' The tie collar reads FNeckline even though a collar is present. FNeckline 28
                ' adds BackForJeweled after BackTieCollar, and every other FNeckline places
                ' BackTieCollar alone.
                Case Is = 10
                    Select Case udtStyle.FNeckline
                        Case Is = 28   ' ** Tie Collar.
                            text = "BackTieCollar"
                            PlaceDrawingSymbolBP(text, Origin)
                            text = "BackForJeweled"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Else
                            text = "BackTieCollar"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
                Case Is = 32
                    text = "BackWrapTieCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                ' TabCollar is placed under the same name in both passes, so CollarStyle 11 places
                ' it twice.
                Case Is = 11
                    text = "TabCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 12
                    text = "BackRuffle"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 13
                    text = "BackFlat"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 14
                    text = "BackPeterPan"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 15
                    text = "BackSquareCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 16
                    text = "BackFittedHood"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 17
                    text = "BackHood"
                    PlaceDrawingSymbolBP(text, Origin)
                ' Ribbing picks its back symbol from FNeckline: 1 gives jewel ribbing, 3 or 16
                ' gives V-neck ribbing, and anything else gives plain ribbing. For example,
                ' CollarStyle 29 with FNeckline 16 places BackVNeckRibbing.
                Case Is = 29
                    Select Case udtStyle.FNeckline
                        Case Is = 1
                            text = "BackJewelRibbing"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 3, 16
                            text = "BackVNeckRibbing"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Else
                            text = "BackRibbing"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
                Case Is = 18
                    text = "BackVNeckCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 19
                    text = "BackSailor"
                    PlaceDrawingSymbolBP(text, Origin)
                ' For the inset sailor, the back symbol name has no "Back" prefix. The front pass
                ' uses FOpenSailorInset.
                Case Is = 20
                    text = "InsetSailor"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 21
                    text = "BackItalianCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 22
                    text = "BackFlounce"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 23
                    text = "BackBellCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 24
                    text = "BackScoopCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 25
                    text = "BackSquareNeckCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 30
                    text = "BackDarted"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 40
                    text = "BackFlared"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 33
                    text = "TriangleDrape"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 34
                    text = "BackMockFlat"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 35
                    text = "BackGathered"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 36
                    text = "BackStandFall"
                    PlaceDrawingSymbolBP(text, Origin)
                ' CollarStyle 26 chooses the lapel by NotchType: 1 gives plain, 2 gives clover,
                ' and 3 gives peaked. Any other NotchType places no back lapel.
                Case Is = 26
                    Select Case udtStyle.NotchType
                        Case Is = 1
                            text = "BackLapel"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 2
                            text = "BackLapelClover"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 3
                            text = "BackLapelPeaked"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
                ' CollarStyle 27 repeats the shawl selection used for FNeckline 12, driven by
                ' ShawlType and then NotchType, but here it is reached through the collar code.
                Case Is = 27
                    Select Case udtStyle.ShawlType
                        Case Is = 1
                            text = "BackShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 2
                            text = "BackWingShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 3
                            Select Case udtStyle.NotchType
                                Case Is = 1
                                    text = "BackVNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                                Case Is = 2
                                    text = "BackSquareNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                                Case Is = 3
                                    text = "BackRoundNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                            End Select
                        Case Is = 4
                            text = "BackScallopedShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
                Case Is = 28
                    text = "BackRevere"
                    PlaceDrawingSymbolBP(text, Origin)
            End Select
            ' Second collar pass: front-view symbols. It covers exactly the same CollarStyle
            ' values as the back pass, so a collar either gets both views or neither. The
            ' exception is the nested cases, where an unlisted sub-code drops both views.
            Select Case udtStyle.CollarStyle
                Case Is = 1    ' ** Collar.
                    Select Case udtStyle.CollarStyleLine
                        Case Is = 1
                            text = "FOpenConvertible"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 2
                            text = "FOpenWingTip"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 3
                            text = "FOpenScallopedCollar"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
                Case Is = 2
                    text = "FOpenConvertible"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 3
                    text = "FOpenDressShirt"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 4
                    text = "FOpenMandarin"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 5
                    text = "FOpenBand"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 6
                    text = "FOpenNehru"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 37
                    text = "FOpenSport"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 7
                    text = "FOpenWingTip"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 8
                    text = "FOpenKnitBand"
                    PlaceDrawingSymbolBP(text, Origin)
                ' The turtleneck front pass places the back-view name again, so CollarStyle 9
                ' places BackTurtleNeck twice and no FOpen symbol.
                Case Is = 9
                    text = "BackTurtleNeck"
                    PlaceDrawingSymbolBP(text, Origin)
                ' Unlike the back pass, the front tie collar ignores FNeckline, so FNeckline 28
                ' changes only the back view.
                Case Is = 10
                    text = "FOpenTieCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 32
                    text = "FOpenWrappedTieCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 11
                    text = "TabCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 12
                    text = "FOpenRuffle"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 13
                    text = "FOpenFlat"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 14
                    text = "FOpenPeterPan"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 15
                    text = "FOpenSquareCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 16
                    text = "FOpenFittedHood"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 17
                    text = "FOpenHood"
                    PlaceDrawingSymbolBP(text, Origin)
                ' The ribbing front reuses the back-view ribbing names for FNeckline 1, 3 and 16,
                ' so those symbols are placed twice. Only the plain ribbing has a distinct front
                ' symbol.
                Case Is = 29
                    Select Case udtStyle.FNeckline
                        Case Is = 1
                            text = "BackJewelRibbing"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 3, 16
                            text = "BackVNeckRibbing"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Else
                            text = "FOpenRibbing"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
                Case Is = 18
                    text = "FOpenVNeckCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 19
                    text = "FOpenSailor"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 20
                    text = "FOpenSailorInset"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 21
                    text = "FOpenItalianCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 22
                    text = "FOpenFlounce"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 23
                    text = "FOpenBell"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 24
                    text = "FOpenScoopCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 25
                    text = "FOpenSquareNeckCollar"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 30
                    text = "FOpenDarted"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 40
                    text = "FOpenFlared"
                    PlaceDrawingSymbolBP(text, Origin)
                ' TriangleDrape is placed under the same name in both passes, like TabCollar.
                Case Is = 33
                    text = "TriangleDrape"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 34
                    text = "FOpenMockFlat"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 35
                    text = "FOpenGathered"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 36
                    text = "FOpenStandFall"
                    PlaceDrawingSymbolBP(text, Origin)
                Case Is = 26
                    Select Case udtStyle.NotchType
                        Case Is = 1
                            text = "FOpenLapel"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 2
                            text = "FOpenLapelClover"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 3
                            text = "FOpenLapelPeaked"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
                Case Is = 27
                    Select Case udtStyle.ShawlType
                        Case Is = 1
                            text = "FOpenShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 2
                            text = "FOpenWingShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                        Case Is = 3
                            Select Case udtStyle.NotchType
                                Case Is = 1
                                    text = "FOpenVNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                                Case Is = 2
                                    text = "FOpenSquareNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                                Case Is = 3
                                    text = "FOpenRoundNotchShawl"
                                    PlaceDrawingSymbolBP(text, Origin)
                            End Select
                        Case Is = 4
                            text = "FOpenScallopedShawl"
                            PlaceDrawingSymbolBP(text, Origin)
                    End Select
                ' Revere (28) is the last collar case. Any CollarStyle not matched here or in the
                ' back pass falls through, leaving only the closure and crotch symbols.
                Case Is = 28
                    text = "FOpenRevere"
                    PlaceDrawingSymbolBP(text, Origin)
            End Select
        End If

        ' ** Draw the crotch symbol on the front of the jumpsuit.
        text = "PantCrotch"
        ' This call runs for every style, whatever the closure, neckline or collar values, so the
        ' crotch symbol is always the final placement.
        PlaceDrawingSymbolBP(text, Origin)

    End Sub

#End Region
#End Region

End Module
