' Builds the left-sleeve drawing from named symbols, with every choice driven by fields of
' udtStyle. GetSleeveLeftDrawing first copies the sleeve length option into the shared iSlvLength.
' It then picks the sleeve body symbols by SleeveStyle, usually refined by length (1 to 4,
' matching the Short, Elbow, Med and Long suffixes) and by SleeveSeam, where 6 swaps in flared
' variants. A second stage adds hem detail: a left notched or left pointed hem shape stops there,
' while any other shape goes on to add no-cuff or straight hems, gathers or godets, and a cuff.
' Each symbol name is passed with the same point dpP0 to PlaceDrawingSymbolBP, and the shared
' SymbolName is left holding the last name used.
Partial Module modWDrawings
    ''' <summary>
    ''' Returns nothing; its whole effect is the sequence of PlaceDrawingSymbolBP calls, so udtStyle
    ''' and dpP0 must be set before it runs. The calls come in a fixed order: sleeve body symbols
    ''' first, then hem symbols, then gathers or godet, then the cuff. A length option outside 1 to
    ''' 4 skips every length-keyed branch, but symbols that do not depend on length are still
    ''' placed.
    ''' </summary>
    Friend Sub GetSleeveLeftDrawing()
        ' Assigns the shared iSlvLength rather than a local, so every length-keyed branch below
        ' sees the style's length option, and so does any later code that reads this variable. In
        ' this method, 1 selects the Short symbols, 2 Elbow, 3 Med and 4 Long.
        iSlvLength = udtStyle.SleeveLenOption

        ' First stage: sleeve body symbols chosen by style number. The Case clauses are not in
        ' numeric order, but their values are all distinct, so the order does not change the
        ' result. A style number matching no Case places nothing here, and the hem stage below
        ' still runs.
        Select Case udtStyle.SleeveStyle
            ' Cap/Set-in picks one base symbol from two keys, length and seam. For example, length
            ' 3 with SleeveSeam 6 places FlaredSleeveMedL, while length 3 with any other seam
            ' value places SetInMedL.
            Case 2 '"Cap/Set-in" 
                ' Only lengths 1 to 4 place anything for this style; any other value leaves the
                ' style stage empty.
                Select Case iSlvLength
                    Case 1
                        ' SleeveSeam 6 is the only value that selects the flared variant; any
                        ' other seam value, including 0, falls to Case Else and draws the set-in
                        ' shape.
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Elbow length uses the same seam test as the other lengths, so each length
                    ' yields exactly one base symbol.
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Long length: seam 6 gives FlaredSleeveLongL, any other seam gives
                    ' SetInLongL.
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Darted Cap places DartedCapL for every length, before the length-keyed base. With
            ' length 2 and seam 0 the calls are DartedCapL then SetInElbowL. A length outside 1 to
            ' 4 places DartedCapL alone.
            Case 3 '"Darted Cap" 
                SymbolName = "DartedCapL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' From here on, the base symbol is chosen exactly as for Cap/Set-in, so a change
                ' to one table should be matched in the other.
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Petal is a single symbol that ignores both length and seam.
            Case 4 '"Petal" 
                SymbolName = "PetalL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Bell picks only by length and never tests SleeveSeam, so seam 6 has no flared
            ' variant here.
            Case 5 '"Bell" 
                Select Case iSlvLength
                    Case 1
                        SymbolName = "BellShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BellElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BellMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BellLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Bishop is keyed by length alone, like Bell, and uses its own four symbols.
            Case 26 '"Bishop" 
                Select Case iSlvLength
                    Case 1
                        SymbolName = "BishopShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BishopElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BishopMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BishopLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Clustered chooses the same base symbols as Cap/Set-in. The hem gathers named in the
            ' comment are not drawn in this branch; they come only from the Gathers hem shape in
            ' the second stage.
            Case 6 '"Clustered" - modified set-in sleeve with gathers added at hem and no elbow
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Short Cap is one symbol, placed whatever the length or seam.
            Case 31 '"Short Cap" 
                SymbolName = "ShortCapL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Cap is one symbol regardless of length. CapL is also the first of the two symbols
            ' used by style 27.
            Case 7 '"Cap" - Cap/Elbow
                SymbolName = "CapL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


            ' Cut-On Cap/Elbow reuses CapL and then places CutOnCapL, so the drawing gets both
            ' symbols in that order.
            Case 27 '"Cut-On Cap/Elbow" 
                SymbolName = "CapL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CutOnCapL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Puff is keyed by length only; seam is not consulted.
            Case 8 '"Puff" 
                Select Case iSlvLength
                    Case 1
                        SymbolName = "PuffShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PuffElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PuffMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PuffLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Cowl checks the seam only at long length, where seam 6 replaces CowlLongL with
            ' FlaredSleeveLongL. At short, elbow and medium lengths, seam 6 still gives the Cowl
            ' symbols.
            Case 10 '"Cowl"
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CowlShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CowlElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CowlMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CowlLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Set-In is keyed by length alone, so unlike Cap/Set-in it never switches to a flared
            ' variant when SleeveSeam is 6.
            Case 9 '"Set-In" 
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Pleated styles branch first on ArmholeType: 1 selects Classic pleats, and 2 or 3
            ' select Casual pleats. Any other armhole value places nothing for this style.
            Case 11 '"Pleated Classic or Casual"
                Select Case udtStyle.ArmholeType
                    ' Each Classic length places a base symbol chosen by seam, then a Classic
                    ' pleat symbol for the same length on top of it. For example, length 4 with
                    ' seam 0 gives SetInLongL then ClassicPleatedLongL.
                    Case 1 '"Classic"
                        Select Case iSlvLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShortL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The pleat symbol is placed after the inner seam Select, so it is
                                ' added whichever base was chosen.
                                SymbolName = "ClassicPleatedShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbowL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' Medium length follows the same two-step pattern: a base symbol
                            ' chosen by seam, then the pleat overlay.
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredMedL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Armhole types 2 and 3 share the Casual branch. Its base choice matches the
                    ' Classic branch, and only the overlay names differ.
                    Case 2, 3 '"Casual"
                        Select Case iSlvLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShortL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The Casual pleat overlay comes after the base, mirroring the
                                ' Classic branch. For example, length 1 with seam 6 gives
                                ' FlaredSleeveShortL then CasualPleatedShortL.
                                SymbolName = "CasualPleatedShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbowL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredMedL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Slit Sleeve is keyed by length only.
            Case 36 '"Slit Sleeve"
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SlitShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SlitElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SlitMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SlitLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Circle is keyed by length only.
            Case 12 '"Circle"
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CircleShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CircleElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CircleMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "CircleLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Half Circle is keyed by length only and has its own four symbols, separate from
            ' Circle.
            Case 28 '"Half Circle"
                Select Case iSlvLength
                    Case 1
                        SymbolName = "HalfCircleShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "HalfCircleElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "HalfCircleMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "HalfCircleLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The four symbol names here are the same ones used by style 12, so editing the circle
            ' symbols changes both styles.
            Case 13 '"Eugenie" - uses circular sleeve in current design
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CircleShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CircleElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CircleMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "CircleLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Juliet Cap is one symbol with no length or seam variation.
            Case 14 '"Juliet Cap"
                SymbolName = "JulietL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' The pointed Juliet variant is a separate style number with its own single symbol.
            Case 35 '"Juliet Cap" with Point
                SymbolName = "JulietPointedL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Eton Set-In draws exactly what style 9 draws at each length.
            Case 15 '"Eton Set-In"
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Raglan also reuses the plain set-in symbols for its sleeve body.
            Case 16 '"Raglan" 
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Modified Raglan draws the same symbols as Raglan at each length.
            Case 17 '"Modified Raglan" 
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Leg-O-Mutton is one symbol regardless of length.
            Case 18 '"Leg-O-Mutton" 
                SymbolName = "LegOMuttonL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Lantern is keyed by length only.
            Case 19 '"Lantern" 
                Select Case iSlvLength
                    Case 1
                        SymbolName = "LanternShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "LanternElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "LanternMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "LanternLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Ruffle is one symbol regardless of length.
            Case 25 '"Ruffle"
                SymbolName = "RuffleL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Short Flange is one symbol regardless of length.
            Case 37 '"Short Flange" (kimono style)
                SymbolName = "ShortFlangeL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 20 tests the seam only at long length. Shorter lengths always use the set-in
            ' symbols, even with SleeveSeam 6.
            Case 20 '"Cap with Gathers Added Set-In Sleeve" 
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Style 22 branches on the style's text name. Only an exact match to "Shrug" takes the
            ' set-in path; every other name goes to the Kimono symbols.
            Case 22 '"Shrug or Kimono" 
                Select Case udtStyle.StyleName
                    Case "Shrug"
                        ' The Shrug path follows style 20's pattern: set-in symbols for lengths 1
                        ' to 3, and a seam test only at long length.
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "SetInShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "SetInElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SetInMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' Every StyleName other than "Shrug" draws the Kimono symbols by length. This
                    ' is the same table as style 23.
                    Case Else
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "KimonoShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "KimonoElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "KimonoMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "KimonoLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Kimono is keyed by length only; seam and StyleName are not consulted.
            Case 23 ' "Kimono"
                Select Case iSlvLength
                    Case 1
                        SymbolName = "KimonoShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "KimonoElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "KimonoMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "KimonoLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Flange places a set-in base and then a flange overlay of the same length. For
            ' example, length 2 gives SetInElbowL then FlangeElbowL.
            Case 29 '"Flange - Short or Elbow" 
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Fitted Flare always uses the flared base. Only medium and long lengths add the
            ' fit-flare overlay.
            Case 30
                '"Fitted Flare Sleeve"
                Select Case iSlvLength
                    Case 1
                        SymbolName = "FlaredSleeveShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' Short and elbow lengths get only the flared base, so the Gathers hem shape
                    ' adds nothing for this style at these lengths; the general gathers block
                    ' below skips style 30.
                    Case 2
                        SymbolName = "FlaredSleeveElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "FlaredSleeveMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Style 30 draws its own gathers here. The generic gathers block later
                        ' excludes style 30, so the two gathers symbols are never both placed.
                        If udtStyle.SleeveHemShape = HemShape.Gathers Then
                            SymbolName = "FitGathersMedL"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    ' Long length repeats the medium pattern with the Long symbols: base, then
                    ' overlay, then optional gathers.
                    Case 4
                        SymbolName = "FlaredSleeveLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.SleeveHemShape = HemShape.Gathers Then
                            SymbolName = "FitGathersLongL"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

            ' Butterfly always places the long set-in base and the two-piece front overlay;
            ' iSlvLength is ignored.
            Case 32 '"Butterfly Sleeve"
                SymbolName = "SetInLongL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "TwoPcFrontLongL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Three-piece is always drawn at long length. ArmholeType only picks Classic (1) or
            ' Casual (2, 3), and any other value places nothing.
            Case 33 '"three piece"
                Select Case udtStyle.ArmholeType
                    Case 1 '"Classic"
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ClassicThreePcLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2, 3 '"Casual"
                        SymbolName = "SetInLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CasualThreePcLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Flared Gored picks its symbol family by ArmholeType, then by length. Each
            ' combination is a single symbol with no separate base.
            Case 34 '"Flared Goded"
                Select Case udtStyle.ArmholeType
                    Case 1 '"Classic" 
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "ClassicFlaredGoredShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ClassicFlaredGoredElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ClassicFlaredGoredMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "ClassicFlaredGoredLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Armhole types 2 and 3 share the Casual gored symbols.
                    Case 2, 3 '"Casual" 
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "CasualFlaredGoredShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "CasualFlaredGoredElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "CasualFlaredGoredMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "CasualFlaredGoredLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Style 1 deliberately places no body symbols. It is also in the list of styles that
            ' skip no-cuff hems below, but gathers, godet and cuff symbols can still be added.
            Case 1
                ' no objects needed

        End Select

        '------------   Sleeve Hem Drawings   -------------------

        ' Place sleeve hem objects on left sleeves that are not sewn at sideseam, 
        ' in the event this is desired.
        Select Case udtStyle.SleeveHemShape
            ' A left notched hem places one symbol per length and nothing else in this stage.
            ' Because it is a separate Case, no-cuff hems, gathers, godets and cuffs are all
            ' skipped for it.
            Case modConst.HemShape.LeftNotched '"Left Notched Hem"
                Select Case iSlvLength
                    Case 1
                        SymbolName = "NotchedHemShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "NotchesHemElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "NotchedHemMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "NotchedHemLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' A left pointed hem behaves like the notched one: one length-keyed symbol, with the
            ' rest of the hem stage bypassed.
            Case modConst.HemShape.LeftPointed 'Left Pointed Hem
                Select Case iSlvLength
                    Case 1
                        SymbolName = "PointedHemShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PointedHemElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PointedHemMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PointedHemLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Every other hem shape reaches this branch. It runs three independent steps in order:
            ' no-cuff or straight hem, then gathers or godet, then cuff.
            Case Else

                ' The -1 check guards only the no-cuff hem step. The gathers, godet and cuff
                ' Selects after End If still run when SleeveStyle is -1.
                If udtStyle.SleeveStyle <> -1 Then '"No Sleeve" 
                    '******* Place No Cuff Hems
                    Select Case udtStyle.SleeveStyle
                        ' The styles in this list get no no-cuff or straight hem symbol. The list
                        ' holds cap-only, petal, bell, circle, flare and similar styles, and the
                        ' empty Case body is what skips them.
                        Case 1, 4, 5, 7, 12, 13,
                             24, 25, 26, 27, 28, 30, 31, 34, 37

                        'Do not place No Cuff Hem symbols
                        Case Else
                            ' The remaining styles split in two: a fixed set that always uses the
                            ' long no-cuff hem, and the rest, which follow the seam and cuff
                            ' rules.
                            Select Case udtStyle.SleeveStyle
                                ' These styles always place NoCuffLongL, whatever iSlvLength is.
                                ' For example, Juliet Cap (14) at length 1 still gets NoCuffLongL.
                                ' This happens even when a cuff is also chosen.
                                Case 10, 14, 15, 16, 18, 32, 33
                                    SymbolName = "NoCuffLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    ' SleeveSeam 6 places no hem symbol in this step, though a
                                    ' cuff can still be added below.
                                    If udtStyle.SleeveSeam <> 6 Then
                                        ' A positive cuff value places a straight hem for the cuff
                                        ' to sit on. Zero or a negative value falls to the no-cuff
                                        ' hem. For example, style 9 at length 3 with seam 0 and
                                        ' cuff 0 gives SetInMedL, then NoCuffMedL, and no cuff.
                                        If udtStyle.SleeveCuff > 0 Then
                                            Select Case iSlvLength
                                                Case 1
                                                    SymbolName = "StraightHemShortL"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                Case 2
                                                    SymbolName = "StraightHemElbowL"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                Case 3
                                                    SymbolName = "StraightHemMedL"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                Case 4
                                                    SymbolName = "StraightHemLongL"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        Else

                                            ' The no-cuff hem follows the same length mapping as
                                            ' the straight hem.
                                            Select Case iSlvLength
                                                Case 1
                                                    SymbolName = "NoCuffShortL"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                Case 2
                                                    SymbolName = "NoCuffElbowL"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                Case 3
                                                    SymbolName = "NoCuffMedL"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                Case 4
                                                    SymbolName = "NoCuffLongL"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        End If
                                    End If
                            End Select

                    End Select
                End If

                ' This Select sees only shapes other than left notched and left pointed, which
                ' were handled above. Gathers and Godet each add one length-keyed symbol, and any
                ' other shape adds nothing.
                Select Case udtStyle.SleeveHemShape
                    Case modConst.HemShape.Gathers '"Gathers"
                        ' Style 30 is skipped because its branch above already placed
                        ' FitGathersMedL or FitGathersLongL for the Gathers shape.
                        If udtStyle.SleeveStyle <> 30 Then
                            Select Case iSlvLength
                                Case 1
                                    SymbolName = "GathersShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "GathersElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "GathersMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "GathersLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    ' Godet is placed for every style, 30 included, whenever the hem shape is
                    ' Godet.
                    Case modConst.HemShape.Godet  '"Godet"
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "SleeveGodetShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "SleeveGodetElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SleeveGodetMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "SleeveGodetLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                'Place Cuffs on Left Style sleeves
                Select Case udtStyle.SleeveCuff
                    ' Cuff stage: one symbol keyed by cuff type and then length. A cuff value
                    ' matching no Case, such as 8 or a negative number, places nothing, as 0 does.
                    Case 0 '"No Cuff"
                    'No Symbol placed

                    Case 1, 19
                        ' Cuff types 1 and 19 both draw the barrel cuff. For example, cuff 1 at
                        ' length 4 with seam 0 on style 9 adds StraightHemLongL earlier and
                        ' BarrelCuffLongL here.
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "BarrelCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BarrelCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "BarrelCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "BarrelCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff types 2 and 14 share the French cuff symbols.
                    Case 2, 14
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "FrenchCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FrenchCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FrenchCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "FrenchCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff type 3 uses a band symbol at short length and knit symbols at the other
                    ' three lengths.
                    Case 3
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "BandCuffshortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "KnitCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "KnitCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "KnitCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff type 4 uses the Western cuff symbols.
                    Case 4
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "WesternCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "WesternCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "WesternCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "WesternCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff types 5 and 6 are separate Cases but draw the same flounce symbols at
                    ' every length.
                    Case 5
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "FlounceCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlounceCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FlounceCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "FlounceCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff type 6 repeats the flounce table of type 5.
                    Case 6
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "FlounceCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlounceCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FlounceCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "FlounceCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff type 7 uses the roll-up cuff symbols.
                    Case 7
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "RollUpCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "RollUpCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "RollUpCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "RollUpCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff type 9 uses the wing cuff symbols.
                    Case 9
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "WingCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "WingCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "WingCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "WingCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff type 10 uses the handkerchief cuff symbols.
                    Case 10
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "HandkerchiefCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "HandkerchiefCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "HandkerchiefCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "HandkerchiefCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff type 11 uses the stand-out cuff symbols.
                    Case 11
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "StandOutCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StandOutCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StandOutCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "StandOutCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff type 12 draws the same barrel symbols as types 1 and 19.
                    Case 12
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "BarrelCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BarrelCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "BarrelCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "BarrelCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Cuff type 13 also draws the barrel symbols, so four cuff values in all (1,
                    ' 12, 13 and 19) share this table.
                    Case 13
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "BarrelCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BarrelCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "BarrelCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "BarrelCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Cuff type 16 uses the ruffle cuff symbols.
                    Case 16
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "RuffleCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "RuffleCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "RuffleCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "RuffleCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Cuff type 18 uses the pleated cuff symbols. The Cases from here are out of
                    ' numeric order, which is harmless because each value appears once.
                    Case 18
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "PleatedCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "PleatedCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PleatedCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "PleatedCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Cuff type 17 uses the tie cuff symbols.
                    Case 17
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "TieCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TieCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "TieCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "TieCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Cuff type 15 uses the petal cuff symbols. A length outside 1 to 4 places no
                    ' cuff for any cuff type.
                    Case 15
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "PetalCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "PetalCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PetalCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "PetalCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select


                End Select


        End Select

    End Sub

End Module
