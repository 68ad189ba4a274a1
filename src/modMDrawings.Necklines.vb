Option Strict Off
Option Explicit On

Partial Module modMDrawings

    ''' <summary>
    ''' Picks and places the neckline, collar and diagonal closure symbols for the current
    ''' style, then adds the neckline extension for some garment types. It takes no arguments.
    ''' udtStyle, udtSetting, giGarmentType and gdSideseam must already describe the current
    ''' garment before it is called. Unmatched codes at any level place nothing rather than
    ''' failing.
    ''' </summary>
    Private Sub GetNecklineDrawing()
        'Added garment type 5 for EPS-192
        'Removed jeans from the neck extension.
        '
        Dim minPoint As Point2d
        ' iDepth is 1, 2 or 3 for the short, knee or long diagonal symbol, and 0 when none of
        ' them applies. It is worked out on every call but read only by the closure 12
        ' branches.
        Dim iDepth As Integer
        ' Every branch assigns Symbol immediately before passing it, so no call sees a value
        ' left from an earlier branch. Symbol names are plain string literals, so a misspelt
        ' name still compiles and only shows up at run time.
        Dim Symbol As String

        'Code added to calculate the depth of diagonal pockets
        Select Case giGarmentType
            ' Garment type 5 gets iDepth 0, which matches none of the depth cases below. In
            ' the auto branch it therefore gets no diagonal length symbol. The collared branch
            ' draws DiagonalWaist for it directly instead of reading iDepth.
            Case 5
                ' Setting 0 outright means FinLength, KneeDepth and gdSideseam are not compared at
                ' all for type 5, so its settings have no effect on the diagonal symbol.
                iDepth = 0
            ' Garment type 2 always gets the short symbol, whatever FinLength is.
            Case 2
                ' Under closure 12, a type 2 garment therefore gets DiagonalShort in both the auto
                ' and the collared branch, since neither branch has a type 2 special case.
                iDepth = 1
            ' The finished length is split at KneeDepth and at the midpoint between KneeDepth
            ' and gdSideseam. Example: gdSideseam 40 and KneeDepth 24 give a midpoint of 40 -
            ' (40 - 24) / 2 = 32. FinLength 35 then gives 3, 28 gives 2 and 20 gives 1.
            Case Else
                ' The test is strictly greater than. A FinLength exactly on the midpoint (32
                ' in the example above) falls into the knee band, not the long one.
                If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                    ' Example with gdSideseam 40 and KneeDepth 24: a FinLength of 32.5 is above
                    ' the midpoint of 32 and lands here, so closure 12 will place DiagonalLong.
                    iDepth = 3
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                    ' Both bounds of this band are inclusive: with the example figures, 24 and
                    ' 32 both give 2. The midpoint expression is written out twice, so a
                    ' change to one copy must be made to the other. If KneeDepth is larger
                    ' than gdSideseam, the midpoint lies below KneeDepth and this band is
                    ' empty. Example: gdSideseam 20 and KneeDepth 30 give a midpoint of 25, so
                    ' 27 gives 3 and 24 gives 1.
                    iDepth = 2
                Else
                    ' Anything shorter than KneeDepth gets the short symbol, including a zero
                    ' or negative FinLength.
                    iDepth = 1
                End If
        End Select

        'Auto drawing
        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 38 Then
            ' This is the auto branch, taken only when CollarStyle is 0 or 38. The symbol is
            ' chosen by closure first and then by FNeckline. Each closure uses its own family
            ' of names (Bp, Sng, Dbl, Zip, Hid, Back) for the same neckline codes, so a new
            ' neckline has to be added to every closure that should draw it.
            Select Case udtStyle.UClosure
                ' With closure 8, only necklines 1, 2, 3, 4, 6, 16, 17, 28 and 33 draw
                ' anything. There are no lapel (11) or shawl (12) cases here, so those
                ' necklines draw nothing with this closure.
                Case 8
                    ' FNeckline picks the base symbol, and an unlisted code draws nothing for
                    ' this closure.
                    Select Case udtStyle.FNeckline
                        ' Each FNeckline value appears once in this list, so the order of the
                        ' cases gives no priority; moving a case changes nothing as long as no
                        ' value is listed twice.
                        Case 1
                            ' The front jewel symbol is placed first, so when BNeckline is 1 the
                            ' back-neckline symbol is always placed after it, never alone.
                            Symbol = "BpJewel"
                            ' The same minPoint variable is handed to every placement call in this
                            ' method, and nothing in this method assigns it.
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            ' BNeckline 1 adds a second symbol after the front neckline. Only
                            ' FNeckline 1, 2, 3, 6, 16 and 33 do this. Codes 4, 17, 28, 11 and
                            ' 12 never get the extra symbol in any closure, whatever BNeckline
                            ' holds.
                            If udtStyle.BNeckline = 1 Then
                                ' JewelForJewel carries no closure prefix. Every closure places
                                ' this same name for FNeckline 1 with BNeckline 1, and closure 12
                                ' places it without testing anything.
                                Symbol = "JewelForJewel"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        ' Codes 28, 4 and 17 end with one symbol here. BNeckline is not tested for
                        ' them, so a style with BNeckline 1 on one of these necklines gets no back
                        ' symbol.
                        Case 28
                            Symbol = "BpJeweledVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' Crew 33 and jewel 1 are separate codes with separate back symbols, so in
                        ' this branch a crew neckline never places JewelForJewel.
                        Case 33
                            Symbol = "BpCrew"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                ' Crew (33) pairs with CrewForCrew. The other necklines that
                                ' take a BNeckline symbol pair with a JewelFor symbol named
                                ' after the front neckline.
                                Symbol = "CrewForCrew"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        ' With BNeckline 1, the back symbol is named after the front neckline
                        ' (JewelForScoop here). Each front neckline that takes a back symbol
                        ' therefore needs its own JewelFor symbol in the drawing library.
                        Case 2
                            Symbol = "BpScoop"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                ' This name is the same in every closure that places it, so
                                ' renaming the symbol means changing every closure's scoop case.
                                Symbol = "JewelForScoop"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        ' VNeck 3 is also one of the two codes that turn knit band collar 8 into
                        ' KnitVCollar in the collared branch. A change to its meaning affects both
                        ' branches.
                        Case 3
                            Symbol = "BpVNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForVNeck"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        ' CurvedVee 16 pairs with JewelForCurvedVee, following the same
                        ' front-then-back order as the other necklines with a back symbol.
                        Case 16
                            Symbol = "BpCurvedVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        ' Square 6 is the last of the six necklines (1, 2, 3, 6, 16, 33) that test
                        ' BNeckline in this closure.
                        Case 6
                            Symbol = "BpSquare"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForSquare"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        ' Boat and VeeBoat place only a front symbol, so a style with either
                        ' neckline shows one symbol whatever its back neckline setting.
                        Case 4
                            Symbol = "BpBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 17
                            Symbol = "BpVeeBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)

                    End Select

                ' Closure 12 ignores FNeckline and BNeckline entirely. It always places the
                ' same three jewel and diagonal symbols, then at most one length symbol picked
                ' below. The order of the calls is the order the symbols are placed.
                Case 12
                    ' Closure 12 uses these fixed names in place of a closure prefix. The same
                    ' BackJewel symbol is also placed by the catch-all closures for FNeckline
                    ' 1.
                    Symbol = "BackJewel"
                    ' These calls come before any garment type or depth test. Every closure 12
                    ' garment in the auto branch gets them, even when no length symbol follows.
                    PlaceDrawingSymbolBP(Symbol, minPoint)

                    ' Here the jewel pair is placed unconditionally. In the other closures the
                    ' same pair depends on FNeckline 1 and BNeckline 1.
                    Symbol = "JewelForJewel"
                    PlaceDrawingSymbolBP(Symbol, minPoint)

                    ' DiagonalJewel is placed only from this auto closure 12 path. The collared
                    ' closure 12 path places a length symbol and a Dia collar symbol instead.
                    Symbol = "DiagonalJewel"
                    PlaceDrawingSymbolBP(Symbol, minPoint)

                    ' Garment type 4 differs from the other types only for StyleName "Peplum".
                    ' That style gets the waist symbol instead of one chosen by iDepth. Every
                    ' other garment type 4 style goes through the same depth choice as the
                    ' Case Else below.
                    Select Case giGarmentType
                        ' Only type 4 needs the extra StyleName test. Type 2, type 5 and every
                        ' other type go to the Case Else below with the iDepth worked out at the
                        ' top.
                        Case 4
                            Select Case udtStyle.StyleName

                                ' The match is on the exact StyleName text; any other spelling
                                ' falls through to the depth choice.
                                Case "Peplum"

                                    ' Only garment type 4 with this style reaches
                                    ' DiagonalWaist in the auto branch.
                                    Symbol = "DiagonalWaist"
                                    ' For the Peplum style the iDepth worked out at the top is
                                    ' ignored, so its FinLength has no effect on which diagonal
                                    ' symbol appears.
                                    PlaceDrawingSymbolBP(Symbol, minPoint)

                                Case Else
                                    ' This depth map is written out three times: here, in the Case
                                    ' Else below and in the collared closure 12 path. A new depth
                                    ' or a renamed symbol has to be changed in all three places.
                                    Select Case iDepth
                                        ' Example with gdSideseam 40 and KneeDepth 24: FinLength
                                        ' 20 is below KneeDepth, so iDepth is 1 and this places
                                        ' DiagonalShort.
                                        Case 1
                                            Symbol = "DiagonalShort"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        ' With the same figures, a FinLength from 24 up to 32
                                        ' inclusive gives iDepth 2 and DiagonalKnee.
                                        Case 2
                                            Symbol = "DiagonalKnee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        ' Only a FinLength strictly above the midpoint reaches
                                        ' iDepth 3 and DiagonalLong.
                                        Case 3
                                            Symbol = "DiagonalLong"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select


                            End Select

                        ' Garment type 5 arrives here with iDepth 0 and so places no length
                        ' symbol in this branch. An iDepth outside 1 to 3 also places nothing.
                        Case Else
                            ' Type 2 always arrives here with iDepth 1. Other types arrive with 1,
                            ' 2 or 3 from the FinLength comparison.
                            Select Case iDepth
                                Case 1
                                    Symbol = "DiagonalShort"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "DiagonalKnee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Symbol = "DiagonalLong"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                    End Select
                ' Closure 1 uses the same neckline codes as closure 8 plus lapel 11 and shawl
                ' 12.
                Case 1
                    ' Codes that appear neither as a symbol case nor in the empty list at the end,
                    ' such as 18 to 27 apart from 28, fall out of this Select with nothing placed,
                    ' the same result as the listed no-op codes.
                    Select Case udtStyle.FNeckline
                        Case 28
                            ' The JeweledVee neckline always draws a single symbol; BNeckline
                            ' is not read for it in any closure.
                            Symbol = "SngJeweledVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 1
                            ' The Sng names are closure 1's family. Closure 12's collared fallback
                            ' also places SngJewel, so that symbol can appear for either closure.
                            Symbol = "SngJewel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForJewel"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 33
                            Symbol = "SngCrew"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "CrewForCrew"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 2
                            Symbol = "SngScoop"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForScoop"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 3
                            Symbol = "SngVNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForVNeck"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 16
                            Symbol = "SngCurvedVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 4
                            Symbol = "SngBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 17
                            Symbol = "SngVeeBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 6
                            Symbol = "SngSquare"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForSquare"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        ' Neckline 11 draws a single lapel symbol. Unlike collar 26 in the
                        ' collared branch, NotchType is not read here.
                        Case 11
                            ' The lapel in this branch has a single form. The Clover and Peaked
                            ' variants exist only for collar 26 in the collared branch.
                            Symbol = "SngLapel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' Neckline 12 is resolved in two steps. ShawlType 1 and 2 each map to
                        ' one symbol, and only ShawlType 3 reads NotchType. A ShawlType or
                        ' NotchType outside 1 to 3 places nothing.
                        Case 12
                            Select Case udtStyle.ShawlType
                                Case 1
                                    ' The same SngShawl name is placed by collar 27 in closure 1's
                                    ' collared table, so one symbol serves both the neckline and
                                    ' the collar route.
                                    Symbol = "SngShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "SngWingShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            ' NotchType is shared with collar 26's lapel choice in
                                            ' the collared branch. The same value 1 selects a V
                                            ' notch here and a plain lapel there.
                                            Symbol = "SngVNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "SngSquareNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 3
                                            Symbol = "SngRoundNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        ' These neckline codes are listed but place no symbol, the same result
                        ' as any code not listed at all. A symbol added under one of them
                        ' would appear only for this closure.
                        Case 5
                        Case 7
                        Case 8
                        Case 9
                        Case 10
                        Case 13
                        Case 14
                        Case 15
                    End Select
                ' Closure 2 has the same neckline table as closure 1; only the Dbl prefix
                ' differs.
                Case 2
                    ' Each symbol here is closure 1's Sng name with Dbl in its place. The
                    ' back-neckline names such as CrewForCrew and the JewelFor symbols are
                    ' unchanged from closure 1.
                    Select Case udtStyle.FNeckline
                        Case 28
                            ' As in closure 1, 28 is tested first, but the order has no effect
                            ' because every code is distinct.
                            Symbol = "DblJeweledVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 1
                            Symbol = "DblJewel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForJewel"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 33
                            Symbol = "DblCrew"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "CrewForCrew"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 2
                            Symbol = "DblScoop"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForScoop"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 3
                            Symbol = "DblVNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForVNeck"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 16
                            Symbol = "DblCurvedVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 4
                            Symbol = "DblBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 17
                            Symbol = "DblVeeBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 6
                            Symbol = "DblSquare"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForSquare"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 11
                            Symbol = "DblLapel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 12
                            Select Case udtStyle.ShawlType
                                Case 1
                                    Symbol = "DblShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "DblWingShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            Symbol = "DblVNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "DblSquareNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 3
                                            Symbol = "DblRoundNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        ' As in closure 1, these neckline codes draw nothing with closure 2.
                        Case 5
                        Case 7
                        Case 8
                        Case 9
                        Case 10
                        Case 13
                        Case 14
                        Case 15
                    End Select

                ' Closure 3 has the same neckline table as closure 1, with Zip names.
                Case 3
                    ' The Zip family mirrors the Sng and Dbl tables case for case. Adding a
                    ' neckline to one of these closures without the others leaves that neckline
                    ' drawing nothing for the rest.
                    Select Case udtStyle.FNeckline
                        Case 28
                            Symbol = "ZipJeweledVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 1
                            ' Only the front symbol takes the Zip prefix. The JewelForJewel that
                            ' may follow is the same shared symbol as in every other closure.
                            Symbol = "ZipJewel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForJewel"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 33
                            Symbol = "ZipCrew"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "CrewForCrew"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 2
                            Symbol = "ZipScoop"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForScoop"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 3
                            Symbol = "ZipVNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForVNeck"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 16
                            Symbol = "ZipCurvedVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 4
                            Symbol = "ZipBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 17
                            Symbol = "ZipVeeBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 6
                            Symbol = "ZipSquare"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForSquare"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 11
                            Symbol = "ZipLapel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 12
                            Select Case udtStyle.ShawlType
                                Case 1
                                    Symbol = "ZipShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "ZipWingShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            Symbol = "ZipVNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "ZipSquareNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 3
                                            Symbol = "ZipRoundNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        ' As in closures 1 and 2, these neckline codes draw nothing with
                        ' closure 3.
                        Case 5
                        Case 7
                        Case 8
                        Case 9
                        Case 10
                        Case 13
                        Case 14
                        Case 15
                    End Select
                ' Closure 7 has the same neckline table as closure 1, with Hid names.
                Case 7
                    ' The Hid family is the fourth copy of the same neckline table, so the
                    ' closures 1, 2, 3 and 7 tables must be kept in step by hand.
                    Select Case udtStyle.FNeckline
                        Case 28
                            Symbol = "HidJeweledVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 1
                            ' As with the other prefixes, only the front symbol changes name; the
                            ' BNeckline test and the back symbol are identical.
                            Symbol = "HidJewel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForJewel"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 33
                            Symbol = "HidCrew"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "CrewForCrew"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 2
                            Symbol = "HidScoop"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForScoop"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 3
                            Symbol = "HidVNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForVNeck"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 16
                            Symbol = "HidCurvedVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 4
                            Symbol = "HidBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 17
                            Symbol = "HidVeeBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 6
                            Symbol = "HidSquare"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForSquare"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 11
                            Symbol = "HidLapel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 12
                            Select Case udtStyle.ShawlType
                                Case 1
                                    Symbol = "HidShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "HidWingShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            Symbol = "HidVNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "HidSquareNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 3
                                            Symbol = "HidRoundNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        ' As in the other button and zip closures, these neckline codes draw
                        ' nothing with closure 7.
                        Case 5
                        Case 7
                        Case 8
                        Case 9
                        Case 10
                        Case 13
                        Case 14
                        Case 15
                    End Select
                ' Closure 13 draws SurpliceNeck whatever the neckline, BNeckline or garment
                ' type. It has no collared counterpart.
                Case 13
                    ' Closure 13 places this one symbol and nothing else in this branch. The
                    ' neckline extension step at the end can still add to it for garment types 2,
                    ' 4 and 5.
                    Symbol = "SurpliceNeck"
                    PlaceDrawingSymbolBP(Symbol, minPoint)
                ' Any closure not listed above uses the Back names, including 0 and any
                ' unexpected value.
                Case Else
                    ' The codes handled here match closures 1, 2, 3 and 7, with Back names, except
                    ' that 14 places a symbol here.
                    Select Case udtStyle.FNeckline
                        Case 28
                            Symbol = "BackJeweledVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 1
                            Symbol = "BackJewel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForJewel"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 33
                            Symbol = "BackCrew"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "CrewForCrew"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 2
                            ' The Back family uses the same front-then-back pairing for scoop, so
                            ' BNeckline 1 adds JewelForScoop after BackScoop.
                            Symbol = "BackScoop"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForScoop"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 3
                            Symbol = "BackVNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForVNeck"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 16
                            Symbol = "BackCurvedVee"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 4
                            ' Boat and VeeBoat again place a single symbol with no BNeckline test.
                            Symbol = "BackBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 17
                            Symbol = "BackVeeBoat"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 6
                            Symbol = "BackSquare"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            If udtStyle.BNeckline = 1 Then
                                Symbol = "JewelForSquare"
                                PlaceDrawingSymbolBP(Symbol, minPoint)
                            End If
                        Case 11
                            ' As in the other closures, the lapel here does not read NotchType;
                            ' only collar 26 in the collared branch does.
                            Symbol = "BackLapel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 12
                            Select Case udtStyle.ShawlType
                                Case 1
                                    Symbol = "BackShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "BackWingShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            Symbol = "BackVNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "BackSquareNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 3
                                            Symbol = "BackRoundNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        ' FNeckline 14 draws WrapNeck only with the closures that reach this
                        ' Case Else. Closures 1, 2, 3 and 7 list 14 with no symbol, and
                        ' closure 8 does not list it at all.
                        Case 14
                            ' Like SurpliceNeck, WrapNeck carries no closure prefix. It is placed
                            ' once, with no BNeckline test.
                            Symbol = "WrapNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' These codes draw nothing with the catch-all closures; 14 is absent
                        ' from this list because it draws WrapNeck above.
                        Case 5
                        Case 7
                        Case 8
                        Case 9
                        Case 10
                        Case 13
                        Case 15
                    End Select
            End Select

        Else
            ' This is the collared branch. The closure still chooses the family of names, but
            ' the symbol now comes from CollarStyle, and FNeckline is read only for some
            ' collars. BNeckline is never read here, so no separate back-neckline symbol is
            ' added.
            Select Case udtStyle.UClosure
                ' In the collared branch the diagonal length symbol is placed before the
                ' collar symbol, the reverse of the auto branch. Garment type 4 with StyleName
                ' "Peplum" gets no special case here: it goes by iDepth like any other type,
                ' and only garment type 5 gets DiagonalWaist.
                Case 12
                    ' iDepth can be 0 only for type 5, and type 5 is caught here first. The depth
                    ' choice below therefore always sees 1, 2 or 3 and always places exactly one
                    ' length symbol.
                    Select Case giGarmentType
                        Case 5
                            Symbol = "DiagonalWaist"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case Else
                            ' This is the third copy of the depth map. Example: type 2 always
                            ' gives iDepth 1 and places DiagonalShort here.
                            Select Case iDepth
                                Case 1
                                    Symbol = "DiagonalShort"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "DiagonalKnee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Symbol = "DiagonalLong"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                    End Select


                    ' CollarStyle 0 and 38 never reach this Select because the auto branch takes
                    ' them. The Case Else fallback here only ever sees other collar codes.
                    Select Case udtStyle.CollarStyle
                        Case 1
                            ' For collar 1 the length symbol is already placed at this point. A
                            ' CollarStyleLine other than 1 or 2 then adds no collar symbol,
                            ' leaving the length symbol alone.
                            Select Case udtStyle.CollarStyleLine
                                Case 1
                                    Symbol = "DiaConvertible"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "DiaWingTip"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 2
                            ' Under closure 12, collar 2 ignores CollarStyleLine. In the other
                            ' closures collars 1 and 2 share one path that reads it.
                            Symbol = "DiaConvertible"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 4
                            ' FNeckline is not read anywhere in this closure 12 collar table. The
                            ' JeweledVee collar forms and the KnitVCollar variant never appear
                            ' with closure 12.
                            Symbol = "DiaMandarin"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 5
                            Symbol = "DiaBand"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 6
                            Symbol = "DiaNehru"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 8
                            Symbol = "DiaKnitBand"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' Under closure 12 the fitted hood uses the Back name, not a Dia one.
                        ' It is the same symbol the catch-all closures place for collar 16.
                        Case 16
                            ' This is the only collar under closure 12 that uses a name from
                            ' another family instead of a Dia name.
                            Symbol = "BackFittedHood"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 36
                            Symbol = "DiaStandFall"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' Every collar style not listed above falls back to SngJewel followed
                        ' by JewelForJewel. This includes styles such as 9, 26, 27 and 41.
                        ' BNeckline is not read, so the second symbol is always placed.
                        Case Else
                            ' The fallback places two symbols every time, so the jewel pair
                            ' appears together with the length symbol placed above for any
                            ' unlisted collar.
                            Symbol = "SngJewel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                            ' This JewelForJewel is the same shared symbol the auto branch adds
                            ' for BNeckline 1, but here it is placed without that test.
                            Symbol = "JewelForJewel"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                    End Select
                ' Closures 1, 2, 3, 7, 8 and the Case Else share one layout keyed on
                ' CollarStyle. They differ only in the name prefix and in which collar styles
                ' each one lists. A collar style a closure does not list draws nothing for
                ' that closure.
                Case 1
                    ' Collar codes 0 and 38 cannot reach this table, since the If above sends them
                    ' to the auto branch.
                    Select Case udtStyle.CollarStyle
                        ' Collar styles 1 and 2 share this path in every closure except 12, so
                        ' here both honour CollarStyleLine and CollarBand.
                        Case 1, 2
                            ' FNeckline is read only to tell neckline 28 apart from every other
                            ' value. All other necklines take the same Case Else path.
                            Select Case udtStyle.FNeckline
                                ' FNeckline 28 with these collars places two symbols: first
                                ' the collar's JeweledVee form, which is shared by every
                                ' closure, then the closure's own ForJeweledVee symbol. The
                                ' second call sits outside the CollarStyleLine choice. A line
                                ' other than 1 or 2 therefore still places the ForJeweledVee
                                ' symbol, alone.
                                Case 28
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            Symbol = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "WingTipJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                                    ' The ForJeweledVee symbol carries the closure prefix,
                                    ' while the collar symbol placed before it is shared by
                                    ' every closure.
                                    Symbol = "SngForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            If udtStyle.CollarBand = True Then
                                                Symbol = "SngDressShirt"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            Else
                                                Symbol = "SngConvertible"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            End If
                                        Case 2
                                            Symbol = "SngWingTip"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select

                        ' Sport collar 37 splits only on FNeckline 28; every other neckline
                        ' gets the plain Sport symbol.
                        Case 37
                            Select Case udtStyle.FNeckline
                                Case 28
                                    ' The sport collar's JeweledVee form is shared by every
                                    ' closure. Only the ForJeweledVee symbol that follows changes
                                    ' with the closure.
                                    Symbol = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "SngForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "SngSport"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' Collar 43 ignores FNeckline and always draws a single symbol.
                        Case 43
                            Symbol = "SngVeeRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' Collars 4, 5, 6, 7, 36 and 37 all use this same two-way split on
                        ' FNeckline 28. Collar 8 adds a third outcome.
                        Case 4
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "SngForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "SngMandarin"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 5
                            Select Case udtStyle.FNeckline
                                ' Band collar 5 shares MandarinJeweledVee with collar 4 when
                                ' FNeckline is 28. Only the plain neckline symbol tells the
                                ' two collars apart.
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "SngForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "SngBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 6
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "SngForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "SngNehru"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' In this closure, collar 7 produces the same symbols as collar 1 or 2
                        ' with CollarStyleLine 2. It gives WingTipJeweledVee plus SngForJeweledVee
                        ' for neckline 28, and SngWingTip otherwise.
                        Case 7
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "SngForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "SngWingTip"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' Knit band is the only collar in this table whose symbol depends on
                        ' FNeckline values other than 28.
                        Case 8
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "SngForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                ' Knit band collar 8 has three outcomes. FNeckline 28 gives
                                ' the JeweledVee pair, 3 and 16 give the KnitVCollar symbol,
                                ' and every other neckline gives the plain knit band. Codes 3
                                ' and 16 are the same ones that pick the VNeck and CurvedVee
                                ' symbols in the auto branch. Since 28 is tested first, the
                                ' three outcomes never overlap.
                                Case 3, 16
                                    Symbol = "SngKnitVCollar"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    ' Every neckline other than 28, 3 and 16 ends here, including
                                    ' a value of 0.
                                    Symbol = "SngKnitBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' Collar styles 9, 11 and 20 use one shared symbol name, with no
                        ' prefix, in every closure that lists them. Closure 8 lists only 20,
                        ' and closure 12 lists none of them.
                        Case 9
                            Symbol = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 11
                            Symbol = "TabCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' With closure 1 the fitted hood uses the Sng name; closure 12 and the
                        ' catch-all closures use BackFittedHood.
                        Case 16
                            Symbol = "SngFittedHood"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' Collars 29, 18, 19, 21 and 44 each map straight to one prefixed symbol,
                        ' with no further setting read.
                        Case 29
                            Symbol = "SngRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 18
                            Symbol = "SngVNeckCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 19
                            Symbol = "SngSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 20
                            ' Inset sailor 20 uses one unprefixed name in every closure that lists
                            ' it, while sailor 19 takes the closure prefix.
                            Symbol = "InsetSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 21
                            Symbol = "SngItalianCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 44
                            ' Scoop collar 44 is a collar code and has no link to scoop neckline 2
                            ' in the auto branch; the two place different symbols.
                            Symbol = "SngScoopCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 36
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "SngForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "SngStandFall"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' For lapel collar 26, NotchType alone picks the symbol; FNeckline is
                        ' not read. A NotchType outside 1 to 3 draws nothing.
                        Case 26
                            Select Case udtStyle.NotchType
                                Case 1
                                    ' This reuses the SngLapel name that FNeckline 11 places in
                                    ' the auto branch, so both routes share one symbol.
                                    Symbol = "SngLapel"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "SngLapelClover"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Symbol = "SngLapelPeaked"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' Collar 27 repeats the two-step shawl choice that FNeckline 12 makes
                        ' in the auto branch, with the same symbol names for this closure.
                        ' Both places have to change together to keep the two branches
                        ' matching.
                        Case 27
                            Select Case udtStyle.ShawlType
                                Case 1
                                    ' These shawl names match closure 1's auto branch neckline 12
                                    ' case exactly.
                                    Symbol = "SngShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "SngWingShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            Symbol = "SngVNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "SngSquareNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 3
                                            Symbol = "SngRoundNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        ' This is CollarStyle 28, a collar code. It has no link to FNeckline
                        ' 28, which selects the JeweledVee symbols elsewhere in this branch.
                        Case 28
                            ' Revere takes the closure prefix and reads no other setting.
                            Symbol = "SngRevere"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' These collar styles are listed but draw no symbol, the same as any
                        ' style not listed. Styles 41 and 43 are not in this list: 43 draws
                        ' above and 41 draws nothing with this closure.
                        Case 3
                        Case 10
                        Case 12
                        Case 13
                        Case 14
                        Case 15
                        Case 17
                        Case 22
                        Case 23
                        Case 24
                        Case 25
                        Case 30
                        Case 31
                        Case 32
                        Case 33
                        Case 34
                        Case 35
                    End Select
                ' Closure 2 follows closure 1's collar table with Dbl names for the
                ' closure-specific symbols.
                Case 2
                    ' Closure 2 lists the same collar codes as closure 1, including 43, and
                    ' likewise leaves out 41.
                    Select Case udtStyle.CollarStyle
                        Case 1, 2
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            Symbol = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "WingTipJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                                    ' The collar part placed just before stays shared, and only
                                    ' this ForJeweledVee name switches to Dbl.
                                    Symbol = "DblForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            If udtStyle.CollarBand = True Then
                                                Symbol = "DblDressShirt"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            Else
                                                Symbol = "DblConvertible"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            End If
                                        Case 2
                                            Symbol = "DblWingTip"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select

                        ' The sport collar keeps the same split as in closure 1, with the Dbl name
                        ' for the plain form.
                        Case 37
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "DblForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "DblSport"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 43
                            Symbol = "DblVeeRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 4
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "DblForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "DblMandarin"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 5
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "DblForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "DblBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 6
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "DblForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "DblNehru"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 7
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "DblForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "DblWingTip"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 8
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "DblForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3, 16
                                    Symbol = "DblKnitVCollar"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "DblKnitBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' The turtleneck keeps the Back name in every closure that lists collar 9,
                        ' so one symbol serves all of them.
                        Case 9
                            Symbol = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 11
                            Symbol = "TabCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 16
                            Symbol = "DblFittedHood"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 29
                            Symbol = "DblRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 18
                            Symbol = "DblVNeckCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 19
                            Symbol = "DblSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 20
                            Symbol = "InsetSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 21
                            Symbol = "DblItalianCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 44
                            Symbol = "DblScoopCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 36
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "DblForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "DblStandFall"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' As in closure 1, only NotchType picks the lapel variant. A NotchType
                        ' outside 1 to 3 places nothing.
                        Case 26
                            Select Case udtStyle.NotchType
                                Case 1
                                    Symbol = "DblLapel"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "DblLapelClover"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Symbol = "DblLapelPeaked"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 27
                            Select Case udtStyle.ShawlType
                                Case 1
                                    Symbol = "DblShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "DblWingShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            Symbol = "DblVNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "DblSquareNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 3
                                            Symbol = "DblRoundNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        Case 28
                            Symbol = "DblRevere"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' As for closure 1, these collar styles draw nothing with closure 2.
                        Case 3
                        Case 10
                        Case 12
                        Case 13
                        Case 14
                        Case 15
                        Case 17
                        Case 22
                        Case 23
                        Case 24
                        Case 25
                        Case 30
                        Case 31
                        Case 32
                        Case 33
                        Case 34
                        Case 35
                    End Select
                ' Closure 3 follows closure 1's collar table with Zip names.
                Case 3
                    ' Closure 3's collar table matches closure 1's case for case, with Zip in
                    ' place of Sng for the prefixed names.
                    Select Case udtStyle.CollarStyle
                        Case 1, 2
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            Symbol = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "WingTipJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                                    ' Zip takes over only the ForJeweledVee name; ShirtJeweledVee
                                    ' and WingTipJeweledVee stay shared.
                                    Symbol = "ZipForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            If udtStyle.CollarBand = True Then
                                                Symbol = "ZipDressShirt"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            Else
                                                Symbol = "ZipConvertible"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            End If
                                        Case 2
                                            Symbol = "ZipWingTip"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select

                        Case 37
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "ZipForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "ZipSport"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 43
                            Symbol = "ZipVeeRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 4
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "ZipForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "ZipMandarin"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 5
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "ZipForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "ZipBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 6
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "ZipForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "ZipNehru"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 7
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "ZipForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "ZipWingTip"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 8
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "ZipForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3, 16
                                    Symbol = "ZipKnitVCollar"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "ZipKnitBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 9
                            Symbol = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 11
                            'added for the tab collar
                            Symbol = "TabCollar"
                            ' The tab collar name is shared and unprefixed, as in closures 1, 2
                            ' and 7 and the catch-all closures.
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 16
                            Symbol = "ZipFittedHood"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 29
                            Symbol = "ZipRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 18
                            Symbol = "ZipVNeckCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 19
                            Symbol = "ZipSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 20
                            Symbol = "InsetSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 21
                            Symbol = "ZipItalianCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 44
                            Symbol = "ZipScoopCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 36
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "ZipForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "ZipStandFall"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 26
                            Select Case udtStyle.NotchType
                                Case 1
                                    Symbol = "ZipLapel"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "ZipLapelClover"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Symbol = "ZipLapelPeaked"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 27
                            Select Case udtStyle.ShawlType
                                Case 1
                                    Symbol = "ZipShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "ZipWingShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            Symbol = "ZipVNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "ZipSquareNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 3
                                            Symbol = "ZipRoundNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        Case 28
                            Symbol = "ZipRevere"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' As for closures 1 and 2, these collar styles draw nothing with
                        ' closure 3.
                        Case 3
                        Case 10
                        Case 12
                        Case 13
                        Case 14
                        Case 15
                        Case 17
                        Case 22
                        Case 23
                        Case 24
                        Case 25
                        Case 30
                        Case 31
                        Case 32
                        Case 33
                        Case 34
                        Case 35
                    End Select
                ' Closure 7 follows closure 3's collar table with Hid names for the
                ' closure-specific symbols.
                Case 7 'hidden zip
                    ' The Hid table repeats closure 3's layout. A collar added to one of these
                    ' tables has to be added to the others to draw with those closures.
                    Select Case udtStyle.CollarStyle
                        Case 1, 2
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            Symbol = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "WingTipJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                                    ' Only this second symbol of the neckline 28 pair carries the
                                    ' Hid prefix.
                                    Symbol = "HidForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            If udtStyle.CollarBand = True Then
                                                Symbol = "HidDressShirt"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            Else
                                                Symbol = "HidConvertible"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            End If
                                        Case 2
                                            Symbol = "HidWingTip"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select

                        Case 37
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "HidForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "HidSport"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 43
                            Symbol = "HidVeeRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 4
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "HidForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "HidMandarin"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 5
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "HidForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "HidBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 6
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "HidForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "HidNehru"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 7
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "HidForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "HidWingTip"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 8
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "HidForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3, 16
                                    Symbol = "HidKnitVCollar"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "HidKnitBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 9
                            Symbol = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 11
                            Symbol = "TabCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 16
                            Symbol = "HidFittedHood"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 29
                            Symbol = "HidRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 18
                            Symbol = "HidVNeckCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 19
                            Symbol = "HidSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 20
                            Symbol = "InsetSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 21
                            Symbol = "HidItalianCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 44
                            Symbol = "HidScoopCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)

                        Case 36
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "HidForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "HidStandFall"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 26
                            Select Case udtStyle.NotchType
                                Case 1
                                    Symbol = "HidLapel"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "HidLapelClover"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Symbol = "HidLapelPeaked"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 27
                            Select Case udtStyle.ShawlType
                                Case 1
                                    Symbol = "HidShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "HidWingShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            Symbol = "HidVNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "HidSquareNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 3
                                            Symbol = "HidRoundNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        Case 28
                            Symbol = "HidRevere"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        ' As for the other closures, these collar styles draw nothing with
                        ' closure 7.
                        Case 3
                        Case 10
                        Case 12
                        Case 13
                        Case 14
                        Case 15
                        Case 17
                        Case 22
                        Case 23
                        Case 24
                        Case 25
                        Case 30
                        Case 31
                        Case 32
                        Case 33
                        Case 34
                        Case 35
                    End Select
                ' Closure 8 has no cases for collar styles 9, 11, 26, 27 or 28, so those
                ' styles draw no collar with it. The other closures give 9 and 11 the shared
                ' BackTurtleNeck and TabCollar symbols.
                Case 8
                    ' Closure 8's table also has no explicit no-op list and no case for 41. Every
                    ' collar code it leaves out, whether or not other closures list it, places
                    ' nothing.
                    Select Case udtStyle.CollarStyle
                        Case 1, 2
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            Symbol = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "WingTipJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                                    ' The Bp prefix matches the family closure 8 uses in the auto
                                    ' branch.
                                    Symbol = "BpForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            If udtStyle.CollarBand = True Then
                                                Symbol = "BpDressShirt"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            Else
                                                Symbol = "BpConvertible"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            End If
                                        Case 2
                                            Symbol = "BpWingTip"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select

                        ' The sport collar follows the same two-way split as in the other
                        ' closures, with the Bp name for the plain form.
                        Case 37
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BpForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BpSport"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 43
                            Symbol = "BpVeeRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 4
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BpForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BpMandarin"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 5
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BpForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BpBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 6
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BpForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BpNehru"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 7
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BpForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BpWingTip"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' The three knit band outcomes are the same as in the other closures, with
                        ' Bp names.
                        Case 8
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BpForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3, 16
                                    Symbol = "BpKnitVCollar"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BpKnitBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' Closure 8 has its own name for the fitted hood, unlike closure 12.
                        Case 16
                            ' The fitted hood is one of the collars closure 8 does list. Collars
                            ' 9, 11, 26, 27 and 28 are the ones it leaves out.
                            Symbol = "BpFittedHood"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 29
                            Symbol = "BpRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 18
                            Symbol = "BpVNeckCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 19
                            Symbol = "BpSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 20
                            Symbol = "InsetSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 21
                            Symbol = "BpItalianCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 44
                            Symbol = "BpScoopCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 36
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BpForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BpStandFall"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                    End Select
                ' Any closure not listed above uses the Back names, including 0 and 13.
                ' Closure 13 gets SurpliceNeck only in the auto branch; with a collar it is
                ' drawn like any other unlisted closure.
                Case Else
                    ' This is the only collared table that lists 41. It has no explicit no-op
                    ' list, so codes such as 3, 10 or 12 fall through with nothing placed, as they
                    ' do elsewhere.
                    Select Case udtStyle.CollarStyle
                        ' The shirt collar path here reads CollarStyleLine and CollarBand exactly
                        ' as closures 1, 2, 3, 7 and 8 do, with Back names.
                        Case 1, 2
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            Symbol = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "WingTipJeweledVee"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                                    Symbol = "BackForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            If udtStyle.CollarBand = True Then
                                                Symbol = "BackDressShirt"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            Else
                                                Symbol = "BackConvertible"
                                                PlaceDrawingSymbolBP(Symbol, minPoint)
                                            End If
                                        Case 2
                                            Symbol = "BackWingTip"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        Case 37
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BackForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BackSport"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' Only this closure family draws CrossoverCol. Under closure 12,
                        ' collar 41 takes the jewel fallback; closures 1, 2, 3, 7 and 8 draw
                        ' nothing for it.
                        Case 41
                            ' CrossoverCol has no prefix and reads no other setting.
                            Symbol = "CrossoverCol"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 43
                            Symbol = "BackVeeRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 4
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BackForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BackMandarin"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 5
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BackForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BackBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 6
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BackForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BackNehru"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 7
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BackForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BackWingTip"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' The three knit band outcomes here match the other closures, with Back
                        ' names.
                        Case 8
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BackForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3, 16
                                    Symbol = "BackKnitVCollar"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BackKnitBand"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' The Back-named turtleneck is the family's own name here, and the same
                        ' symbol the other closures borrow.
                        Case 9
                            Symbol = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 11
                            Symbol = "TabCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 16
                            Symbol = "BackFittedHood"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 29
                            Symbol = "BackRibbing"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 18
                            Symbol = "BackVNeckCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 19
                            Symbol = "BackSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 20
                            Symbol = "InsetSailor"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 21
                            Symbol = "BackItalianCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 44
                            Symbol = "BackScoopCollar"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                        Case 36
                            Select Case udtStyle.FNeckline
                                Case 28
                                    Symbol = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                    Symbol = "BackForJeweledVee"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case Else
                                    Symbol = "BackStandFall"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        ' This lapel choice mirrors the other closures, with Back names for each
                        ' notch type.
                        Case 26
                            Select Case udtStyle.NotchType
                                Case 1
                                    Symbol = "BackLapel"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "BackLapelClover"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Symbol = "BackLapelPeaked"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                            End Select
                        Case 27
                            Select Case udtStyle.ShawlType
                                Case 1
                                    Symbol = "BackShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 2
                                    Symbol = "BackWingShawl"
                                    PlaceDrawingSymbolBP(Symbol, minPoint)
                                Case 3
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            Symbol = "BackVNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 2
                                            Symbol = "BackSquareNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                        Case 3
                                            Symbol = "BackRoundNotchShawl"
                                            PlaceDrawingSymbolBP(Symbol, minPoint)
                                    End Select
                            End Select
                        ' Revere is the last case. Unlike closures 1, 2, 3 and 7, no empty no-op
                        ' cases follow it.
                        Case 28
                            Symbol = "BackRevere"
                            PlaceDrawingSymbolBP(Symbol, minPoint)
                    End Select
            End Select
        End If

        'Added garment type 5 for EPS-192
        Select Case giGarmentType
            ' The neckline extension is added after all symbols, whichever branch ran. Only
            ' garment types 2, 4 and 5 can get it.
            Case 2
                ' StyleName is read in this step only for garment types 2 and 4. Every other type
                ' except 5 gets no extension at all.
                Select Case udtStyle.StyleName
                    ' These two style names get no extension. The match is on the exact
                    ' StyleName text, and every other garment type 2 style gets one.
                    Case "T1103-M", "Bolero Vest"
                    ' Any type 2 StyleName other than the two exact texts above reaches this call.
                    Case Else
                        ' No arguments are passed, so the extension cannot see this method's
                        ' locals such as iDepth or Symbol. Anything it uses has to come from
                        ' shared state.
                        Call GetNecklineExtensionDrawing()
                End Select
            ' Garment type 5 always gets the extension, with no style exceptions.
            Case 5
                ' Under collared closure 12, a type 5 garment already has DiagonalWaist placed
                ' before this extension is added.
                Call GetNecklineExtensionDrawing()
            ' Garment type 4 gets the extension for every StyleName except "Jeans".
            Case 4
                ' The Jeans exclusion applies only to type 4. A type 2 style with that exact name
                ' still gets the extension, because the type 2 list does not include it.
                Select Case udtStyle.StyleName
                    Case "Jeans"
                        'It was decided to remove this item line in that requires a neck-extension
                        'from the easy begining.
                    Case Else
                        ' This includes the Peplum style, which got DiagonalWaist under auto
                        ' closure 12 and still receives the extension here.
                        Call GetNecklineExtensionDrawing()
                End Select
        End Select



    End Sub

End Module
