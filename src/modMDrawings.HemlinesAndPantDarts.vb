' Chooses named drawing symbols for lower-garment details (lower pockets, front darts or pleats,
' hem shapes, pant hemlines and leotard leg cuts) and places each one through
' PlaceDrawingSymbolBP. Each routine reads the shared style and setting records (udtStyleText,
' udtStyle, udtSetting) and globals such as giGarmentType and gdSideseam, and maps their codes to
' a symbol name through nested Select Case blocks. A code that matches no case places nothing, and
' no routine reports that. Most paths place one symbol, but the pleat path in GetPantFrontDarts
' can place a second one for leg length or leg style.
Partial Module modMDrawings

    ' Instances -------------------------------------------------------------------------------

    ' Functions -------------------------------------------------------------------------------

    Private Sub GetLowerPocketDrawing()

        ' This point is never assigned here, so every pocket symbol is placed with the variable's
        ' default value.
        Dim dpP0 As Point2d
        Dim sSymbolName As String

        ' The pocket choice is matched as text, not as a code. "Inseam" and "Control" share one
        ' symbol, and any other text, including an empty string, draws no pocket.
        Select Case udtStyleText.LPocket

            Case "Zip Pouch" : sSymbolName = "LZipPouch" : PlaceDrawingSymbolBP(sSymbolName, dpP0)
            Case "Welt" : sSymbolName = "LWelt" : PlaceDrawingSymbolBP(sSymbolName, dpP0)
            Case "Slash" : sSymbolName = "SlashPocket" : PlaceDrawingSymbolBP(sSymbolName, dpP0)
            Case "Inseam", "Control" : sSymbolName = "InseamPocket" : PlaceDrawingSymbolBP(sSymbolName, dpP0)
            Case "Trouser" : sSymbolName = "TrouserPocket" : PlaceDrawingSymbolBP(sSymbolName, dpP0)
            Case "Western" : sSymbolName = "WesternPocket" : PlaceDrawingSymbolBP(sSymbolName, dpP0)
            Case "Scoop" : sSymbolName = "ScoopPocket" : PlaceDrawingSymbolBP(sSymbolName, dpP0)
            Case "Jeans" : sSymbolName = "JeansPocket" : PlaceDrawingSymbolBP(sSymbolName, dpP0)
        End Select

    End Sub

    Private Sub GetPantFrontDarts()

        Dim LenOption As Integer

        ' The length option is read once up front but is only used on the pleat path.
        LenOption = udtStyle.PantLenOption

        ' LDarts 1 draws darts and 2 draws pleats. Any other value leaves the front plain and ends
        ' the routine at Exit Sub. SymbolName and dpP0 are not declared in this routine, so they
        ' are shared module-level variables.
        Select Case udtStyle.LDarts

            Case 1 ' darts

                ' A positive SsDrop selects the Hip variants. Zero or a negative drop uses the
                ' plain waist-dart symbols.
                If udtSetting.SsDrop > 0 Then ' there is diff between front & back hip measurement

                    ' Only one to three front waist darts have symbols. Any other count draws
                    ' nothing, even though darts are selected.
                    Select Case udtStyle.NumFWaistDarts
                        Case 1 : SymbolName = "HipWaistDart1" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 : SymbolName = "HipWaistDart2" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 : SymbolName = "HipWaistDart3" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Else

                    Select Case udtStyle.NumFWaistDarts
                        Case 1 : SymbolName = "WaistDart1" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 : SymbolName = "WaistDart2" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 : SymbolName = "WaistDart3" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                End If

            ' Pleats always draw a pleat symbol first, then may add a second symbol for leg
            ' length.
            Case 2 ' pleats

                If udtSetting.SsDrop > 0 Then ' there is diff between front & back hip measurement
                    SymbolName = "HipWaistPleats" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "Pleats" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

                ' When ULength is 2, only the pleat symbol is placed and the length option is
                ' ignored.
                If udtStyle.ULength <> 2 Then

                    ' Options 1 to 4 draw a fixed length symbol. Option 5 depends on leg style, so
                    ' it jumps to the block after Exit Sub.
                    Select Case LenOption
                        Case 1 : SymbolName = "TrousersShorts" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 : SymbolName = "TrousersBermuda" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 : SymbolName = "TrousersKnee" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 : SymbolName = "TrousersCapri" : PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 5 : GoTo CheckPantStyle
                    End Select

                End If

        End Select

        ' Without this exit, every path would fall through into the leg-style block and place an
        ' extra symbol.
        Exit Sub

' This label is reached only by the GoTo for length option 5 with pleats.
CheckPantStyle:

        ' Leg styles 2 and 4 both map to the same "Trousers" symbol. Leg styles outside 1 to 5
        ' draw nothing.
        Select Case udtStyle.PantLegStyle
            Case 2 : SymbolName = "Trousers" : PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 1 : SymbolName = "TrousersSlim" : PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 3 : SymbolName = "TrousersFlared" : PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 5 : SymbolName = "TrousersBootCut" : PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 4 : SymbolName = "Trousers" : PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

    End Sub

    Private Sub GetHemShapeDrawing()

        ' LenType ranks the garment length: 1 is short, 2 is knee and 3 is long. Every hem symbol
        ' below has one variant per rank.
        Dim LenType As Integer

        Select Case giGarmentType

            ' Garment type 2 is always treated as short, whatever its finished length.
            Case 2 : LenType = 1

            Case Else

                ' The long threshold is the midpoint between knee depth and side seam. For
                ' example, with gdSideseam 40 and KneeDepth 24, the threshold is 40 - 8 = 32. A
                ' FinLength of 35 gives 3, 28 gives 2 and 20 gives 1. Lengths exactly 24 or
                ' exactly 32 count as knee.
                If udtSetting.FinLength > (gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2) Then
                    LenType = 3
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= (gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2) Then
                    LenType = 2
                Else
                    LenType = 1
                End If

        End Select

        ' HemShape 2, 3 and 4 have their own symbol families. Every other value, including 0 and
        ' 1, falls to the straight or flared hem below.
        Select Case udtStyle.HemShape

            Case 2 ' shirt tail

                ' HemlineSweep 1 picks the unflared symbols and 2 the flared ones. Other sweep
                ' values draw no hem. In each block the name is chosen first and placed once after
                ' End Select, on the same line.
                Select Case udtStyle.HemlineSweep

                    Case 1
                        Select Case LenType
                            Case 3 : SymbolName = "ShirtTailFrontLong"
                            Case 2 : SymbolName = "ShirtTailFrontKnee"
                            Case Else : SymbolName = "ShirtTailFront"
                        End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        Select Case LenType
                            Case 3 : SymbolName = "ShirtTailFrontFlaredLong"
                            Case 2 : SymbolName = "ShirtTailFrontFlaredKnee"
                            Case Else : SymbolName = "ShirtTailFrontFlared"
                        End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 3 ' weskit

                ' Front dart codes 1 to 4 pick the Gored weskit symbols. Any other value,
                ' including 0, picks the plain weskit.
                Select Case udtStyle.FDarts

                    Case 1, 2, 3, 4

                        Select Case LenType
                            Case 3 : SymbolName = "WeskitGoredLong"
                            Case 2 : SymbolName = "WeskitGoredKnee"
                            Case Else : SymbolName = "WeskitGoredShort"
                        End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else

                        Select Case LenType
                            Case 3 : SymbolName = "WeskitLong"
                            Case 2 : SymbolName = "WeskitKnee"
                            Case Else : SymbolName = "WeskitShort"
                        End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case 4 ' round

                Select Case udtStyle.HemlineSweep

                    Case 1

                        ' UClosure 1, 2 and 3 select the Sng, Dbl and Zip symbol families. Any
                        ' other closure value draws no round hem.
                        Select Case udtStyle.UClosure
                            Case 1
                                Select Case LenType
                                    Case 3 : SymbolName = "SngRoundFrontLong"
                                    Case 2 : SymbolName = "SngRoundFrontKnee"
                                    Case Else : SymbolName = "SngRoundFront"
                                End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                Select Case LenType
                                    Case 3 : SymbolName = "DblRoundFrontLong"
                                    Case 2 : SymbolName = "DblRoundFrontKnee"
                                    Case Else : SymbolName = "DblRoundFront"
                                End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                Select Case LenType
                                    Case 3 : SymbolName = "ZipRoundFrontLong"
                                    Case 2 : SymbolName = "ZipRoundFrontKnee"
                                    Case Else : SymbolName = "ZipRoundFront"
                                End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2

                        ' This follows the same closure split as the unflared round hem, but with
                        ' the flared name series.
                        Select Case udtStyle.UClosure
                            Case 1
                                Select Case LenType
                                    Case 3 : SymbolName = "SngRndFrontFlaredLong"
                                    Case 2 : SymbolName = "SngRndFrontFlaredKnee"
                                    Case Else : SymbolName = "SngRndFrontFlared"
                                End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                Select Case LenType
                                    Case 3 : SymbolName = "DblRndFrontFlaredLong"
                                    Case 2 : SymbolName = "DblRndFrontFlaredKnee"
                                    Case Else : SymbolName = "DblRndFrontFlared"
                                End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                Select Case LenType
                                    Case 3 : SymbolName = "ZipRndFrontFlaredLong"
                                    Case 2 : SymbolName = "ZipRndFrontFlaredKnee"
                                    Case Else : SymbolName = "ZipRndFrontFlared"
                                End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' The default shape needs only the sweep and the length rank. A sweep other than 1 or
            ' 2 still draws nothing.
            Case Else

                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case LenType
                            Case 3 : SymbolName = "StraightHemLong"
                            Case 2 : SymbolName = "StraightHemKnee"
                            Case Else : SymbolName = "StraightHemShort"
                        End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        Select Case LenType
                            Case 3 : SymbolName = "FlaredHemLong"
                            Case 2 : SymbolName = "FlaredHemKnee"
                            Case Else : SymbolName = "FlaredHemShort"
                        End Select : PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

    End Sub

    Private Sub GetPantsHemlineDrawing()

        Dim sSymbolName As String
        ' dp0 is never assigned, so all pant hem symbols get the variable's default point.
        Dim dp0 As Point2d
        Dim LenOption As Integer

        LenOption = udtStyle.PantLenOption

        ' PantsHemline 0 is plain, 1 stirrups, 2 band and 3 cuffs. Other codes draw no hemline.
        Select Case udtStyle.PantsHemline

            Case 0 ' plain

                ' Length options 1 to 3 have one fixed symbol each. Capri (4) and full length (5)
                ' also depend on leg style.
                Select Case LenOption

                    Case 1 : sSymbolName = "ShortsHem" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                    Case 2 : sSymbolName = "BermudaHem" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                    Case 3 : sSymbolName = "KneeHem" : PlaceDrawingSymbolBP(sSymbolName, dp0)

                    Case 4

                        ' The leg style codes here follow the mapping used for trousers: 1 slim, 2
                        ' the default, 3 flared, 4 straight and 5 boot cut.
                        Select Case udtStyle.PantLegStyle
                            Case 2 : sSymbolName = "CapriHem" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 1 : sSymbolName = "SlimCapriHem" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 3 : sSymbolName = "FlaredCapriHem" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 5 : sSymbolName = "BootCutCapriHem" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 4 : sSymbolName = "StraightCapriHem" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                        End Select

                    Case 5

                        Select Case udtStyle.PantLegStyle
                            ' Leg style 2 becomes "TaperedHemLong" at full length, while at Capri
                            ' length the same style uses the unqualified "CapriHem".
                            Case 2 : sSymbolName = "TaperedHemLong" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 1 : sSymbolName = "SlimHemLong" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 3 : sSymbolName = "SlackFlaredHemLong" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 5 : sSymbolName = "BootCutHemLong" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 4 : sSymbolName = "StraightHemLong" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                        End Select

                End Select

            Case 1 ' stirrups

                ' Stirrups ignore the length option and exist only for leg styles 2 and 1. Other
                ' styles draw nothing.
                Select Case udtStyle.PantLegStyle
                    Case 2 : sSymbolName = "TaperedStirrups" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                    Case 1 : sSymbolName = "SlimStirrups" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                End Select


            Case 2 ' band

                ' Band symbols cover every length option, but full length is drawn only for leg
                ' style 4.
                Select Case LenOption

                    Case 1 : sSymbolName = "BandShorts" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                    Case 2 : sSymbolName = "BandBermuda" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                    Case 3 : sSymbolName = "BandKnee" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                    Case 4 : sSymbolName = "BandCapri" : PlaceDrawingSymbolBP(sSymbolName, dp0)

                    Case 5

                        Select Case udtStyle.PantLegStyle
                            Case 4 : sSymbolName = "StraightBand" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                        End Select

                End Select

            Case 3 ' cuffs

                ' Cuffs repeat the plain-hem layout: fixed symbols for options 1 to 4, and a
                ' leg-style choice only at full length.
                Select Case LenOption

                    Case 1 : sSymbolName = "CuffsShorts" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                    Case 2 : sSymbolName = "CuffsBermuda" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                    Case 3 : sSymbolName = "CuffsKnee" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                    Case 4 : sSymbolName = "CuffsCapri" : PlaceDrawingSymbolBP(sSymbolName, dp0)

                    Case 5

                        Select Case udtStyle.PantLegStyle
                            Case 2 : sSymbolName = "TaperedCuffs" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 1 : sSymbolName = "SlimCuffs" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 3 : sSymbolName = "FlaredCuffs" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 5 : sSymbolName = "BootCutCuffs" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                            Case 4 : sSymbolName = "StraightCuffs" : PlaceDrawingSymbolBP(sSymbolName, dp0)
                        End Select

                End Select

        End Select

    End Sub

    Private Sub GetLeotardLegStyleDrawing()

        ' Only leg-cut codes 1 to 4 have symbols. Any other value leaves the leotard leg undrawn.
        Select Case udtStyle.LeotardLegStyle
            Case 1 : SymbolName = "HipCut" : PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2 : SymbolName = "HighCut" : PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 3 : SymbolName = "ThighCut" : PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 4 : SymbolName = "LittleBoy" : PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

    End Sub

End Module
