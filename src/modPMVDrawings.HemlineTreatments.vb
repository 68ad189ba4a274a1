' Picks the hemline-treatment symbols for a garment drawing and places them, using global style
' and setting values as input. The routine first sorts the finished length into a length class,
' iLen (3, 2 or 1). It compares udtSetting.FinLength with udtSetting.KneeDepth and, for garments
' other than aprons, with gdSideseam. It then branches on the treatment text, the hemline sweep
' and, for godets, on the garment type, udtStyle.FDarts and udtStyle.WaistFit to choose one or
' more symbol names. Each chosen name goes in turn to PlaceDrawingSymbolBP with the local bp, and
' the module-level inputs must be set before the call.
Partial Module modPMVDrawings
    ''' <summary>
    ''' Returns nothing and reads no parameters, so its result depends only on giGarmentType,
    ''' gdSideseam, udtSetting, udtStyle and udtStyleText. Any change to how those are filled
    ''' changes which symbols appear. Symbols are placed in the order the calls appear, and one
    ''' branch can place up to five symbols.
    ''' </summary>
    Friend Sub GetHemlineTreatmentDrawing()

        ' bp is declared and never assigned here, so every PlaceDrawingSymbolBP call gets the same
        ' default-valued Point2d. strSymbol is only a holder for the name passed to the next call,
        ' and iLen is the length class that every treatment branch below keys on.
        Dim bp As Point2d, strSymbol As String, iLen As Integer

        ' Aprons use a single cut-off, so they only ever get class 3 or 2 and never reach the
        ' short (1) symbols. For example, with KneeDepth = 24 a FinLength of 30 gives 3 (30 > 29),
        ' while 29 or 20 both give 2.
        If giGarmentType = modGlobals.GarmentType.Aprons Then
            ' The test is strictly greater than KneeDepth + 5, so a FinLength exactly 5 units
            ' below the knee depth plus five still counts as knee length (class 2).
            If udtSetting.FinLength > udtSetting.KneeDepth + 5 Then
                iLen = 3
            Else
                iLen = 2
            End If
        Else
            ' The cut-off gdSideseam - (gdSideseam - KneeDepth) / 2 equals the midpoint between
            ' KneeDepth and gdSideseam. For example, with gdSideseam = 40 and KneeDepth = 24 the
            ' cut-off is 40 - 16 / 2 = 32, so a FinLength of 35 gives class 3. The division is a
            ' Double division, so odd differences give a half-unit cut-off rather than a rounded
            ' one.
            If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                iLen = 3
            ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= (gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2) Then
                iLen = 2
            Else
                iLen = 1
            End If
        End If
        ' The treatment is matched by its exact text. Any value not listed below, including an
        ' empty string, falls to the last Case and places nothing.
        Select Case udtStyleText.HemlineTreatment
            ' Ruffles place one symbol, chosen by sweep and length class. A sweep other than
            ' Straight or Flared matches no inner Case and places nothing.
            Case "Ruffles"
                ' Straight and Flared are the only sweeps handled, and the same pattern repeats
                ' for Flounce, Handkerchief and Ribbing.
                Select Case udtStyle.HemlineSweep
                    Case modGlobals.HemSweep.Straight
                        ' Class 1, and any other value of iLen, falls to Case Else and takes the
                        ' short symbol, so every length draws something here.
                        Select Case iLen
                            Case 3
                                strSymbol = "StraightRuffleLong"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case 2
                                strSymbol = "StraightRuffleKnee"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case Else
                                strSymbol = "StraightRuffleShort"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                        End Select
                    Case modGlobals.HemSweep.Flared
                        Select Case iLen
                            Case 3
                                strSymbol = "FlaredRuffleLong"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case 2
                                strSymbol = "FlaredRuffleKnee"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case Else
                                strSymbol = "FlaredRuffleShort"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                        End Select
                End Select
            ' Flounce follows the same single-symbol pattern as Ruffles: sweep picks Straight or
            ' Flared names, and iLen picks Long, Knee or Short, with short as the fallback.
            Case "Flounce"
                Select Case udtStyle.HemlineSweep
                    Case modGlobals.HemSweep.Straight
                        Select Case iLen
                            Case 3
                                strSymbol = "StraightFlounceLong"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case 2
                                strSymbol = "StraightFlounceKnee"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case Else
                                strSymbol = "StraightFlounceShort"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                        End Select
                    Case modGlobals.HemSweep.Flared
                        Select Case iLen
                            Case 3
                                strSymbol = "FlaredFlounceLong"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case 2
                                strSymbol = "FlaredFlounceKnee"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case Else
                                strSymbol = "FlaredFlounceShort"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                        End Select
                End Select
            ' Godets are the only treatment that branches on garment type and places more than one
            ' symbol per case. Aprons always get a godet symbol plus a matching hem symbol, while
            ' other garments further branch on FDarts and, for flared sweeps, on WaistFit.
            Case "Godets"
                ' Apron godets ignore FDarts and WaistFit entirely. Since aprons only reach class
                ' 3 or 2, the Case Else short symbols below are reached here only if iLen held
                ' another value.
                Select Case giGarmentType
                    Case modGlobals.GarmentType.Aprons
                        Select Case udtStyle.HemlineSweep
                            Case modGlobals.HemSweep.Straight
                                ' Each apron length places the godet first and then the hem symbol
                                ' with the same length suffix, for example StraightGodetKnee
                                ' followed by StraightKneeHem for class 2.
                                Select Case iLen
                                    Case 3
                                        strSymbol = "StraightGodetLong"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                        strSymbol = "StraightLongHem"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                    Case 2
                                        strSymbol = "StraightGodetKnee"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                        strSymbol = "StraightKneeHem"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                    Case Else
                                        strSymbol = "StraightGodetShort"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                        strSymbol = "StraightShortHem"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                End Select
                            Case modGlobals.HemSweep.Flared
                                Select Case iLen
                                    Case 3
                                        strSymbol = "FlaredGodetLong"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                        strSymbol = "FlaredLongHem"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                    Case 2
                                        strSymbol = "FlaredGodetKnee"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                        strSymbol = "FlaredKneeHem"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                    Case Else
                                        strSymbol = "FlaredGodetShort"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                        strSymbol = "FlaredShortHem"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                End Select
                        End Select
                    ' For non-apron garments, FDarts values 8, 9 and 12 form one group and 13
                    ' forms another. Every other value is handled like the apron layout.
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case modGlobals.HemSweep.Straight
                                ' In the straight branch, FDarts picks which extra princess
                                ' symbols come before the godet. Only the Case Else group has a
                                ' short-length entry.
                                Select Case udtStyle.FDarts
                                    ' Only classes 2 and 3 are listed here, so a short (class 1)
                                    ' garment with these FDarts values places no hemline symbols
                                    ' at all. The long case adds StraightLong after the godet,
                                    ' while the knee case places no hem symbol.
                                    Case 8, 9, 12
                                        Select Case iLen
                                            Case 2
                                                strSymbol = "PrincessGodetKnee"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                            Case 3
                                                strSymbol = "PrincessGodetLong"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "StraightLong"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                        End Select
                                    ' FDarts 13 places the same symbols as the 8, 9, 12 group,
                                    ' with a PrincessPanelGodet symbol placed first. As in that
                                    ' group, class 1 matches nothing and draws nothing.
                                    Case 13
                                        Select Case iLen
                                            Case 2
                                                strSymbol = "PrincessPanelGodetKnee"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "PrincessGodetKnee"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                            Case 3
                                                strSymbol = "PrincessPanelGodetLong"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "PrincessGodetLong"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "StraightLong"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                        End Select
                                    ' Any other FDarts value gets the godet-plus-hem pairs used
                                    ' for aprons. Here all three length classes are reachable, so
                                    ' the short pair is drawn for FinLength below KneeDepth.
                                    Case Else
                                        Select Case iLen
                                            Case 3
                                                strSymbol = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "StraightLongHem"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                            Case 2
                                                strSymbol = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "StraightKneeHem"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                            Case Else
                                                strSymbol = "StraightGodetShort"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                                strSymbol = "StraightShortHem"
                                                PlaceDrawingSymbolBP(strSymbol, bp)
                                        End Select
                                End Select
                            ' Flared godets for non-aprons add a WaistFit level. WaistFit 1 and 2
                            ' use flared godet symbols, 3 uses the StraightSideFl godet symbols,
                            ' and any other WaistFit value places nothing beyond what comes before
                            ' that branch.
                            Case modGlobals.HemSweep.Flared
                                Select Case udtStyle.FDarts
                                    ' PrincessShort is placed before WaistFit is tested, so it
                                    ' appears for these FDarts values whatever the length class or
                                    ' waist fit. It is the only symbol drawn when WaistFit is not
                                    ' 1, 2 or 3.
                                    Case 8, 9, 12
                                        strSymbol = "PrincessShort"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                        ' For waist fit 1 or 2 the routine runs two separate
                                        ' length selections in sequence. The first always places a
                                        ' godet symbol, and the second adds extra symbols only for
                                        ' knee and long lengths.
                                        Select Case udtStyle.WaistFit
                                            Case 1, 2
                                                ' This first selection covers all length classes and
                                                ' falls back to the short godet for class 1.
                                                Select Case iLen
                                                    Case 3
                                                        strSymbol = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case 2
                                                        strSymbol = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case Else
                                                        strSymbol = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                End Select
                                                ' This second selection has no fallback, so class 1
                                                ' adds nothing beyond PrincessShort and
                                                ' FlaredGodetShort. The long case places FlaredKnee
                                                ' as well as FlaredLong, so a long garment gets five
                                                ' symbols in total on this path.
                                                Select Case iLen
                                                    Case 2
                                                        strSymbol = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case 3
                                                        strSymbol = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                End Select
                                            ' Waist fit 3 swaps the flared godet for the
                                            ' StraightSideFl godet in the first selection, then
                                            ' adds only the flared princess godet for knee or long
                                            ' lengths.
                                            Case 3
                                                Select Case iLen
                                                    Case 3
                                                        strSymbol = "StraightSideFlGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case 2
                                                        strSymbol = "StraightSideFlGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case Else
                                                        strSymbol = "StraightSideFlGodetShort"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                End Select
                                                ' With no Case Else, a class 1 garment on this path
                                                ' ends with PrincessShort and
                                                ' StraightSideFlGodetShort only.
                                                Select Case iLen
                                                    Case 2
                                                        strSymbol = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case 3
                                                        strSymbol = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                End Select
                                        End Select
                                    ' FDarts 13 mirrors the 8, 9, 12 flared branch and adds the
                                    ' FlaredPrinPanelGodet symbols in the knee and long cases.
                                    Case 13
                                        strSymbol = "PrincessShort"
                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                        ' The waist-fit split and the two-stage length selection
                                        ' match the branch above, so a change to one usually needs
                                        ' the same change here.
                                        Select Case udtStyle.WaistFit
                                            Case 1, 2
                                                Select Case iLen
                                                    Case 3
                                                        strSymbol = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case 2
                                                        strSymbol = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case Else
                                                        strSymbol = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                End Select
                                                ' Within the knee case the panel godet is placed
                                                ' after the princess godet, while in the long case
                                                ' the panel godet is placed before it.
                                                Select Case iLen
                                                    Case 2
                                                        strSymbol = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredPrinPanelGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case 3
                                                        strSymbol = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredPrinPanelGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                End Select
                                            ' Waist fit 3 for FDarts 13 places the StraightSideFl
                                            ' godet and then, for knee or long only, both the
                                            ' princess and panel flared godets.
                                            Case 3
                                                Select Case iLen
                                                    Case 3
                                                        strSymbol = "StraightSideFlGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case 2
                                                        strSymbol = "StraightSideFlGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case Else
                                                        strSymbol = "StraightSideFlGodetShort"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                End Select
                                                ' As above, class 1 matches neither Case, so short
                                                ' garments here draw only PrincessShort and the
                                                ' short side godet.
                                                Select Case iLen
                                                    Case 2
                                                        strSymbol = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredPrinPanelGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case 3
                                                        strSymbol = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredPrinPanelGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                End Select
                                        End Select
                                    ' Other FDarts values skip PrincessShort and place a
                                    ' godet-and-hem pair for every length class. The godet is
                                    ' followed by the flared hem with the same length suffix.
                                    Case Else
                                        ' A WaistFit outside 1 to 3 matches no Case here, so
                                        ' nothing is drawn for this combination.
                                        Select Case udtStyle.WaistFit
                                            Case 1, 2
                                                Select Case iLen
                                                    Case 3
                                                        strSymbol = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredLongHem"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case 2
                                                        strSymbol = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredKneeHem"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case Else
                                                        strSymbol = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredShortHem"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                End Select
                                            ' Waist fit 3 pairs the StraightSideFl godet with the
                                            ' flared hem symbols, so the hem stays flared while
                                            ' the godet symbol changes.
                                            Case 3
                                                Select Case iLen
                                                    Case 3
                                                        strSymbol = "StraightSideFlGodetLong"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredLongHem"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case 2
                                                        strSymbol = "StraightSideFlGodetKnee"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredKneeHem"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                    Case Else
                                                        strSymbol = "StraightSideFlGodetShort"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                        strSymbol = "FlaredShortHem"
                                                        PlaceDrawingSymbolBP(strSymbol, bp)
                                                End Select
                                        End Select
                                End Select
                        End Select
                End Select
            ' Handkerchief hems use the same single-symbol, sweep-then-length layout as Ruffles
            ' and Flounce.
            Case "Handkerchief"
                Select Case udtStyle.HemlineSweep
                    Case modGlobals.HemSweep.Straight
                        Select Case iLen
                            Case 3
                                strSymbol = "StraightHandLong"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case 2
                                strSymbol = "StraightHandKnee"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case Else
                                strSymbol = "StraightHandShort"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                        End Select
                    Case modGlobals.HemSweep.Flared
                        Select Case iLen
                            Case 3
                                strSymbol = "FlaredHandLong"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case 2
                                strSymbol = "FlaredHandKnee"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                            Case Else
                                strSymbol = "FlaredHandShort"
                                PlaceDrawingSymbolBP(strSymbol, bp)
                        End Select
                End Select
            ' Ribbing uses If/ElseIf on iLen instead of Select Case, with the same result: 3 gives
            ' long, 2 gives knee, and anything else gives short.
            Case "Ribbing"
                Select Case udtStyle.HemlineSweep
                    Case modGlobals.HemSweep.Straight
                        ' The Else catches class 1 and any unexpected iLen, so ribbing with a
                        ' Straight or Flared sweep always draws one symbol.
                        If iLen = 3 Then
                            strSymbol = "StraightRibbingLong"
                            PlaceDrawingSymbolBP(strSymbol, bp)
                        ElseIf iLen = 2 Then
                            strSymbol = "StraightRibbingKnee"
                            PlaceDrawingSymbolBP(strSymbol, bp)
                        Else
                            strSymbol = "StraightRibbingShort"
                            PlaceDrawingSymbolBP(strSymbol, bp)
                        End If
                    Case modGlobals.HemSweep.Flared
                        If iLen = 3 Then
                            strSymbol = "FlaredRibbingLong"
                            PlaceDrawingSymbolBP(strSymbol, bp)
                        ElseIf iLen = 2 Then
                            strSymbol = "FlaredRibbingKnee"
                            PlaceDrawingSymbolBP(strSymbol, bp)
                        Else
                            strSymbol = "FlaredRibbingShort"
                            PlaceDrawingSymbolBP(strSymbol, bp)
                        End If
                End Select
            ' Band is the only listed treatment that ignores the hemline sweep, so the same Band
            ' symbol is placed for straight and flared garments, and even for an unlisted sweep.
            Case "Band"
                Select Case iLen
                    Case 3
                        strSymbol = "BandLong"
                        PlaceDrawingSymbolBP(strSymbol, bp)
                    Case 2
                        strSymbol = "BandKnee"
                        PlaceDrawingSymbolBP(strSymbol, bp)
                    Case Else
                        strSymbol = "BandShort"
                        PlaceDrawingSymbolBP(strSymbol, bp)
                End Select
            ' Unlisted treatment text, including the plain hem, calls PlaceDrawingSymbolBP zero
            ' times, so the drawing keeps whatever hem the other symbols already show.
            Case Else
                'Plain hem
        End Select
    End Sub
End Module
