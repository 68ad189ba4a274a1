Imports System
Imports System.Drawing.Printing
Imports System.Math
Imports Microsoft.VisualBasic
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports cyneRia.modStructures

Partial Module modCDrawings

    ''' <summary>
    ''' Places the front opening and neckline extension symbols on the bodice view. The neckline is
    ''' checked before the closure, so surplice (13) and hidden placket (14) necklines override
    ''' UClosure entirely. Length symbols always come in addition to the base extension symbol: a
    ''' length of 3 places the sheath symbol and then the long symbol.
    ''' </summary>
    Private Sub GetNecklineExtensionDrawing()

        ' udtPosit is declared here but never assigned by this routine; it is passed to every
        ' PlaceDrawingSymbolBP call, so this routine supplies no coordinates of its own.
        Dim udtPosit As Point2d
        ' sSymbol is overwritten right before each placement call and read only by that call, so
        ' no symbol name carries over from one branch or step to the next.
        Dim sSymbol As String
        ' FNeckline 13 and 14 never reach the closure branch below. Their symbols also ignore
        ' giGarmentType, so no crotch extension is drawn for them.
        Select Case udtStyle.FNeckline
            ' Example: FNeckline 13 with UClosure 3 and iLength 2 on a non-peplum style places
            ' SurpliceExtension and then SurpliceSheathExtension, and no zipper symbol at all,
            ' because the closure is never examined.
            Case 13 'Surplise
                ' A surplice peplum draws nothing at all for Petal, Split and Handkerchief
                ' peplums. Every other style gets the full surplice stack.
                Select Case udtStyle.StyleName
                    ' Only the exact text "Peplum" takes this path. Any other StyleName goes to
                    ' the Case Else below, which places the same stack without looking at
                    ' PeplumStyle.
                    Case "Peplum"
                        ' PeplumStyle is read only when StyleName is "Peplum". For every other
                        ' style its value is ignored on this path.
                        Select Case udtStyleText.PeplumStyle
                            ' This arm has no statements, so a match here ends the routine with
                            ' nothing placed. Matching follows the module's string comparison
                            ' setting, so a value that differs only in case may miss this arm and
                            ' fall to the full stack.
                            Case "Petal", "Split", "Handkerchief"
                            Case Else
                                sSymbol = "SurpliceExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                ' The length stack only follows the base symbol. iLength 1, 0 or
                                ' any value other than 2 and 3 leaves SurpliceExtension as the
                                ' only symbol placed.
                                Select Case iLength
                                    Case 2
                                        sSymbol = "SurpliceSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    ' VB Select Case never falls through between arms, so length 3
                                    ' repeats the sheath placement from length 2. Both arms must
                                    ' be edited if the sheath symbol name changes.
                                    Case 3
                                        sSymbol = "SurpliceSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        sSymbol = "SurpliceLongExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End Select
                        End Select
                    ' This copy of the surplice stack must stay identical to the one in the peplum
                    ' branch above. A change made to only one copy makes peplum and non-peplum
                    ' surplice drawings differ.
                    Case Else
                        sSymbol = "SurpliceExtension"
                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        Select Case iLength
                            Case 2
                                sSymbol = "SurpliceSheathExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                            Case 3
                                sSymbol = "SurpliceSheathExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                sSymbol = "SurpliceLongExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End Select
                End Select

            ' The hidden placket neckline always gets its stack, whatever the style name or peplum
            ' style. This differs from closure 7 below, which filters on the peplum and adds a
            ' crotch symbol.
            Case 14 'Hidden placket
                ' Closure 7 below uses the same three Hid symbol names, so renaming one of them
                ' means changing it in both places.
                sSymbol = "HidExtension"
                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                ' Example: iLength 3 places HidExtension, HidSheathExtension and HidLongExtension
                ' in that order, while iLength 1 places HidExtension only.
                Select Case iLength
                    Case 2
                        sSymbol = "HidSheathExtension"
                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                    Case 3
                        sSymbol = "HidSheathExtension"
                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        sSymbol = "HidLongExtension"
                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                End Select

            Case Else
                ' Reached only when FNeckline is neither 13 nor 14.
                Select Case udtStyle.UClosure
                    ' Closure 12 never places a crotch symbol, even when giGarmentType is 5,
                    ' unlike closures 1, 2, 3, 7 and 8.
                    Case 12   'Open
                        ' An open closure on a non-peplum style places nothing in this routine.
                        If udtStyle.StyleName = "Peplum" Then
                            ' This test excludes Petal, Split and Handkerchief, matching the
                            ' length checks below.
                            If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                ' Example: a peplum whose PeplumStyle is not one of the three
                                ' excluded ones, with iLength 3, ends up with OpenExtension,
                                ' OpenSheathExtension and OpenLongExtension, placed in that order.
                                sSymbol = "OpenExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                            End If
                            ' The length Select runs even when the base symbol was skipped, but
                            ' each arm repeats the three-way PeplumStyle filter. An excluded
                            ' peplum therefore gets no length symbols either.
                            Select Case iLength
                                Case 2
                                    ' And is VB's non-short-circuit operator, so all three
                                    ' comparisons are always evaluated. The result equals AndAlso
                                    ' here because every operand is a plain string comparison with
                                    ' no side effects.
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "OpenSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Case 3
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "OpenSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        sSymbol = "OpenLongExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                            End Select
                        End If
                    ' For peplum styles, closures 11 and 12 produce identical output. Only
                    ' non-peplum styles tell them apart: 12 places nothing for them, while 11
                    ' places a VeeFront symbol.
                    Case 11    'Vee
                        ' A vee peplum uses the open extension symbols and skips all three
                        ' petal-type peplums. Non-peplum vee styles use the VeeFront set instead.
                        If udtStyle.StyleName = "Peplum" Then
                            If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                sSymbol = "OpenExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                            End If
                            Select Case iLength
                                Case 2
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "OpenSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Case 3
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "OpenSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        sSymbol = "OpenLongExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                            End Select
                        Else
                            ' One full-front symbol is placed per length, and they are not
                            ' stacked. Length 1 has its own symbol here, unlike the extension
                            ' stacks where 1 adds nothing.
                            Select Case iLength   '3.4.2020
                                ' Non-peplum vee styles never get OpenExtension or a crotch
                                ' symbol. Example: iLength 2 places only VeeFrontKnee, and iLength
                                ' 0 or any value above 3 places nothing on this path.
                                Case 1
                                    sSymbol = "VeeFrontShort"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                Case 2
                                    sSymbol = "VeeFrontKnee"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                Case 3
                                    sSymbol = "VeeFrontLong"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                            End Select
                        End If
                    ' Example of the shared pattern: a non-peplum back pleat with giGarmentType 5
                    ' and iLength 3 places BpExtension, SngCrotchExtension, BpSheathExtension and
                    ' BpLongExtension in that order. The same inputs with PeplumStyle "Petal" on a
                    ' peplum place only SngCrotchExtension.
                    Case 8     'Back pleat
                        ' Closures 8, 1, 2, 3 and 7 share one pattern. Peplum styles other than
                        ' Petal, Split and Handkerchief, and all non-peplum styles, get the base
                        ' symbol plus the length stack. The three excluded peplums get no base or
                        ' length symbols.
                        If udtStyle.StyleName = "Peplum" Then
                            ' This filter controls only the base symbol. The crotch test after it
                            ' is independent of it, and the length arms below repeat the filter
                            ' for themselves.
                            If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                sSymbol = "BpExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                            End If
                        Else  '2.20.2023
                            ' Non-peplum styles skip the PeplumStyle test entirely, so a leftover
                            ' PeplumStyle value on a non-peplum style has no effect here.
                            sSymbol = "BpExtension"
                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End If
                        ' The crotch symbol depends only on giGarmentType being 5. It is placed
                        ' even when the peplum filter above suppressed the base extension.
                        If giGarmentType = 5 Then
                            ' Back pleat borrows the single-breasted crotch symbol name rather
                            ' than a Bp-prefixed one, while closures 2, 3 and 7 each use a crotch
                            ' symbol of their own.
                            sSymbol = "SngCrotchExtension"
                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End If
                        ' The crotch symbol is placed before the length stack, so for garment type
                        ' 5 the placement order is base, crotch, sheath, long.
                        Select Case iLength
                            Case 2
                                ' StyleName is tested again inside each length arm because the
                                ' earlier If governed only the base symbol. Without this test,
                                ' excluded peplums would get sheath symbols with no base
                                ' extension.
                                If udtStyle.StyleName = "Peplum" Then
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "BpSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Else  '2.20.2023
                                    sSymbol = "BpSheathExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End If
                            Case 3
                                If udtStyle.StyleName = "Peplum" Then
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "BpSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        sSymbol = "BpLongExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Else  '2.20.2023
                                    sSymbol = "BpSheathExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    sSymbol = "BpLongExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End If
                        End Select
                    ' Single breasted follows the back pleat pattern step for step, with
                    ' Sng-prefixed names for the base, crotch, sheath and long symbols.
                    Case 1     'Single breasted
                        If udtStyle.StyleName = "Peplum" Then
                            If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                sSymbol = "SngExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                            End If
                        Else  '2.20.2023
                            sSymbol = "SngExtension"
                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End If
                        ' The same crotch rule applies here: garment type 5 gets the symbol
                        ' regardless of peplum style.
                        If giGarmentType = 5 Then
                            sSymbol = "SngCrotchExtension"
                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End If
                        ' Example: a non-peplum single-breasted style with iLength 2 and
                        ' giGarmentType other than 5 gets SngExtension and then
                        ' SngSheathExtension, and nothing else.
                        Select Case iLength
                            Case 2
                                If udtStyle.StyleName = "Peplum" Then
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "SngSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Else  '2.20.2023
                                    sSymbol = "SngSheathExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End If
                            Case 3
                                If udtStyle.StyleName = "Peplum" Then
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "SngSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        sSymbol = "SngLongExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Else  '2.20.2023
                                    sSymbol = "SngSheathExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    sSymbol = "SngLongExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End If
                        End Select
                    ' Double breasted uses Dbl-prefixed names for all four of its symbols,
                    ' including its own DblCrotchExtension.
                    Case 2    'Double breasted
                        If udtStyle.StyleName = "Peplum" Then
                            If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                sSymbol = "DblExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                            End If
                        Else  '2.20.2023
                            sSymbol = "DblExtension"
                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End If
                        ' As with back pleat and single breasted, this garment-type test sits
                        ' outside the peplum filter. An excluded peplum of garment type 5
                        ' therefore gets DblCrotchExtension alone.
                        If giGarmentType = 5 Then
                            sSymbol = "DblCrotchExtension"
                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End If
                        Select Case iLength
                            Case 2
                                If udtStyle.StyleName = "Peplum" Then
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "DblSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Else  '2.20.2023
                                    sSymbol = "DblSheathExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End If
                            Case 3
                                If udtStyle.StyleName = "Peplum" Then
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "DblSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        sSymbol = "DblLongExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Else  '2.20.2023
                                    sSymbol = "DblSheathExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    sSymbol = "DblLongExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End If
                        End Select
                    ' The zipper base symbol is named ZipperExtension, while its crotch, sheath
                    ' and long symbols use the shorter Zip prefix, so a search on one prefix
                    ' misses the others.
                    Case 3    'Zipper
                        If udtStyle.StyleName = "Peplum" Then
                            If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                sSymbol = "ZipperExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                            End If
                        Else  '2.20.2023
                            sSymbol = "ZipperExtension"
                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End If
                        If giGarmentType = 5 Then
                            sSymbol = "ZipCrotchExtension"
                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End If
                        ' Example: a non-peplum zipper style with iLength 3 and giGarmentType 5
                        ' places ZipperExtension, ZipCrotchExtension, ZipSheathExtension and
                        ' ZipLongExtension in that order.
                        Select Case iLength
                            Case 2
                                If udtStyle.StyleName = "Peplum" Then
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "ZipSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Else  '2.20.2023
                                    sSymbol = "ZipSheathExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End If
                            Case 3
                                If udtStyle.StyleName = "Peplum" Then
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "ZipSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        sSymbol = "ZipLongExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Else  '2.20.2023
                                    sSymbol = "ZipSheathExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    sSymbol = "ZipLongExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End If
                        End Select
                    ' Closure 7 is reached only when FNeckline is not 14. With FNeckline 14 the
                    ' Hid symbols come from the neckline branch above, and this crotch test never
                    ' runs.
                    Case 7    'Hidden placket
                        If udtStyle.StyleName = "Peplum" Then
                            If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                sSymbol = "HidExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                            End If
                        Else  '2.20.2023
                            sSymbol = "HidExtension"
                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End If
                        ' giGarmentType is read only in closures 1, 2, 3, 7 and 8. The neckline 13
                        ' and 14 paths, the vee and open closures and the facing path below never
                        ' consult it.
                        If giGarmentType = 5 Then
                            sSymbol = "HidCrotchExtension"
                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                        End If
                        ' Example: a peplum with PeplumStyle "Split", iLength 3 and giGarmentType
                        ' 5 places only HidCrotchExtension here. The same inputs with a StyleName
                        ' other than "Peplum" place all four Hid symbols.
                        Select Case iLength
                            Case 2
                                If udtStyle.StyleName = "Peplum" Then
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "HidSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Else  '2.20.2023
                                    sSymbol = "HidSheathExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End If
                            Case 3
                                If udtStyle.StyleName = "Peplum" Then
                                    If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
                                        sSymbol = "HidSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        sSymbol = "HidLongExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End If
                                Else  '3.21.2025
                                    sSymbol = "HidSheathExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    sSymbol = "HidLongExtension"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End If
                        End Select
                    ' Reached for any closure other than 1, 2, 3, 7, 8, 11 and 12.
                    Case Else
                        'Neckline may have extensions with facings
                        If udtStyle.FDarts = 7 Or udtStyle.FNeckline = 9 Or udtStyle.FNeckline = 10 Or udtStyle.FNeckline = 18 Or udtStyle.FNeckline = 15 Then  '7.11.2021
                            ' With no collar, the neckline symbol is placed and then the open
                            ' extension stack. Any other collar style skips the neckline symbol
                            ' and gets only the open extension stack.
                            If udtStyle.CollarStyle = 0 Then  '7.21.2017
                                ' Apart from 9, 10, 15 and 18, these cases are reached only when
                                ' FDarts is 7. A neckline with no case here places no neckline
                                ' symbol but still gets the open extension stack below.
                                Select Case udtStyle.FNeckline
                                    ' Necklines 1, 24 and 25 share the jewel symbol. Each neckline
                                    ' value appears in only one arm of this Select, so the order
                                    ' of the arms does not change which symbol is chosen.
                                    Case 1, 24, 25
                                        sSymbol = "FOpenJewel"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 2
                                        sSymbol = "FOpenScoop"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 3
                                        sSymbol = "FOpenVNeck"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    ' The arms are not in numeric order, since 16 sits between 3
                                    ' and 4. VB takes the first matching arm, so before adding a
                                    ' neckline, check every arm for that value.
                                    Case 16
                                        sSymbol = "FOpenCurvedVee"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 4
                                        sSymbol = "FOpenBoat"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 17
                                        sSymbol = "FOpenVeeBoat"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 5, 27
                                        sSymbol = "FOpenSweetheart"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 6
                                        sSymbol = "FOpenSquare"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 7
                                        sSymbol = "FOpenFunnel"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 15
                                        sSymbol = "FOpenBuiltUp"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    ' Neckline 8 uses DrapedNeck, a name without the FOpen prefix.
                                    ' Necklines 19, 22 and 23 likewise use Sng-prefixed names.
                                    Case 8
                                        sSymbol = "DrapedNeck"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 9
                                        sSymbol = "FOpenTriangle"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 10
                                        sSymbol = "FOpenKeyhole"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 22
                                        sSymbol = "SngStraight"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 23
                                        sSymbol = "SngSabrina"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    ' Neckline 18 always reaches here when there is no collar,
                                    ' because 18 is one of the values that pass the facing test
                                    ' without FDarts 7.
                                    Case 18
                                        sSymbol = "FOpenDiamond"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        ' The jewel symbol is added on top of the diamond only
                                        ' when the back neckline is 1.
                                        If udtStyle.BNeckline = 1 Then
                                            ' JewelForDiamond is placed after FOpenDiamond. Any
                                            ' BNeckline other than 1 leaves the diamond symbol on
                                            ' its own.
                                            sSymbol = "JewelForDiamond"
                                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        End If
                                    ' Neckline 19 reaches this arm only with FDarts 7, since 19 is
                                    ' not one of the four necklines that pass the facing test on
                                    ' their own.
                                    Case 19 '10.29.2016
                                        sSymbol = "SngHorseshoe"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    ' Neckline 11 uses FOpenLapel, the same symbol that collar
                                    ' style 26 places for NotchType 1 on the other path.
                                    Case 11
                                        sSymbol = "FOpenLapel"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        '1.30.2009 Shawl neckline
                                    Case 12
                                        ' This shawl mapping repeats the one under collar style 27
                                        ' below. Both must be changed together for the same shawl
                                        ' to draw the same symbols either way. A ShawlType outside
                                        ' 1 to 4 places no shawl symbol.
                                        Select Case udtStyle.ShawlType
                                            ' Example: FDarts 7, FNeckline 12, no collar,
                                            ' ShawlType 3, NotchType 2 and iLength 2 place
                                            ' FOpenSquareNotchShawl, OpenExtension and
                                            ' OpenSheathExtension in that order.
                                            Case 1 'notched shawl
                                                sSymbol = "FOpenShawl"
                                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                            Case 2 'wing shawl
                                                sSymbol = "FOpenWingShawl"
                                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                            Case 3
                                                'Wide shawl or band collar; notch type added 9.8.2023
                                                Select Case udtStyle.NotchType
                                                    ' NotchType is read only when ShawlType is 3. For
                                                    ' the other shawl types its value has no effect on
                                                    ' this neckline.
                                                    Case 1
                                                        sSymbol = "FOpenVNotchShawl"
                                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                                    Case 2
                                                        sSymbol = "FOpenSquareNotchShawl"
                                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                                    Case 3
                                                        sSymbol = "FOpenRoundNotchShawl"
                                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                                End Select
                                            Case 4 'scallopped shawl
                                                sSymbol = "FOpenScallopedShawl"
                                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        End Select
                                        '10.25.2016 end
                                End Select
                                ' the Open Extension is always placed for the 3 facings and corners

                                sSymbol = "OpenExtension"
                                ' This is placed after the neckline symbol, for every neckline
                                ' reaching this branch, including those with no case above.
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                ' The same length rule applies as in every other open stack here:
                                ' 2 adds the sheath symbol, 3 adds sheath then long, and any other
                                ' value adds nothing.
                                Select Case iLength
                                    Case 2
                                        sSymbol = "OpenSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 3
                                        sSymbol = "OpenSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        sSymbol = "OpenLongExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End Select
                            Else
                                ' With a collar style set, the neckline symbol is left out but the
                                ' extension stack is still drawn. For example, CollarStyle 26 on
                                ' FNeckline 9 with iLength 1 places only OpenExtension and no
                                ' lapel symbol, because the lapel mapping sits on the other path.
                                sSymbol = "OpenExtension"
                                PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                Select Case iLength
                                    Case 2
                                        sSymbol = "OpenSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    Case 3
                                        sSymbol = "OpenSheathExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        sSymbol = "OpenLongExtension"
                                        PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                End Select
                            End If
                        Else
                            ' Only collar styles 26, 27 and 28 place anything on this path, and
                            ' never an extension or length symbol. Any other collar style leaves
                            ' the front opening without symbols from this routine.
                            Select Case udtStyle.CollarStyle
                                ' This path is reached when FDarts is not 7, FNeckline is none of
                                ' 9, 10, 15 and 18, and the closure matched no earlier case.
                                Case 26  'Lapel collar
                                    ' A NotchType outside 1 to 3 places no lapel symbol.
                                    Select Case udtStyle.NotchType
                                        ' Example: CollarStyle 26 with NotchType 3 places
                                        ' FOpenLapelPeaked only, whatever iLength or giGarmentType
                                        ' is.
                                        Case 1
                                            sSymbol = "FOpenLapel"
                                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        Case 2
                                            sSymbol = "FOpenLapelClover"
                                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        Case 3
                                            sSymbol = "FOpenLapelPeaked"
                                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End Select
                                Case 27  'Shawl
                                    ' Keep this mapping in step with the shawl neckline case
                                    ' above. A ShawlType outside 1 to 4 places nothing.
                                    Select Case udtStyle.ShawlType
                                        Case 1 'notched shawl
                                            sSymbol = "FOpenShawl"
                                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        Case 2 'wing shawl
                                            sSymbol = "FOpenWingShawl"
                                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                        ' As in the neckline mapping, NotchType chooses among the
                                        ' three notched shawl symbols only when ShawlType is 3.
                                        Case 3
                                            'Wide shawl or band collar
                                            Select Case udtStyle.NotchType
                                                Case 1
                                                    sSymbol = "FOpenVNotchShawl"
                                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                                Case 2
                                                    sSymbol = "FOpenSquareNotchShawl"
                                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                                Case 3
                                                    sSymbol = "FOpenRoundNotchShawl"
                                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                            End Select
                                        ' ShawlType 4 needs no NotchType. Its symbol is the same
                                        ' whether it is reached from here or from the shawl
                                        ' neckline case.
                                        Case 4 'scallopped shawl
                                            sSymbol = "FOpenScallopedShawl"
                                            PlaceDrawingSymbolBP(sSymbol, udtPosit)
                                    End Select
                                ' Revere has a single symbol with no notch or shawl choice. Like
                                ' the other collar arms, it is the last symbol placed, since
                                ' nothing follows this Select.
                                Case 28 'revere
                                    sSymbol = "FOpenRevere"
                                    PlaceDrawingSymbolBP(sSymbol, udtPosit)

                            End Select
                        End If
                End Select
        End Select
    End Sub

End Module
