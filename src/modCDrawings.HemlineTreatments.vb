Imports cyneRia.modGlobals
Imports cyneRia.modStructures
Imports cyneRia.modCadEngine
Imports cyneRia.modFunctionCalls
Partial Module modCDrawings


    ''' <summary>
    ''' Places the hemline drawing symbols for the current style by calling PlaceDrawingSymbolBP
    ''' once for each symbol name. The first choice is udtStyle.HemlineTreatment. Most treatments
    ''' then choose by udtStyle.HemlineSweep and the module-level iLength. The godet treatment (6)
    ''' also reads giGarmentType, ULength, LStyle, LYoke, FDarts and WaistFit. Throughout, iLength 3
    ''' picks the Long symbol and 2 the Knee symbol. Any other value picks Short, but only where a
    ''' Case Else or Else exists. A treatment or sweep value outside the listed cases places
    ''' nothing, and the routine gives no sign that nothing was drawn. Many godet branches place two
    ''' to four symbols in a fixed order, one call each.
    ''' </summary>
    Private Sub GetHemlineTreatment()
        ' sName only carries the symbol name into the next PlaceDrawingSymbolBP call. It is
        ' overwritten before every call and is not read after the last one.
        Dim sName As String
        ' ptPosition is not assigned anywhere in this routine. Every PlaceDrawingSymbolBP call
        ' below receives it unchanged, so all the symbols placed in one run get the same position
        ' argument.
        Dim ptPosition As Point2d

        ' Treatments 1 to 5 and 7 to 9 follow one pattern, with one symbol per call. The name is a
        ' sweep prefix (Straight, Flared or Tapered for sweep 1, 2 or 3), then the finish, then a
        ' length suffix (Long, Knee or Short). For example, treatment 4 with sweep 2 and iLength 2
        ' gives FlaredScallopsKnee. Treatment 6 does not follow this pattern. A HemlineTreatment
        ' outside 1 to 9 places nothing.
        Select Case udtStyle.HemlineTreatment
            ' Ruffle treatment. Each leaf below makes exactly one call, so this case places at
            ' most one symbol per run. For example, HemlineSweep 2 with iLength 3 takes the flared
            ' branch and then its Case 3 leaf, and places FlaredRuffleLong. HemlineSweep 0 or 4
            ' matches no case in the sweep Select, so the routine returns without any call,
            ' whatever iLength holds.
            Case 1
                ' A sweep outside 1 to 3 places nothing for this treatment.
                Select Case udtStyle.HemlineSweep
                    ' Straight sweep. Each leaf writes sName and passes it on the very next line.
                    ' The name passed is therefore always the one set in that same leaf, and no
                    ' call depends on a value of sName left over from another branch or from an
                    ' earlier run.
                    Case 1
                        ' iLength 3 gives Long and 2 gives Knee. Every other value, including 0, 1
                        ' and negative numbers, falls through to Short.
                        Select Case iLength
                            ' The three tested values are distinct, so putting Case 3 before Case
                            ' 2 does not change which leaf runs, and exactly one leaf runs because
                            ' of the Case Else. With iLength 3 the first leaf places
                            ' StraightRuffleLong in a single call, and control then leaves every
                            ' enclosing Select with nothing further to call.
                            Case 3
                                sName = "StraightRuffleLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            ' With iLength 2 the Case 3 test fails and this leaf places
                            ' StraightRuffleKnee. The comparison is an exact integer match, so no
                            ' range of lengths maps to Knee; only the value 2 does.
                            Case 2
                                sName = "StraightRuffleKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            ' This Case Else turns iLength values such as 0, 1 or 4 into a Short
                            ' symbol. Without it those values would place nothing for ruffles,
                            ' which is what already happens in the godet length Selects that have
                            ' no Case Else.
                            Case Else
                                sName = "StraightRuffleShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    ' Flared sweep for ruffles, with the same three-way length mapping. iLength 2
                    ' places FlaredRuffleKnee, and iLength 7 falls to Case Else and places
                    ' FlaredRuffleShort.
                    Case 2
                        Select Case iLength
                            Case 3
                                sName = "FlaredRuffleLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "FlaredRuffleKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "FlaredRuffleShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    ' The tapered sweep is the last case of this sweep Select, which has no Case
                    ' Else. A HemlineSweep above 3 or below 1 therefore places nothing for the
                    ' ruffle treatment, even though iLength may hold a valid value.
                    Case 3
                        Select Case iLength
                            Case 3
                                sName = "TaperedRuffleLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "TaperedRuffleKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "TaperedRuffleShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                End Select
            ' Flounce treatment, built like the ruffle treatment with Flounce in the middle of
            ' each name. HemlineSweep 1 with iLength 1 reaches the straight branch and its Case
            ' Else, and places StraightFlounceShort as the only symbol of the run.
            Case 2
                Select Case udtStyle.HemlineSweep
                    Case 1
                        ' Straight flounce. iLength 3 places StraightFlounceLong and iLength 2
                        ' places StraightFlounceKnee. Every other length reaches the Case Else, so
                        ' this sweep always makes exactly one call.
                        Select Case iLength
                            Case 3
                                sName = "StraightFlounceLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "StraightFlounceKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "StraightFlounceShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    ' Flared flounce. iLength 3 places FlaredFlounceLong, and any value other than
                    ' 2 or 3 places FlaredFlounceShort.
                    Case 2
                        Select Case iLength
                            Case 3
                                sName = "FlaredFlounceLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "FlaredFlounceKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "FlaredFlounceShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    ' Tapered flounce. No sweep Select in treatments 1 to 5 has a Case Else, so in
                    ' each of them a sweep outside 1 to 3 leaves the hemline undrawn.
                    Case 3
                        Select Case iLength
                            Case 3
                                sName = "TaperedFlounceLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "TaperedFlounceKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "TaperedFlounceShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                End Select
            ' Treatment 3 places exactly the same flounce symbol names as treatment 2, for every
            ' sweep and length, so the two treatments draw alike here.
            Case 3
                ' Treatments 2 and 3 pass identical names, so a change to one flounce name has to
                ' be made in both branches if the two treatments are to keep drawing alike.
                ' HemlineSweep 3 with iLength 2 places TaperedFlounceKnee under either treatment.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                sName = "StraightFlounceLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "StraightFlounceKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "StraightFlounceShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                sName = "FlaredFlounceLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "FlaredFlounceKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "FlaredFlounceShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    Case 3
                        Select Case iLength
                            Case 3
                                sName = "TaperedFlounceLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "TaperedFlounceKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "TaperedFlounceShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                End Select
            ' Scallop treatment, with the same sweep-then-length shape and one call per leaf.
            ' HemlineSweep 3 with iLength 0 takes the tapered branch, falls to its Case Else and
            ' places TaperedScallopsShort.
            Case 4
                Select Case udtStyle.HemlineSweep
                    Case 1
                        ' Straight scallops. iLength 3 places StraightScallopsLong. Any value that
                        ' is not 2 or 3 places StraightScallopsShort, so this sweep always makes
                        ' one call.
                        Select Case iLength
                            Case 3
                                sName = "StraightScallopsLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "StraightScallopsKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "StraightScallopsShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                sName = "FlaredScallopsLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "FlaredScallopsKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "FlaredScallopsShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    Case 3
                        Select Case iLength
                            Case 3
                                sName = "TaperedScallopsLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "TaperedScallopsKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "TaperedScallopsShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                End Select
            ' Points treatment, same shape again. HemlineSweep 1 with iLength 3 places
            ' StraightPointsLong, and HemlineSweep 2 with iLength 1 places FlaredPointsShort.
            Case 5
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                sName = "StraightPointsLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "StraightPointsKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "StraightPointsShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                sName = "FlaredPointsLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "FlaredPointsKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "FlaredPointsShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    ' Tapered points. With iLength 2 the single call passes TaperedPointsKnee. A
                    ' HemlineSweep of 4 never reaches this case and places nothing.
                    Case 3
                        Select Case iLength
                            Case 3
                                sName = "TaperedPointsLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "TaperedPointsKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "TaperedPointsShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                End Select
            ' Godet treatment. This is the only treatment that branches on garment type and on
            ' style fields before the sweep. Many of its leaves place a godet symbol together with
            ' a hem symbol, or with a princess or panel godet set. Garment types 3 and 8 have
            ' their own rules, and every other type goes by FDarts and WaistFit.
            Case 6
                ' Only giGarmentType 3 and 8 have their own branches. Every other value, including
                ' 0, goes to the Case Else that selects on sweep and FDarts.
                Select Case giGarmentType
                    ' giGarmentType is read once here. Further down, ULength, LStyle, LYoke and
                    ' HemlineSweep are read from udtStyle as the nesting deepens. Within garment
                    ' type 3, every call comes after the Select that chose its branch. A Select
                    ' that finds no match therefore leaves nothing more to run, and the routine
                    ' returns with no symbol from that path.
                    Case 3
                        ' For garment type 3, ULength 4 gives the princess godet sets to LStyle 5
                        ' and 6. Any other ULength gives them to LStyle 4 instead, and gives
                        ' LStyle 6 its own branch driven by LYoke. The same LStyle value can
                        ' therefore draw quite different symbols depending on ULength.
                        Select Case udtStyle.ULength
                            ' Worked trace for LStyle 5, sweep 1 and iLength 2. With ULength 4 the
                            ' calls are StraightGodetKnee, PrincessGodetKnee and
                            ' StraightGodetKnee. With ULength 2 the same style reaches the LStyle
                            ' Case Else on the other path and places StraightGodetKnee, then
                            ' StraightKneeHem.
                            Case 4
                                Select Case udtStyle.LStyle
                                    ' With LStyle 5 or 6, each sweep first places the plain godet
                                    ' for the length. It then adds the princess godet symbols for
                                    ' knee and long only. No separate Hem symbol is placed
                                    ' anywhere in this branch; the straight long case uses
                                    ' StraightLong instead.
                                    Case 5, 6
                                        ' Worked trace for sweep 2 and iLength 3. The first length
                                        ' Select places FlaredGodetLong, and the second places
                                        ' FlaredKnee, FlaredLong and FlaredPrincessGodetLong, four
                                        ' calls in all. A sweep outside 1 to 3 matches no case
                                        ' here and places nothing.
                                        Select Case udtStyle.HemlineSweep
                                            Case 1
                                                ' This Select covers every length, including short
                                                ' through its Case Else. The princess additions
                                                ' below cover only knee and long.
                                                Select Case iLength
                                                    ' The Case Else of this first length Select catches
                                                    ' every iLength other than 2 and 3. So once the
                                                    ' straight sweep is chosen, this Select always makes
                                                    ' one call before the princess Select runs.
                                                    Case 3
                                                        sName = "StraightGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "StraightGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "StraightGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                End Select
                                                ' This second Select adds the princess godet symbols
                                                ' after the plain godet placed just above. It has no
                                                ' Case Else, so a short garment keeps only
                                                ' StraightGodetShort. Knee adds PrincessGodetKnee
                                                ' and StraightGodetKnee. Long adds PrincessGodetLong
                                                ' and StraightGodetLong, plus StraightLong.
                                                Select Case iLength
                                                    ' These Cases are listed as 2 then 3, the reverse of
                                                    ' the Select above. Because the values are distinct,
                                                    ' this changes only the reading order, not which
                                                    ' leaf runs. For iLength 1 neither case matches, and
                                                    ' the straight branch ends after StraightGodetShort.
                                                    Case 2
                                                        sName = "PrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "PrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                            ' Flared sweep with LStyle 5 or 6 under ULength 4. For
                                            ' iLength 2 the calls are FlaredGodetKnee, FlaredKnee
                                            ' and FlaredPrincessGodetKnee, three in all. For
                                            ' iLength 1 the only call is FlaredGodetShort.
                                            Case 2

                                                Select Case iLength
                                                    Case 3
                                                        sName = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                    Case 2
                                                        sName = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)


                                                    Case Else
                                                        sName = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                End Select
                                                ' This is the flared counterpart of the princess
                                                ' additions. A short garment keeps only
                                                ' FlaredGodetShort. Knee adds FlaredKnee and
                                                ' FlaredPrincessGodetKnee. Long adds FlaredKnee as
                                                ' well as FlaredLong, so both of those symbols are
                                                ' drawn for a long garment, followed by
                                                ' FlaredPrincessGodetLong.
                                                Select Case iLength
                                                    ' The set of names passed for iLength 3 is fixed at
                                                    ' the three in that leaf, plus the FlaredGodetLong
                                                    ' placed above. Reordering the assignments within a
                                                    ' leaf changes only the order of the
                                                    ' PlaceDrawingSymbolBP calls, not which symbols are
                                                    ' placed.
                                                    Case 2
                                                        sName = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select

                                            ' Tapered sweep with LStyle 5 or 6. For iLength 3 this
                                            ' branch places TaperedGodetLong and then
                                            ' PrincessGodetLong, two calls in all. The straight
                                            ' sweep with the same length makes four.
                                            Case 3
                                                Select Case iLength
                                                    Case 3
                                                        sName = "TaperedGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                    Case 2
                                                        sName = "TaperedGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "TaperedGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                End Select
                                                ' The tapered sweep adds only the princess godet
                                                ' symbol for knee and long. Unlike the straight
                                                ' sweep, it adds no StraightLong or StraightGodet
                                                ' companion. A short garment gets only
                                                ' TaperedGodetShort.
                                                Select Case iLength
                                                    ' The princess names here carry no sweep prefix.
                                                    ' PrincessGodetKnee and PrincessGodetLong are the
                                                    ' same names the straight sweep branch above passes,
                                                    ' so both sweeps place those symbols under the same
                                                    ' names.
                                                    Case 2
                                                        sName = "PrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "PrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                        End Select
                                    ' Every other LStyle draws the plain godet followed by the hem
                                    ' symbol of the same sweep and length, for all three lengths.
                                    ' For example, sweep 2 with iLength 2 gives FlaredGodetKnee
                                    ' and then FlaredKneeHem.
                                    Case Else
                                        ' Godet-plus-hem layout under ULength 4, reached by every
                                        ' LStyle except 5 and 6. Each leaf makes exactly two
                                        ' calls, godet first and hem second. Each length Select
                                        ' has a Case Else, so any iLength draws a pair once the
                                        ' sweep is 1 to 3. Example: LStyle 4, sweep 3 and iLength
                                        ' 1 give TaperedGodetShort, then TaperedShortHem.
                                        Select Case udtStyle.HemlineSweep
                                            Case 1
                                                ' The hem names in this layout put Hem after the
                                                ' length, as in StraightLongHem. The princess
                                                ' layouts instead pass StraightLong with no Hem
                                                ' suffix. These are separate strings, and each one
                                                ' is passed to PlaceDrawingSymbolBP as it stands.
                                                Select Case iLength
                                                    Case 3
                                                        sName = "StraightGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightLongHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "StraightGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightKneeHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "StraightGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightShortHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select


                                            ' Flared godet with flared hem. iLength 3 places
                                            ' FlaredGodetLong, then FlaredLongHem, and iLength 5
                                            ' falls to the Case Else and places the Short pair.
                                            Case 2
                                                Select Case iLength
                                                    Case 3
                                                        sName = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredLongHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredKneeHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredShortHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                            ' Tapered godet with tapered hem. iLength 2 places
                                            ' TaperedGodetKnee, then TaperedKneeHem.
                                            Case 3
                                                Select Case iLength
                                                    Case 3
                                                        sName = "TaperedGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "TaperedLongHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "TaperedGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "TaperedKneeHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "TaperedGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "TaperedShortHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select

                                        End Select
                                End Select
                            ' When ULength is not 4, LStyle 4 draws the princess layouts, LStyle 6
                            ' selects on LYoke, and all other LStyle values draw the
                            ' godet-plus-hem layout.
                            Case Else
                                ' LStyle is read again here, but only on the path where ULength is
                                ' not 4. LStyle 5 is not listed on this path, so it reaches the
                                ' Case Else at the end of this Select. It then draws a godet with
                                ' its hem rather than a princess set.
                                Select Case udtStyle.LStyle
                                    ' Worked trace for sweep 1 and iLength 3: StraightGodetLong,
                                    ' then PrincessGodetLong, StraightGodetLong and StraightLong,
                                    ' four calls in all. The same inputs with ULength 4 and LStyle
                                    ' 4 instead reach the godet-plus-hem layout and place
                                    ' StraightGodetLong, then StraightLongHem.
                                    Case 4
                                        Select Case udtStyle.HemlineSweep
                                            Case 1
                                                Select Case iLength
                                                    Case 3
                                                        sName = "StraightGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                    Case 2
                                                        sName = "StraightGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                    Case Else
                                                        sName = "StraightGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                End Select
                                                ' Princess additions for LStyle 4 with straight
                                                ' sweep when ULength is not 4. Short gets none.
                                                Select Case iLength
                                                    ' For iLength 2 this leaf adds two calls to the one
                                                    ' made by the first Select, so a straight knee
                                                    ' garment on this path makes three calls in all.
                                                    Case 2
                                                        sName = "PrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "PrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                            ' Flared sweep under LStyle 4. Worked trace for
                                            ' iLength 2: FlaredGodetKnee, FlaredKnee,
                                            ' FlaredPrincessGodetKnee, then PrincessShort, four
                                            ' calls. For iLength 1 the middle Select matches
                                            ' nothing, and the calls are FlaredGodetShort and
                                            ' PrincessShort.
                                            Case 2
                                                Select Case iLength
                                                    Case 3
                                                        sName = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                    Case 2
                                                        sName = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                    Case Else
                                                        sName = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                End Select
                                                ' Flared princess additions for knee and long. The
                                                ' PrincessShort below is placed for every length.
                                                Select Case iLength
                                                    Case 2
                                                        sName = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                                ' PrincessShort is placed after the flared sets for
                                                ' every length, including short. A short flared
                                                ' garment in this branch therefore gets
                                                ' FlaredGodetShort and PrincessShort. The straight
                                                ' and tapered sweeps next to it place no
                                                ' PrincessShort.
                                                sName = "PrincessShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)

                                            ' Tapered sweep under LStyle 4. iLength 3 places
                                            ' TaperedGodetLong, then PrincessGodetLong, and
                                            ' iLength 1 places only TaperedGodetShort.
                                            Case 3
                                                Select Case iLength
                                                    Case 3
                                                        sName = "TaperedGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                    Case 2
                                                        sName = "TaperedGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "TaperedGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                End Select
                                                ' Tapered princess additions for knee and long only.
                                                ' No PrincessShort is placed in this branch.
                                                Select Case iLength
                                                    Case 2
                                                        sName = "PrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "PrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                        End Select
                                    ' LStyle 6 is listed here only for the path where ULength is
                                    ' not 4. With ULength 4, the same LStyle went to the princess
                                    ' layouts above, so the LYoke rules in this case never apply
                                    ' when ULength is 4.
                                    Case 6
                                        ' This branch selects on LYoke, not on HemlineSweep, so
                                        ' the sweep has no effect on what is drawn here. LYoke 1
                                        ' and 2 draw straight and flared godets, each with its
                                        ' matching hem symbol. LYoke 4 draws the straight princess
                                        ' godet set and LYoke 6 the flared princess godet set. Any
                                        ' other LYoke value, including 3 and 5, places nothing at
                                        ' all. No tapered symbol can be reached from this branch,
                                        ' whatever the sweep.
                                        Select Case udtStyle.LYoke
                                            ' LYoke 1 pairs the straight godet with the straight
                                            ' hem for every length. These are the same two names
                                            ' that the sweep-driven godet-plus-hem layout gives
                                            ' for sweep 1. Example: iLength 3 gives
                                            ' StraightGodetLong, then StraightLongHem.
                                            Case 1
                                                Select Case iLength
                                                    Case 3
                                                        sName = "StraightGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightLongHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "StraightGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightKneeHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "StraightGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightShortHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select


                                            ' LYoke 2 gives the flared pair even when HemlineSweep
                                            ' is 1 or 3, because the sweep is not read on this
                                            ' path. For example, sweep 3 with LYoke 2 and iLength
                                            ' 2 still places FlaredGodetKnee, then FlaredKneeHem.
                                            Case 2
                                                Select Case iLength
                                                    Case 3
                                                        sName = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredLongHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredKneeHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredShortHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                            ' LYoke 4 draws the same straight princess godet
                                            ' layout as LStyle 4 with straight sweep.
                                            Case 4
                                                ' LYoke 4. With iLength 2 the calls are
                                                ' StraightGodetKnee, PrincessGodetKnee and
                                                ' StraightGodetKnee. With iLength 1 the only call is
                                                ' StraightGodetShort, because the second Select has
                                                ' no Case Else.
                                                Select Case iLength
                                                    Case 3
                                                        sName = "StraightGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                    Case 2
                                                        sName = "StraightGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "StraightGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                End Select
                                                ' Same straight princess additions as LStyle 4 with
                                                ' straight sweep, including StraightLong for long
                                                ' lengths.
                                                Select Case iLength
                                                    Case 2
                                                        sName = "PrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "PrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select

                                            ' LYoke 6 draws the flared princess godet layout
                                            ' without the PrincessShort symbol that LStyle 4 with
                                            ' flared sweep adds.
                                            Case 6
                                                ' LYoke 6. iLength 3 gives FlaredGodetLong,
                                                ' FlaredKnee, FlaredLong and
                                                ' FlaredPrincessGodetLong, four calls. iLength 1
                                                ' gives FlaredGodetShort alone.
                                                Select Case iLength
                                                    Case 3
                                                        sName = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)

                                                End Select
                                                ' Flared princess additions for knee and long.
                                                ' Unlike LStyle 4 with flared sweep, no
                                                ' PrincessShort follows.
                                                Select Case iLength
                                                    Case 2
                                                        sName = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select

                                        End Select
                                    ' Same godet-plus-hem layout as the LStyle Case Else used when
                                    ' ULength is 4. A sweep outside 1 to 3 places nothing.
                                    Case Else
                                        ' Remaining LStyle values when ULength is not 4, such as
                                        ' 1, 2, 3 or 5. Worked trace: LStyle 1, sweep 2 and
                                        ' iLength 3 give FlaredGodetLong, then FlaredLongHem.
                                        Select Case udtStyle.HemlineSweep
                                            Case 1
                                                Select Case iLength
                                                    Case 3
                                                        sName = "StraightGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightLongHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "StraightGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightKneeHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "StraightGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "StraightShortHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select


                                            ' Flared pair on this path. iLength 2 places
                                            ' FlaredGodetKnee, then FlaredKneeHem.
                                            Case 2
                                                Select Case iLength
                                                    Case 3
                                                        sName = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredLongHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredKneeHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredShortHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                            ' Tapered pair on this path. iLength 0 reaches the
                                            ' Case Else and places TaperedGodetShort, then
                                            ' TaperedShortHem.
                                            Case 3
                                                Select Case iLength
                                                    Case 3
                                                        sName = "TaperedGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "TaperedLongHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "TaperedGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "TaperedKneeHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "TaperedGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "TaperedShortHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select

                                        End Select

                                End Select
                        End Select
                    ' Garment type 8 does not read ULength. LStyle 4 draws the princess layouts,
                    ' LStyle 7 selects on LYoke, and all other LStyle values draw the
                    ' godet-plus-hem layout.
                    Case 8
                        ' Garment type 8 reads LStyle directly and never reads ULength. LStyle 6
                        ' has no branch of its own under this type and goes to the Case Else,
                        ' although under garment type 3 it can select on LYoke.
                        Select Case udtStyle.LStyle
                            Case 4
                                ' Within LStyle 4, only the sweep decides the branch. This Select
                                ' has no Case Else, so a HemlineSweep outside 1 to 3 places
                                ' nothing for garment type 8 with LStyle 4.
                                Select Case udtStyle.HemlineSweep
                                    Case 1
                                        ' Straight trace for iLength 3: StraightGodetLong here,
                                        ' then PrincessGodetLong, StraightGodetLong and
                                        ' StraightLong from the second Select. For iLength 0 the
                                        ' only call is StraightGodetShort.
                                        Select Case iLength
                                            Case 3
                                                sName = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "StraightGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                        ' Princess additions for garment type 8 with LStyle 4 and
                                        ' straight sweep. Short gets none, so a short garment
                                        ' keeps only StraightGodetShort.
                                        Select Case iLength
                                            Case 2
                                                sName = "PrincessGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 3
                                                sName = "PrincessGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                    Case 2
                                        ' Under garment type 8, PrincessShort is placed before the
                                        ' flared godet, for every length. Under garment type 3
                                        ' with LStyle 4 it is placed after the flared sets
                                        ' instead. The flared princess layout with LYoke 6 places
                                        ' no PrincessShort at all.
                                        sName = "PrincessShort"
                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                        ' Worked trace for garment type 8, LStyle 4, sweep 2 and
                                        ' iLength 3: PrincessShort, FlaredGodetLong, FlaredKnee,
                                        ' FlaredLong and FlaredPrincessGodetLong, five calls in
                                        ' this order. For iLength 0 the calls are PrincessShort,
                                        ' then FlaredGodetShort.
                                        Select Case iLength
                                            Case 3
                                                sName = "FlaredGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "FlaredGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "FlaredGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                        ' Flared princess additions for knee and long only. Long
                                        ' places FlaredKnee, FlaredLong and
                                        ' FlaredPrincessGodetLong.
                                        Select Case iLength
                                            Case 2
                                                sName = "FlaredKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredPrincessGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 3
                                                sName = "FlaredKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredPrincessGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                    ' Tapered sweep for garment type 8 with LStyle 4. iLength 2
                                    ' places TaperedGodetKnee and PrincessGodetKnee, and iLength 1
                                    ' places only TaperedGodetShort.
                                    Case 3
                                        Select Case iLength
                                            Case 3
                                                sName = "TaperedGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "TaperedGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "TaperedGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                        ' Tapered sweep adds only the princess godet symbol, and
                                        ' only for knee or long.
                                        Select Case iLength
                                            Case 2
                                                sName = "PrincessGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 3
                                                sName = "PrincessGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                End Select
                            ' LStyle 7 has a branch only under garment type 8. Under garment type
                            ' 3 the value 7 falls to that type's LStyle Case Else, whatever
                            ' ULength holds.
                            Case 7
                                ' Like LStyle 6 under garment type 3, this branch selects on LYoke
                                ' rather than on the sweep. LYoke 1 and 2 pair the godet with its
                                ' hem symbol, 4 gives the straight princess set, and 6 gives the
                                ' flared princess set. Other LYoke values place nothing, and no
                                ' tapered symbols are reachable here.
                                Select Case udtStyle.LYoke
                                    ' LYoke 1 with any sweep. iLength 2 gives StraightGodetKnee,
                                    ' then StraightKneeHem.
                                    Case 1
                                        Select Case iLength
                                            Case 3
                                                sName = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightLongHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightKneeHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "StraightGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightShortHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select


                                    ' LYoke 2 gives the flared pair, chosen without reading
                                    ' HemlineSweep. iLength 1 gives FlaredGodetShort, then
                                    ' FlaredShortHem.
                                    Case 2
                                        Select Case iLength
                                            Case 3
                                                sName = "FlaredGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredLongHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "FlaredGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredKneeHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "FlaredGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredShortHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                    ' LYoke 4 gives the straight princess layout. iLength 3 gives
                                    ' StraightGodetLong, then PrincessGodetLong, StraightGodetLong
                                    ' and StraightLong.
                                    Case 4
                                        Select Case iLength
                                            Case 3
                                                sName = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "StraightGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                        ' Same straight princess additions as LStyle 4 with
                                        ' straight sweep. Short gets none.
                                        Select Case iLength
                                            Case 2
                                                sName = "PrincessGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 3
                                                sName = "PrincessGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select

                                    ' LYoke 6 gives the flared princess layout. iLength 2 gives
                                    ' FlaredGodetKnee, FlaredKnee and FlaredPrincessGodetKnee, and
                                    ' iLength 1 gives only FlaredGodetShort.
                                    Case 6
                                        Select Case iLength
                                            Case 3
                                                sName = "FlaredGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "FlaredGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "FlaredGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                        ' Same flared princess additions as LStyle 4 with flared
                                        ' sweep, without PrincessShort.
                                        Select Case iLength
                                            Case 2
                                                sName = "FlaredKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredPrincessGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 3
                                                sName = "FlaredKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredPrincessGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                End Select
                            ' Godet-plus-hem layout for the remaining LStyle values of garment
                            ' type 8. All three lengths are covered, but a sweep outside 1 to 3
                            ' places nothing.
                            Case Else
                                ' This path is reached, for example, by LStyle 6, which has its
                                ' own branch only under garment type 3. LStyle 6, sweep 1 and
                                ' iLength 2 give StraightGodetKnee, then StraightKneeHem.
                                Select Case udtStyle.HemlineSweep
                                    Case 1
                                        Select Case iLength
                                            Case 3
                                                sName = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightLongHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightKneeHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "StraightGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightShortHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select


                                    ' Flared pair for garment type 8. iLength 3 gives
                                    ' FlaredGodetLong, then FlaredLongHem.
                                    Case 2
                                        Select Case iLength
                                            Case 3
                                                sName = "FlaredGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredLongHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "FlaredGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredKneeHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "FlaredGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "FlaredShortHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                    ' Tapered pair for garment type 8. iLength 4 falls to the Case
                                    ' Else and gives TaperedGodetShort, then TaperedShortHem.
                                    Case 3
                                        Select Case iLength
                                            Case 3
                                                sName = "TaperedGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "TaperedLongHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "TaperedGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "TaperedKneeHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "TaperedGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "TaperedShortHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                End Select

                        End Select
                    ' All other garment types choose by sweep first and then by FDarts. FDarts 8,
                    ' 9 and 12 draw the princess godet sets, and 13 adds the princess panel
                    ' symbols to them. Other FDarts values draw the godet-plus-hem layout. With
                    ' the flared sweep, WaistFit also chooses between flared and StraightSideFl
                    ' godets.
                    Case Else
                        ' Any giGarmentType other than 3 and 8 lands here, including 0. The sweep
                        ' is read before FDarts, whereas types 3 and 8 read LStyle before the
                        ' sweep. ULength, LStyle and LYoke are not read anywhere on this path.
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                ' Under the straight sweep, FDarts 8, 9, 12 and 13 place only
                                ' princess-style sets, and their length Selects have no Case Else.
                                ' No plain StraightGodet call comes before them, so a short
                                ' garment with these FDarts values gets no hemline symbol from
                                ' this branch. Other FDarts values reach the Case Else below,
                                ' which does cover short lengths.
                                Select Case udtStyle.FDarts
                                    ' FDarts 8, 9 and 12 share one leaf. Here the princess symbol
                                    ' comes first: iLength 2 gives PrincessGodetKnee, then
                                    ' StraightGodetKnee, and iLength 3 gives PrincessGodetLong,
                                    ' StraightGodetLong and StraightLong. The type 3 and type 8
                                    ' princess layouts place the plain godet first.
                                    Case 8, 9, 12
                                        Select Case iLength
                                            Case 2
                                                sName = "PrincessGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 3
                                                sName = "PrincessGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                    ' With FDarts 13, iLength 1 matches neither case, so a short
                                    ' garment gets no symbol. Knee makes three calls and long
                                    ' makes four.
                                    Case 13
                                        Select Case iLength
                                            Case 2
                                                ' With FDarts 13, the panel godet is placed first,
                                                ' then the princess godet, then the straight godet.
                                                ' The long case also ends with StraightLong.
                                                sName = "PrincessPanelGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "PrincessGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 3
                                                sName = "PrincessPanelGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "PrincessGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                    ' Other FDarts values draw the straight godet with its
                                    ' straight hem symbol for all three lengths.
                                    Case Else
                                        ' Straight godet-plus-hem for the remaining FDarts values,
                                        ' for example 0 or 10. iLength 3 gives StraightGodetLong,
                                        ' then StraightLongHem, and iLength 1 gives
                                        ' StraightGodetShort, then StraightShortHem.
                                        Select Case iLength
                                            Case 3
                                                sName = "StraightGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightLongHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "StraightGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightKneeHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case Else
                                                sName = "StraightGodetShort"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightShortHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select

                                End Select
                            ' With the flared sweep and FDarts 8, 9, 12 or 13, PrincessShort is
                            ' placed before WaistFit is checked. It is therefore drawn for every
                            ' length and every WaistFit value.
                            Case 2
                                ' The flared sweep reads FDarts and then WaistFit. No other sweep
                                ' or garment type reads WaistFit. With FDarts 8, WaistFit 1 and
                                ' iLength 2, the calls are PrincessShort, FlaredGodetKnee,
                                ' FlaredKnee and FlaredPrincessGodetKnee.
                                Select Case udtStyle.FDarts
                                    Case 8, 9, 12
                                        sName = "PrincessShort"
                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                        ' WaistFit 1 draws flared godets together with the flared
                                        ' princess godet set. WaistFit 2 draws StraightSideFl
                                        ' godets with flared princess godets instead. Any other
                                        ' WaistFit value draws only the PrincessShort placed just
                                        ' above, whatever the length.
                                        Select Case udtStyle.WaistFit
                                            ' WaistFit 1 with iLength 3 places FlaredGodetLong,
                                            ' then FlaredKnee, FlaredLong and
                                            ' FlaredPrincessGodetLong. With the PrincessShort
                                            ' above, that makes five calls.
                                            Case 1
                                                Select Case iLength
                                                    Case 3
                                                        sName = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                                ' Flared princess additions for WaistFit 1. Short
                                                ' gets only FlaredGodetShort and the PrincessShort
                                                ' placed above.
                                                Select Case iLength
                                                    Case 2
                                                        sName = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                            ' With WaistFit 2, this layout has no FlaredKnee or
                                            ' FlaredLong symbols. Only the StraightSideFl godet
                                            ' and the flared princess godet are drawn.
                                            Case 2
                                                ' WaistFit 2 with iLength 3: PrincessShort from
                                                ' above, then StraightSideFlGodetLong and
                                                ' FlaredPrincessGodetLong, three calls. With iLength
                                                ' 1 the calls are PrincessShort and
                                                ' StraightSideFlGodetShort.
                                                Select Case iLength
                                                    Case 3
                                                        sName = "StraightSideFlGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "StraightSideFlGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "StraightSideFlGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                                ' With WaistFit 2, knee and long add only the flared
                                                ' princess godet. There are no FlaredKnee or
                                                ' FlaredLong symbols in this branch.
                                                Select Case iLength
                                                    Case 2
                                                        sName = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                        End Select
                                    ' FDarts 13 follows the same flared layout as FDarts 8, 9 and
                                    ' 12, with FlaredPrinPanelGodet symbols added for knee and
                                    ' long.
                                    Case 13
                                        ' PrincessShort is placed first for FDarts 13 as well, so
                                        ' it is drawn even when WaistFit is neither 1 nor 2 and
                                        ' nothing follows it.
                                        sName = "PrincessShort"
                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                        Select Case udtStyle.WaistFit
                                            Case 1
                                                ' Worked trace for WaistFit 1 and iLength 3:
                                                ' PrincessShort, FlaredGodetLong, FlaredKnee,
                                                ' FlaredLong, FlaredPrinPanelGodetLong and
                                                ' FlaredPrincessGodetLong, six calls. For iLength 2
                                                ' there are five, ending with
                                                ' FlaredPrinPanelGodetKnee.
                                                Select Case iLength
                                                    Case 3
                                                        sName = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                                Select Case iLength
                                                    Case 2
                                                        sName = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        ' FDarts 13 adds the FlaredPrinPanelGodet symbol to
                                                        ' each flared princess set. For knee it is placed
                                                        ' after FlaredPrincessGodetKnee; for long it is
                                                        ' placed before FlaredPrincessGodetLong. The set for
                                                        ' FDarts 8, 9 and 12 is the same without the panel
                                                        ' symbol.
                                                        sName = "FlaredPrinPanelGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "FlaredKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrinPanelGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                            ' Worked trace for WaistFit 2 and iLength 2:
                                            ' PrincessShort, StraightSideFlGodetKnee,
                                            ' FlaredPrincessGodetKnee and
                                            ' FlaredPrinPanelGodetKnee, four calls.
                                            Case 2
                                                Select Case iLength
                                                    Case 3
                                                        sName = "StraightSideFlGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "StraightSideFlGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "StraightSideFlGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                                ' The StraightSideFl layout for FDarts 13 adds both
                                                ' the princess godet and the panel godet for knee
                                                ' and long. The princess symbol comes first in both
                                                ' cases. A short garment gets only
                                                ' StraightSideFlGodetShort and PrincessShort.
                                                Select Case iLength
                                                    Case 2
                                                        sName = "FlaredPrincessGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrinPanelGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 3
                                                        sName = "FlaredPrincessGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredPrinPanelGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                        End Select
                                    ' FDarts values other than 8, 9, 12 and 13 pair the godet with
                                    ' a flared hem symbol for every length. With WaistFit 2, the
                                    ' godet is the StraightSideFl one but the hem symbol is still
                                    ' the Flared one, for example StraightSideFlGodetKnee followed
                                    ' by FlaredKneeHem. A WaistFit other than 1 or 2 places
                                    ' nothing here.
                                    Case Else
                                        ' FDarts values outside 8, 9, 12 and 13 place no
                                        ' PrincessShort. So WaistFit 3 leaves this sweep with no
                                        ' symbol at all, while the princess FDarts values still
                                        ' draw PrincessShort.
                                        Select Case udtStyle.WaistFit
                                            Case 1
                                                ' WaistFit 1 pairs the flared godet with the flared
                                                ' hem. iLength 2 gives FlaredGodetKnee, then
                                                ' FlaredKneeHem.
                                                Select Case iLength
                                                    Case 3
                                                        sName = "FlaredGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredLongHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "FlaredGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredKneeHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "FlaredGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredShortHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                            ' With WaistFit 2, a short garment still gets both
                                            ' StraightSideFlGodetShort and FlaredShortHem, because
                                            ' this length Select has a Case Else.
                                            Case 2
                                                Select Case iLength
                                                    Case 3
                                                        sName = "StraightSideFlGodetLong"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredLongHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case 2
                                                        sName = "StraightSideFlGodetKnee"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredKneeHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                    Case Else
                                                        sName = "StraightSideFlGodetShort"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                        sName = "FlaredShortHem"
                                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                                End Select
                                        End Select

                                End Select
                            ' The tapered sweep places its godet before FDarts is checked, unlike
                            ' the straight and flared sweeps above. This length Select has no Case
                            ' Else, so a short garment gets no TaperedGodet symbol. None of the
                            ' FDarts Selects below has a Case Else either, so with iLength other
                            ' than 2 or 3 this sweep places nothing.
                            Case 3
                                ' Worked trace for FDarts 13 and iLength 3: TaperedGodetLong,
                                ' PrincessGodetLong, PrincessPanelGodetLong and StraightLong. Here
                                ' the princess symbol comes before the panel symbol, the reverse
                                ' of the straight sweep with FDarts 13.
                                Select Case iLength
                                    Case 3
                                        sName = "TaperedGodetLong"
                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                    Case 2
                                        sName = "TaperedGodetKnee"
                                        PlaceDrawingSymbolBP(sName, ptPosition)
                                End Select
                                ' FDarts 8, 9 and 12 add the princess godet, and 13 adds both the
                                ' princess and panel godets. For long lengths both add
                                ' StraightLong after the godet symbols, even though the sweep here
                                ' is tapered.
                                Select Case udtStyle.FDarts
                                    ' FDarts 8, 9 or 12 with iLength 2 gives TaperedGodetKnee from
                                    ' above, then PrincessGodetKnee, two calls. No StraightGodet
                                    ' symbol is placed on this sweep.
                                    Case 8, 9, 12
                                        Select Case iLength
                                            Case 2
                                                sName = "PrincessGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 3
                                                sName = "PrincessGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                    Case 13
                                        Select Case iLength
                                            Case 2
                                                sName = "PrincessGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "PrincessPanelGodetKnee"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 3
                                                sName = "PrincessGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "PrincessPanelGodetLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                                sName = "StraightLong"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                    ' Other FDarts values add only the tapered hem symbol, and
                                    ' only for knee or long lengths. A long garment here gets
                                    ' TaperedGodetLong followed by TaperedLongHem.
                                    Case Else
                                        ' The godet was already placed before the FDarts Select,
                                        ' so each length here adds one hem call. iLength 2 gives
                                        ' TaperedGodetKnee, then TaperedKneeHem.
                                        Select Case iLength
                                            Case 3
                                                sName = "TaperedLongHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                            Case 2
                                                sName = "TaperedKneeHem"
                                                PlaceDrawingSymbolBP(sName, ptPosition)
                                        End Select
                                End Select
                        End Select
                End Select
            ' Hand finish follows the common sweep, finish and length pattern, with one symbol per
            ' call.
            Case 7
                ' Hand finish. HemlineSweep 2 with iLength 3 places FlaredHandLong, and
                ' HemlineSweep 3 with iLength 0 places TaperedHandShort.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                sName = "StraightHandLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "StraightHandKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "StraightHandShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                sName = "FlaredHandLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "FlaredHandKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "FlaredHandShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                    Case 3
                        Select Case iLength
                            Case 3
                                sName = "TaperedHandLong"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case 2
                                sName = "TaperedHandKnee"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                            Case Else
                                sName = "TaperedHandShort"
                                PlaceDrawingSymbolBP(sName, ptPosition)
                        End Select
                End Select
            ' Ribbing treatment. HemlineSweep 1 with iLength 2 fails the first test, passes the
            ' second and places StraightRibbingKnee.
            Case 8
                Select Case udtStyle.HemlineSweep
                    Case 1
                        ' Ribbing uses an If/ElseIf chain instead of a Select. The result is the
                        ' same mapping: 3 gives Long, 2 gives Knee, and anything else gives Short.
                        If iLength = 3 Then
                            sName = "StraightRibbingLong"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        ElseIf iLength = 2 Then
                            sName = "StraightRibbingKnee"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        Else
                            sName = "StraightRibbingShort"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        End If
                    ' Flared ribbing. iLength 5 fails both tests, reaches the Else and places
                    ' FlaredRibbingShort.
                    Case 2
                        If iLength = 3 Then
                            sName = "FlaredRibbingLong"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        ElseIf iLength = 2 Then
                            sName = "FlaredRibbingKnee"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        Else
                            sName = "FlaredRibbingShort"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        End If
                    ' Tapered ribbing. The sweep Select has no Case Else, so sweep 4 with ribbing
                    ' places nothing.
                    Case 3
                        If iLength = 3 Then
                            sName = "TaperedRibbingLong"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        ElseIf iLength = 2 Then
                            sName = "TaperedRibbingKnee"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        Else
                            sName = "TaperedRibbingShort"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        End If
                End Select
            ' Pleats use the same If/ElseIf length mapping as ribbing.
            Case 9
                ' Pleats use the same sweep prefixes as the other treatments. HemlineSweep 2 with
                ' iLength 3 places FlaredPleatsLong.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        ' Straight pleats. iLength 1 reaches the Else and places
                        ' StraightPleatsShort.
                        If iLength = 3 Then
                            sName = "StraightPleatsLong"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        ElseIf iLength = 2 Then
                            sName = "StraightPleatsKnee"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        Else
                            sName = "StraightPleatsShort"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        End If
                    Case 2
                        If iLength = 3 Then
                            sName = "FlaredPleatsLong"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        ElseIf iLength = 2 Then
                            sName = "FlaredPleatsKnee"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        Else
                            sName = "FlaredPleatsShort"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        End If
                    ' Tapered pleats. iLength 3 places TaperedPleatsLong and iLength 2 places
                    ' TaperedPleatsKnee.
                    Case 3
                        If iLength = 3 Then
                            sName = "TaperedPleatsLong"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        ElseIf iLength = 2 Then
                            sName = "TaperedPleatsKnee"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        Else
                            sName = "TaperedPleatsKnee"
                            PlaceDrawingSymbolBP(sName, ptPosition)
                        End If
                End Select
        End Select
    End Sub

End Module
