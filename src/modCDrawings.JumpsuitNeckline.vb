' Builds the jumpsuit's neckline drawing by placing a series of named drawing symbols, chosen from
' the integer codes in the shared udtStyle record. The routine works in three stages. First it
' places closure symbols chosen by UClosure and ULength. Next it places either a neckline pair
' (back, then front) when CollarStyle is 0, or a collar pair (back, then front) for any other
' CollarStyle. Last it places the crotch symbol, which is placed every time. Every placement goes
' through PlaceDrawingSymbolBP with a symbol name and the same point variable, so the drawing is a
' stack of whole symbols, not computed geometry. A code that matches no Case adds nothing at that
' stage, but later stages still run.
Imports System.Math

Partial Module modCDrawings


    ''' <summary>
    ''' Reads udtStyle and never writes to it. Its only output is the series of PlaceDrawingSymbolBP
    ''' calls, made in the fixed order closure, back, front, crotch. Example: UClosure 11, ULength
    ''' 3, CollarStyle 0, FNeckline 2 and BNeckline 1 place VeeFrontEmpire, BackScoop,
    ''' JewelForScoop, FOpenScoop and PantCrotch, five symbols in that order.
    ''' </summary>
    Private Sub GetJumpsuitNecklineDrawing()
        ' Reused for every placement. It is always assigned just before the call that uses it, so
        ' no name from one branch carries into another.
        Dim sSymbolName As String
        ' Not assigned anywhere in this routine, so each PlaceDrawingSymbolBP call gets this same
        ' variable rather than a position worked out per symbol.
        Dim ptTempPt As Point2d

        ' Closure stage. Only UClosure codes 12 and 11 add symbols here; every other value,
        ' including 0, goes straight on to the neckline or collar stage.
        Select Case udtStyle.UClosure
            ' Closure 12 places three fixed symbols and then one length-dependent diagonal symbol,
            ' so it always places four symbols whatever the neckline. BackJewel and JewelForJewel
            ' can be placed again by the neckline stage. That happens when CollarStyle is 0 and
            ' FNeckline is 1, 24, 25 or 33, and for JewelForJewel only when BNeckline is also 1.
            Case 12
                sSymbolName = "BackJewel"
                PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                sSymbolName = "JewelForJewel"
                PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                sSymbolName = "DiagonalJewel"
                PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                ' ULength 2 or 3 selects the Empire variant. Every other length, including 0 and
                ' any unlisted code, falls to the Waist variant, so this inner choice always
                ' places exactly one symbol.
                Select Case udtStyle.ULength
                    Case 2, 3
                        sSymbolName = "DiagonalEmpire"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    Case Else
                        sSymbolName = "DiagonalWaist"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                End Select

            ' Closure 11 places a single symbol and uses the same length split as closure 12:
            ' lengths 2 and 3 give VeeFrontEmpire, and anything else gives VeeFrontWaist.
            Case 11
                Select Case udtStyle.ULength
                    Case 2, 3
                        sSymbolName = "VeeFrontEmpire"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    Case Else
                        sSymbolName = "VeeFrontWaist"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                End Select

        End Select

        'Draw Neckline Back
        If udtStyle.CollarStyle = 0 Then
            ' Reached only when CollarStyle is 0, so the neckline itself is drawn instead of a
            ' collar. This Select places the back neckline and the next Select places the front,
            ' so back symbols always come before front symbols in placement order.
            Select Case udtStyle.FNeckline
                ' Codes 1, 24, 25 and 33 all share the jewel back. They differ only in the front
                ' stage, where StyleName can suppress the front symbol.
                Case 1, 24, 25, 33
                    sSymbolName = "BackJewel"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    ' When BNeckline is 1, a matching jewel piece for the specific front shape is
                    ' added. The same test recurs for scoop, V-neck, curved vee, sweetheart, Taj,
                    ' square, triangle and keyhole, and for diamond in the front stage. Boat, vee
                    ' boat, funnel, built-up, draped, lapel, shawl and wrap never check BNeckline,
                    ' so the flag has no effect for them.
                    If udtStyle.BNeckline = 1 Then
                        sSymbolName = "JewelForJewel"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If

                Case 2
                    sSymbolName = "BackScoop"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    If udtStyle.BNeckline = 1 Then
                        sSymbolName = "JewelForScoop"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If

                Case 3
                    sSymbolName = "BackVNeck"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    If udtStyle.BNeckline = 1 Then
                        sSymbolName = "JewelForVNeck"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If

                Case 16
                    sSymbolName = "BackCurvedVee"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    If udtStyle.BNeckline = 1 Then
                        sSymbolName = "JewelForCurvedVee"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If

                ' Boat code 4 and vee boat code 17 place only their back symbol here, whatever
                ' BNeckline holds.
                Case 4
                    sSymbolName = "BackBoat"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 17
                    sSymbolName = "BackVeeBoat"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 5
                    sSymbolName = "BackSweetheart"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    If udtStyle.BNeckline = 1 Then
                        sSymbolName = "JewelForSweetheart"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If

                ' Taj reuses the sweetheart jewel piece instead of a Taj-specific one. In the
                ' front stage, code 27 is grouped with 5, so a Taj neckline differs from a
                ' sweetheart only in its back symbol.
                Case 27
                    sSymbolName = "BackTaj"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    If udtStyle.BNeckline = 1 Then
                        sSymbolName = "JewelForSweetheart"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If

                Case 6
                    sSymbolName = "BackSquare"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    If udtStyle.BNeckline = 1 Then
                        sSymbolName = "JewelForSquare"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If

                Case 7
                    sSymbolName = "BackFunnel"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                ' Built-up code 15 places ZipBuiltUp at the back and FOpenBuiltUp at the front;
                ' the two names follow different patterns.
                Case 15
                    sSymbolName = "ZipBuiltUp"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                ' DrapedNeck is used for both the back and the front of code 8, so this neckline
                ' places the same symbol name twice.
                Case 8
                    sSymbolName = "DrapedNeck"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 9
                    sSymbolName = "BackTriangle"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    If udtStyle.BNeckline = 1 Then
                        sSymbolName = "JewelForTriangle"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If

                Case 10
                    sSymbolName = "BackKeyhole"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    If udtStyle.BNeckline = 1 Then
                        sSymbolName = "JewelForKeyhole"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If

                ' Lapel code 11 places BackLapel here and FOpenLapel in the front stage. These are
                ' the same two names collar 26 places when NotchType is 1.
                Case 11
                    sSymbolName = "BackLapel"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 12
                    ' Shawl code 12 branches on ShawlType 1 to 4, and type 3 branches again on
                    ' NotchType 1 to 3. A ShawlType outside 1 to 4, or ShawlType 3 with a
                    ' NotchType outside 1 to 3, places no back symbol. The same tree is repeated
                    ' for the front and again for collar code 27, and it gives identical names
                    ' each time.
                    Select Case udtStyle.ShawlType
                        Case 1
                            sSymbolName = "BackShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 2
                            sSymbolName = "BackWingShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 3
                            Select Case udtStyle.NotchType
                                Case 1
                                    sSymbolName = "BackVNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                                Case 2
                                    sSymbolName = "BackSquareNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                                Case 3
                                    sSymbolName = "BackRoundNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                            End Select
                        Case 4
                            sSymbolName = "BackScallopedShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End Select

                ' Wrap code 14 places WrapNeck only here. The front stage has no case for 14, so
                ' no front symbol is added for it.
                Case 14
                    sSymbolName = "WrapNeck"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

            End Select

            '              Front Neckline
            Select Case udtStyle.FNeckline
                ' Front neckline stage, driven by the same FNeckline code as the back. It also
                ' handles codes 22, 23, 18 and 19, which have no back case above and so draw only
                ' a front symbol.
                Case 1, 24, 25, 33
                    ' When StyleName equals "Deco", the jewel group places no front symbol at all.
                    ' Any other StyleName falls to the Else and draws FOpenJewel.
                    If udtStyle.StyleName = "Deco" Then

                    Else
                        sSymbolName = "FOpenJewel"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If


                Case 2
                    sSymbolName = "FOpenScoop"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 3
                    sSymbolName = "FOpenVNeck"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 16
                    sSymbolName = "FOpenCurvedVee"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 4
                    sSymbolName = "FOpenBoat"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 17
                    sSymbolName = "FOpenVeeBoat"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                ' Sweetheart 5 and Taj 27 share this one front symbol.
                Case 5, 27
                    sSymbolName = "FOpenSweetheart"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 6
                    sSymbolName = "FOpenSquare"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 7
                    sSymbolName = "FOpenFunnel"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 15
                    sSymbolName = "FOpenBuiltUp"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 8
                    sSymbolName = "DrapedNeck"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 9
                    sSymbolName = "FOpenTriangle"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 10
                    sSymbolName = "FOpenKeyhole"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                ' Codes 22 and 23 each place a single front-stage symbol and nothing at the back.
                Case 22
                    sSymbolName = "SngStraight"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 23
                    sSymbolName = "SngSabrina"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 18
                    sSymbolName = "SngDiamond"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    ' Diamond 18 is the only front case with a BNeckline jewel piece. It has no
                    ' back case, so this is the only place its jewel piece can be placed.
                    If udtStyle.BNeckline = 1 Then
                        sSymbolName = "JewelForDiamond"
                        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End If

                Case 19
                    sSymbolName = "SngHorseshoe"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 11
                    sSymbolName = "FOpenLapel"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 12
                    Select Case udtStyle.ShawlType
                        Case 1
                            sSymbolName = "FOpenShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 2
                            sSymbolName = "FOpenWingShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 3
                            Select Case udtStyle.NotchType
                                Case 1
                                    sSymbolName = "FOpenVNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                                Case 2
                                    sSymbolName = "FOpenSquareNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                                Case 3
                                    sSymbolName = "FOpenRoundNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                            End Select
                        Case 4
                            sSymbolName = "FOpenScallopedShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End Select

            End Select
        Else
            ' Collar stage, reached for any nonzero CollarStyle. This Select places the back
            ' collar symbol and the next one places the front, in the same back-then-front order
            ' as the neckline stage. FNeckline is checked here only for collar codes 10 and 29.
            Select Case udtStyle.CollarStyle
                Case 1
                    Select Case udtStyle.CollarStyleLine
                        Case 1
                            sSymbolName = "BackConvertible"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 2
                            sSymbolName = "BackWingTip"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 3
                            sSymbolName = "BackScallopedCollar"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End Select

                ' Collar 2 places the same back and front names as collar 1 with CollarStyleLine
                ' 1.
                Case 2
                    sSymbolName = "BackConvertible"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 3
                    sSymbolName = "BackDressShirt"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 4
                    sSymbolName = "BackMandarin"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 5
                    sSymbolName = "BackBand"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 6
                    sSymbolName = "BackNehru"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 37
                    sSymbolName = "BackSport"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                ' Collar 7 places the same back and front names as collar 1 with CollarStyleLine
                ' 2.
                Case 7
                    sSymbolName = "BackWingTip"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 8
                    sSymbolName = "BackKnitBand"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 9
                    sSymbolName = "BackTurtleNeck"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 10
                    ' Both branches place BackTieCollar first. Only FNeckline 28 adds
                    ' BackForJeweled on top, and any other neckline code leaves BackTieCollar
                    ' alone.
                    Select Case udtStyle.FNeckline
                        Case 28
                            sSymbolName = "BackTieCollar"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                            sSymbolName = "BackForJeweled"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case Else
                            sSymbolName = "BackTieCollar"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End Select

                Case 32
                    sSymbolName = "BackWrapTieCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 11
                    sSymbolName = "TabCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 12
                    sSymbolName = "BackRuffle"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 13
                    sSymbolName = "BackFlat"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 14
                    sSymbolName = "BackPeterPan"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 15
                    sSymbolName = "BackSquareCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 16
                    sSymbolName = "BackFittedHood"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 17
                    sSymbolName = "BackHood"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 29
                    ' Ribbing collar 29 chooses its back by FNeckline: 1 gives the jewel ribbing,
                    ' 3 or 16 the V-neck ribbing, and every other code, including 0, the plain
                    ' BackRibbing.
                    Select Case udtStyle.FNeckline
                        Case 1
                            sSymbolName = "BackJewelRibbing"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 3, 16
                            sSymbolName = "BackVNeckRibbing"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case Else
                            sSymbolName = "BackRibbing"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End Select

                Case 18
                    sSymbolName = "BackVNeckCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 19
                    sSymbolName = "BackSailor"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 20
                    ' The sailor inset back uses InsetSailor while the front uses
                    ' FOpenSailorInset. The names do not follow one pattern, so both must exist as
                    ' written.
                    sSymbolName = "InsetSailor"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 21
                    sSymbolName = "BackItalianCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 22
                    sSymbolName = "BackFlounce"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 23
                    sSymbolName = "BackBellCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 24
                    sSymbolName = "BackScoopCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 25
                    sSymbolName = "BackSquareNeckCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 30
                    sSymbolName = "BackDarted"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 40
                    sSymbolName = "BackFlared"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 33
                    sSymbolName = "TriangleDrape"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 34
                    sSymbolName = "BackMockFlat"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 35
                    sSymbolName = "BackGathered"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 36
                    sSymbolName = "BackStandFall"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 26
                    ' Lapel collar 26 branches on NotchType alone and ignores ShawlType. A
                    ' NotchType outside 1 to 3 places nothing.
                    Select Case udtStyle.NotchType
                        Case 1
                            sSymbolName = "BackLapel"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 2
                            sSymbolName = "BackLapelClover"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 3
                            sSymbolName = "BackLapelPeaked"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End Select

                Case 27
                    ' Collar 27 repeats the shawl tree used by FNeckline 12 and places the same
                    ' back names. A shawl drawn as a collar therefore matches one drawn as a
                    ' neckline at the back.
                    Select Case udtStyle.ShawlType
                        Case 1
                            sSymbolName = "BackShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 2
                            sSymbolName = "BackWingShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 3
                            Select Case udtStyle.NotchType
                                Case 1
                                    sSymbolName = "BackVNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                                Case 2
                                    sSymbolName = "BackSquareNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                                Case 3
                                    sSymbolName = "BackRoundNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                            End Select
                        Case 4
                            sSymbolName = "BackScallopedShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End Select

                Case 28
                    ' Here 28 is a CollarStyle value, separate from the FNeckline 28 tested under
                    ' the tie collar.
                    sSymbolName = "BackRevere"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

            End Select

            ' Front collar stage, using the same CollarStyle code and the same nested keys as the
            ' back stage. Each back branch above has a front counterpart here, so a change to one
            ' usually needs a matching change to the other.
            Select Case udtStyle.CollarStyle
                Case 1
                    ' As at the back, CollarStyleLine 1 to 3 selects the variant, and any other
                    ' value places no front collar symbol.
                    Select Case udtStyle.CollarStyleLine
                        Case 1
                            sSymbolName = "FOpenConvertible"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                        Case 2
                            sSymbolName = "FOpenWingTip"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                        Case 3
                            sSymbolName = "FOpenScallopedCollar"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                    End Select

                Case 2
                    sSymbolName = "FOpenConvertible"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 3
                    sSymbolName = "FOpenDressShirt"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 4
                    sSymbolName = "FOpenMandarin"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 5
                    sSymbolName = "FOpenBand"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 6
                    sSymbolName = "FOpenNehru"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 37
                    sSymbolName = "FOpenSport"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 7
                    sSymbolName = "FOpenWingTip"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 8
                    sSymbolName = "FOpenKnitBand"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 9
                    ' Turtleneck places BackTurtleNeck again for the front, so code 9 draws the
                    ' same symbol name twice. TabCollar for code 11 and TriangleDrape for code 33
                    ' do the same.
                    sSymbolName = "BackTurtleNeck"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 10
                    ' Unlike the back stage, the front tie collar does not check FNeckline 28, so
                    ' it always places FOpenTieCollar alone.
                    sSymbolName = "FOpenTieCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 32
                    ' The front name here spells Wrapped, while the back uses BackWrapTieCollar.
                    ' Both names are used exactly as written.
                    sSymbolName = "FOpenWrappedTieCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 11
                    sSymbolName = "TabCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 12
                    sSymbolName = "FOpenRuffle"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 13
                    sSymbolName = "FOpenFlat"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 14
                    sSymbolName = "FOpenPeterPan"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 15
                    sSymbolName = "FOpenSquareCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 16
                    sSymbolName = "FOpenFittedHood"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 17
                    sSymbolName = "FOpenHood"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 29
                    ' Front ribbing reuses the back ribbing names for FNeckline 1 and for 3 or 16,
                    ' so those codes place the same ribbing symbol twice. Only the other codes get
                    ' the front-specific FOpenRibbing. Example: CollarStyle 29 with FNeckline 16
                    ' places BackVNeckRibbing in both stages, then PantCrotch.
                    Select Case udtStyle.FNeckline
                        Case 1
                            sSymbolName = "BackJewelRibbing"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 3, 16
                            sSymbolName = "BackVNeckRibbing"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case Else
                            sSymbolName = "FOpenRibbing"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End Select

                Case 18
                    sSymbolName = "FOpenVNeckCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 19
                    sSymbolName = "FOpenSailor"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 20
                    sSymbolName = "FOpenSailorInset"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 21
                    sSymbolName = "FOpenItalianCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 22
                    sSymbolName = "FOpenFlounce"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 23
                    ' The bell collar front is named FOpenBell, which does not follow the back's
                    ' BackBellCollar pattern.
                    sSymbolName = "FOpenBell"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 24
                    sSymbolName = "FOpenScoopCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 25
                    sSymbolName = "FOpenSquareNeckCollar"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 30
                    sSymbolName = "FOpenDarted"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 40
                    sSymbolName = "FOpenFlared"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 33
                    sSymbolName = "TriangleDrape"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 34
                    sSymbolName = "FOpenMockFlat"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 35
                    sSymbolName = "FOpenGathered"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 36
                    sSymbolName = "FOpenStandFall"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

                Case 26
                    ' Front lapel choices mirror the back: NotchType 1 gives FOpenLapel, which is
                    ' also the front for neckline code 11. NotchType 2 and 3 give the clover and
                    ' peaked variants.
                    Select Case udtStyle.NotchType
                        Case 1
                            sSymbolName = "FOpenLapel"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 2
                            sSymbolName = "FOpenLapelClover"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 3
                            sSymbolName = "FOpenLapelPeaked"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End Select

                Case 27
                    ' Front shawl tree, matching the back one under collar 27. Example: ShawlType
                    ' 3 with NotchType 2 places BackSquareNotchShawl above and
                    ' FOpenSquareNotchShawl here. ShawlType 3 with NotchType 4 places neither.
                    Select Case udtStyle.ShawlType
                        Case 1
                            sSymbolName = "FOpenShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 2
                            sSymbolName = "FOpenWingShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                        Case 3
                            Select Case udtStyle.NotchType
                                Case 1
                                    sSymbolName = "FOpenVNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                                Case 2
                                    sSymbolName = "FOpenSquareNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                                Case 3
                                    sSymbolName = "FOpenRoundNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                            End Select
                        Case 4
                            sSymbolName = "FOpenScallopedShawl"
                            PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
                    End Select

                Case 28
                    ' Revere collar 28 pairs with BackRevere from the back stage. Neither branch
                    ' reads FNeckline, ShawlType or NotchType.
                    sSymbolName = "FOpenRevere"
                    PlaceDrawingSymbolBP(sSymbolName, ptTempPt)
            End Select


        End If

        ' Placed for every combination of codes, after whichever neckline or collar stage ran, so
        ' it is always the last symbol placed.
        sSymbolName = "PantCrotch"
        PlaceDrawingSymbolBP(sSymbolName, ptTempPt)

    End Sub
End Module
