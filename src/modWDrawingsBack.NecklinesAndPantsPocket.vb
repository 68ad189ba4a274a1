' Chooses back-view drawing symbols for a garment from the current style settings (udtStyle,
' udtStyleText and the module-level iLength) and passes each symbol name to
' PlaceBackDrawingSymbolBP. One routine covers a jumpsuit's neckline or collar, one a back-closure
' extension, and one a pants pocket. None of them returns a value; their only effect is the
' sequence of placement calls. Where a neckline or collar is drawn, a back symbol is usually
' placed first and then its matching "FOpen" symbol, so placement order follows the order of the
' Select blocks.
Imports System.Math

Partial Module modWDrawingsBack
    ''' <summary>
    ''' Places up to two neckline or collar symbols, a back one and then a front-open one, and then
    ''' always places PantCrotch. The same local FOriginBK goes to every call, and this method never
    ''' assigns it itself.
    ''' </summary>
    Friend Sub GetJumpsuitNecklineBackDrawing()
        'WORKS FOR JUMPSUITS
        Dim sInput As String
        Dim FOriginBK As Point2d
        ' A CollarStyle of 0 sends selection through the neckline codes. Any other value goes
        ' through the two collar tables in the Else branch.
        If udtStyle.CollarStyle = 0 Then
            ' FNeckline 11 or 14 forces BackCollar whatever BNeckline holds. For any other
            ' FNeckline, BNeckline picks the back symbol; for example, FNeckline 3 with BNeckline
            ' 2 places BackScoop here and then FOpenScoop below.
            Select Case (udtStyle.FNeckline)
                Case 11, 14
                    sInput = "BackCollar"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case Else
                    ' BNeckline values not listed, such as 0 or 7, place no back symbol here. The
                    ' front-open step below still places FOpenBJewel for them.
                    Select Case udtStyle.BNeckline
                        Case 1
                            sInput = "BJewel"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        Case 2
                            sInput = "BackScoop"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        Case 3
                            sInput = "BackVNeck"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        Case 4
                            sInput = "BackBoat"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        Case 6
                            sInput = "BackSquare"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        Case 5
                            sInput = "BackCurvedVee"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        Case 10
                            sInput = "BBuiltUp"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        ' Codes 10 and 11 share the BBuiltUp symbol, and they share FOpenBBuiltUp
                        ' again in the front-open step.
                        Case 11
                            sInput = "BBuiltUp"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    End Select
            End Select
            ' FNeckline 12 is in this list but not in the first one. So for 12 the back symbol
            ' comes from BNeckline, while the front-open symbol is still FOpenBackCollar.
            Select Case udtStyle.FNeckline
                Case 11, 12, 14
                    sInput = "FOpenBackCollar"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    ' Jumping past the BNeckline select keeps the front-open symbol to exactly
                    ' one. The jump lands at the end of this branch, so PantCrotch is still placed
                    ' afterwards.
                    GoTo GetOut
                Case Else
            End Select
            ' Places the front-open counterpart of the back neckline that was chosen from the same
            ' BNeckline code above.
            Select Case udtStyle.BNeckline
                Case 2
                    sInput = "FOpenScoop"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 3
                    sInput = "FOpenVNeck"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 5
                    sInput = "FOpenCurvedVee"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 6
                    sInput = "FOpenSquare"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 4
                    sInput = "FOpenBoat"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)

                Case 10
                    sInput = "FOpenBBuiltUp"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 11
                    sInput = "FOpenBBuiltUp"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                ' The Else arm catches 1 and every unlisted code, so this path always places a
                ' front-open symbol. For example, BNeckline 7 gets no back symbol but still gets
                ' FOpenBJewel.
                Case Else
                    sInput = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            End Select
' Target of the GoTo above. Reaching it ends the no-collar branch, and control moves on to the
' PantCrotch placement.
GetOut:
        Else
            ' The first collar Select places the back collar symbol and the second places its
            ' front-open counterpart. Collar codes listed in neither Select, such as 31, place no
            ' collar symbol at all.
            Select Case udtStyle.CollarStyle
                Case 1
                    ' For CollarStyle 1 the back symbol depends on CollarStyleLine. Any other line
                    ' value places no back symbol, yet the second Select still places FOpenBFlat
                    ' for CollarStyle 1.
                    Select Case udtStyle.CollarStyleLine
                        Case 1, 2
                            sInput = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        Case 3
                            sInput = "BScalloped"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    End Select
                Case 2, 3, 7, 13, 14, 15, 18, 21, 23, 25, 26, 27 _
                        , 36
                    sInput = "BFlatCollar"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 4, 5, 6, 10
                    sInput = "BackCollar"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 37
                    sInput = "SportBackCollar"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 9
                    sInput = "BTurtleNeck"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 8, 11
                    sInput = "BKnitBand"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 12
                    sInput = "BackRuffle"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                ' Hood codes place the hood first and then the jewel neckline, so each hood code
                ' adds two back symbols.
                Case 16
                    sInput = "BFittedHood"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    sInput = "BJewel"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 17
                    sInput = "BDrapedHood"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    sInput = "BJewel"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 29
                    sInput = "BRibbing"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 19, 20
                    sInput = "BSailor"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 22
                    sInput = "BFlounce"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 24
                    sInput = "BScoopCollar"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 28
                    sInput = "BJewel"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 30
                    sInput = "BDarted"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 40
                    sInput = "BFlared"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 32
                    sInput = "BFlatCollar"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 33
                    sInput = "BJewel"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 34
                    sInput = "BackBoat"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 35
                    sInput = "BGathered"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            End Select
            ' Front-open counterparts, keyed on the same CollarStyle codes as the back Select
            ' above.
            Select Case udtStyle.CollarStyle

                Case 1
                    sInput = "FOpenBFlat"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 2, 3, 7, 13, 14, 15, 18, 21, 23, 25, 26, 27 _
                        , 36
                    sInput = "FOpenBFlat"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 4, 5, 6, 10
                    sInput = "FOpenBackCollar"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 37
                    sInput = "FOpenSport"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                ' Code 9 is grouped with the knit bands here, even though its back symbol above is
                ' BTurtleNeck.
                Case 8, 9, 11
                    sInput = "FOpenBKnitBand"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 12
                    sInput = "FOpenRuffle"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                ' As with the back hoods, the hood symbol is placed before FOpenBJewel. A hood
                ' collar therefore adds four symbols in all across the two Selects.
                Case 16
                    sInput = "FOpenBFittedHood"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    sInput = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 17
                    sInput = "FOpenBDrapedHood"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    sInput = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 29
                    sInput = "FOpenBRibbing"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 19, 20
                    sInput = "FOpenBSailor"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 22
                    sInput = "FOpenBFlounce"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 24
                    sInput = "FOpenBScoopCollar"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 28
                    sInput = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 30
                    sInput = "FOpenBDarted"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 40
                    sInput = "FOpenBFlared"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 32
                    sInput = "FOpenBFlatCollar"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 33
                    sInput = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 34
                    sInput = "FOpenBackBoat"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                Case 35
                    sInput = "FOpenBGathered"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            End Select
        End If
        ' Placed on every path through this method, including after the GoTo. It always comes
        ' after any neckline or collar symbols.
        sInput = "PantCrotch"
        PlaceBackDrawingSymbolBP(sInput, FOriginBK)
    End Sub
    ''' <summary>
    ''' Places the back-closure extension symbols for the back view. Each length step adds one more
    ''' layer on top of the base extension.
    ''' </summary>
    Friend Sub GetNecklineExtensionBackDrawing()
        Dim sInput As String
        Dim FOriginBK As Point2d
        ' BClosure 3 uses the "Sng" set and BClosure 1 uses the "Zip" set. Any other closure value
        ' draws only when BDarts is 4.
        Select Case udtStyle.BClosure
            Case 3
                ' The style name is compared as an exact string. A "Peplum" style places nothing
                ' for closure 3 or closure 1.
                If udtStyle.StyleName <> "Peplum" Then
                    sInput = "SngExtension"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    ' iLength is not declared here. A value of 2 adds the sheath piece, and 3 adds
                    ' the sheath and then the long piece, so iLength 3 places SngExtension,
                    ' SngSheathExtension and SngLongExtension in that order. Any other value
                    ' leaves only the base extension.
                    Select Case iLength
                        Case 2
                            sInput = "SngSheathExtension"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        Case 3
                            sInput = "SngSheathExtension"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            sInput = "SngLongExtension"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    End Select
                End If
            Case 1
                If udtStyle.StyleName <> "Peplum" Then
                    sInput = "ZipperExtension"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    ' The empty Then arm means a "Flounced" style keeps the zipper extension but
                    ' gets no length pieces.
                    If udtStyle.StyleName = "Flounced" Then
                    Else
                        Select Case iLength
                            Case 2
                                sInput = "ZipSheathExtension"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 3
                                sInput = "ZipSheathExtension"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                                sInput = "ZipLongExtension"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        End Select
                    End If
                End If
            Case Else
                ' Only a BDarts value of 4 draws anything for closures other than 1 and 3. Every
                ' other value leaves this call with no placements.
                If udtStyle.BDarts = 4 Then
                    If udtStyle.CollarStyle = 0 Then
                        ' Without a collar, only BNeckline 1 adds a front-open symbol. Every other
                        ' neckline goes straight to OpenExtension.
                        Select Case udtStyle.BNeckline
                            Case 1
                                sInput = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case Else
                        End Select
                    Else
                        ' This table differs from the jumpsuit one. CollarStyle 1 joins the flat
                        ' group without checking CollarStyleLine. Code 9 uses BackTurtleNeck, 31
                        ' maps to FOpenBJewel, 32 uses BackWrapTieCollar and 34 uses
                        ' FOpenBMockFlat. The hood codes place only the hood, with no jewel symbol
                        ' after it.
                        Select Case udtStyle.CollarStyle
                            Case 1, 2, 3, 7, 13, 14, 15, _
                                    18, 21, 23, 25, 26, 27, 36
                                sInput = "FOpenBFlat"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 4, 5, 6, 10
                                sInput = "FOpenBackCollar"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 37
                                sInput = "SportBackCollar"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 8, 11
                                sInput = "FOpenBKnitBand"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 9
                                sInput = "BackTurtleNeck"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 12
                                sInput = "FOpenBRuffle"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 16
                                sInput = "FOpenBFittedHood"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 17
                                sInput = "FOpenBDrapedHood"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 29
                                sInput = "FOpenBRibbing"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 19, 20
                                sInput = "FOpenBSailor"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 22
                                sInput = "FOpenBFlounce"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 28, 31, 33
                                sInput = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 24
                                sInput = "FOpenBScoopCollar"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 30
                                sInput = "FOpenBDarted"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 40
                                sInput = "FOpenBFlared"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 32
                                sInput = "BackWrapTieCollar"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 34
                                sInput = "FOpenBMockFlat"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            Case 35
                                sInput = "FOpenBGathered"
                                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        End Select
                    End If
                    ' Placed whenever BDarts is 4, whether or not a collar or neckline symbol was
                    ' matched. The iLength layering below then follows the same 2 and 3 rule as
                    ' the other closures.
                    sInput = "OpenExtension"
                    PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    Select Case iLength
                        Case 2
                            sInput = "OpenSheathExtension"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                        Case 3
                            sInput = "OpenSheathExtension"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                            sInput = "OpenLongExtension"
                            PlaceBackDrawingSymbolBP(sInput, FOriginBK)
                    End Select
                Else
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Maps the pocket's text name to a single pocket symbol and places it. Unmatched or empty text
    ''' places nothing.
    ''' </summary>
    Friend Sub GetPantsPocketBackDrawing()
        Dim FOriginBK As Point2d
        Dim sInput As String
        ' Matching is on the stored text itself, not on a numeric code, so the spelling must agree
        ' with udtStyleText.UPocket exactly; "Accordian" is matched as spelled.
        Select Case udtStyleText.UPocket
            Case "Jeans Patch"
                sInput = "JeansPatchPkt"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            ' Four different pocket names draw the same LPatch symbol in the back view.
            Case "Patch", "Accordian", "Box", "Cargo"
                sInput = "LPatch"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Welt"
                sInput = "LWelt"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Pleated"
                sInput = "LPleated"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Chevron"
                sInput = "LChevron"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Bellows"
                sInput = "LBellows"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            ' "Gathered" is the one name whose symbol does not follow its own name; it is drawn as
            ' LPouch.
            Case "Gathered"
                sInput = "LPouch"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Tulip"
                sInput = "LTulip"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Round"
                sInput = "LRound"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Slant"
                sInput = "LSlant"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Tucked"
                sInput = "LTucked"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Scalloped"
                sInput = "LScalloped"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Pointed"
                sInput = "LPointed"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Diamond"
                sInput = "LDiamond"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Tab"
                sInput = "LTab"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
            Case "Banded"
                sInput = "LBanded"
                PlaceBackDrawingSymbolBP(sInput, FOriginBK)
        End Select

    End Sub
End Module
