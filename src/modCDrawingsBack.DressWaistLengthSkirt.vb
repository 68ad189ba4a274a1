' Chooses which back-view drawing symbols to place for a dress with a waist-length skirt, using
' the style record udtStyle, its text counterpart udtStyleText and the length code iLength. A
' single routine walks a nested decision tree: first by style name, then by hemline sweep, waist
' fit, yoke, pleat, gore or tier codes, and finally by length. Each match assigns the shared
' SymbolName and passes it with dpP0 to PlaceBackDrawingSymbolBP, so one call of the routine can
' place several symbols in sequence. After the style tree, a kick pleat symbol is added for any
' style when FKickPleat is set, and D1103-C then gets its princess seam symbols in a final pass.
Partial Module modCDrawingsBack

#Region "No2 Dress Waist Length Skirt"

    ''' <summary>
    ''' Takes no parameters and returns nothing; every input comes from module-level state that must
    ''' be filled before the call. The case comments label length code 1 as short, 2 as knee and 3
    ''' as long. For most styles, short length has no length symbol, so only symbols placed
    ''' regardless of length appear (fitted side, short hem, darts, kick pleat). A code outside the
    ''' listed cases matches nothing in that Select Case and places nothing for that step, with no
    ''' error raised.
    ''' </summary>
    Private Sub GetDressWaistLengthSkirtBackDrawing()
        ' Crinoline Slip D1100 & D1103

        Dim StyleName As String = udtStyle.StyleName


        ' StyleName is compared as an exact string against the listed names. A name not listed
        ' skips the whole tree below, but the kick pleat and D1103-C steps after it still run.
        ' Some cases match a style code and others a descriptive word such as Pleated or Circle,
        ' so udtStyle.StyleName must hold whichever form the matching case uses.
        Select Case StyleName
            ' S1102-C and D1100-C share one branch keyed on HemlineSweep (1, 2 or 3). Any other
            ' sweep value places nothing for these styles apart from a possible kick pleat later.
            Case "S1102-C", "D1100-C"
                Select Case udtStyle.HemlineSweep
                    Case 1  ' Straight
                        ' Depends only on WaistFit, not on length. A short straight fitted skirt
                        ' therefore gets this one symbol, while an unfitted short one gets nothing
                        ' from this branch.
                        If udtStyle.WaistFit = 1 Then
                            ' Fitted lower side
                            SymbolName = "FittedLowerSide"
                            ' SymbolName is not declared in this routine. Each placement
                            ' overwrites it, so after the routine returns it holds the last name
                            ' placed. Every call in this routine passes the same dpP0 argument and
                            ' differs only in the name.
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Length
                        Select Case iLength
                            ' Short (1) has no case, so a straight sweep at short length places
                            ' only the optional fitted side.
                            Case 2  ' Knee
                                ' Straight knee
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Long places two symbols, the long line first and then the knee line.
                            ' With WaistFit 1 and iLength 3 this branch makes three calls in
                            ' order: FittedLowerSide, StraightLong, StraightKnee.
                            Case 3  ' Long
                                ' Straight long
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Straight knee
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2  ' Flared
                        ' Flared splits on LDarts. Value 2 selects the pleated symbols, and every
                        ' other value takes the Case Else plain flared path.
                        Select Case udtStyle.LDarts
                            ' The pleated path never places FittedLowerSide, whatever WaistFit
                            ' holds, and it places one symbol per length rather than layering knee
                            ' and long.
                            Case 2  ' Pleated
                                ' Length
                                Select Case iLength
                                    ' Short is listed but empty, so a pleated flared skirt at
                                    ' short length places nothing from this branch.
                                    Case 1  ' Short
                                    Case 2  ' Knee
                                        ' Flared Pleats knee
                                        SymbolName = "FlaredPleatedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3  ' Long
                                        ' Flared Pleats long
                                        SymbolName = "FlaredPleatedLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Else
                                ' VB And evaluates both operands; both are plain comparisons here,
                                ' so that has no side effect. Short length is excluded from the
                                ' fitted side, and the short case below places FlaredLowerSide
                                ' instead. Example: WaistFit 1 with iLength 1 gives only
                                ' FlaredLowerSide. WaistFit 1 with iLength 3 gives
                                ' FittedLowerSide, FlaredKnee, FlaredLong.
                                If udtStyle.WaistFit = 1 And iLength <> 1 Then
                                    ' Fitted lower side
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If

                                ' Length
                                Select Case iLength
                                    ' This is the only length switch for these styles where short
                                    ' places a symbol, and only on the non-pleated flared path.
                                    Case 1  ' Short
                                        ' Flared lower side
                                        SymbolName = "FlaredLowerSide"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2  ' Knee
                                        ' Flared knee
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' Long layers the knee line first and the long line second,
                                    ' the reverse of the straight branch's order.
                                    Case 3  ' Long
                                        ' Flared knee
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' Flared long
                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select

                    Case 3  ' Tapered
                        ' Tapered repeats the straight pattern: the fitted side depends on
                        ' WaistFit only, and short length adds no hem symbol.
                        If udtStyle.WaistFit = 1 Then
                            ' Fitted lower side
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                ' Tapered knee
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' For tapered at long length, this branch places StraightKnee followed
                            ' by TaperedLong. The plain-yoke tapered path further down places
                            ' TaperedKnee for the same length.
                            Case 3  ' Long
                                ' Straight knee
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Tapered long
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Uses the same three-sweep layout as above. Straight and tapered sweeps also get back
            ' waist darts, while the flared sweep gets pleated knee or long symbols and no darts.
            Case "Pleated"  ' D1140-C
                Select Case udtStyle.HemlineSweep
                    Case 1  ' Straight
                        ' Unlike the S1102-C/D1100-C tree, every sweep in this branch tests
                        ' WaistFit the same way, and LDarts is never read.
                        If udtStyle.WaistFit = 1 Then
                            ' Fitted lower side
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                ' Straight knee
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Straight long
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Straight knee
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' No. of waist darts
                        Select Case udtStyle.NumBWaistDarts
                            ' NumBWaistDarts values 1 to 4 each pick exactly one dart symbol, and
                            ' 0 or any value above 4 places no dart. The dart choice ignores
                            ' length, so darts appear even at short length. Example: straight,
                            ' WaistFit 0, iLength 1, two darts places only WaistDart2.
                            Case 1
                                ' Waist dart 1
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                ' Waist darts 2
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                ' Waist darts 3
                                SymbolName = "WaistDart3"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                ' Waist darts 4
                                SymbolName = "WaistDart4"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2  ' Flared
                        ' Here the fitted side follows WaistFit alone at every length, including
                        ' short. That differs from the flared path of S1102-C/D1100-C, which
                        ' excludes short.
                        If udtStyle.WaistFit = 1 Then
                            ' Fitted lower side
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Length
                        Select Case iLength
                            ' The flared pleated symbols are single symbols per length, with no
                            ' separate knee line added for long.
                            Case 2  ' Knee
                                ' Flared pleated knee
                                SymbolName = "FlaredPleatedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Flared pleated long
                                SymbolName = "FlaredPleatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 3  ' Tapered
                        ' The tapered pleated path places the fitted side, the tapered hem lines
                        ' and then the darts, in that order.
                        If udtStyle.WaistFit = 1 Then
                            ' Fitted lower side
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                ' Tapered knee
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Straight knee
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Tapered long
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' No. of waist darts
                        Select Case udtStyle.NumBWaistDarts
                            ' Same dart mapping as the straight sweep. Example: WaistFit 1,
                            ' iLength 1, NumBWaistDarts 2 places FittedLowerSide and WaistDart2
                            ' only.
                            Case 1
                                ' Waist dart 1
                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                ' Waist darts 2
                                SymbolName = "WaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                ' Waist darts 3
                                SymbolName = "WaistDart3"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                ' Waist darts 4
                                SymbolName = "WaistDart4"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Circle branches on WaistFit instead of HemlineSweep. Value 1 picks the fitted circle
            ' symbols and 3 the straight-sided ones. WaistFit 2 or any other value places nothing,
            ' and short length has no case under either.
            Case "Circle"   ' D1109-C
                Select Case udtStyle.WaistFit
                    Case 1  ' Fitted
                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                ' Circle skirt knee
                                SymbolName = "CircleSkirtKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' One symbol per length; the circle long symbol is not paired with a
                            ' knee symbol as the straight and flared hems are.
                            Case 3  ' Long
                                ' Circle skirt long
                                SymbolName = "CircleSkirtLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 3  ' Straight sides
                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                ' Circle straight knee
                                SymbolName = "CircleStraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Circle straight long
                                SymbolName = "CircleStaightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Uses gathered symbols for straight and flared sweeps only. A tapered sweep (3)
            ' places nothing, and this branch never adds a fitted side.
            Case "D1110-C"
                Select Case udtStyle.HemlineSweep
                    Case 1  ' Straight
                        Select Case iLength
                            Case 2  ' Knee
                                SymbolName = "StraightGatheredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                SymbolName = "StraightGatheredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2  ' Flared
                        Select Case iLength
                            Case 2  ' Knee
                                SymbolName = "FlaredGatheredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                SymbolName = "FlaredGatheredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' The skirt symbols here match the S1102-C/D1100-C tree, with two differences on the
            ' flared path. LDarts is ignored, and FittedLowerSide follows WaistFit at any length,
            ' including short. Short flared gets no FlaredLowerSide. The princess seam symbols for
            ' this style are added in a separate pass at the end of the routine.
            Case "D1103-C"
                Select Case udtStyle.HemlineSweep
                    Case 1  ' Straight
                        If udtStyle.WaistFit = 1 Then
                            ' Fitted lower side
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                ' Straight knee
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Straight long
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Straight knee
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2  ' Flared
                        If udtStyle.WaistFit = 1 Then
                            ' Fitted lower side
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Length
                        Select Case iLength
                            ' Flared knee places FlaredKnee only. Long adds FlaredKnee then
                            ' FlaredLong, so a long flared fitted D1103-C skirt places three
                            ' symbols here before the later passes.
                            Case 2  ' Knee
                                ' Flared knee
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Flared knee
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Flared long
                                SymbolName = "FlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 3  ' Tapered
                        If udtStyle.WaistFit = 1 Then
                            ' Fitted lower side
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                ' Tapered knee
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' As with the other tapered branches here, long places StraightKnee
                            ' and then TaperedLong.
                            Case 3  ' Long
                                ' Straight knee
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Tapered long
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Before any yoke-specific symbol, this branch places FittedLowerSide when WaistFit is
            ' 1 and places StraightShortHem in every case. Even a short yoked skirt, or one with
            ' an unrecognised LYoke value, therefore draws at least the short hem.
            Case "Yoked"    ' D1403-C
                ' Fitted lower side
                If udtStyle.WaistFit = 1 Then
                    ' Fitted lower side
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                ' Straight short hem
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Yoke treatment
                Select Case udtStyle.LYoke
                    ' LYoke picks the treatment below the yoke. Values outside 1 to 7 add nothing
                    ' beyond the short hem and optional fitted side.
                    Case 1  ' Plain
                        ' Only the plain and gored yoke treatments consult HemlineSweep. The other
                        ' treatments choose by length alone.
                        Select Case udtStyle.HemlineSweep
                            Case 1  ' Straight
                                Select Case iLength
                                    Case 2  ' Knee
                                        ' Straight knee
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3  ' Long
                                        ' Straight long
                                        SymbolName = "StraightLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' Straight knee
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                            Case 2  ' Flared
                                Select Case iLength
                                    Case 2  ' Knee
                                        ' Flared knee
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3  ' Long
                                        ' Flared knee
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' Flared long
                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                            Case 3  ' Tapered
                                Select Case iLength
                                    Case 2  ' Knee
                                        ' Tapered knee
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' In the plain yoke, tapered long places TaperedKnee then
                                    ' TaperedLong, layering the knee line under the long line as
                                    ' the flared case does.
                                    Case 3  ' Long
                                        ' Tapered knee
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' Tapered long
                                        SymbolName = "TaperedLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select

                    ' Gathered ignores HemlineSweep, so one symbol is chosen by length alone, and
                    ' short adds nothing beyond the short hem.
                    Case 2  ' Gathered
                        Select Case iLength
                            Case 2  ' Knee
                                ' Gathered yoke knee
                                SymbolName = "GatheredYokeKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Gathered yoke long
                                SymbolName = "GatheredYokeLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 3  ' Gores
                        ' Gored yokes add princess seam lines on top of the hem lines chosen by
                        ' sweep.
                        Select Case udtStyle.HemlineSweep
                            Case 1  ' Straight
                                Select Case iLength
                                    Case 2  ' Knee
                                        ' Straight knee
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3  ' Long
                                        ' Straight long
                                        SymbolName = "StraightLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' Straight knee
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' Gored princess
                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    ' This runs only when HemlineTreatment, read as text from
                                    ' udtStyleText, is anything other than exactly Godets. When it
                                    ' is Godets, these princess lines are skipped.
                                    Select Case iLength
                                        Case 2  ' Knee
                                            ' Princess knee
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3  ' Long
                                            ' Princess knee
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            ' Princess long
                                            SymbolName = "PrincessLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                                ' NumGores 2 adds side princess lines on top of the princess
                                ' lines. The Godets test does not cover this block, so the side
                                ' lines still appear when the princess lines were skipped. Other
                                ' gore codes add nothing here, and short length has no case.
                                Select Case udtStyle.NumGores
                                    Case 2  ' 4 gores
                                        Select Case iLength
                                            Case 2  ' Knee
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            ' Example: straight gores, WaistFit 0, iLength 3,
                                            ' NumGores 2, treatment not Godets. The calls are
                                            ' StraightShortHem, StraightLong, StraightKnee,
                                            ' PrincessKnee, PrincessLong, SidePrincessKnee,
                                            ' SidePrincessLong, seven in all.
                                            Case 3  ' Long
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "SidePrincessLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select

                            ' Flared gores use one drop-princess symbol per length instead of a
                            ' knee line plus a long line. This sweep never adds side princess
                            ' lines, whatever NumGores holds.
                            Case 2  ' Flared
                                Select Case iLength
                                    Case 2  ' Knee
                                        ' Flared knee
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3  ' Long
                                        ' Flared knee
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' Flared long
                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' Gored drop princess
                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    ' Skipped when the treatment is exactly Godets, as in the
                                    ' straight gore case.
                                    Select Case iLength
                                        Case 2  ' Knee
                                            ' Knee
                                            SymbolName = "DropFlaredPrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3  ' Long
                                            ' Long
                                            SymbolName = "DropFlaredPrincessLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If

                            ' Tapered gores follow the straight-gore pattern: tapered hem lines,
                            ' princess lines unless the treatment is Godets, then side princess
                            ' lines for NumGores 2.
                            Case 3  ' Tapered
                                Select Case iLength
                                    Case 2  ' Knee
                                        ' Tapered knee
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3  ' Long
                                        ' Tapered knee
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' Tapered long
                                        SymbolName = "TaperedLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' Gored tapered princess
                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 2  ' Knee
                                            ' Knee
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3  ' Long
                                            ' Long
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            ' Long
                                            SymbolName = "PrincessLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                                ' As in the straight case, the side princess lines here are not
                                ' covered by the Godets test.
                                Select Case udtStyle.NumGores
                                    Case 2  ' 4 gores
                                        Select Case iLength
                                            Case 2  ' Knee
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3  ' Long
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "SidePrincessLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select

                    ' Drop pleated, drop handkerchief and drape each place a single symbol chosen
                    ' by length alone, and short length adds nothing beyond the short hem.
                    Case 4  ' Drop pleated
                        Select Case iLength
                            Case 2  ' Knee
                                ' Drop pleated knee
                                SymbolName = "DropPleatedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Drop pleated long
                                SymbolName = "DropPleatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 5  ' Drop handkerchief
                        Select Case iLength
                            Case 2  ' Knee
                                ' Drop handkerchief knee
                                SymbolName = "DropHandkerchiefKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Drop handkerchief long
                                SymbolName = "DropHandkerchiefLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Drape
                    Case 6
                        ' The knee symbol for the drape has no Knee suffix, while the long one
                        ' ends in Long.
                        Select Case iLength
                            Case 2
                                SymbolName = "SideDrapeBack"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SideDrapeBackLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 7  ' Circle
                        Select Case iLength
                            Case 3  ' Long
                                ' Circle yoke long
                                SymbolName = "CircleYokeLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' This is the only yoke treatment with a Case Else. Short length (1),
                            ' and any length code other than 3, draws CircleYokeKnee.
                            Case Else  ' Knee
                                ' Circle yoke knee
                                SymbolName = "CircleYokeKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case "Knife Pleats"
                ' Knife pleats place the fitted side for WaistFit 1 and then one pleat symbol for
                ' knee or long. Short draws only the optional fitted side.
                If udtStyle.WaistFit = 1 Then
                    ' Fitted lower side
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

                ' Length
                Select Case iLength
                    Case 2  ' Knee
                        ' Knife Pleat
                        SymbolName = "KnifePleatsKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' Long
                        ' Knife pleats long
                        SymbolName = "KnifePleatsLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Slinky places FittedLowerSide without checking WaistFit, then one slinky symbol
            ' chosen by length.
            Case "Slinky"
                ' Fitted lower side
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Length
                Select Case iLength
                    Case 2  ' Knee
                        ' Slinky
                        SymbolName = "SlinkyKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' Long
                        ' Slinky
                        SymbolName = "SlinkyLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select


            ' Inset Hem also places FittedLowerSide without checking WaistFit. It then places the
            ' straight hem lines and finally pleat symbols chosen by InsetPleats. InsetPleats
            ' values other than 1 and 2 add no pleats.
            Case "Inset Hem"
                ' Fitted lower side
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Length
                Select Case iLength
                    Case 2  ' Knee
                        ' Straight knee
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' Long
                        ' Straight long
                        SymbolName = "StraightLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Straight knee
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

                ' Inset pleats
                Select Case udtStyle.InsetPleats
                    Case 1  ' Inset pleats
                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                'Inset pleats knee
                                SymbolName = "InsetPleatsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                'Inset pleats long
                                SymbolName = "InsetPleatsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Side pleats also place PrincessShort at every length, followed by princess
                    ' knee or long lines; the Godets test used elsewhere is not applied here.
                    ' Example: iLength 3 gives FittedLowerSide, StraightLong, StraightKnee,
                    ' SidePleatsLong, PrincessShort, PrincessKnee, PrincessLong.
                    Case 2  ' Side pleats
                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                'Side pleats knee
                                SymbolName = "SidePleatsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                'Side pleats long
                                SymbolName = "SidePleatsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        ' Princess short 
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                ' Princess knee
                                SymbolName = "PrincessKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Princess knee
                                SymbolName = "PrincessKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Princess long
                                SymbolName = "PrincessLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select


            ' Handkerchief uses the same WaistFit split as Circle. Value 1 selects the fitted
            ' symbols and 3 the straight-sided ones; any other value, and short length, places
            ' nothing.
            Case "Handkerchief"
                Select Case udtStyle.WaistFit
                    Case 1  ' Fitted
                        ' Length
                        Select Case iLength
                            Case 2  ' Knee
                                ' Handkerchief skirt knee
                                SymbolName = "HandkerchiefKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                'Handkerchief skirt long
                                SymbolName = "HandkerchiefLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 3  ' Straight sides
                        Select Case iLength
                            Case 2  ' Knee
                                ' Handkerchief straight knee
                                SymbolName = "HandkerchiefStraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' Long
                                ' Handkerchief straight long
                                SymbolName = "HandkerchiefStraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case "Tiered"   ' D1120-C
                ' NumTiers is a code, not a count, and codes outside 1 to 3 place nothing. Length
                ' is never consulted, so a tiered skirt draws one symbol at any length.
                Select Case udtStyle.NumTiers
                    Case 1
                        ' 3 Tiers
                        SymbolName = "ThreeTieredSkirt"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        ' 4 Tiers
                        SymbolName = "FourTieredSkirt"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        ' 5 Tiers
                        SymbolName = "FiveTieredSkirt"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select


            ' D1122-C Chevron
            Case "Chevron"
                ' Chevron chooses by length first and then by the same tier code as Tiered. Short
                ' length draws nothing at all for this style, and no fitted side is added.
                Select Case iLength
                    Case 2  ' Knee
                        Select Case udtStyle.NumTiers
                            Case 1  ' 3 Tiers
                                SymbolName = "Chevron3TierKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' 4 Tiers
                                SymbolName = "Chevron4TierKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' 5 Tiers
                                SymbolName = "Chevron5TierKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 3  ' Long
                        Select Case udtStyle.NumTiers
                            Case 1  ' 3 Tiers
                                SymbolName = "Chevron3TierLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' 4 Tiers
                                SymbolName = "Chevron4TierLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' 5 Tiers
                                SymbolName = "Chevron5TierLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' D1128-C Flounced
            Case "Flounced"
                ' Fitted lower side
                SymbolName = "FittedLowerSide"
                ' The fitted side is placed for every flounced skirt, before any flounce symbol
                ' and without checking WaistFit.
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' SkirtFlounce is matched as text from udtStyleText rather than as a numeric code.
                ' Each recognised flounce name maps through NumTiers to exactly one symbol, and
                ' length is not consulted. An unlisted flounce name, or a tier code outside 1 to
                ' 3, leaves only the fitted side.
                Select Case udtStyleText.SkirtFlounce
                    Case "Circular"
                        Select Case udtStyle.NumTiers
                            Case 1  ' 3 Tiers
                                SymbolName = "ThreeTieredFlounced"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' 4 Tiers
                                SymbolName = "FourTieredFlounced"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' 5 Tiers
                                SymbolName = "FiveTieredFlounced"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Gathered"
                        Select Case udtStyle.NumTiers
                            Case 1  ' 3 Tiers
                                SymbolName = "ThreeTieredGathered"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' 4 Tiers
                                SymbolName = "FourTieredGathered"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' 5 Tiers
                                SymbolName = "FiveTieredGathered"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Pleated"
                        Select Case udtStyle.NumTiers
                            Case 1  ' 3 Tiers
                                SymbolName = "ThreeTieredPleated"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' 4 Tiers
                                SymbolName = "FourTieredPleated"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' 5 Tiers
                                SymbolName = "FiveTieredPleated"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Handkerchief"
                        Select Case udtStyle.NumTiers
                            Case 1  ' 3 Tiers
                                SymbolName = "ThreeTieredHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' 4 Tiers
                                SymbolName = "FourTieredHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' 5 Tiers
                                SymbolName = "FiveTieredHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case "Petal"
                        Select Case udtStyle.NumTiers
                            Case 1  ' 3 Tiers
                                SymbolName = "ThreeTieredPetal"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' 4 Tiers
                                SymbolName = "FourTieredPetal"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' 5 Tiers
                                SymbolName = "FiveTieredPetal"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case "Points"
                        Select Case udtStyle.NumTiers
                            Case 1  ' 3 Tiers
                                SymbolName = "ThreeTieredPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' 4 Tiers
                                SymbolName = "FourTieredPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' 5 Tiers
                                SymbolName = "FiveTieredPPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Places the same symbols as the plain straight yoke: optional fitted side,
            ' StraightShortHem in every case, then the straight knee or long lines. HemlineSweep
            ' is not consulted.
            Case "Asymmetrical"
                If udtStyle.WaistFit = 1 Then
                    ' Fitted lower side
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                ' Straight short hem
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Length
                Select Case iLength
                    Case 2  ' Knee
                        ' Straight knee
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' Long
                        ' Straight long
                        SymbolName = "StraightLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Straight knee
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' Forward kick pleat
        If udtStyle.FKickPleat = True Then
            ' Runs after the style tree for every style, including names that matched no case, so
            ' a kick pleat can be the only symbol placed. Unlike most length switches above, short
            ' length (1) has its own symbol here. Length codes outside 1 to 3 add nothing.
            Select Case iLength
                Case 3  ' Long
                    SymbolName = "KickPleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2  ' Knee
                    SymbolName = "KickPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1  ' Short
                    SymbolName = "KickPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If


        ' D1103
        Select Case udtStyle.StyleName
            ' This final pass runs after the kick pleat and reads udtStyle.StyleName again instead
            ' of the local copy. For D1103-C it adds princess seam symbols on top of the skirt
            ' symbols placed in that style's branch above.
            Case "D1103-C"
                Select Case udtStyle.HemlineSweep
                    ' Straight and tapered sweeps share this path. PrincessShort is placed at
                    ' every length, and the princess knee and long lines only when the treatment
                    ' is not Godets.
                    Case 1, 3   ' Straight and Tapered
                        ' Princess short line
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            ' Length
                            Select Case iLength
                                Case 2  ' Knee
                                    ' Princess knee
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3  ' Long
                                    ' Princess knee
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' Princess long
                                    SymbolName = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If

                        ' Four gores (code 2) add SidePrincessShort and side lines by length,
                        ' regardless of the Godets test. Example: sweep 1, WaistFit 1, iLength 3,
                        ' NumGores 2, not Godets, FKickPleat True gives FittedLowerSide,
                        ' StraightLong, StraightKnee, KickPleatLong, PrincessShort, PrincessKnee,
                        ' PrincessLong, SidePrincessShort, SidePrincessKnee, SidePrincessLong: ten
                        ' calls.
                        Select Case udtStyle.NumGores
                            Case 2  ' 4 gores
                                SymbolName = "SidePrincessShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Length
                                Select Case iLength
                                    Case 2  ' Knee
                                        SymbolName = "SidePrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3  ' Long
                                        SymbolName = "SidePrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        SymbolName = "SidePrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select

                    Case 2  ' Flared
                        ' For a flared sweep the Godets test covers the whole block, so Godets
                        ' suppresses both the princess and the panel symbols. Short places
                        ' PrincessShort here, whereas the straight and tapered path places it in
                        ' every case.
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            ' Length
                            Select Case iLength
                                Case 1
                                    SymbolName = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    ' Flared princess knee
                                    SymbolName = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case 3  ' Long
                                    ' Flared princess knee
                                    SymbolName = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' Flared princess long
                                    SymbolName = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            ' With four gores, FlaredPrincessPanelKnee is placed at every length,
                            ' short included. The long panel line is added only when iLength is 3.
                            Select Case udtStyle.NumGores
                                Case 2  ' 4 gores
                                    ' Side princess flared knee
                                    SymbolName = "FlaredPrincessPanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' Length
                                    Select Case iLength
                                        Case 3  ' Long
                                            ' Side princess flared long
                                            SymbolName = "FlaredPrincessPanelLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                End Select

        End Select

    End Sub

#End Region

End Module
