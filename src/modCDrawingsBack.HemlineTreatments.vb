' Picks the back-view hemline treatment symbols for the current style and hands each one to
' PlaceBackDrawingSymbolBP at the shared point dpP0. The routine takes no parameters and reads
' shared state instead. udtStyle gives the treatment and sweep, plus further style codes for the
' panel treatment. iLength picks the long, knee or short variant, and giGarmentType splits the
' panel treatment by garment. Each chosen name is first written into the shared SymbolName, so a
' path may place one symbol or several in a fixed order. Combinations that match no case place
' nothing and leave SymbolName as it was.
Partial Module modCDrawingsBack

    ''' <summary>
    ''' Private, so only code in modCDrawingsBack, across its partial files, can call it. It has no
    ''' arguments and no return value, so its whole effect is the sequence of
    ''' PlaceBackDrawingSymbolBP calls it makes. The values it reads must be set before the call:
    ''' HemlineTreatment, HemlineSweep and iLength always, plus giGarmentType, ULength, LStyle,
    ''' LYoke, BDarts and WaistFit on the panel path. When it returns, SymbolName holds the last
    ''' name placed.
    ''' </summary>
    Private Sub GetHemlineTreatmentBackDrawing()

        'Package 8.0.0
        'Same for Blouse_Top and Dress
        Select Case udtStyle.HemlineTreatment
            ' Treatments 1 through 5 share one shape. The sweep code 1, 2 or 3 picks the name
            ' prefix, iLength picks the suffix, and exactly one symbol is placed. None of them
            ' reads giGarmentType, so every garment gets the same names. For example
            ' HemlineTreatment 1, HemlineSweep 2 and iLength 2 place only FlaredRuffleKnee at
            ' dpP0.
            Case 1 'Ruffle

                ' A sweep code outside 1 to 3 matches no case here. The ruffle treatment then
                ' places nothing, and SymbolName keeps whatever value it had before the call.
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        ' iLength is tested as 3, then as 2, and anything else falls to Case Else.
                        ' So any value other than 2 or 3, such as 1, 0, a negative number or 4,
                        ' gets the short variant rather than being skipped.
                        Select Case iLength
                            Case 3 'Long
                                ' SymbolName is assigned first and then passed to the call, so the
                                ' shared variable always names the symbol just placed. Every leaf
                                ' below follows this same assign-then-place pattern.
                                SymbolName = "StraightRuffleLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' With HemlineSweep 1 and iLength 2, this leaf is the only placement
                            ' of the call, giving StraightRuffleKnee.
                            Case 2 'Knee
                                SymbolName = "StraightRuffleKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Short is the catch-all. iLength 1, or an unexpected value such as 5,
                            ' both end here with StraightRuffleShort.
                            Case Else 'Short
                                SymbolName = "StraightRuffleShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The flared sweep repeats the length split, changing only the prefix to
                    ' Flared. For example, iLength 3 places FlaredRuffleLong.
                    Case 2 'Flared
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "FlaredRuffleLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "FlaredRuffleKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "FlaredRuffleShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The tapered sweep mirrors the two branches above, using the Tapered prefix
                    ' for all three lengths.
                    Case 3 'Tapered
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "TaperedRuffleLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "TaperedRuffleKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "TaperedRuffleShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Flounce copies the ruffle layout case for case, with Flounce in place of Ruffle in
            ' each name. A new sweep or length added to one treatment has to be added to the other
            ' by hand to keep them parallel.
            Case 2 'Flounce, Same for Dress and Blouse/Top 6.4.0

                ' As with ruffles, a sweep outside 1 to 3 places no flounce symbol.
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        ' Long, knee and short map to the Long, Knee and Short suffixes, with
                        ' every value other than 2 or 3 treated as short.
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "StraightFlounceLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "StraightFlounceKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "StraightFlounceShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Flared flounce: for example, iLength 0 falls to Case Else and places
                    ' FlaredFlounceShort.
                    Case 2 'Flared
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "FlaredFlounceLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "FlaredFlounceKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "FlaredFlounceShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Tapered flounce follows the same three-way split as the straight and flared
                    ' branches.
                    Case 3 'Tapered
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "TaperedFlounceLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "TaperedFlounceKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "TaperedFlounceShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Graduated flounce breaks the naming pattern. The straight sweep uses
            ' GraduatedFlounce plus the length, while flared and tapered put the sweep prefix
            ' before Graduated and drop Flounce. A name for this treatment therefore cannot be
            ' built by joining sweep, treatment and length in one fixed order.
            Case 3 'Graduated Flounce Same for Dress and Blouse/Top 6.4.0

                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        Select Case iLength
                            Case 3 'Long
                                ' With sweep 1 and iLength 3 the name is GraduatedFlounceLong. It
                                ' has no Straight prefix, unlike the straight leaves of the other
                                ' treatments.
                                SymbolName = "GraduatedFlounceLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "GraduatedFlounceKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "GraduatedFlounceShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Flared graduated names follow the pattern sweep, then Graduated, then
                    ' length. For example, iLength 1 gives FlaredGraduatedShort.
                    Case 2 'Flared
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "FlaredGraduatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "FlaredGraduatedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "FlaredGraduatedShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Tapered graduated uses the same order as flared, for example
                    ' TaperedGraduatedKnee for iLength 2.
                    Case 3 'Tapered
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "TaperedGraduatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "TaperedGraduatedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "TaperedGraduatedShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Scallops return to the sweep, treatment, length pattern used by ruffles and
            ' flounces, with one symbol per call.
            Case 4 'Scallops Same for Dress and Blouse/Top 6.4.0

                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        ' Straight scallops: iLength 3, 2 or anything else maps to
                        ' StraightScallopsLong, Knee or Short.
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "StraightScallopsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "StraightScallopsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "StraightScallopsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Flared scallops follow the same split with the Flared prefix.
                    Case 2 'Flared
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "FlaredScallopsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "FlaredScallopsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "FlaredScallopsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Tapered scallops complete the three-by-three grid for this treatment.
                    Case 3 'Tapered
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "TaperedScallopsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "TaperedScallopsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "TaperedScallopsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Points use the same grid. For example, treatment 5 with sweep 3 and iLength 2 places
            ' TaperedPointsKnee.
            Case 5 'Points Same for Dress and Blouse/Top 6.4.0

                ' As in the treatments above, a sweep outside 1 to 3 places nothing for points.
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "StraightPointsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "StraightPointsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "StraightPointsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Flared points: iLength 3 places FlaredPointsLong, and any value other than 2
                    ' or 3 places FlaredPointsShort.
                    Case 2 'Flared
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "FlaredPointsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "FlaredPointsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "FlaredPointsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 3 'Tapered
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "TaperedPointsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "TaperedPointsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "TaperedPointsShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Panels are the only treatment whose result depends on the garment. giGarmentType 3
            ' and 8 have their own trees, and every other value falls to the final Case Else. Many
            ' leaves here place two to four symbols in a row at the same point dpP0, and some
            ' lengths place none. So the number of placements depends on the path, from zero up to
            ' four.
            Case 6 'For dresses, skirts, pants, Panels 4.0.0
                'If LStyle = 4, there is only a Bottom Panel Style. For waist and length banners, there is a yoke at the waist

                'In the new version, banners are only for the bottom of the garment

                Select Case giGarmentType
                    ' For giGarmentType 3 the first split is on udtStyle.ULength. Value 4 takes
                    ' the banner tree. Any other value takes the tree that looks at LStyle 4,
                    ' LStyle 6 or the sweep.
                    Case 3 'skirt

                        Select Case udtStyle.ULength
                            Case 4 'Banner

                                ' LStyle 5 and 6 share the length-banner layout. Every other
                                ' LStyle value under banner length goes to the waist-banner Case
                                ' Else further down.
                                Select Case udtStyle.LStyle
                                    Case 5,
                                         6 'length banner

                                        ' In the length banner, each sweep runs two length selects
                                        ' one after the other. The first always places one godet
                                        ' symbol, including a short one through Case Else. The
                                        ' second adds more pieces only for knee and long.
                                        Select Case udtStyle.HemlineSweep
                                            Case 1 'Straight
                                                ' This first select chooses the straight godet for
                                                ' the length, so every iLength places at least one
                                                ' symbol on this path.
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else 'Short
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' The second select has no Case Else. For any
                                                ' iLength other than 2 or 3 it adds nothing, so the
                                                ' short path ends with StraightGodetShort alone.
                                                ' With iLength 3 the full sequence is
                                                ' StraightGodetLong, PrincessGodetLong,
                                                ' StraightGodetLong, StraightLong.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        SymbolName = "PrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    ' For long, three placements follow the first
                                                    ' select, so this path makes four calls in total.
                                                    Case 3 'Long
                                                        SymbolName = "PrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "StraightLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' Flared sweep: first the flared godet for the length,
                                            ' then hip and princess pieces for knee and long.
                                            Case 2 'Flared
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    ' Knee places FlaredGodetKnee here, then two more
                                                    ' symbols from the select below.
                                                    Case 2 'Knee
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else 'Short
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' No Case Else again, so a short flared banner
                                                ' places only FlaredGodetShort. Knee adds
                                                ' FlaredKnee, then FlaredPrincessGodetKnee.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        'Vertical portion of the hips only
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' Long also places FlaredKnee first, before
                                                    ' FlaredLong. So iLength 3 yields FlaredGodetLong,
                                                    ' FlaredKnee, FlaredLong, FlaredPrincessGodetLong in
                                                    ' that order.
                                                    Case 3 'Long
                                                        'Vertical portion of the hips only
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' Tapered keeps the two-select shape. Its second pass
                                            ' adds only the princess godet, with no further
                                            ' straight or flared piece.
                                            Case 3 'Tapered
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "TaperedGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "TaperedGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else 'Short
                                                        SymbolName = "TaperedGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' Knee gives TaperedGodetKnee then
                                                ' PrincessGodetKnee. Short stops after
                                                ' TaperedGodetShort because this select lacks a Case
                                                ' Else.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        SymbolName = "PrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3 'Long
                                                        SymbolName = "PrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                    ' Waist-banner branch. Each leaf places a godet symbol
                                    ' followed by the matching Hem symbol, so every length,
                                    ' including short through Case Else, makes exactly two calls,
                                    ' godet first.
                                    Case Else
                                        'Waist Banner

                                        Select Case udtStyle.HemlineSweep
                                            ' Straight waist banner: sweep and length together
                                            ' pick one godet name and one hem name.
                                            Case 1 'Straight
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        ' The hem name shares the sweep and length of the
                                                        ' godet placed just before it. Changing one of the
                                                        ' pair without the other would put pieces of
                                                        ' different lengths together.
                                                        SymbolName = "StraightLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' iLength 2 gives StraightGodetKnee followed by
                                                    ' StraightKneeHem.
                                                    Case 2 'Knee
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' Any iLength other than 2 or 3 gives the short
                                                    ' pair, StraightGodetShort then StraightShortHem.
                                                    Case Else 'Short
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select

                                            ' The flared waist banner uses the same pairing with
                                            ' the Flared prefix on both godet and hem.
                                            Case 2 'Flared
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' For example, knee places FlaredGodetKnee then
                                                    ' FlaredKneeHem.
                                                    Case 2 'Knee
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case Else 'Short
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select

                                            ' The tapered waist banner completes the pairs. A
                                            ' sweep outside 1 to 3 places nothing on the
                                            ' waist-banner path.
                                            Case 3 'Tapered waist
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "TaperedGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2 'Knee
                                                        SymbolName = "TaperedGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' The short tapered pair is TaperedGodetShort then
                                                    ' TaperedShortHem.
                                                    Case Else 'Short
                                                        SymbolName = "TaperedGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select
                                        End Select


                                End Select

                            ' Non-banner skirts branch on LStyle. Value 4 uses the princess
                            ' layout, and 6 keys on LYoke instead of the sweep. Any other value
                            ' uses the godet-plus-hem pairs.
                            Case Else

                                Select Case udtStyle.LStyle
                                    Case 4 'Princess full
                                        ' This princess block matches the length-banner block
                                        ' above case for case. The one difference is that the
                                        ' flared sweep here places PrincessShort first.
                                        Select Case udtStyle.HemlineSweep
                                            Case 1 'Straight
                                                ' The first select places one straight godet for
                                                ' every length, so even short places something.
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else 'Short
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' Only knee and long add pieces here. Knee places
                                                ' PrincessGodetKnee and StraightGodetKnee after the
                                                ' first godet.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        SymbolName = "PrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    ' Long places the princess godet, the straight godet
                                                    ' and StraightLong, for four calls in total.
                                                    Case 3 'Long
                                                        SymbolName = "PrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "StraightLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' PrincessShort is placed before the length select,
                                            ' whatever iLength is. So even the short flared path
                                            ' makes two calls: PrincessShort, then
                                            ' FlaredGodetShort.
                                            Case 2 'Flared
                                                SymbolName = "PrincessShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                ' The flared godet is chosen by length, with short
                                                ' as the Case Else fallback.
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else 'Short
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' For knee, the full trace is PrincessShort,
                                                ' FlaredGodetKnee, FlaredKnee,
                                                ' FlaredPrincessGodetKnee.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        'Vertical portion of the hips only
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' For long, the trace is PrincessShort,
                                                    ' FlaredGodetLong, FlaredKnee, FlaredLong,
                                                    ' FlaredPrincessGodetLong: five calls, the most any
                                                    ' path here makes.
                                                    Case 3 'Long
                                                        'Vertical portion of the hips only
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' Tapered princess skirts place a tapered godet for
                                            ' every length, then a princess godet for knee or long
                                            ' only.
                                            Case 3 'Tapered
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "TaperedGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "TaperedGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else 'Short
                                                        SymbolName = "TaperedGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' Short tapered princess ends after
                                                ' TaperedGodetShort, because this select has no Case
                                                ' Else.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        SymbolName = "PrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3 'Long
                                                        SymbolName = "PrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' With LStyle 6 the sweep is ignored and udtStyle.LYoke
                                    ' chooses the layout. Only LYoke 1, 2, 4 and 6 have cases, so
                                    ' LYoke 3, 5 or any other value places nothing for this skirt.
                                    Case 6
                                        Select Case udtStyle.LYoke
                                            Case 1 'Straight waist yoke
                                                ' LYoke 1 gives straight godet-and-hem pairs for all
                                                ' three lengths, the same names as the straight
                                                ' waist banner.
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' Knee places StraightGodetKnee then
                                                    ' StraightKneeHem.
                                                    Case 2 'Knee
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case Else 'Short
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select

                                            ' LYoke 2 mirrors LYoke 1 with the Flared prefix, two
                                            ' calls for every length.
                                            Case 2 'Flared
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2 'Knee
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case Else 'Short
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select

                                            ' LYoke 4 reuses the straight princess sequence: one
                                            ' straight godet for every length, then princess and
                                            ' straight pieces for knee and long.
                                            Case 4 'Princess full
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else 'Short
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' As in the other princess blocks, short has no
                                                ' second-pass case, so iLength 1 places only
                                                ' StraightGodetShort.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        SymbolName = "PrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3 'Long
                                                        SymbolName = "PrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' LYoke 6 uses the flared princess sequence. Unlike
                                            ' the flared branch under LStyle 4, it places no
                                            ' PrincessShort first, so iLength 1 places only
                                            ' FlaredGodetShort.
                                            Case 6 'Flared princess full
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else 'Short
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' Knee adds FlaredKnee and FlaredPrincessGodetKnee
                                                ' after the flared godet.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        'Vertical portion of the hips only
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' Long adds FlaredKnee, FlaredLong and
                                                    ' FlaredPrincessGodetLong, for four calls in total.
                                                    Case 3 'Long
                                                        'Vertical portion of the hips only
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select
                                        End Select

                                    ' Any other LStyle falls back to the sweep and the same
                                    ' godet-plus-hem pairs as the waist banner. A sweep outside 1
                                    ' to 3 places nothing.
                                    Case Else
                                        Select Case udtStyle.HemlineSweep
                                            Case 1 'Straight
                                                ' Straight pairs: every iLength places two symbols,
                                                ' with short caught by Case Else.
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "StraightGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2 'Knee
                                                        SymbolName = "StraightGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case Else 'Short
                                                        SymbolName = "StraightGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select

                                            Case 2 'Flared
                                                ' Flared pairs: for example, iLength 3 gives
                                                ' FlaredGodetLong then FlaredLongHem.
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2 'Knee
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case Else 'Short
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select

                                            Case 3 'Tapered
                                                ' Tapered pairs: for example, iLength 0 falls to
                                                ' Case Else and gives TaperedGodetShort then
                                                ' TaperedShortHem.
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "TaperedGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2 'Knee
                                                        SymbolName = "TaperedGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case Else 'Short
                                                        SymbolName = "TaperedGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "TaperedShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select

                                        End Select

                                End Select

                        End Select

                    ' giGarmentType 8 skips the ULength test and goes straight to LStyle. It
                    ' mirrors the non-banner skirt tree, with LStyle 7 in place of 6 for the LYoke
                    ' layout.
                    Case 8 'DRESS for dresses and blouses use Waist and Length Panels instead of Banner

                        ' LStyle 4 takes the princess layout, 7 takes the LYoke layout, and
                        ' anything else takes the sweep-based pairs.
                        Select Case udtStyle.LStyle
                            Case 4 'princess full
                                ' Straight princess dress: one straight godet for every length,
                                ' then extra pieces for knee and long only.
                                Select Case udtStyle.HemlineSweep
                                    Case 1 'Straight
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2 'Knee
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else 'Short
                                                SymbolName = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                        ' Long gives StraightGodetLong, PrincessGodetLong,
                                        ' StraightGodetLong, StraightLong. Short stops after the
                                        ' first godet.
                                        Select Case iLength
                                            Case 2 'Knee
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3 'Long
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' As in the skirt princess flared path, PrincessShort comes
                                    ' first whatever the length. A flared princess dress therefore
                                    ' places at least two symbols.
                                    Case 2 'Flared
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        ' The flared godet for the length follows PrincessShort,
                                        ' with short as the fallback.
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "FlaredGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2 'Knee
                                                SymbolName = "FlaredGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else 'Short
                                                SymbolName = "FlaredGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                        ' Knee and long add the hip and princess pieces in the
                                        ' same order as for skirts. Short adds nothing here.
                                        Select Case iLength
                                            Case 2 'Knee
                                                'Vertical portion of the hips only
                                                SymbolName = "FlaredKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "FlaredPrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case 3 'Long
                                                'Vertical portion of the hips only
                                                SymbolName = "FlaredKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "FlaredPrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 3 'Tapered
                                        ' Tapered princess dress: a tapered godet for every
                                        ' length, then a princess godet for knee or long.
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "TaperedGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2 'Knee
                                                SymbolName = "TaperedGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else 'Short
                                                SymbolName = "TaperedGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                        ' No Case Else, so a short tapered princess dress makes
                                        ' one call, TaperedGodetShort.
                                        Select Case iLength
                                            Case 2 'Knee
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3 'Long
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select

                            ' LStyle 7 keys on LYoke, with the same four cases 1, 2, 4 and 6 used
                            ' for skirts under LStyle 6. Any other LYoke places nothing.
                            Case 7
                                Select Case udtStyle.LYoke
                                    Case 1 'Straight waist yoke
                                        ' LYoke 1 places straight godet-and-hem pairs, two calls
                                        ' for every length.
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case 2 'Knee
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case Else 'Short
                                                SymbolName = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        End Select

                                    Case 2 'Flared
                                        ' LYoke 2 places flared pairs, for example
                                        ' FlaredGodetShort then FlaredShortHem when iLength is 1.
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "FlaredGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case 2 'Knee
                                                SymbolName = "FlaredGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case Else 'Short
                                                SymbolName = "FlaredGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        End Select

                                    Case 4 'Princess full
                                        ' LYoke 4 follows the straight princess sequence: the
                                        ' first godet for every length, then more pieces for knee
                                        ' and long.
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2 'Knee
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else 'Short
                                                SymbolName = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                        ' For knee the trace is StraightGodetKnee,
                                        ' PrincessGodetKnee, StraightGodetKnee.
                                        Select Case iLength
                                            Case 2 'Knee
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3 'Long
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 6 'Flared princess full
                                        ' LYoke 6 places the flared godet for the length. It does
                                        ' not place PrincessShort, unlike LStyle 4 with flared
                                        ' sweep.
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "FlaredGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2 'Knee
                                                SymbolName = "FlaredGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else 'Short
                                                SymbolName = "FlaredGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                        ' Knee adds FlaredKnee and FlaredPrincessGodetKnee. Short
                                        ' adds nothing because there is no Case Else.
                                        Select Case iLength
                                            Case 2 'Knee
                                                'Vertical portion of the hips only
                                                SymbolName = "FlaredKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "FlaredPrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case 3 'Long
                                                'Vertical portion of the hips only
                                                SymbolName = "FlaredKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "FlaredLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "FlaredPrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        End Select
                                End Select

                            ' Any LStyle other than 4 and 7 uses the sweep-based godet-plus-hem
                            ' pairs, the same as the skirt fallback.
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 1 'Straight
                                        ' Straight: two calls for every length, godet before hem.
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case 2 'Knee
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case Else 'Short
                                                SymbolName = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 2 'Flared
                                        ' Flared: for example, iLength 2 gives FlaredGodetKnee
                                        ' then FlaredKneeHem.
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "FlaredGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case 2 'Knee
                                                SymbolName = "FlaredGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case Else 'Short
                                                SymbolName = "FlaredGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "FlaredShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    Case 3 'Tapered waist
                                        ' Tapered: a sweep outside 1 to 3 matches none of these
                                        ' cases and places nothing for the dress.
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "TaperedGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "TaperedLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case 2 'Knee
                                                SymbolName = "TaperedGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "TaperedKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case Else 'Short
                                                SymbolName = "TaperedGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "TaperedShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select

                    ' Every giGarmentType other than 3 and 8 lands here. This tree keys on the
                    ' sweep, then on udtStyle.BDarts, and for the flared sweep also on WaistFit.
                    Case Else
                        'Blouse
                        Select Case udtStyle.HemlineSweep
                            Case 1 'Straight
                                ' BDarts 5, 6 and 7 share one layout, and 8 adds a princess panel
                                ' piece. Any other value uses godet-plus-hem pairs.
                                Select Case udtStyle.BDarts
                                    Case 5,
                                         6,
                                         7
                                        ' There is no separate first godet select and no Case Else
                                        ' here. So with BDarts 5 to 7 a short iLength places
                                        ' nothing at all, and knee places PrincessGodetKnee then
                                        ' StraightGodetKnee.
                                        Select Case iLength

                                            Case 2 'Knee
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            ' Long places three symbols: PrincessGodetLong,
                                            ' StraightGodetLong, StraightLong.
                                            Case 3 'Long
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        End Select

                                    ' BDarts 8 puts PrincessPanelGodet ahead of the BDarts 5 to 7
                                    ' sequence. iLength 3 gives PrincessPanelGodetLong,
                                    ' PrincessGodetLong, StraightGodetLong, StraightLong, and
                                    ' short again places nothing.
                                    Case 8
                                        Select Case iLength

                                            Case 2 'Knee
                                                SymbolName = "PrincessPanelGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case 3 'Long
                                                SymbolName = "PrincessPanelGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        End Select
                                    ' With other BDarts values, every length places a pair. This
                                    ' is the only straight blouse case in which a short length
                                    ' places anything.
                                    Case Else
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case 2 'Knee
                                                SymbolName = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            ' Any iLength other than 2 or 3 lands here and places
                                            ' the straight short pair.
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightShortHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        End Select
                                End Select

                            ' For the flared sweep the dart groups match the straight ones. Within
                            ' each group, udtStyle.WaistFit 1 or 2 picks between flared godets and
                            ' side-flare godets.
                            Case 2 'Flared
                                Select Case udtStyle.BDarts
                                    Case 5,
                                         6,
                                         7
                                        ' For BDarts 5 to 7, PrincessShort is placed before
                                        ' WaistFit is read. It appears even when WaistFit matches
                                        ' neither case and nothing else follows.
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        ' Only WaistFit 1 and 2 have cases. Any other value leaves
                                        ' PrincessShort as the only symbol for this dart group.
                                        Select Case udtStyle.WaistFit
                                            Case 1 'Conventional waist
                                                ' Conventional waist: one flared godet for every
                                                ' length, short included through Case Else.
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else 'Short
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' Knee adds FlaredKnee and FlaredPrincessGodetKnee.
                                                ' Short adds nothing, so BDarts 6, WaistFit 1,
                                                ' iLength 1 gives PrincessShort then
                                                ' FlaredGodetShort.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        'Vertical portion of the hips only
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' Long gives PrincessShort, FlaredGodetLong,
                                                    ' FlaredKnee, FlaredLong, FlaredPrincessGodetLong in
                                                    ' that order.
                                                    Case 3 'Long
                                                        'Vertical portion of the hips only
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' Side flare uses StraightSideFlGodet names for the
                                            ' first piece but keeps FlaredPrincessGodet in the
                                            ' second pass.
                                            Case 2 ' Side flare
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "StraightSideFlGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "StraightSideFlGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightSideFlGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' Short side flare ends after
                                                ' StraightSideFlGodetShort. Knee and long each add
                                                ' one flared princess godet.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 3 'Long
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select
                                        End Select

                                    ' BDarts 8 matches the block above, plus a
                                    ' FlaredPrinPanelGodet piece in the knee and long second pass.
                                    Case 8
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Select Case udtStyle.WaistFit
                                            Case 1 'Conventional waist
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else 'Short
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' For knee the trace is PrincessShort,
                                                ' FlaredGodetKnee, FlaredKnee,
                                                ' FlaredPrincessGodetKnee, FlaredPrinPanelGodetKnee:
                                                ' five calls.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        'Vertical portion of the hips only
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrinPanelGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' In the long case the panel piece is placed before
                                                    ' FlaredPrincessGodetLong, while in knee it comes
                                                    ' after. The two lengths do not place these pieces
                                                    ' in the same sequence.
                                                    Case 3 'Long
                                                        'Vertical portion of the hips only
                                                        SymbolName = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrinPanelGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' Side flare with BDarts 8 and iLength 2 gives
                                            ' PrincessShort, StraightSideFlGodetKnee,
                                            ' FlaredPrincessGodetKnee, FlaredPrinPanelGodetKnee.
                                            Case 2 ' Side flare
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "StraightSideFlGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'Knee
                                                        SymbolName = "StraightSideFlGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = "StraightSideFlGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                                ' Here the panel piece follows the princess godet
                                                ' for both knee and long. Short places no
                                                ' second-pass symbol.
                                                Select Case iLength
                                                    Case 2 'Knee
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                        SymbolName = "FlaredPrinPanelGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 3 'Long
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredPrinPanelGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select
                                        End Select
                                    ' With other BDarts values, each length places a godet plus a
                                    ' Flared hem. WaistFit values other than 1 and 2 place nothing
                                    ' at all, since there is no lead PrincessShort here.
                                    Case Else
                                        Select Case udtStyle.WaistFit
                                            Case 1 'Conventional waist
                                                ' Conventional waist pairs: for example, iLength 3
                                                ' gives FlaredGodetLong then FlaredLongHem.
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2 'Knee
                                                        SymbolName = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case Else 'Short
                                                        SymbolName = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select

                                            ' Side flare pairs the StraightSideFlGodet piece with
                                            ' a Flared hem rather than a straight one.
                                            Case 2 ' Side flare
                                                Select Case iLength
                                                    Case 3 'Long
                                                        SymbolName = "StraightSideFlGodetLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2 'Knee
                                                        SymbolName = "StraightSideFlGodetKnee"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    ' Any iLength other than 2 or 3 gives
                                                    ' StraightSideFlGodetShort then FlaredShortHem.
                                                    Case Else
                                                        SymbolName = "StraightSideFlGodetShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                End Select
                                        End Select
                                End Select

                            ' The tapered blouse first places a tapered godet for long and knee
                            ' only, then adds pieces by BDarts. A sweep of 3 is the only value
                            ' reaching this branch.
                            Case 3
                                ' This select has no Case Else, so a short tapered blouse gets no
                                ' tapered godet from it.
                                Select Case iLength
                                    Case 3 'Long
                                        SymbolName = "TaperedGodetLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    Case 2 'Knee
                                        SymbolName = "TaperedGodetKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                ' BDarts 5 to 7 add princess pieces for knee and long. A short
                                ' tapered blouse with these darts therefore places nothing.
                                Select Case udtStyle.BDarts
                                    Case 5,
                                         6,
                                         7
                                        Select Case iLength

                                            Case 2 'Knee
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            ' Long with BDarts 5 to 7 gives TaperedGodetLong,
                                            ' PrincessGodetLong, StraightLong.
                                            Case 3 'Long
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                    ' BDarts 8 adds the princess panel godet after the princess
                                    ' godet. For example, knee gives TaperedGodetKnee,
                                    ' PrincessGodetKnee, PrincessPanelGodetKnee.
                                    Case 8
                                        Select Case iLength

                                            Case 2 'Knee
                                                SymbolName = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "PrincessPanelGodetKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                            Case 3 'Long
                                                SymbolName = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "PrincessPanelGodetLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "StraightLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ' Other BDarts values add a tapered hem for long or knee only.
                                    ' Short places nothing anywhere on the tapered blouse path.
                                    Case Else
                                        Select Case iLength
                                            Case 3 'Long
                                                SymbolName = "TaperedLongHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2 'Knee
                                                SymbolName = "TaperedKneeHem"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select
                End Select
            ' Treatment 7 returns to the single-symbol grid, with Hand between the sweep prefix
            ' and the length. Like treatments 1 to 5, it ignores garment type.
            Case 7
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        ' Straight: iLength 3, 2 or anything else gives StraightHandLong,
                        ' StraightHandKnee or StraightHandShort.
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "StraightHandLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "StraightHandKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "StraightHandShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2 'Flared
                        ' Flared: for example, iLength 1 falls to Case Else and places
                        ' FlaredHandShort.
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "FlaredHandLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "FlaredHandKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "FlaredHandShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3 'Tapered
                        ' Tapered completes the grid. A sweep outside 1 to 3 places nothing for
                        ' this treatment.
                        Select Case iLength
                            Case 3 'Long
                                SymbolName = "TaperedHandLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Knee
                                SymbolName = "TaperedHandKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else 'Short
                                SymbolName = "TaperedHandShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Ribbing uses an If chain instead of Select Case, but the mapping is the same: 3 is
            ' long, 2 is knee, and anything else is short.
            Case 8 'RIBBING

                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        ' The equality tests run in order, so the final Else catches every iLength
                        ' that is neither 3 nor 2.
                        If iLength = 3 Then 'Long
                            SymbolName = "StraightRibbingLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ElseIf iLength = 2 Then 'Knee
                            SymbolName = "StraightRibbingKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Else
                            ' For example, iLength 0 reaches this Else and places
                            ' StraightRibbingShort.
                            SymbolName = "StraightRibbingShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End If

                    Case 2 'Flared
                        ' Flared ribbing: iLength 2 gives FlaredRibbingKnee.
                        If iLength = 3 Then 'Long
                            SymbolName = "FlaredRibbingLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ElseIf iLength = 2 Then 'Knee
                            SymbolName = "FlaredRibbingKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Else
                            SymbolName = "FlaredRibbingShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End If

                    Case 3 'Tapered
                        ' Tapered ribbing follows the same chain. A HemlineSweep outside 1 to 3
                        ' places no ribbing symbol.
                        If iLength = 3 Then 'Long
                            SymbolName = "TaperedRibbingLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ElseIf iLength = 2 Then 'Knee
                            SymbolName = "TaperedRibbingKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Else
                            SymbolName = "TaperedRibbingShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End If

                End Select

            ' Pleats use the same If chain as ribbing, one symbol per call. A HemlineTreatment
            ' above 9 or below 1 matches no case, and the method then places nothing.
            Case 9 'PLEATS

                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        ' Straight pleats: 3 gives the long symbol, 2 the knee symbol, and any
                        ' other value the short one.
                        If iLength = 3 Then 'Long
                            SymbolName = "StraightPleatsLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf iLength = 2 Then 'Knee
                            SymbolName = "StraightPleatsKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "StraightPleatsShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    Case 2 'Flared
                        ' Flared pleats: for example, iLength 4 is neither 3 nor 2 and so places
                        ' FlaredPleatsShort.
                        If iLength = 3 Then 'Long
                            SymbolName = "FlaredPleatsLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf iLength = 2 Then 'Knee
                            SymbolName = "FlaredPleatsKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FlaredPleatsShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    Case 3 'Tapered
                        ' Tapered pleats: iLength 3 places TaperedPleatsLong and iLength 2 places
                        ' TaperedPleatsKnee.
                        If iLength = 3 Then 'Long
                            SymbolName = "TaperedPleatsLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf iLength = 2 Then 'Knee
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
