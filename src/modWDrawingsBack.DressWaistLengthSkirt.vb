Imports cyneRia.modConstants
Imports cyneRia.modEnumerations
Imports cyneRia.modStructures
Imports cyneRia.modFunctionCalls
Imports cyneRia.modVariables
Partial Module modWDrawingsBack

    ''' <summary>
    ''' Places the back-view symbols for a dress's waist-length skirt using the current style
    ''' settings. It reads udtStyle, udtStyleText and iLength and changes none of them. Work runs in
    ''' three stages: the skirt body by StyleName, then the kick pleat for any style, then the
    ''' princess lines for D1103-W only. If a style name, fit, sweep or length matches no branch,
    ''' that stage places nothing and no error is raised.
    ''' </summary>
    Friend Sub GetDressWaistLengthSkirtBackDrawing()

        ' SBack is not assigned in this method and is passed to every placement call.
        Dim SBack As modStructures.Point2d
        ' Every branch assigns strSequence just before its call, so each symbol name is set
        ' explicitly.
        Dim strSequence As String

        Select Case modStructures.udtStyle.StyleName

            '********************************************************************************************************
            'Back Skirt Views: Waist to Hip Width
            '********************************************************************************************************
            Case Is = "Eight Panel"
                ' WaistFit is compared as text. A value other than "Fitted" or "Straight" draws no
                ' panel symbol.
                Select Case modStructures.udtStyleText.WaistFit
                    Case Is = "Fitted"
                        ' Most length switches in this method handle only 2 and 3, so with iLength
                        ' 1 these branches place nothing.
                        Select Case iLength
                            ' Example: Fitted with iLength 2 places PanelKnee in a single call.
                            ' The same fit with iLength 3 places PanelLong instead of PanelKnee,
                            ' so the long panel does not build on the knee panel as the straight
                            ' and flared pairs do in other styles.
                            Case Is = 2
                                strSequence = "PanelKnee"
                                ' Every placement in this method goes through
                                ' PlaceBackDrawingSymbolBP with the chosen name and SBack. This
                                ' method only decides which names are passed and in what order,
                                ' and each call is reached only through the nested Select Case and
                                ' If tests around it.
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "PanelLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    ' The Straight fit mirrors the fitted case but uses the PanelStraight names.
                    ' Each length again places exactly one symbol, and iLength 1 places none.
                    ' Eight Panel never places FittedLowerSide, whichever fit is chosen.
                    Case Is = "Straight"
                        Select Case iLength
                            Case Is = 2
                                strSequence = "PanelStraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "PanelStraightLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            ' Both style names share this branch and get identical symbols.
            Case Is = "S1102-W", "D1100-W"
                ' A HemlineSweep outside 1 to 3 draws nothing for this style.
                Select Case modStructures.udtStyle.HemlineSweep
                    ' For the straight sweep, the fit check runs before the length switch, so
                    ' FittedLowerSide, when placed, is always the first symbol from this branch.
                    ' Example: WaistFit "Fitted" with iLength 3 gives FittedLowerSide,
                    ' StraightLong and StraightKnee in that order, three calls.
                    Case Is = 1   'Straight
                        ' The fit test is a plain string equality that does not look at iLength. A
                        ' fitted skirt with iLength 1 therefore still gets FittedLowerSide, even
                        ' though the length switch below adds nothing for that length.
                        If modStructures.udtStyleText.WaistFit = "Fitted" Then
                            strSequence = "FittedLowerSide"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End If
                        ' This switch runs whatever the fit check found. An iLength of 1, or any
                        ' value other than 2 or 3, places no hem symbol here, so the branch yields
                        ' at most FittedLowerSide.
                        Select Case iLength
                            Case Is = 2
                                strSequence = "StraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "StraightLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                ' The long length places both the long and the knee straight
                                ' symbols, long first. The flared pairs elsewhere place knee
                                ' first.
                                strSequence = "StraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = 2   'Flared
                        ' The LDarts check comes before the fit check. With LDarts 2 the fitted
                        ' lower side symbol is never placed for this flared sweep, whatever
                        ' WaistFit holds.
                        Select Case modStructures.udtStyle.LDarts
                            ' LDarts 2 switches this flared sweep to the pleated flared symbols
                            ' that the Pleated style also uses for its flared sweep. Any other
                            ' LDarts value, including 0 or a negative number, falls to the Case
                            ' Else below.
                            Case Is = 2
                                Select Case iLength
                                    Case Is = 2
                                        strSequence = "FlaredPleatedKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    ' With LDarts 2, each length places one symbol. A long skirt
                                    ' gets FlaredPleatedLong without any knee symbol, unlike the
                                    ' paired straight and flared cases of this style.
                                    Case Is = 3
                                        strSequence = "FlaredPleatedLong"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                End Select
                            Case Else
                                ' Unlike the other fitted checks, this one also requires iLength
                                ' other than 1. So a short flared skirt gets only the flared lower
                                ' side symbol.
                                If modStructures.udtStyleText.WaistFit = "Fitted" And iLength <> 1 Then
                                    strSequence = "FittedLowerSide"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                End If
                                ' Within the body switch, this is the only explicit iLength 1 case
                                ' inside a sweep branch. A short flared skirt here gets one
                                ' symbol, while iLength 2 and 3 use the knee and long flared
                                ' names.
                                Select Case iLength
                                    Case Is = 1
                                        strSequence = "FlaredLowerSide"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    Case Is = 2
                                        strSequence = "FlaredKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    ' The long length places FlaredLong after FlaredKnee, knee
                                    ' first. A long fitted flared skirt with LDarts other than 2
                                    ' therefore makes three calls in this branch: FittedLowerSide,
                                    ' FlaredKnee and FlaredLong.
                                    Case Is = 3
                                        strSequence = "FlaredKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        strSequence = "FlaredLong"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                End Select
                        End Select
                    ' The pegged sweep uses the same fit rule as the straight sweep. The fitted
                    ' symbol depends on WaistFit alone; LDarts is not read and iLength does not
                    ' gate it.
                    Case Is = 3 'Pegged
                        If modStructures.udtStyleText.WaistFit = "Fitted" Then
                            strSequence = "FittedLowerSide"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End If
                        Select Case iLength
                            Case Is = 2
                                strSequence = "TaperedKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                ' A long pegged skirt pairs the straight knee symbol with the
                                ' tapered long one, while the knee length uses the tapered knee
                                ' symbol alone.
                                strSequence = "StraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                strSequence = "TaperedLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            ' Pleated repeats the straight and pegged bodies of S1102-W but adds back waist darts
            ' to them. Its flared sweep never reads LDarts and always checks WaistFit before the
            ' pleated flared symbols. A HemlineSweep outside 1 to 3 draws nothing for this style.
            Case Is = "Pleated"
                Select Case modStructures.udtStyle.HemlineSweep
                    ' Example: sweep 1, Fitted, iLength 2 and NumBWaistDarts 3 place
                    ' FittedLowerSide, StraightKnee and WaistDart3, three calls in that order. The
                    ' dart switch does not depend on iLength, so a short skirt can still get a
                    ' dart symbol.
                    Case Is = 1   'Straight
                        If modStructures.udtStyleText.WaistFit = "Fitted" Then
                            strSequence = "FittedLowerSide"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End If
                        Select Case iLength
                            Case Is = 2
                                strSequence = "StraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "StraightLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                strSequence = "StraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                        ' Back waist darts are drawn only for the straight and pegged sweeps of
                        ' this style. NumBWaistDarts 1 to 4 picks the symbol; 0 or any other count
                        ' draws none.
                        Select Case modStructures.udtStyle.NumBWaistDarts
                            ' Each dart count maps to exactly one symbol, and the counts do not
                            ' add up. A value of 3 places WaistDart3 only, not darts 1 through 3.
                            Case Is = 1
                                strSequence = "WaistDart1"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 2
                                strSequence = "WaistDart2"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "WaistDart3"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 4
                                strSequence = "WaistDart4"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    ' The flared pleated sweep draws no waist dart symbols, whatever
                    ' NumBWaistDarts holds.
                    Case Is = 2   'Flared Pleated
                        ' Unlike the S1102-W flared sweep with LDarts 2, this flared pleated body
                        ' checks WaistFit. A fitted pleated flare therefore gets FittedLowerSide
                        ' before its FlaredPleatedKnee or FlaredPleatedLong symbol.
                        If modStructures.udtStyleText.WaistFit = "Fitted" Then
                            strSequence = "FittedLowerSide"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End If
                        Select Case iLength
                            Case Is = 2
                                strSequence = "FlaredPleatedKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "FlaredPleatedLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select

                    ' The pegged pleated sweep is the straight pleated sweep with the tapered
                    ' pairing of the unyoked pegged styles in place of the straight symbols. It is
                    ' followed by the same dart switch.
                    Case Is = 3   'Pegged
                        If modStructures.udtStyleText.WaistFit = "Fitted" Then
                            strSequence = "FittedLowerSide"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End If
                        Select Case iLength
                            Case Is = 2
                                strSequence = "TaperedKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "StraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                strSequence = "TaperedLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                        ' The dart switch runs after the length switch, so WaistDart symbols come
                        ' last. Example: Fitted, iLength 3 and NumBWaistDarts 1 give
                        ' FittedLowerSide, StraightKnee, TaperedLong and WaistDart1.
                        Select Case modStructures.udtStyle.NumBWaistDarts
                            Case Is = 1
                                strSequence = "WaistDart1"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 2
                                strSequence = "WaistDart2"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "WaistDart3"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 4
                                strSequence = "WaistDart4"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            ' Circle branches on the WaistFit text rather than on HemlineSweep, as Eight Panel
            ' does. It never places FittedLowerSide. A fit other than "Fitted" or "Straight" draws
            ' nothing for this style.
            Case Is = "Circle"
                Select Case modStructures.udtStyleText.WaistFit
                    Case Is = "Fitted"
                        ' Example: Fitted with iLength 3 places CircleSkirtLong alone. Any kick
                        ' pleat is added after the whole body switch has finished.
                        Select Case iLength
                            Case Is = 2
                                strSequence = "CircleSkirtKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "CircleSkirtLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    ' The Straight fit places one circle symbol per length, knee or long, never
                    ' both. iLength 1 places nothing for either fit.
                    Case Is = "Straight"
                        Select Case iLength
                            Case Is = 2
                                strSequence = "CircleStraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "CircleStaightLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            ' No fit check here: gathered skirts never get the fitted lower side symbol. A
            ' HemlineSweep of 3 draws nothing for this style.
            Case Is = "Gathered"
                Select Case modStructures.udtStyle.HemlineSweep
                    ' Straight and flared gathered skirts each place one symbol per length, knee
                    ' or long, never both. iLength 1 places nothing for either sweep.
                    Case Is = 1   'Straight
                        Select Case iLength
                            Case Is = 2
                                strSequence = "StraightGatheredKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "StraightGatheredLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    ' The flared gathered sweep uses its own gathered names. It does not share the
                    ' FlaredKnee and FlaredLong pairing that the other flared bodies place.
                    Case Is = 2   'Flared
                        Select Case iLength
                            Case Is = 2
                                strSequence = "FlaredGatheredKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "FlaredGatheredLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            ' The body for D1103-W follows S1102-W except in its flared sweep, which never reads
            ' LDarts, always checks WaistFit and has no iLength 1 case. Its princess lines come
            ' later, in the second StyleName switch after the kick pleat.
            Case Is = "D1103-W"
                Select Case modStructures.udtStyle.HemlineSweep
                    Case Is = 1   'Straight
                        If modStructures.udtStyleText.WaistFit = "Fitted" Then
                            strSequence = "FittedLowerSide"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End If
                        ' This straight body matches the S1102-W straight sweep call for call. The
                        ' second pass then adds PrincessShort for this sweep at every length, and
                        ' more princess lines for iLength 2 and 3.
                        Select Case iLength
                            Case Is = 2
                                strSequence = "StraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "StraightLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                strSequence = "StraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = 2   'Flared
                        ' This fit check has no iLength guard. A fitted D1103-W with the flared
                        ' sweep and iLength 1 gets FittedLowerSide but no FlaredLowerSide, and the
                        ' second pass may then add PrincessShort.
                        If modStructures.udtStyleText.WaistFit = "Fitted" Then
                            strSequence = "FittedLowerSide"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End If
                        Select Case iLength
                            Case Is = 2
                                strSequence = "FlaredKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "FlaredKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                strSequence = "FlaredLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    ' Example across both passes: sweep 3, Fitted, iLength 2, NumGores other than
                    ' 2, HemlineTreatment other than 6 and no kick pleat give FittedLowerSide and
                    ' TaperedKnee here, then PrincessShort and PrincessKnee from the second pass.
                    Case Is = 3 'Pegged
                        If modStructures.udtStyleText.WaistFit = "Fitted" Then
                            strSequence = "FittedLowerSide"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End If
                        Select Case iLength
                            Case Is = 2
                                strSequence = "TaperedKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "StraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                strSequence = "TaperedLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            ' A yoked skirt always places its symbols in this order: the optional fitted symbol,
            ' then the short hem, then the symbols chosen by LYoke. Example: Fitted, LYoke 2 and
            ' iLength 3 give FittedLowerSide, StraightShortHem and GatheredYokeLong.
            Case Is = "Yoked"
                If modStructures.udtStyleText.WaistFit = "Fitted" Then
                    strSequence = "FittedLowerSide"
                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                End If
                ' Placed for every yoke type and length, including LYoke values with no case
                ' below.
                strSequence = "StraightShortHem"
                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)

                ' LYoke 1 and 3 reuse the straight, flared and tapered symbols chosen by
                ' HemlineSweep; the other values have fixed symbols per length. LYoke outside 1 to
                ' 7 adds nothing beyond the short hem.
                Select Case modStructures.udtStyle.LYoke
                    ' LYoke 1 adds only the hem symbols of its sweep, with no princess lines and
                    ' no HemlineTreatment check. A HemlineSweep outside 1 to 3 leaves just the
                    ' short hem and the optional fitted symbol.
                    Case Is = 1
                        Select Case modStructures.udtStyle.HemlineSweep
                            Case Is = 1
                                Select Case iLength
                                    Case Is = 2
                                        strSequence = "StraightKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    Case Is = 3
                                        strSequence = "StraightLong"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        strSequence = "StraightKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                End Select
                            ' The flared plain yoke places FlaredKnee for the knee length, and
                            ' FlaredKnee then FlaredLong for the long length. This is the same
                            ' pairing as the D1103-W flared body.
                            Case Is = 2
                                Select Case iLength
                                    Case Is = 2
                                        strSequence = "FlaredKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    Case Is = 3
                                        strSequence = "FlaredKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        strSequence = "FlaredLong"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                End Select
                            Case Is = 3
                                Select Case iLength
                                    Case Is = 2
                                        strSequence = "TaperedKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    Case Is = 3
                                        ' Unlike the unyoked pegged styles, the long tapered yoke
                                        ' pairs the tapered knee symbol with the tapered long one.
                                        strSequence = "TaperedKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        strSequence = "TaperedLong"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                End Select
                        End Select
                    ' LYoke 2 and LYoke 4 to 7 never read HemlineSweep. Each chooses its own
                    ' symbol names from iLength alone, so the sweep setting has no effect on them.
                    Case Is = 2
                        Select Case iLength
                            Case Is = 2
                                strSequence = "GatheredYokeKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "GatheredYokeLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    ' LYoke 3 adds princess lines on top of the sweep symbols. HemlineTreatment is
                    ' read only in this yoke and in the D1103-W second pass, and in each place
                    ' only the value 6 changes which symbols are placed.
                    Case Is = 3
                        Select Case modStructures.udtStyle.HemlineSweep
                            ' Example: sweep 1, iLength 3, HemlineTreatment other than 6 and
                            ' NumGores 2 place StraightLong, StraightKnee, PrincessKnee,
                            ' PrincessLong, SidePrincessKnee and SidePrincessLong after the short
                            ' hem. That is seven calls with the hem, eight if fitted.
                            Case Is = 1
                                Select Case iLength
                                    Case Is = 2
                                        strSequence = "StraightKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    Case Is = 3
                                        strSequence = "StraightLong"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        strSequence = "StraightKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                End Select
                                ' When HemlineTreatment is 6 the princess knee and long symbols
                                ' are skipped. The NumGores check below sits outside this If, so
                                ' side princess lines are still drawn.
                                If modStructures.udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case Is = 2
                                            strSequence = "PrincessKnee"
                                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        Case Is = 3
                                            strSequence = "PrincessKnee"
                                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                            strSequence = "PrincessLong"
                                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    End Select
                                End If
                                ' Side princess lines are added only when NumGores is 2; any other
                                ' gore count adds nothing. The long length gets both the knee and
                                ' the long side line.
                                Select Case modStructures.udtStyle.NumGores
                                    Case Is = 2
                                        Select Case iLength
                                            Case Is = 2
                                                strSequence = "SidePrincessKnee"
                                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                            Case Is = 3
                                                strSequence = "SidePrincessKnee"
                                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                                strSequence = "SidePrincessLong"
                                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        End Select
                                End Select
                            ' The flared yoke uses the drop flared princess symbols, one per
                            ' length rather than knee plus long. It has no side princess lines for
                            ' any NumGores.
                            Case Is = 2
                                Select Case iLength
                                    Case Is = 2
                                        strSequence = "FlaredKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    Case Is = 3
                                        strSequence = "FlaredKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        strSequence = "FlaredLong"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                End Select
                                ' Treatment 6 removes only the drop flared princess symbol.
                                ' FlaredKnee and FlaredLong, placed just above, stay because their
                                ' length switch sits outside this If.
                                If modStructures.udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case Is = 2
                                            strSequence = "DropFlaredPrincessKnee"
                                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        Case Is = 3
                                            strSequence = "DropFlaredPrincessLong"
                                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    End Select
                                End If
                            ' The pegged princess yoke keeps the TaperedKnee and TaperedLong
                            ' pairing of the plain pegged yoke. It then adds the same princess and
                            ' side princess lines as the straight princess yoke, in the same
                            ' order.
                            Case Is = 3
                                Select Case iLength
                                    Case Is = 2
                                        strSequence = "TaperedKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    Case Is = 3
                                        strSequence = "TaperedKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        strSequence = "TaperedLong"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                End Select

                                ' Same HemlineTreatment rule as the straight sweep of this yoke:
                                ' treatment 6 drops these lines but not the side princess lines
                                ' below.
                                If modStructures.udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case Is = 2
                                            strSequence = "PrincessKnee"
                                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        Case Is = 3
                                            strSequence = "PrincessKnee"
                                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                            strSequence = "PrincessLong"
                                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    End Select
                                End If
                                ' This uses the same NumGores 2 rule as the straight sweep.
                                ' Example: iLength 2, NumGores 2 and HemlineTreatment 6 place
                                ' TaperedKnee and SidePrincessKnee after the short hem, but no
                                ' PrincessKnee.
                                Select Case modStructures.udtStyle.NumGores
                                    Case Is = 2
                                        Select Case iLength
                                            Case Is = 2
                                                strSequence = "SidePrincessKnee"
                                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                            Case Is = 3
                                                strSequence = "SidePrincessKnee"
                                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                                strSequence = "SidePrincessLong"
                                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        End Select
                                End Select
                        End Select
                    ' LYoke 4, 5 and 6 each map iLength 2 to one knee symbol and iLength 3 to one
                    ' long symbol, never both. iLength 1 adds nothing beyond the short hem and the
                    ' optional fitted symbol.
                    Case Is = 4
                        Select Case iLength
                            Case Is = 2
                                strSequence = "DropPleatedKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "DropPleatedLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = 5
                        Select Case iLength
                            Case Is = 2
                                strSequence = "DropHandkerchiefKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "DropHandkerchiefLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = 6
                        Select Case iLength
                            Case Is = 2
                                strSequence = "SideDrapeBack"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "SideDrapeBackLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = 7
                        Select Case iLength
                            Case Is = 3
                                strSequence = "CircleYokeLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            ' This is the only Case Else on iLength. Any value other than 3,
                            ' including 1 or an out-of-range number, draws the knee symbol, so
                            ' this yoke always gets a symbol.
                            Case Else
                                strSequence = "CircleYokeKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            ' Knife pleats ignore HemlineSweep; only fit and length choose the symbols.
            Case Is = "Knife Pleats"
                ' Knife pleats place at most two symbols: the optional fitted one, then one pleat
                ' symbol for the knee or long length. Example: Straight fit with iLength 1 places
                ' nothing for this style.
                If modStructures.udtStyleText.WaistFit = "Fitted" Then
                    strSequence = "FittedLowerSide"
                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                End If
                Select Case iLength
                    Case Is = 2
                        strSequence = "KnifePleatsKnee"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                    Case Is = 3
                        strSequence = "KnifePleatsLong"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                End Select
            Case Is = "Slinky"
                ' Slinky, Inset Hem and Flounced place the fitted lower side symbol whatever
                ' WaistFit holds.
                strSequence = "FittedLowerSide"
                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                ' Slinky places one length symbol after its unconditional fitted symbol. iLength 1
                ' leaves FittedLowerSide as the only body symbol.
                Select Case iLength
                    Case Is = 2
                        strSequence = "SlinkyKnee"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                    Case Is = 3
                        strSequence = "SlinkyLong"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                End Select
            ' Inset Hem draws the straight body with the fitted symbol always present, then adds
            ' pleat symbols chosen by InsetPleats. Example: InsetPleats 2 with iLength 3 gives
            ' FittedLowerSide, StraightLong, StraightKnee, SidePleatsLong, PrincessShort,
            ' PrincessKnee and PrincessLong.
            Case Is = "Inset Hem"
                strSequence = "FittedLowerSide"
                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                Select Case iLength
                    Case Is = 2
                        strSequence = "StraightKnee"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                    Case Is = 3
                        strSequence = "StraightLong"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        strSequence = "StraightKnee"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                End Select
                ' InsetPleats 1 draws inset pleats, and 2 draws side pleats plus princess lines.
                ' Other values add nothing beyond the straight body.
                Select Case modStructures.udtStyle.InsetPleats
                    ' InsetPleats 1 adds a single pleat symbol for the knee or long length and no
                    ' princess lines. iLength 1 adds nothing here.
                    Case Is = 1
                        Select Case iLength
                            Case Is = 2
                                strSequence = "InsetPleatsKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "InsetPleatsLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = 2
                        ' The side pleat symbols come before the princess lines. iLength 1 places
                        ' no side pleat symbol but still reaches PrincessShort below.
                        Select Case iLength
                            Case Is = 2
                                strSequence = "SidePleatsKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "SidePleatsLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select

                        ' Placed for every length, so even iLength 1 gets the short princess line.
                        ' Knee and long lines are added after it.
                        strSequence = "PrincessShort"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)

                        ' This princess switch has no HemlineTreatment check, unlike the princess
                        ' lines in the yoke and D1103-W code. Treatment 6 therefore does not
                        ' remove these lines.
                        Select Case iLength
                            Case Is = 2
                                strSequence = "PrincessKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "PrincessKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                strSequence = "PrincessLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            ' Handkerchief follows the Circle pattern. The WaistFit text picks the symbol family,
            ' iLength picks knee or long, and FittedLowerSide is never placed.
            Case Is = "Handkerchief"
                Select Case modStructures.udtStyleText.WaistFit
                    Case Is = "Fitted"
                        Select Case iLength
                            Case Is = 2
                                strSequence = "HandkerchiefKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "HandkerchiefLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = "Straight"
                        Select Case iLength
                            Case Is = 2
                                strSequence = "HandkerchiefStraightKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "HandkerchiefStraightLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            Case Is = "Tiered"
                ' The symbol shows NumTiers + 2 tiers: 1 gives three, 2 gives four, 3 gives five.
                ' Any other value draws nothing, and length plays no part.
                Select Case modStructures.udtStyle.NumTiers
                    Case Is = 1
                        strSequence = "ThreeTieredSkirt"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                    Case Is = 2
                        strSequence = "FourTieredSkirt"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                    Case Is = 3
                        strSequence = "FiveTieredSkirt"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                End Select
            Case Is = "Chevron"
                ' Length is checked before tier count here, so iLength 1 draws no chevron at all,
                ' whatever NumTiers holds.
                Select Case iLength
                    Case Is = 2
                        ' Example: iLength 2 with NumTiers 2 places Chevron4TierKnee, following
                        ' the same NumTiers + 2 rule as Tiered. A NumTiers outside 1 to 3 draws
                        ' nothing at either length.
                        Select Case modStructures.udtStyle.NumTiers
                            Case Is = 1
                                strSequence = "Chevron3TierKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 2
                                strSequence = "Chevron4TierKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "Chevron5TierKnee"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = 3
                        Select Case modStructures.udtStyle.NumTiers
                            Case Is = 1
                                strSequence = "Chevron3TierLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 2
                                strSequence = "Chevron4TierLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "Chevron5TierLong"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            Case Is = "Flounced"
                strSequence = "FittedLowerSide"
                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                ' A SkirtFlounce text with no case leaves only the fitted lower side symbol. Each
                ' flounce uses the same NumTiers + 2 tier mapping as Tiered, and length is not
                ' checked.
                Select Case modStructures.udtStyleText.SkirtFlounce
                    ' SkirtFlounce is matched against six flounce names, and each name selects one
                    ' tiered symbol family. Example: "Petal" with NumTiers 3 places
                    ' FittedLowerSide, then FiveTieredPetal.
                    Case Is = "Circular"
                        Select Case modStructures.udtStyle.NumTiers
                            Case Is = 1
                                strSequence = "ThreeTieredFlounced"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 2
                                strSequence = "FourTieredFlounced"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "FiveTieredFlounced"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    ' This "Gathered" is compared with SkirtFlounce, not with StyleName. It is a
                    ' separate match from the Gathered style case in the outer switch.
                    Case Is = "Gathered"
                        Select Case modStructures.udtStyle.NumTiers
                            Case Is = 1
                                strSequence = "ThreeTieredGathered"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 2
                                strSequence = "FourTieredGathered"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "FiveTieredGathered"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = "Pleated"
                        Select Case modStructures.udtStyle.NumTiers
                            Case Is = 1
                                strSequence = "ThreeTieredPleated"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 2
                                strSequence = "FourTieredPleated"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "FiveTieredPleated"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = "Handkerchief"
                        Select Case modStructures.udtStyle.NumTiers
                            Case Is = 1
                                strSequence = "ThreeTieredHandkerchief"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 2
                                strSequence = "FourTieredHandkerchief"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "FiveTieredHandkerchief"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = "Petal"
                        Select Case modStructures.udtStyle.NumTiers
                            Case Is = 1
                                strSequence = "ThreeTieredPetal"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 2
                                strSequence = "FourTieredPetal"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "FiveTieredPetal"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                    Case Is = "Points"
                        Select Case modStructures.udtStyle.NumTiers
                            Case Is = 1
                                strSequence = "ThreeTieredPoints"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 2
                                strSequence = "FourTieredPoints"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            Case Is = 3
                                strSequence = "FiveTieredPPoints"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        End Select
                End Select
            ' Same body as the straight sweep plus a short hem symbol. Unlike Yoked, there is no
            ' sweep or yoke check.
            Case Is = "Asymmetrical"
                If modStructures.udtStyleText.WaistFit = "Fitted" Then
                    strSequence = "FittedLowerSide"
                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                End If
                ' StraightShortHem comes after the fit check and before the length symbols, the
                ' same order as in Yoked. Example: Straight fit with iLength 1 places only
                ' StraightShortHem.
                strSequence = "StraightShortHem"
                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                Select Case iLength
                    Case Is = 2
                        strSequence = "StraightKnee"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                    Case Is = 3
                        strSequence = "StraightLong"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        strSequence = "StraightKnee"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                End Select
        End Select

        ' Runs for every style, including names not matched above, so a kick pleat can be drawn
        ' even when no body symbol was placed. This is the only length switch in the method that
        ' handles all of 1, 2 and 3; any other iLength draws no kick pleat.
        If modStructures.udtStyle.FKickPleat = True Then
            ' The long case is listed first, but only one case can match, so each run places at
            ' most one kick pleat symbol. Example: Eight Panel, Straight fit, iLength 3 and
            ' FKickPleat True give PanelStraightLong, then KickPleatLong.
            Select Case iLength
                Case Is = 3
                    strSequence = "KickPleatLong"
                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                Case Is = 2
                    strSequence = "KickPleatKnee"
                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                Case Is = 1
                    strSequence = "KickPleatShort"
                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
            End Select
        End If

        ' This second pass on StyleName runs after the kick pleat, so D1103-W princess lines are
        ' placed after both its skirt body and its kick pleat. Only D1103-W has a case here; every
        ' other style finishes after the kick pleat.
        Select Case modStructures.udtStyle.StyleName

            '********************************************************************************************************
            'Back Jacket Views: Waist to Hem Length
            '********************************************************************************************************
            Case Is = "D1103-W"
                ' HemlineSweep alone decides the princess set here. WaistFit, LDarts and whatever
                ' the first pass placed play no part. A D1103-W with HemlineSweep 4 gets neither
                ' body nor princess symbols.
                Select Case modStructures.udtStyle.HemlineSweep
                    ' Straight and pegged sweeps share the same princess handling; a HemlineSweep
                    ' outside 1 to 3 adds no princess lines.
                    Case Is = 1, 3
                        ' Placed for every length and before any HemlineTreatment check, so it
                        ' remains even when treatment 6 drops the knee and long lines.
                        strSequence = "PrincessShort"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                        ' Example: sweep 3, iLength 3, HemlineTreatment 6 and NumGores 2 place
                        ' PrincessShort, skip this If, then place SidePrincessShort,
                        ' SidePrincessKnee and SidePrincessLong.
                        If modStructures.udtStyle.HemlineTreatment <> 6 Then
                            Select Case iLength
                                Case Is = 2
                                    strSequence = "PrincessKnee"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                Case Is = 3
                                    strSequence = "PrincessKnee"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    strSequence = "PrincessLong"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            End Select
                        End If
                        ' This sits outside the HemlineTreatment If, so with treatment 6 the side
                        ' princess lines are still drawn. The short side line is drawn for any
                        ' length.
                        Select Case modStructures.udtStyle.NumGores
                            Case Is = 2
                                strSequence = "SidePrincessShort"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                ' The side lines build up by length: the short line for every
                                ' length, the knee line from iLength 2, and the long line at
                                ' iLength 3. A long skirt therefore makes three side princess
                                ' calls.
                                Select Case iLength
                                    Case Is = 2
                                        strSequence = "SidePrincessKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    Case Is = 3
                                        strSequence = "SidePrincessKnee"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                        strSequence = "SidePrincessLong"
                                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                End Select
                        End Select

                    Case Is = 2
                        ' For the flared sweep the whole block, gore panels included, is skipped
                        ' when HemlineTreatment is 6. The short princess line appears here only
                        ' for iLength 1.
                        If modStructures.udtStyle.HemlineTreatment <> 6 Then
                            ' Each length places its own symbols here. iLength 1 gets the plain
                            ' PrincessShort, iLength 2 and 3 use the flared princess names, and
                            ' the long length adds FlaredPrincessLong after FlaredPrincessKnee.
                            Select Case iLength
                                Case Is = 1
                                    strSequence = "PrincessShort"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                Case Is = 2
                                    strSequence = "FlaredPrincessKnee"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                Case Is = 3
                                    strSequence = "FlaredPrincessKnee"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    strSequence = "FlaredPrincessLong"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                            End Select

                            ' With NumGores 2 the panel knee symbol is drawn for every length,
                            ' including iLength 1. Only the long length adds the panel long
                            ' symbol.
                            Select Case modStructures.udtStyle.NumGores
                                Case Is = 2
                                    strSequence = "FlaredPrincessPanelKnee"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    ' Example: iLength 1 with NumGores 2 places PrincessShort and
                                    ' FlaredPrincessPanelKnee. iLength 3 places
                                    ' FlaredPrincessKnee, FlaredPrincessLong,
                                    ' FlaredPrincessPanelKnee and FlaredPrincessPanelLong.
                                    Select Case iLength
                                        Case Is = 3
                                            strSequence = "FlaredPrincessPanelLong"
                                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(strSequence, SBack)
                                    End Select
                            End Select
                        End If
                End Select
        End Select
    End Sub

End Module
