Imports System.Math
Imports CADEngineCameo.NET
Imports PLUSManaged

Partial Module modWDrawingsBack

    ''' <summary>
    ''' Places the back-view hem finish symbols for the current style. Every treatment reads
    ''' udtStyle.HemlineTreatment, udtStyle.HemlineSweep and iLength. Treatment 6 also reads
    ''' giGarmentType, udtStyle.ULength, udtStyle.LStyle, udtStyle.LYoke, udtStyle.BDarts and
    ''' udtStyle.WaistFit. Every symbol is placed at dpP0, and a treatment outside 1 to 9 places
    ''' nothing.
    ''' </summary>
    Friend Sub GetHemlineTreatmentBackDrawing()

        ' Each treatment number maps to one family of symbol names: 1 ruffle, 2 flounce, 3
        ' graduated flounce, 4 scallops, 5 points, 6 godets, 7 hand finish, 8 ribbing and 9
        ' pleats.
        Select Case udtStyle.HemlineTreatment
            ' Treatments 1 to 5 and 7 to 9 place exactly one symbol for a sweep of 1 to 3. Only
            ' treatment 6 combines several symbols.
            Case 1
                ' HemlineSweep picks the name prefix: 1 is Straight, 2 is Flared and 3 is Tapered.
                ' Any other sweep value matches no case and places nothing for this treatment.
                Select Case udtStyle.HemlineSweep
                    ' Worked example: HemlineTreatment 1 with HemlineSweep 1 and iLength 3 enters
                    ' this branch and then Case 3 below, so exactly one call is made, with the
                    ' name StraightRuffleLong. The sweep is always tested before the length, so a
                    ' sweep outside 1 to 3 ends this treatment before iLength is looked at.
                    Case 1
                        ' iLength picks the name suffix: 3 is Long, 2 is Knee, and every other
                        ' value, including 0 or a negative, is Short. The same mapping is used
                        ' throughout, so any length code other than 2 or 3 draws as Short.
                        Select Case iLength
                            ' Case clauses are tried from the top and the first match wins.
                            ' Because 3 and 2 are single, distinct constants, swapping these two
                            ' cases would not change any result. Only Case Else has to stay last,
                            ' which Visual Basic requires anyway.
                            Case 3
                                ' SymbolName is not declared in this Sub, so this assignment
                                ' overwrites a variable held outside the method. The call on the
                                ' next line passes SymbolName rather than the literal, so each
                                ' assignment must stay directly ahead of its call. After the Sub
                                ' returns, SymbolName still holds the last name placed.
                                SymbolName = "StraightRuffleLong"
                                ' This Sub never assigns dpP0 itself, so the point it passes is
                                ' whatever the caller left in dpP0 before calling
                                ' GetHemlineTreatmentBackDrawing. There is no error handling here,
                                ' so an exception from a placement call ends the Sub and skips
                                ' every placement that would have followed it.
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                ' Knee is length code 2. With treatment 1, sweep 1 and iLength 2,
                                ' StraightRuffleKnee is the only name placed in the whole run.
                                SymbolName = "StraightRuffleKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Unlike an unknown sweep, which places nothing, an unknown length is
                            ' never skipped: it lands here and draws the Short symbol. A new
                            ' length code therefore needs its own Case in each of these Selects
                            ' before it can draw differently from Short.
                            Case Else
                                SymbolName = "StraightRuffleShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Flared sweep. Worked example: treatment 1, sweep 2 and iLength 2 give one
                    ' call with FlaredRuffleKnee. Only the sweep prefix differs from the straight
                    ' branch above, and the Ruffle word and the length suffix follow the same
                    ' rule.
                    Case 2
                        Select Case iLength
                            Case 3
                                ' FlaredRuffleLong is reached only by the combination of treatment
                                ' 1, sweep 2 and iLength 3, and no other set of inputs in this Sub
                                ' produces this name.
                                SymbolName = "FlaredRuffleLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredRuffleKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredRuffleShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Tapered sweep is the last sweep value handled. There is no Case Else after
                    ' it, so a ruffle with sweep 0 or 4 finishes the outer Select without any
                    ' call, and SymbolName keeps whatever it held before the Sub ran.
                    Case 3
                        Select Case iLength
                            Case 3
                                ' Tapered names keep the same word order as straight and flared
                                ' ones: sweep word first, then the treatment word, then the length
                                ' word.
                                SymbolName = "TaperedRuffleLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TaperedRuffleKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "TaperedRuffleShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Flounce uses the same three-by-three grid as the ruffle: the sweep picks Straight,
            ' Flared or Tapered, the length picks Long, Knee or Short, and Flounce sits between
            ' them. Worked example: sweep 3 with iLength 1 places TaperedFlounceShort, one call.
            Case 2
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                ' Each branch spells its whole name as a fixed string literal
                                ' rather than joining sweep and length words at run time. A symbol
                                ' whose name changes therefore has to be edited in every literal
                                ' that spells it, because no single table holds these names.
                                SymbolName = "StraightFlounceLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightFlounceKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightFlounceShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                ' Worked example: sweep 2 with iLength 3 places FlaredFlounceLong.
                                ' Changing only the sweep to 1 gives StraightFlounceLong, so the
                                ' sweep alone switches the prefix while the length keeps the
                                ' suffix.
                                SymbolName = "FlaredFlounceLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredFlounceKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredFlounceShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' As with the ruffle, a flounce with a sweep other than 1, 2 or 3 matches none
                    ' of these three cases and places nothing.
                    Case 3
                        Select Case iLength
                            Case 3
                                SymbolName = "TaperedFlounceLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TaperedFlounceKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "TaperedFlounceShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Names in this treatment are not uniform. Straight sweep uses GraduatedFlounce, while
            ' flared and tapered sweeps use FlaredGraduated and TaperedGraduated.
            Case 3
                ' The sweep still picks the branch in the usual order of 1, 2 and 3, even though
                ' the straight names here lack the Straight prefix. Worked example: sweep 1 with
                ' iLength 3 places GraduatedFlounceLong, while sweep 2 with the same length places
                ' FlaredGraduatedLong.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "GraduatedFlounceLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "GraduatedFlounceKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "GraduatedFlounceShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Worked example: sweep 2 with iLength 5 matches neither 3 nor 2, falls to
                    ' Case Else below and places FlaredGraduatedShort as the only symbol.
                    Case 2
                        Select Case iLength
                            Case 3
                                ' FlaredGraduatedLong is reached only with treatment 3, sweep 2
                                ' and iLength 3.
                                SymbolName = "FlaredGraduatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredGraduatedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredGraduatedShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case iLength
                            Case 3
                                ' Worked example: sweep 3 with iLength 3 places
                                ' TaperedGraduatedLong, and the same sweep with iLength 2 places
                                ' TaperedGraduatedKnee instead.
                                SymbolName = "TaperedGraduatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TaperedGraduatedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "TaperedGraduatedShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Scallops follow the plain grid again, with Scallops between the sweep word and the
            ' length word. Worked example: sweep 2 with iLength 3 places FlaredScallopsLong and
            ' nothing else.
            Case 4
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightScallopsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightScallopsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightScallopsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                ' FlaredScallopsLong needs sweep 2 and iLength 3. With iLength 2
                                ' the same sweep gives FlaredScallopsKnee, and with any other
                                ' length it gives FlaredScallopsShort.
                                SymbolName = "FlaredScallopsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredScallopsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredScallopsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Tapered scallops are the last sweep handled for treatment 4, so any other
                    ' sweep value ends the treatment without a call.
                    Case 3
                        Select Case iLength
                            Case 3
                                SymbolName = "TaperedScallopsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TaperedScallopsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "TaperedScallopsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Points use the same grid as scallops and ruffles. Worked example: sweep 1 with
            ' iLength 0 matches neither 3 nor 2, so Case Else places StraightPointsShort.
            Case 5
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightPointsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightPointsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightPointsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                ' Worked example: sweep 2 with iLength 3 places FlaredPointsLong;
                                ' dropping the length to 2 gives FlaredPointsKnee.
                                SymbolName = "FlaredPointsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredPointsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredPointsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case iLength
                            Case 3
                                SymbolName = "TaperedPointsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TaperedPointsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "TaperedPointsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Godets are the only treatment whose symbols depend on the garment itself. Garment
            ' types 3 and 8 branch on udtStyle.LStyle, and other types branch on udtStyle.BDarts
            ' and udtStyle.WaistFit. Where a princess style applies, the godet is combined with
            ' princess seam symbols. Otherwise it is paired with a matching hem symbol.
            Case 6
                ' giGarmentType is tested only inside treatment 6, so the other eight treatments
                ' draw alike for every garment type. Within this Select, LYoke is consulted only
                ' by garment types 3 and 8, and ULength only by garment type 3.
                Select Case giGarmentType
                    ' For garment type 3, a udtStyle.ULength of 4 selects on LStyle 5 or 6, and
                    ' every other ULength selects on LStyle 4 and 6. The same LStyle value can
                    ' therefore draw differently depending on ULength. With ULength 4, LStyle 6
                    ' uses the princess combinations; with any other ULength it branches on LYoke.
                    Case 3
                        ' ULength is tested before LStyle, so it decides which LStyle table
                        ' applies. Worked example: LStyle 4 with ULength 4 falls to the
                        ' godet-plus-hem pairing in the inner Case Else below, but LStyle 4 with
                        ' ULength 2 takes the princess combinations in the outer Case Else further
                        ' down.
                        Select Case udtStyle.ULength
                            Case 4
                                Select Case udtStyle.LStyle
                                    ' Two Selects run one after the other. The first places the
                                    ' base godet for the length, and the second adds princess seam
                                    ' symbols for knee and long only. A short length therefore
                                    ' gets the base godet alone.
                                    Case 5, 6
                                        ' HemlineSweep is tested only after the garment, ULength
                                        ' and LStyle tests have chosen this branch, and it has no
                                        ' Case Else, so a sweep outside 1 to 3 places no godet
                                        ' symbol at all for these LStyle values.
                                        Select Case udtStyle.HemlineSweep
                                            ' Worked example for straight sweep: iLength 3 gives
                                            ' four calls in this order, StraightGodetLong from the
                                            ' first Select, then PrincessGodetLong,
                                            ' StraightGodetLong and StraightLong from the second.
                                            ' iLength 2 gives three calls, and any other length
                                            ' gives the single call StraightGodetShort.
                                            Case 1
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                ' This second Select lists Case 2 before Case 3, the
                                                ' reverse of the first, which does not change which
                                                ' case matches. It has no Case Else, which is why a
                                                ' short length stops after the single base godet.
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "PrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "PrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Unlike the LStyle 4 flared branch used when ULength
                                            ' is not 4, no PrincessShort is placed here.
                                            Case 2
                                                ' Worked example for flared sweep: iLength 3 gives
                                                ' four calls, FlaredGodetLong then FlaredKnee,
                                                ' FlaredLong and FlaredPrincessGodetLong. iLength 2
                                                ' gives three calls, FlaredGodetKnee, FlaredKnee and
                                                ' FlaredPrincessGodetKnee. A short length gives
                                                ' FlaredGodetShort only.
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                ' A long length places FlaredKnee as well as
                                                ' FlaredLong, so both flare outlines are drawn. A
                                                ' knee length places FlaredKnee only, and a short
                                                ' length adds nothing to the base godet.
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            Case 3
                                                ' Tapered sweep with iLength 2 gives two calls,
                                                ' TaperedGodetKnee and then PrincessGodetKnee, and
                                                ' iLength 3 gives TaperedGodetLong and
                                                ' PrincessGodetLong. The princess godet names carry
                                                ' no sweep word, so the straight and tapered arms
                                                ' share them.
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "TaperedGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "TaperedGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "TaperedGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                ' Tapered sweep adds only the princess godet for
                                                ' knee and long, with no extra tapered outline.
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "PrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "PrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                    ' When LStyle is not 5 or 6, each godet is paired with a hem
                                    ' symbol of the same sweep and length. For example, flared
                                    ' sweep at knee length gives FlaredGodetKnee plus
                                    ' FlaredKneeHem. Because Case Else covers short, every length
                                    ' places exactly two symbols here.
                                    Case Else
                                        ' Worked example: garment type 3 with ULength 4 and LStyle
                                        ' 4 reaches this branch, and with sweep 3 and iLength 3 it
                                        ' places TaperedGodetLong then TaperedLongHem. Hem names
                                        ' put the length before Hem, as in TaperedLongHem, while
                                        ' godet names end with the length.
                                        Select Case udtStyle.HemlineSweep
                                            Case 1
                                                Select Case iLength
                                                    Case 3
                                                        ' The godet is placed first and its hem second.
                                                        ' StraightLongHem is reached only through the
                                                        ' godet-plus-hem pairings in this Sub, never through
                                                        ' the princess arms.
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' The hem name always carries the same sweep word as
                                            ' the godet it is paired with. A sweep outside 1 to 3
                                            ' still places nothing here, even though this pairing
                                            ' serves every LStyle other than 5 and 6.
                                            Case 2
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            Case 3
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "TaperedGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "TaperedGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "TaperedGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                End Select
                            ' For a ULength other than 4, LStyle 4 takes the princess combinations
                            ' that LStyle 5 and 6 take above. LStyle 6 switches to LYoke, and
                            ' every other LStyle takes the godet-plus-hem pairing.
                            Case Else
                                ' With a ULength other than 4, the LStyle table has three arms: 4,
                                ' 6 and everything else. LStyle 5, which takes the princess
                                ' combinations when ULength is 4, falls to the pairing in Case
                                ' Else here. Worked example: ULength 1, LStyle 5, sweep 1 and
                                ' iLength 2 place StraightGodetKnee and StraightKneeHem.
                                Select Case udtStyle.LStyle
                                    Case 4
                                        ' This sweep table matches the one used for LStyle 5 and 6
                                        ' when ULength is 4, apart from the extra PrincessShort in
                                        ' the flared arm.
                                        Select Case udtStyle.HemlineSweep
                                            Case 1
                                                ' Worked example: ULength 2, LStyle 4, sweep 1 and
                                                ' iLength 1 stop after this first Select with
                                                ' StraightGodetShort, because the Select that
                                                ' follows has no short case.
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                ' Knee and long reuse the same princess names as the
                                                ' ULength 4 arm, so a renamed princess symbol must
                                                ' be updated there too, and in the garment type 8
                                                ' and other-garment arms, which spell the same
                                                ' literals.
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "PrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "PrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' PrincessShort is placed first for every flared
                                            ' length, including short, ahead of the godet and
                                            ' flare symbols.
                                            Case 2
                                                ' Worked example: sweep 2 with iLength 1 gives two
                                                ' calls, PrincessShort then FlaredGodetShort. With
                                                ' iLength 3 it gives five calls: PrincessShort,
                                                ' FlaredGodetLong, FlaredKnee, FlaredLong and
                                                ' FlaredPrincessGodetLong.
                                                SymbolName = "PrincessShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                ' The second length Select has no Case Else, so the
                                                ' flare outlines and the flared princess godet are
                                                ' added only for knee and long, after the base
                                                ' flared godet from the first Select.
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Tapered sweep here matches the tapered arm used when
                                            ' ULength is 4: the base godet for the length, then
                                            ' PrincessGodetKnee or PrincessGodetLong for knee or
                                            ' long, and nothing extra for short.
                                            Case 3
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "TaperedGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "TaperedGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "TaperedGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "PrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "PrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                    Case 6
                                        ' This branch selects on udtStyle.LYoke instead of
                                        ' HemlineSweep, so the sweep setting has no effect here.
                                        ' LYoke 1 and 2 give the straight and flared
                                        ' godet-plus-hem pairs. LYoke 4 and 6 give the straight
                                        ' and flared princess combinations. Any other LYoke value,
                                        ' including 3 and 5, places nothing.
                                        Select Case udtStyle.LYoke
                                            ' Worked example: LYoke 1 with iLength 3 places
                                            ' StraightGodetLong then StraightLongHem, the same
                                            ' pair the straight pairing arms produce. This length
                                            ' Select has Case Else, so every length places two
                                            ' symbols in this arm.
                                            Case 1
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' LYoke 2 gives the flared pair even when HemlineSweep
                                            ' is 1 or 3. Worked example: LYoke 2, HemlineSweep 3
                                            ' and iLength 2 place FlaredGodetKnee and
                                            ' FlaredKneeHem.
                                            Case 2
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' LYoke 4 repeats the straight princess combination
                                            ' used for LStyle 4 with straight sweep. Worked
                                            ' example: iLength 2 gives three calls,
                                            ' StraightGodetKnee, PrincessGodetKnee and
                                            ' StraightGodetKnee, and a short length gives
                                            ' StraightGodetShort alone.
                                            Case 4
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "PrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "PrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' LYoke 6 gives the same set as the flared princess
                                            ' combination of LStyle 4, except that PrincessShort
                                            ' is not placed.
                                            Case 6
                                                ' Worked example: LYoke 6 with iLength 2 gives three
                                                ' calls, FlaredGodetKnee, FlaredKnee and
                                                ' FlaredPrincessGodetKnee. The same length under
                                                ' LStyle 4 with flared sweep gives four calls,
                                                ' because PrincessShort comes first there.
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                    ' Every LStyle other than 4 and 6 arrives here when ULength is
                                    ' not 4, including 5 and 0. The pairing matches the ULength 4
                                    ' pairing branch above, so each sweep from 1 to 3 places
                                    ' exactly two symbols for any length.
                                    Case Else
                                        Select Case udtStyle.HemlineSweep
                                            Case 1
                                                ' Worked example: ULength 3, LStyle 2, sweep 1 and
                                                ' iLength 3 place StraightGodetLong then
                                                ' StraightLongHem.
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            Case 2
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Worked example: sweep 3 with iLength 0 falls to Case
                                            ' Else below and places TaperedGodetShort then
                                            ' TaperedShortHem.
                                            Case 3
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "TaperedGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "TaperedGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "TaperedGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                End Select
                        End Select
                    ' Garment type 8 applies garment type 3's rules for a ULength other than 4,
                    ' with LStyle 7 in place of LStyle 6. ULength is not read for this garment
                    ' type.
                    Case 8
                        ' Worked example: garment type 8 with LStyle 4, sweep 1 and iLength 3
                        ' places StraightGodetLong, PrincessGodetLong, StraightGodetLong and
                        ' StraightLong, exactly the calls garment type 3 makes with ULength 2 and
                        ' the same other inputs.
                        Select Case udtStyle.LStyle
                            Case 4
                                Select Case udtStyle.HemlineSweep
                                    Case 1
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                        ' This is the same princess combination as garment type 3
                                        ' uses, and a short length adds nothing here.
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' Flared sweep for LStyle 4 places PrincessShort before the
                                    ' length is tested, so even a short length gets it. Worked
                                    ' example: iLength 2 gives PrincessShort, FlaredGodetKnee,
                                    ' FlaredKnee and FlaredPrincessGodetKnee, four calls.
                                    Case 2
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "FlaredGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "FlaredGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "FlaredGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "FlaredKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredPrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "FlaredKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredPrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' Tapered sweep gives the base tapered godet for every length
                                    ' and a princess godet only for knee and long. No tapered hem
                                    ' symbol is placed in this arm.
                                    Case 3
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "TaperedGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "TaperedGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "TaperedGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                            ' LStyle 7 selects on LYoke exactly as LStyle 6 does for garment type
                            ' 3. For this garment type LStyle 6 falls to Case Else and gets the
                            ' godet-plus-hem pairing.
                            Case 7
                                ' LYoke decides here and HemlineSweep is not read. Worked example:
                                ' LStyle 7 with LYoke 3 matches no case and places nothing,
                                ' whatever the sweep and length.
                                Select Case udtStyle.LYoke
                                    Case 1
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' LYoke 2 gives the flared pair regardless of sweep, exactly
                                    ' as for garment type 3. Worked example: LYoke 2 with iLength
                                    ' 3 places FlaredGodetLong and FlaredLongHem.
                                    Case 2
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "FlaredGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "FlaredGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "FlaredGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' LYoke 4 gives the straight princess combination even when
                                    ' HemlineSweep is 2 or 3, and a short length gets only
                                    ' StraightGodetShort because the second Select has no short
                                    ' case.
                                    Case 4
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' Worked example: LYoke 6 with iLength 3 gives four calls,
                                    ' FlaredGodetLong, FlaredKnee, FlaredLong and
                                    ' FlaredPrincessGodetLong, with no PrincessShort ahead of
                                    ' them.
                                    Case 6
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "FlaredGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "FlaredGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "FlaredGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "FlaredKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredPrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "FlaredKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredPrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                            ' Worked example: garment type 8 with LStyle 6, sweep 2 and iLength 1
                            ' reaches this branch and places FlaredGodetShort then FlaredShortHem.
                            ' Under garment type 3 with a ULength other than 4, the same LStyle 6
                            ' would consult LYoke instead.
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 1
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case 2
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "FlaredGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "FlaredGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "FlaredGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' Worked example: sweep 3 with iLength 2 places
                                    ' TaperedGodetKnee then TaperedKneeHem.
                                    Case 3
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "TaperedGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "TaperedLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "TaperedGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "TaperedKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "TaperedGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "TaperedShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select
                    ' Every other garment type, including 0, decides on udtStyle.BDarts instead of
                    ' LStyle. BDarts 5, 6 or 7 give princess symbols, and 8 adds princess panel
                    ' symbols as well. Any other value gives the godet-plus-hem pairing.
                    Case Else
                        ' For these garment types the nesting is turned around: HemlineSweep is
                        ' tested first and BDarts second, while garment types 3 and 8 test LStyle
                        ' before the sweep. A sweep outside 1 to 3 therefore places nothing before
                        ' BDarts or WaistFit are looked at.
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                ' With straight sweep and BDarts 5 to 8 there is no base godet
                                ' Select, so only knee and long lengths place anything.
                                Select Case udtStyle.BDarts
                                    ' Worked example: BDarts 6 with iLength 3 gives three calls,
                                    ' PrincessGodetLong, StraightGodetLong and StraightLong, and
                                    ' iLength 2 gives PrincessGodetKnee and StraightGodetKnee.
                                    ' BDarts 5, 6 and 7 share one arm, so none of them draws
                                    ' differently from the others.
                                    Case 5, 6, 7
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' BDarts 8 places the panel godet ahead of the same symbols
                                    ' that BDarts 5 to 7 place for that length.
                                    Case 8
                                        ' Worked example: BDarts 8 with iLength 2 gives three
                                        ' calls, PrincessPanelGodetKnee first, then
                                        ' PrincessGodetKnee and StraightGodetKnee. As with BDarts
                                        ' 5 to 7, a short length has no case here and places
                                        ' nothing.
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "PrincessPanelGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PrincessPanelGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' For any other BDarts value the godet-plus-hem pair is drawn
                                    ' for all three lengths.
                                    Case Else
                                        ' Worked example: BDarts 0 with iLength 1 places
                                        ' StraightGodetShort then StraightShortHem.
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                            ' Flared sweep also reads udtStyle.WaistFit. A WaistFit of 1 gives
                            ' flared godets with flare outlines, and 2 gives side-flared godets.
                            ' Any other WaistFit places only PrincessShort when BDarts is 5 to 8,
                            ' and nothing otherwise.
                            Case 2
                                ' BDarts is tested before WaistFit in this sweep, so the princess
                                ' darts decide whether PrincessShort is drawn, and WaistFit then
                                ' decides which godet goes with it.
                                Select Case udtStyle.BDarts
                                    Case 5, 6, 7
                                        ' PrincessShort is placed before WaistFit is checked, so
                                        ' it is drawn for every length and every WaistFit value.
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' This WaistFit Select has no Case Else. Worked example:
                                        ' BDarts 5, WaistFit 1 and iLength 3 give five calls in
                                        ' all: PrincessShort, FlaredGodetLong, FlaredKnee,
                                        ' FlaredLong and FlaredPrincessGodetLong.
                                        Select Case udtStyle.WaistFit
                                            Case 1
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' WaistFit 2 places StraightSideFlGodet at each length
                                            ' in place of the flared godet. It adds only the
                                            ' flared princess godet for knee and long, without
                                            ' FlaredKnee or FlaredLong.
                                            Case 2
                                                ' Worked example: BDarts 7, WaistFit 2 and iLength 2
                                                ' give PrincessShort, StraightSideFlGodetKnee and
                                                ' FlaredPrincessGodetKnee, while a short length
                                                ' gives PrincessShort and StraightSideFlGodetShort.
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "StraightSideFlGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "StraightSideFlGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightSideFlGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                    ' BDarts 8 follows the same WaistFit split as BDarts 5 to 7
                                    ' and adds a FlaredPrinPanelGodet symbol to each knee and long
                                    ' combination.
                                    Case 8
                                        ' As in the BDarts 5 to 7 arm, PrincessShort comes before
                                        ' the WaistFit test, so BDarts 8 with a WaistFit of 3
                                        ' still places this one symbol and nothing more.
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Select Case udtStyle.WaistFit
                                            Case 1
                                                ' Worked example: WaistFit 1 with iLength 2 gives
                                                ' five calls, PrincessShort, FlaredGodetKnee,
                                                ' FlaredKnee, FlaredPrincessGodetKnee and
                                                ' FlaredPrinPanelGodetKnee. A short length gives
                                                ' PrincessShort and FlaredGodetShort only.
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrinPanelGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrinPanelGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            Case 2
                                                ' Worked example: WaistFit 2 with iLength 3 gives
                                                ' four calls in this order: PrincessShort,
                                                ' StraightSideFlGodetLong, FlaredPrincessGodetLong
                                                ' and FlaredPrinPanelGodetLong.
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "StraightSideFlGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "StraightSideFlGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightSideFlGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                                Select Case iLength
                                                    Case 2
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrinPanelGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrinPanelGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                    ' Without princess darts no PrincessShort is placed, and the
                                    ' godet is paired with a flared hem instead. This WaistFit
                                    ' Select also lacks a Case Else, so BDarts 0 with WaistFit 3
                                    ' places nothing at all for flared sweep.
                                    Case Else
                                        Select Case udtStyle.WaistFit
                                            Case 1
                                                ' Worked example: WaistFit 1 with iLength 2 places
                                                ' FlaredGodetKnee then FlaredKneeHem, the same pair
                                                ' that garment types 3 and 8 produce in their flared
                                                ' pairing arms.
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Side-flared godets are paired with the Flared hem
                                            ' symbols. For example, a short length gives
                                            ' StraightSideFlGodetShort plus FlaredShortHem.
                                            Case 2
                                                Select Case iLength
                                                    Case 3
                                                        SymbolName = "StraightSideFlGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2
                                                        SymbolName = "StraightSideFlGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightSideFlGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                End Select
                            ' Tapered sweep places the base tapered godet for knee and long first,
                            ' and the BDarts Select then adds princess or hem symbols. Neither
                            ' Select has a short case, so a length other than 2 or 3 places
                            ' nothing in this branch.
                            Case 3
                                ' This first Select has only Long and Knee cases, so unlike the
                                ' tapered arms for garment types 3 and 8 it never places
                                ' TaperedGodetShort.
                                Select Case iLength
                                    Case 3
                                        SymbolName = "TaperedGodetLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "TaperedGodetKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' BDarts is tested after the base godet is placed, so each arm
                                ' below adds to TaperedGodetLong or TaperedGodetKnee rather than
                                ' replacing it.
                                Select Case udtStyle.BDarts
                                    Case 5, 6, 7
                                        ' Worked example: BDarts 5 with iLength 3 gives
                                        ' TaperedGodetLong, PrincessGodetLong and StraightLong,
                                        ' three calls, and iLength 2 gives TaperedGodetKnee and
                                        ' PrincessGodetKnee.
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case 8
                                        ' Worked example: BDarts 8 with iLength 3 gives four
                                        ' calls: TaperedGodetLong, PrincessGodetLong,
                                        ' PrincessPanelGodetLong and StraightLong. With iLength 2
                                        ' it gives TaperedGodetKnee, PrincessGodetKnee and
                                        ' PrincessPanelGodetKnee.
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "PrincessPanelGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "PrincessPanelGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' Without princess darts, the tapered hem is added for knee
                                    ' and long only.
                                    Case Else
                                        ' Worked example: BDarts 2 with iLength 3 gives
                                        ' TaperedGodetLong then TaperedLongHem, two calls, while
                                        ' iLength 1 gives none.
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "TaperedLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "TaperedKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select
                End Select

            ' Hand finish follows the same sweep and length mapping as treatments 1 to 5, with one
            ' symbol per combination.
            Case 7
                ' Worked example: treatment 7, sweep 3 and iLength 2 place TaperedHandKnee, one
                ' call. A sweep outside 1 to 3 places nothing, as in the other single-symbol
                ' treatments.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightHandLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightHandKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightHandShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Worked example: sweep 2 with iLength 1 places FlaredHandShort, because 1
                    ' matches neither 3 nor 2.
                    Case 2
                        Select Case iLength
                            Case 3
                                SymbolName = "FlaredHandLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredHandKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredHandShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case iLength
                            Case 3
                                SymbolName = "TaperedHandLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TaperedHandKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "TaperedHandShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Ribbing and pleats test iLength with If/ElseIf instead of Select Case, but the
            ' mapping is the same: 3 is Long, 2 is Knee and anything else is Short.
            Case 8
                ' Ribbing keeps the same sweep test as the other treatments, and only the length
                ' test is written as If and ElseIf. Worked example: sweep 1 with iLength 3 meets
                ' the first condition and places StraightRibbingLong.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        ' The conditions are tried in order and stop at the first true one, so 3
                        ' is checked before 2 and Else takes every other value, matching Case Else
                        ' in the Select form.
                        If iLength = 3 Then
                            SymbolName = "StraightRibbingLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf iLength = 2 Then
                            SymbolName = "StraightRibbingKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "StraightRibbingShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    ' Worked example: sweep 2 with iLength 0 fails both comparisons and places
                    ' FlaredRibbingShort.
                    Case 2
                        If iLength = 3 Then
                            SymbolName = "FlaredRibbingLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf iLength = 2 Then
                            SymbolName = "FlaredRibbingKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FlaredRibbingShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    ' Worked example: sweep 3 with iLength 3 places TaperedRibbingLong, and
                    ' iLength 2 places TaperedRibbingKnee.
                    Case 3
                        If iLength = 3 Then
                            SymbolName = "TaperedRibbingLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf iLength = 2 Then
                            SymbolName = "TaperedRibbingKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "TaperedRibbingShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

            ' Pleats use the If and ElseIf form like ribbing. Worked example: sweep 1 with iLength
            ' 2 places StraightPleatsKnee, one call.
            Case 9
                Select Case udtStyle.HemlineSweep
                    Case 1
                        If iLength = 3 Then
                            SymbolName = "StraightPleatsLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf iLength = 2 Then
                            SymbolName = "StraightPleatsKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "StraightPleatsShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    ' Worked example: sweep 2 with iLength 3 places FlaredPleatsLong, and iLength
                    ' 4 falls to Else and places FlaredPleatsShort.
                    Case 2
                        If iLength = 3 Then
                            SymbolName = "FlaredPleatsLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf iLength = 2 Then
                            SymbolName = "FlaredPleatsKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FlaredPleatsShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 3
                        If iLength = 3 Then
                            SymbolName = "TaperedPleatsLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf iLength = 2 Then
                            SymbolName = "TaperedPleatsKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "TaperedPleatsKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
        End Select

    End Sub

End Module
