' Chooses which back-bodice shaping symbols to hand to PlaceBackDrawingSymbolBP for the current
' garment, reading fields of udtStyle and udtStyleText plus the shared iLength value. The outer
' branch on udtStyle.BDarts picks the main back shaping symbol, if any. Each branch then adds
' hem-length symbols and, in most branches, a numbered waist dart or pleat pair. Every name is
' staged in the shared SymbolName variable just before its call, so the order of calls within a
' branch is the order in which symbols are handed over. The sub returns nothing, and BDarts values
' outside 0 to 8 place no symbol at all.
Partial Module modCDrawingsBack
    ''' <summary>
    ''' Reads BDarts, FDarts, NumBTorsoDarts, BWaistPleats, ArmholeType, ULength, HemlineSweep,
    ''' StyleName, CollarStyle and FNeckline from udtStyle, HemlineTreatment from udtStyleText, and
    ''' iLength, so all of these must hold the current design before the call. The only variable it
    ''' assigns is SymbolName, which is not declared here; once the sub returns it still holds the
    ''' last name that was passed.
    ''' </summary>
    Private Sub GetBackDartsDrawing()

        '-------------------------------------------------------------------------------------------------------------------
        '   This sub will call the procedures to draw the various
        '   back bodice darts, depending on options selected
        '   by the user and modified during the sketch design process.
        '-------------------------------------------------------------------------------------------------------------------

        Select Case udtStyle.BDarts

            ' BDarts 0 places no dedicated back dart of its own. The front setting FDarts still
            ' decides whether the back gets a princess panel set, a flared side set, or the waist
            ' dart or pleat pair.
            Case 0
                'MAIN DIAMONDS AND BACK STYLES
                Select Case udtStyle.FDarts
                    Case 10
                        ' SymbolName is overwritten before every call, and each call passes the
                        ' same dpP0, which this sub never changes. A call therefore only ever sees
                        ' the name assigned on the line just above it.
                        SymbolName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The length pieces build on each other. The knee panel is placed for both
                        ' 2 and 3, and 3 then adds the long piece on top. Example: iLength 3 hands
                        ' over four names in the order PrincessPanel, PrincessPanelShort,
                        ' PrincessPanelKnee, PrincessPanelLong. iLength 1, 0 or any other value
                        ' stops after the first two.
                        Select Case iLength
                            Case 2
                                SymbolName = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessPanelLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' FDarts 11 always places exactly two names, a straight-side flared symbol and
                    ' the matching hem, chosen by length. No waist dart or pleat symbols are added
                    ' on this path.
                    Case 11
                        'flared waistlength
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Case Else catches every iLength other than 2 and 3, including 1, 0
                            ' and any unset value, so the short flared pair is the fallback
                            ' whenever the length is not knee or long.
                            Case Else
                                SymbolName = "StraightSideFlaredShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Any FDarts value other than 10 or 11 falls through to waist shaping.
                    ' BWaistPleats chooses darts or pleats, and NumBTorsoDarts chooses how many.
                    Case Else
                        If udtStyle.BWaistPleats = False Then
                            ' Each count places an upper symbol and then a waist symbol that share
                            ' the same number suffix. Example: NumBTorsoDarts 3 gives
                            ' UpperWaistDart3, then WaistDart3. A count of 0, a negative count or
                            ' one above 4 matches no case, so nothing is placed.
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ElseIf udtStyle.BWaistPleats = True Then
                            ' With pleats selected, the same count picks the pleat pair instead of
                            ' the dart pair. Example: 2 gives UpperWaistPleats2, then
                            ' WaistPleats2. Counts outside 1 to 4 again place nothing.
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select


                        End If
                End Select

            ' BDarts 1 may add shoulder darts first. It then runs the same FDarts selection as
            ' BDarts 0. Cases 11 and 10 appear in the opposite order, but Select Case matches
            ' exact values, so the symbols chosen for each FDarts value are the same.
            Case 1

                ' Shoulder darts are left out when any one of six conditions holds: the style is
                ' named Raglan or One Shoulder, CollarStyle is 19 or 20, or FNeckline is 22 or 23.
                ' Example: an ordinary style with CollarStyle 20 gets no BShoulderDarts but still
                ' gets its waist or panel symbols below. Because the test uses And rather than
                ' AndAlso, all six comparisons are evaluated every time.
                If udtStyle.StyleName <> "Raglan" And udtStyle.CollarStyle <> 19 And udtStyle.CollarStyle <> 20 And udtStyle.StyleName <> "One Shoulder" And udtStyle.FNeckline <> 23 And udtStyle.FNeckline <> 22 Then
                    SymbolName = "BShoulderDarts"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

                ' This selection runs whether or not the shoulder darts were placed, so an
                ' excluded style loses only the shoulder symbol and keeps the rest of the back
                ' shaping.
                Select Case udtStyle.FDarts
                    Case 11
                        'flared waistlength
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightSideFlaredShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Same panel rule as under BDarts 0: two short panel names always, plus the
                    ' knee piece for iLength 2, plus knee and long for iLength 3.
                    Case 10
                        SymbolName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 2
                                SymbolName = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessPanelLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The fallback to waist darts or pleats applies to every FDarts value except
                    ' 10 and 11, including 0.
                    Case Else
                        If udtStyle.BWaistPleats = False Then
                            ' NumBTorsoDarts 1 through 4 each add an upper and lower dart pair; 0
                            ' adds nothing, so a BDarts 1 back can end up with shoulder darts
                            ' only.
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ElseIf udtStyle.BWaistPleats = True Then
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select


                        End If
                End Select

            ' BDarts 2 always places BNeckDarts first, with none of the style, collar or neckline
            ' exclusions that BDarts 1 applies to its shoulder darts. It then follows the shared
            ' FDarts selection.
            Case 2

                SymbolName = "BNeckDarts"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.FDarts
                    Case 11
                        'flared waistlength
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightSideFlaredShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' For FDarts 10 the neck darts and the princess panel symbols are both placed,
                    ' with the neck darts handed over first.
                    Case 10
                        SymbolName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 2
                                SymbolName = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessPanelLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case Else
                        ' For the waist shaping, BWaistPleats decides whether dart symbols or
                        ' pleat symbols follow the neck darts; both cases use the same 1 to 4
                        ' count.
                        If udtStyle.BWaistPleats = False Then
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        ElseIf udtStyle.BWaistPleats = True Then
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select


                        End If
                End Select

            ' BDarts 3 places an armhole dart only for ArmholeType 1 (BArmscyeDarts) or 4
            ' (SleevelessArmscyeDart). Types 0, 2, 3 or any other value skip it and go straight to
            ' the FDarts symbols.
            Case 3

                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolName = "BArmscyeDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SleevelessArmscyeDart"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

                ' This runs for every ArmholeType, so a back with no matching armhole dart still
                ' receives its flared, panel or waist symbols.
                Select Case udtStyle.FDarts
                    Case 11
                        'flared waistlength
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightSideFlaredShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Panel symbols here follow the same cumulative length rule, after any armhole
                    ' dart that was placed.
                    Case 10
                        SymbolName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 2
                                SymbolName = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessPanelLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case Else
                        ' Example: ArmholeType 1, FDarts 0, BWaistPleats False and NumBTorsoDarts
                        ' 2 hand over BArmscyeDarts, UpperWaistDart2 and WaistDart2, in that
                        ' order.
                        If udtStyle.BWaistPleats = False Then
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ElseIf udtStyle.BWaistPleats = True Then
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select


                        End If
                End Select

            ' BDarts 4 always places BCenterDarts first, with no style condition, and then applies
            ' the same FDarts-driven choice as BDarts 0 to 3.
            Case 4

                SymbolName = "BCenterDarts"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' FDarts 11 adds the flared pair for the chosen length, FDarts 10 the princess
                ' panel set, and anything else the waist darts or pleats.
                Select Case udtStyle.FDarts
                    Case 11
                        'flared waistlength
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightSideFlaredShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 10
                        SymbolName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 2
                                SymbolName = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessPanelLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case Else
                        ' Example: BWaistPleats True and NumBTorsoDarts 4 give BCenterDarts,
                        ' UpperWaistPleats4 and WaistPleats4.
                        If udtStyle.BWaistPleats = False Then
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ElseIf udtStyle.BWaistPleats = True Then
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select


                        End If
                End Select

            ' BDarts 5 to 8 are princess-seam branches and never read FDarts. Hem pieces come from
            ' HemlineSweep and iLength, and BDarts 5 to 7 add waist symbols only for counts 2 to
            ' 4.
            Case 5

                ' Sundress and Halter take SunSqShoulderPrincess. Every other style takes
                ' ShoulderPrincess except the one named exactly D1103-C, which gets no shoulder
                ' princess symbol from this branch but still gets its hem and waist symbols.
                Select Case udtStyle.StyleName
                    Case "Sundress", "Halter"
                        SymbolName = "SunSqShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        If udtStyle.StyleName <> "D1103-C" Then
                            SymbolName = "ShoulderPrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

                ' HemlineSweep 1 and 3 share the straight princess lines, and 2 uses the flared
                ' set. Any other sweep value, such as 0, places no hem-length symbol here.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        ' PrincessShort is placed before the Godets test, so a godet hemline still
                        ' gets the short princess line. Only the knee and long extensions are
                        ' withheld.
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            ' Lengths add up as in the panel case: iLength 2 gives PrincessKnee,
                            ' and 3 gives PrincessKnee and then PrincessLong.
                            Select Case iLength
                                Case 2
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    ' For sweep 2 even the short piece sits inside the Godets test, so a godet hem
                    ' with sweep 2 places nothing from this block. The short piece is also placed
                    ' only when iLength is exactly 1.
                    Case 2
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            ' Example: iLength 2 hands over FlaredKnee and FlaredPrincessKnee;
                            ' iLength 3 hands over FlaredKnee, FlaredLong and FlaredPrincessLong.
                            ' iLength 0 or above 3 places nothing.
                            Select Case iLength
                                Case 1
                                    SymbolName = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select

                ' This block has no case for 1, so a princess back with NumBTorsoDarts 1 receives
                ' no waist dart or pleat. Only 2, 3 and 4 add their numbered upper and lower pair.
                If udtStyle.BWaistPleats = False Then
                    Select Case udtStyle.NumBTorsoDarts
                        Case 2
                            SymbolName = "UpperWaistDart2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "UpperWaistDart3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "UpperWaistDart4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ElseIf udtStyle.BWaistPleats = True Then
                    ' The pleat choice follows the same 2 to 4 limit. Example: BWaistPleats True
                    ' with count 3 adds UpperWaistPleats3 and then WaistPleats3 after the shoulder
                    ' and hem symbols.
                    Select Case udtStyle.NumBTorsoDarts
                        Case 2
                            SymbolName = "UpperWaistPleats2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistPleats2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "UpperWaistPleats3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistPleats3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "UpperWaistPleats4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistPleats4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select


                End If
            ' BDarts 6 starts the princess seam at the armhole. The variant depends on ULength and
            ' ArmholeType; the hem and waist symbols then follow exactly as in BDarts 5.
            Case 6

                ' ULength 2 or 3 selects the Mid-prefixed symbols. Every other ULength, including
                ' 1 and 0, selects the plain ones.
                Select Case udtStyle.ULength
                    Case 2, 3

                        ' ArmholeType 0, 1, 2 and 4 each map to one symbol. Type 3 or any other
                        ' value places no armhole princess line, although the hem and waist
                        ' symbols below are still added.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolName = "MidArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "MidCasualArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "MidSleevelessArmPrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 0
                                SymbolName = "MidJumperArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select


                    Case Else

                        ' Outside the mid lengths the same four armhole types choose the plain
                        ' variants. Example: ULength 1 with ArmholeType 2 gives
                        ' CasualArmscyePrincess.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolName = "ArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "CasualArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "SleevelessArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 0
                                SymbolName = "JumperArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select


                ' Same hem rules as BDarts 5: sweep 1 or 3 always gives PrincessShort and extends
                ' it only without godets, while sweep 2 places pieces only without godets.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            Select Case iLength
                                Case 2
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    Case 2
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            Select Case iLength
                                Case 1
                                    SymbolName = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select

                ' As in BDarts 5, NumBTorsoDarts 1 adds nothing here, and 2 to 4 add the numbered
                ' dart or pleat pair last.
                If udtStyle.BWaistPleats = False Then
                    Select Case udtStyle.NumBTorsoDarts
                        Case 2
                            SymbolName = "UpperWaistDart2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "UpperWaistDart3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "UpperWaistDart4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ElseIf udtStyle.BWaistPleats = True Then
                    Select Case udtStyle.NumBTorsoDarts
                        Case 2
                            SymbolName = "UpperWaistPleats2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistPleats2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "UpperWaistPleats3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistPleats3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "UpperWaistPleats4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistPleats4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select


                End If

            ' BDarts 7 starts the princess seam at the back neckline. It always places exactly one
            ' neckline symbol, because the ULength selection ends in Case Else.
            Case 7

                ' ULength 2 or 3 gives MidBNecklinePrincess; any other value, including 0, gives
                ' BNecklinePrincess.
                Select Case udtStyle.ULength
                    Case 2, 3
                        SymbolName = "MidBNecklinePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "BNecklinePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select


                ' The hem pieces follow the neckline symbol with the same sweep, length and godet
                ' rules as BDarts 5 and 6.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            Select Case iLength
                                Case 2
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    Case 2
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            ' Example: sweep 2, no godets, iLength 1 gives only PrincessShort
                            ' after the neckline symbol; iLength 3 gives FlaredKnee, FlaredLong
                            ' and FlaredPrincessLong.
                            Select Case iLength
                                Case 1
                                    SymbolName = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select

                ' The waist symbols come last, again only for counts 2 to 4, so a neckline
                ' princess with NumBTorsoDarts 4 ends with UpperWaistDart4 or UpperWaistPleats4
                ' and the matching lower symbol.
                If udtStyle.BWaistPleats = False Then
                    Select Case udtStyle.NumBTorsoDarts
                        Case 2
                            SymbolName = "UpperWaistDart2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "UpperWaistDart3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "UpperWaistDart4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ElseIf udtStyle.BWaistPleats = True Then
                    Select Case udtStyle.NumBTorsoDarts
                        Case 2
                            SymbolName = "UpperWaistPleats2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistPleats2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "UpperWaistPleats3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistPleats3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "UpperWaistPleats4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistPleats4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select


                End If
            ' BDarts 8 combines a princess panel with a shoulder princess line. It has no waist
            ' dart or pleat block, so NumBTorsoDarts and BWaistPleats are never read for this
            ' value.
            Case 8


                ' The panel variant follows ArmholeType 1, 2, 4 or 0. Type 3 or any other value
                ' places no panel symbol, but the shoulder line and hem pieces below are still
                ' added.
                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "CasualPrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 4
                        SymbolName = "SleevelessPrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 0
                        SymbolName = "JumperPrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

                ' ShoulderPrincess is placed for every style here, including Sundress, Halter and
                ' D1103-C, which BDarts 5 treats differently.
                SymbolName = "ShoulderPrincess"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        ' Both short lines, princess and panel, are placed before the Godets test,
                        ' so a godet hem keeps them and loses only the longer extensions.
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            ' Two separate length selections run one after the other, so all
                            ' princess-line extensions are handed over before any panel extension.
                            ' Example: iLength 3 without godets gives PrincessShort,
                            ' PrincessPanelShort, PrincessKnee, PrincessLong, PrincessPanelKnee
                            ' and PrincessPanelLong.
                            Select Case iLength
                                Case 2
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            ' The panel extensions use the same cumulative rule: the knee piece
                            ' for 2, and knee then long for 3.
                            Select Case iLength
                                Case 2
                                    SymbolName = "PrincessPanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PrincessPanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "PrincessPanelLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        End If
                    ' Sweep 2 adds the hem symbols and flared panel pieces that BDarts 5 to 7
                    ' omit. With iLength 1 it gives only PrincessShort and no panel short piece,
                    ' and with godets it gives nothing from this block.
                    Case 2
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            Select Case iLength
                                Case 1
                                    SymbolName = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Knee length hands over four names in this order: FlaredKnee,
                                ' FlaredKneeHem, FlaredPrincessKnee and FlaredPrincessPanelKnee.
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredKneeHem"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredPrincessPanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Long length keeps the knee flare and adds the long flare, then
                                ' the long hem and the princess and panel long lines, for five
                                ' names in total.
                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredLongHem"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "FlaredPrincessPanelLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                        End If
                End Select
        End Select

    End Sub
End Module
