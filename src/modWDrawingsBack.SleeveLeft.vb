' Chooses which named back-drawing symbols to place for one sleeve, using the style record
' udtStyle and the shared length option iSlvLength. GetSleeveLeftBackDrawing works in a fixed
' order of phases. First it places a style-specific set chosen by SleeveStyle. Next come dart
' symbols chosen by SleeveSeam, and a placket symbol when SleevePlacket is positive. Last come
' hem, gather, pleat and cuff symbols chosen by SleeveHemShape and SleeveCuff. Every placement is
' a call to PlaceBackDrawingSymbolBP with a symbol name and the same insertion-point variable, so
' the routine's whole effect is that ordered sequence of calls plus setting iSlvLength.
Imports cyneRia.modDeclarations
Imports cyneRia.modDeclarations.pieces
Imports cyneRia.modStructures
Imports System.Math


Partial Module modWDrawingsBack

    ''' <summary>
    ''' Reads SleeveStyle, SleeveLenOption, SleeveSeam, ArmholeType, StyleName, SleevePlacket,
    ''' SleeveHemShape and SleeveCuff from udtStyle and writes none of them. The phases run in
    ''' order, so symbols for one sleeve are passed in style, dart, placket, hem, gathers or pleats,
    ''' cuff order. Worked example: style 6, length 4, seam 1, armhole 2, placket 1, hem shape 1,
    ''' cuff 1 passes SetInLongL, CasualSplitLongL, PlacketLongL, StraightHemLongL, then
    ''' BarrelCuffLongL.
    ''' </summary>
    Friend Sub GetSleeveLeftBackDrawing()
        'This Subroutine Places Back Sleeve Symbols and Instructional Text

        Dim strSymbolName As String
        ' Every call in this routine passes this variable, and nothing here assigns it, so all
        ' symbols receive the same insertion-point value. Any difference in where symbols land
        ' cannot come from this routine.
        Dim pntInsertion As Point2d

        ' iSlvLength is not declared in this routine, so it is shared state outside it; this
        ' assignment changes it for any other code that reads it. It is set before any branch so
        ' that all phases use the same length. Values 1 to 4 select the Short, Elbow, Med and Long
        ' name variants throughout; any other value places none of the length-dependent symbols.
        iSlvLength = udtStyle.SleeveLenOption

        'Place Non-Spec Sleeve Options    
        Select Case udtStyle.SleeveStyle
            ' Style 2 places a single base symbol per length and nothing else in this phase. Its
            ' branches are the same as the length branches inside style 3 below, so a change to
            ' one usually needs the same change in the other.
            Case 2 'Flared Sleeve
                ' The pattern used across the routine: length 1 gives a name ending ShortL, 2
                ' ElbowL, 3 MedL and 4 LongL. For example, length 2 with seam 6 gives
                ' FlaredSleeveElbowL.
                Select Case iSlvLength
                    Case 1
                        ' Only SleeveSeam 6 switches to the FlaredSleeve names. Every other seam
                        ' value, including 0, 4, 5 and 7, falls to the SetIn names here; seams 4,
                        ' 5 and 7 add their own dart symbols later.
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Same seam test as length 1, giving the Elbow variants.
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Same seam test, giving the Med variants.
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                    ' Same seam test, giving the Long variants.
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                End Select

            ' Style 3 places DartedCapL before looking at the length, so it is passed even when
            ' iSlvLength is outside 1 to 4. After that, it adds the same base symbol that style 2
            ' would.
            Case 3
                strSymbolName = "DartedCapL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                ' These length and seam branches match the style 2 block exactly. For example,
                ' style 3 at length 3 with seam 6 passes DartedCapL and then FlaredSleeveMedL.
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                End Select

            ' One symbol that depends on neither length nor seam.
            Case 4 'Back Petal
                strSymbolName = "BackPetalL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

            ' Bell names depend only on length. SleeveSeam is not consulted in this phase, so seam
            ' 6 does not add a FlaredSleeve symbol for this style.
            Case 5 'Bell    
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "BellShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "BellElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "BellMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "BellLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Bishop follows the Bell pattern: a single name per length and no seam check.
            Case 26 'Bishop
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "BishopShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "BishopElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "BishopMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "BishopLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Styles 6, 9 and 16 share one branch. Each length places the seam-based base symbol
            ' first and then a split symbol chosen by ArmholeType.
            Case 6, 9, 16 '9 had split armhole
                '6 Shirt Sleeve, 9 Mens Shirt Sleeve, 16 Wedge Ease Sleeve
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                        ' ArmholeType 1 adds the Classic split name and 2 adds the Casual one. Any
                        ' other armhole value adds nothing, so only the base symbol remains.
                        ' Example: style 9, length 1, seam 6, armhole 2 gives FlaredSleeveShortL
                        ' then CasualSplitShortL.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                strSymbolName = "ClassicSplitShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "CasualSplitShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Elbow version of the same two steps: the seam-based base symbol first, then
                    ' the split symbol.
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                        Select Case udtStyle.ArmholeType
                            Case 1
                                strSymbolName = "ClassicSplitElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "CasualSplitElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                    ' Med version of the same two steps.
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                        Select Case udtStyle.ArmholeType
                            Case 1
                                strSymbolName = "ClassicSplitMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "CasualSplitMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                    ' Long version of the same two steps.
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                        Select Case udtStyle.ArmholeType
                            Case 1
                                strSymbolName = "ClassicSplitLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "CasualSplitLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                End Select

            ' Style 31 places ShortCapL whatever the length or seam.
            Case 31 'Drop Shoulder
                strSymbolName = "ShortCapL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

            ' Style 7 places CapL alone, independent of length.
            Case 7
                strSymbolName = "CapL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

            ' Style 27 places the same CapL as style 7, then adds CutOnCapL after it. Neither
            ' depends on length.
            Case 27
                strSymbolName = "CapL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                strSymbolName = "CutOnCapL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

            ' Puff names depend only on length; SleeveSeam is not checked for this style.
            Case 8 'Puff Sleeve
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "PuffShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "PuffElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "PuffMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "PuffLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select


            ' For the Cowl style, only the long length checks the seam. At lengths 1 to 3 the Cowl
            ' name is used even when SleeveSeam is 6. At length 4, seam 6 replaces CowlLongL with
            ' FlaredSleeveLongL instead of adding to it.
            Case 10 'Cowl Sleeve 
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "CowlShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "CowlElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "CowlMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "CowlLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                End Select

            ' The nesting here is reversed from styles 6, 9 and 16: armhole type is tested first,
            ' then length. An ArmholeType other than 1, 2 or 3 places nothing at all for this
            ' style in this phase, not even the base seam symbol.
            Case 11 'Pleated Sleeve
                Select Case udtStyle.ArmholeType
                    Case 1
                        Select Case iSlvLength
                            ' Each length places the seam-based base symbol first and the pleat
                            ' symbol second. Example: armhole 1, length 1, seam 2 gives
                            ' SetInShortL then ClassicPleatedShortL.
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Flared Sleeve
                                        strSymbolName = "FlaredSleeveShortL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                    Case Else
                                        strSymbolName = "SetInShortL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                End Select

                                strSymbolName = "ClassicPleatedShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            ' Elbow version: the base symbol, then ClassicPleatedElbowL.
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Flared Sleeve
                                        strSymbolName = "FlaredSleeveElbowL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                    Case Else
                                        strSymbolName = "SetInElbowL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                End Select

                                strSymbolName = "ClassicPleatedElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            ' Med version: the names here are used exactly as written, followed by
                            ' ClassicPleatedMedL.
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Flared Sleeve
                                        strSymbolName = "FlaredMedL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                    Case Else
                                        strSymbolName = "SetInMedL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                End Select

                                strSymbolName = "ClassicPleatedMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            ' Long version: the base symbol, then ClassicPleatedLongL.
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Flared Sleeve
                                        strSymbolName = "FlaredSleeveLongL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                    Case Else
                                        strSymbolName = "SetInLongL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                End Select

                                strSymbolName = "ClassicPleatedLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                    ' Armhole types 2 and 3 both take the Casual pleat names. Apart from the pleat
                    ' prefix, the base seam symbols match the armhole-1 block.
                    Case 2, 3
                        Select Case iSlvLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Flared Sleeve
                                        strSymbolName = "FlaredSleeveShortL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                    Case Else
                                        strSymbolName = "SetInShortL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                End Select

                                strSymbolName = "CasualPleatedShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Flared Sleeve
                                        strSymbolName = "FlaredSleeveElbowL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                    Case Else
                                        strSymbolName = "SetInElbowL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                End Select

                                strSymbolName = "CasualPleatedElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Flared Sleeve
                                        strSymbolName = "FlaredMedL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                    Case Else
                                        strSymbolName = "SetInMedL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                End Select

                                strSymbolName = "CasualPleatedMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Flared Sleeve
                                        strSymbolName = "FlaredSleeveLongL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                    Case Else
                                        strSymbolName = "SetInLongL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                End Select

                                strSymbolName = "CasualPleatedLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                End Select

            ' Style 36 places one slit name per length, with no seam or armhole check.
            Case 36
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "SlitShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "SlitElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "SlitMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "SlitLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Style 12 and style 13 below pass identical Circle names for every length.
            Case 12 'Circular Sleeve
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "CircleShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "CircleElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "CircleMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "CircleLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select


            ' Half-circle names depend only on length.
            Case 28 'Half Circle Sleeve
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "HalfCircleShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "HalfCircleElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "HalfCircleMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "HalfCircleLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Same names as style 12; the two values produce the same placements.
            Case 13 'Circular Sleeve
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "CircleShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "CircleElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "CircleMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "CircleLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Juliet places one symbol regardless of length. Its hem is handled later by the group
            ' that always passes NoCuffLongL.
            Case 14 'Juliet Sleeve
                strSymbolName = "JulietL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

            ' Style 35 places one symbol regardless of length. It is not in either hem exclusion
            ' list, so later it goes through the general straight-hem or no-cuff choice.
            Case 35 'Juliet Pointed Sleeve
                strSymbolName = "JulietPointedL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

            ' Drop tulip always uses the SetIn names here. SleeveSeam is not tested, so seam 6
            ' does not switch it to the flared names.
            Case 15 'Drop Tulip Sleeve
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "SetInLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

                ' A second length test adds shirring and a wrist dart only at lengths 3 and 4;
                ' lengths 1 and 2 get just the set-in symbol. If SleeveSeam is also 4, the dart
                ' phase below passes the same wrist-dart name again.
                Select Case iSlvLength
                    Case 3
                        strSymbolName = "ShirringMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        strSymbolName = "WristDartMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "ShirringLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        strSymbolName = "WristDartLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select


            ' Tulip places only the set-in symbol per length, with no seam check and no extra
            ' symbols in this phase.
            Case 17 'Tulip Sleeve
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "SetInLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' One Leg O'Mutton symbol regardless of length.
            Case 18 'Leg O'Mutton Sleeve
                strSymbolName = "LegOMuttonL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

            ' Lantern names depend only on length.
            Case 19 'Lantern  
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "LanternShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "LanternElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "LanternMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "LanternLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' One ruffle symbol regardless of length or seam.
            Case 25 'Ruffle Sleeve
                strSymbolName = "RuffleL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

            ' One short flange symbol regardless of length or seam.
            Case 37 'Short Flange
                strSymbolName = "ShortFlangeL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

            ' Flange uses the SetIn names at lengths 1 to 3 whatever the seam. Only at length 4
            ' does seam 6 replace SetInLongL with FlaredSleeveLongL.
            Case 20 'Flange Sleeve
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                End Select

            ' Petal follows the same pattern as the flange style: SetIn names at lengths 1 to 3,
            ' and a seam-6 check only at length 4.
            Case 21 'Petal Sleeve
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6 'Flared Sleeve
                                strSymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case Else
                                strSymbolName = "SetInLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                End Select



            ' Style 22 branches on the StyleName text rather than a number. Only a value equal to
            ' "Shrug" takes the set-in path; any other name gets the Kimono names used by style
            ' 23.
            Case 22 'Shrug
                Select Case udtStyle.StyleName
                    Case "Shrug"
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "SetInShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "SetInElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "SetInMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            ' As with flange and petal, the seam-6 flared name is only possible at
                            ' the long length.
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'Flared Sleeve
                                        strSymbolName = "FlaredSleeveLongL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                    Case Else
                                        strSymbolName = "SetInLongL"
                                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                End Select

                        End Select

                    ' Any other style name gets the same four Kimono names that style 23 places,
                    ' with no seam check.
                    Case Else
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "KimonoShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "KimonoElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "KimonoMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "KimonoLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                End Select

            ' Kimono names depend only on length.
            Case 23 ' Kimono Sleeve
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "KimonoShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "KimonoElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "KimonoMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "KimonoLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Peasant names depend only on length.
            Case 24 'Peasant
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "PeasantShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "PeasantElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "PeasantMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "PeasantLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Armhole flange passes two symbols per length, set-in first and flange second. For
            ' example, length 3 gives SetInMedL then FlangeMedL.
            Case 29 'Armhole Flange
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        strSymbolName = "FlangeShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        strSymbolName = "FlangeElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        strSymbolName = "FlangeMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "SetInLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        strSymbolName = "FlangeLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Fit-flare always uses the FlaredSleeve names, whatever SleeveSeam is. Lengths 1 and
            ' 2 get only that name. Lengths 3 and 4 add the FitFlare name and, for a gathered hem,
            ' the FitGathers name.
            Case 30 'Fit-Flare Sleeve
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "FlaredSleeveShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "FlaredSleeveElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "FlaredSleeveMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        strSymbolName = "FitFlareMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        ' This pairs with the style-30 exclusion in the gathered-hem step below,
                        ' so style 30 never also gets the general Gathers name. Example: style 30,
                        ' length 4, hem shape 3 passes FlaredSleeveLongL, FitFlareLongL and
                        ' FitGathersLongL, and the later gathers step is skipped.
                        If udtStyle.SleeveHemShape = 3 Then 'Gathers
                            strSymbolName = "FitGathersMedL"
                            PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End If

                    Case 4
                        strSymbolName = "FlaredSleeveLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        strSymbolName = "FitFlareLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        If udtStyle.SleeveHemShape = 3 Then 'Gathers
                            strSymbolName = "FitGathersLongL"
                            PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End If

                End Select

            ' The two-piece style always passes the long set-in name, whatever the length option.
            ' It then adds a two-piece name for armhole type 1 or 2 only.
            Case 32 'Two Piece Sleeve 
                strSymbolName = "SetInLongL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                ' Any armhole type other than 1 or 2 leaves only SetInLongL for this style.
                Select Case udtStyle.ArmholeType
                    Case 1
                        strSymbolName = "ClassicTwoPcLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "CasualTwoPcLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Style 33 places exactly the same symbols as style 32.
            Case 33 'Raglan Two Piece Sleeve
                strSymbolName = "SetInLongL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                Select Case udtStyle.ArmholeType
                    Case 1
                        strSymbolName = "ClassicTwoPcLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "CasualTwoPcLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Style 34 places only a gored name, with no separate base seam symbol. Armhole type 1
            ' picks the Classic names, and 2 or 3 the Casual ones. Any other armhole type places
            ' nothing in this phase.
            Case 34 'Flared Sleeve
                Select Case udtStyle.ArmholeType
                    Case 1
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "ClassicFlaredGoredShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "ClassicFlaredGoredElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "ClassicFlaredGoredMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "ClassicFlaredGoredLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                    ' Armhole types 2 and 3 share the Casual gored names, by length.
                    Case 2, 3
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "CasualFlaredGoredShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "CasualFlaredGoredElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "CasualFlaredGoredMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "CasualFlaredGoredLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                End Select

            ' Style 1 places nothing in this phase. Because this Select has no Case Else, that is
            ' the same as an unlisted style value such as -1. The dart, placket, hem and cuff
            ' phases still run for it.
            Case 1 'Modified Set-In

        End Select

        '*******************
        'Place Spec Options
        '*******************

        'Place Sleeve Dart
        Select Case udtStyle.SleeveSeam
            ' The dart phase runs for every style, independent of the choices above. Seam 4 adds a
            ' wrist dart only at lengths 3 and 4; shorter sleeves get no dart symbol.
            Case 4
                Select Case iSlvLength
                    Case 3
                        strSymbolName = "WristDartMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "WristDartLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Seam 5 adds an elbow dart, again only at lengths 3 and 4.
            Case 5
                Select Case iSlvLength
                    Case 3
                        strSymbolName = "ElbowDartMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "ElbowDartLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' Seam 7 places WingTipL at any length. Seam 7 also blocks the straight-hem and
            ' no-cuff names in the general hem branch below.
            Case 7
                strSymbolName = "WingTipL"
                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

        End Select
        'Place Sleeve Placket Position
        If udtStyle.SleevePlacket > 0 Then
            ' Any positive SleevePlacket value counts; zero or negative places no placket. The
            ' placket name depends only on length.
            Select Case iSlvLength
                Case 1
                    strSymbolName = "PlacketShortL"
                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                Case 2
                    strSymbolName = "PlacketElbowL"
                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                Case 3
                    strSymbolName = "PlacketMedL"
                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                Case 4
                    strSymbolName = "PlacketLongL"
                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

            End Select

        End If
        'Place Sleeve Hems, Gathers and Pleats
        Select Case udtStyle.SleeveHemShape
            ' Hem shapes 5 and 7 place only their own hem names. Because everything else in this
            ' phase sits under Case Else, choosing either shape skips the straight hem, gathers,
            ' pleats and every cuff symbol. Example: hem 5 with cuff 1 at length 4 passes
            ' NotchedHemLongL and no BarrelCuffLongL.
            Case 5 'Notched Hem
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "NotchedHemShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    ' The name for this length is used exactly as written.
                    Case 2
                        strSymbolName = "NotchesHemElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "NotchedHemMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "NotchedHemLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select


            ' Pointed hem: one name per length, and like the notched hem it suppresses the cuff
            ' step.
            Case 7 'Pointed Hem
                Select Case iSlvLength
                    Case 1
                        strSymbolName = "PointedHemShortL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 2
                        strSymbolName = "PointedHemElbowL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 3
                        strSymbolName = "PointedHemMedL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                    Case 4
                        strSymbolName = "PointedHemLongL"
                        PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                End Select

            ' All other hem shapes run three steps in order. First a straight-hem or no-cuff name,
            ' chosen by style, seam and cuff. Then gathers or pleats, chosen by hem shape 3 or 4.
            ' Finally the cuff name.
            Case Else
                'Place No Cuff Straight Hem
                If udtStyle.SleeveStyle = -1 Then
                    'Custom Thing
                Else
                    ' A SleeveStyle of -1 skips only this first step; gathers, pleats and cuffs
                    ' below still run for it.
                    Select Case udtStyle.SleeveStyle
                        ' These styles get no straight-hem or no-cuff name. They can still receive
                        ' gathers, pleats and cuff symbols below.
                        Case 1, 4, 5, 7, _
                        12, 13, 24, 25, 26, _
                        27, 28, 30, 31, 34, 37
                            'No straight hems
                        Case Else
                            'Depends on cuff, seam, etc
                            Select Case udtStyle.SleeveStyle
                                ' For drop tulip, this step adds NoCuff names only at lengths 3
                                ' and 4, matching the lengths where phase one added shirring and a
                                ' wrist dart. Lengths 1 and 2 get nothing here.
                                Case 15
                                    'Drop tulip
                                    'Has straight hem below shirring/dart
                                    'Has pointed hem for rest of bottom
                                    Select Case iSlvLength
                                        Case 3
                                            strSymbolName = "NoCuffMedL"
                                            PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                        Case 4
                                            strSymbolName = "NoCuffLongL"
                                            PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                    End Select

                                ' These styles always pass NoCuffLongL, whatever the length or
                                ' cuff value. For example, style 16 at length 1 gets SetInShortL
                                ' in phase one and NoCuffLongL here. Style 16 also appears in the
                                ' 6, 9, 16 group above, so it is not handled by the general choice
                                ' that follows.
                                Case 10, 14, 16, 18, 32, 33
                                    'Cowl, Juliet, Wedge ease, Leg'o'Mutton
                                    'Have pointed hem
                                    strSymbolName = "NoCuffLongL"
                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                ' All remaining styles use the general rule: seam decides whether
                                ' any hem name is placed, and cuff decides which one.
                                Case Else
                                    ' Seam 6 (flared) and seam 7 (wing tip) place no hem name
                                    ' here. Both sides are plain comparisons, so using And rather
                                    ' than AndAlso does not change the result.
                                    If (udtStyle.SleeveSeam <> 6) And (udtStyle.SleeveSeam <> 7) Then
                                        'If No Cuff But Has a Cuff Option
                                        If udtStyle.SleeveCuff > 0 Then
                                            ' A positive SleeveCuff gives the StraightHem names.
                                            ' The matching cuff name is placed separately in the
                                            ' cuff step below, so a cuffed sleeve receives both.
                                            Select Case iSlvLength
                                                Case 1
                                                    strSymbolName = "StraightHemShortL"
                                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                                Case 2
                                                    strSymbolName = "StraightHemElbowL"
                                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                                Case 3
                                                    strSymbolName = "StraightHemMedL"
                                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                                Case 4
                                                    strSymbolName = "StraightHemLongL"
                                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                            End Select

                                        Else
                                            'No Cuff and No Cuff Option
                                            Select Case iSlvLength
                                                ' Zero or negative SleeveCuff gives the NoCuff
                                                ' names. The cuff step below then places nothing for
                                                ' 0.
                                                Case 1
                                                    strSymbolName = "NoCuffShortL"
                                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                                Case 2
                                                    strSymbolName = "NoCuffElbowL"
                                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                                Case 3
                                                    strSymbolName = "NoCuffMedL"
                                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                                Case 4
                                                    strSymbolName = "NoCuffLongL"
                                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                            End Select

                                        End If

                                    End If

                            End Select

                    End Select

                End If
                ' Only hem shapes 3 and 4 place symbols in this step; other shapes in this branch
                ' add nothing here. Shapes 5 and 7 never reach this point.
                Select Case udtStyle.SleeveHemShape
                    Case 3 'Gathered Hem
                        ' Style 30 is excluded because phase one already places its own FitGathers
                        ' names, and only at lengths 3 and 4. As a result, style 30 at length 1 or
                        ' 2 with hem shape 3 gets no gathers symbol from either place.
                        If udtStyle.SleeveStyle <> 30 Then 'All styles have gathers except Fit-Flared
                            Select Case iSlvLength
                                Case 1
                                    strSymbolName = "GathersShortL"
                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                Case 2
                                    strSymbolName = "GathersElbowL"
                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                Case 3
                                    strSymbolName = "GathersMedL"
                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                                Case 4
                                    strSymbolName = "GathersLongL"
                                    PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            End Select

                        End If

                    ' The pleated hem is chosen by hem shape alone. It is independent of the
                    ' pleated sleeve style and the pleated cuff, so those symbols can be placed
                    ' together.
                    Case 4 'Pleated Bottom
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "PleatedHemShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "PleatedHemElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "PleatedHemMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "PleatedHemLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                End Select
                'Place sleeve cuff
                Select Case udtStyle.SleeveCuff
                    ' Cuff 0 places nothing. Any cuff value not listed in this Select, such as 8,
                    ' a negative number or one above 19, also places nothing.
                    Case 0 'No Cuff
                        'Do Nothing

                    Case 1, 19
                        ' Cuff values 1 and 19 take the Barrel names here. Values 12 and 13,
                        ' handled below, pass the same four names.
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "BarrelCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "BarrelCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "BarrelCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "BarrelCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                    ' Values 2 and 14 both take the French cuff names.
                    Case 2, 14
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "FrenchCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "FrenchCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "FrenchCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "FrenchCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                    ' The band cuff uses BandCuffshortL at length 1 and the KnitCuff names at the
                    ' other lengths; all names are used exactly as written.
                    Case 3 'Band (Knit) Cuff
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "BandCuffshortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "KnitCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "KnitCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "KnitCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                    ' Western cuff names depend only on length.
                    Case 4 'Western Cuff
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "WesternCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "WesternCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "WesternCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "WesternCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select


                    ' Value 5, and value 6 below, pass identical Flounce names for every length.
                    Case 5 'Flounce Cuff
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "FlounceCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "FlounceCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "FlounceCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "FlounceCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Same names as value 5.
                    Case 6 'Flounce Cuff
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "FlounceCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "FlounceCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "FlounceCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "FlounceCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Roll-up cuff names depend only on length.
                    Case 7 'Roll-Up Cuff
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "RollUpCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "RollUpCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "RollUpCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "RollUpCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' The wing cuff is independent of the WingTipL symbol placed for seam 7, so
                    ' one sleeve can receive both.
                    Case 9 'Wing Cuff
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "WingCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "WingCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "WingCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "WingCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Handkerchief cuff names depend only on length.
                    Case 10 'Handkerchief Cuff
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "HandkerchiefCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "HandkerchiefCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "HandkerchiefCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "HandkerchiefCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Values 11 and 15 share the StandOut names.
                    Case 11, 15
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "StandOutCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "StandOutCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "StandOutCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "StandOutCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Value 12 passes the same Barrel names as values 1 and 19.
                    Case 12
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "BarrelCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "BarrelCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "BarrelCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "BarrelCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Value 13 also passes the Barrel names.
                    Case 13
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "BarrelCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "BarrelCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "BarrelCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "BarrelCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Ruffle cuff names depend only on length; they are separate from the RuffleL
                    ' style symbol in phase one.
                    Case 16
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "RuffleCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "RuffleCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "RuffleCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "RuffleCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' The pleated cuff can appear together with PleatedHem names from hem shape 4
                    ' in the earlier step, since the two are chosen by different fields.
                    Case 18
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "PleatedCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "PleatedCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "PleatedCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "PleatedCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                    ' Tie cuff names depend only on length. This case follows value 18, but order
                    ' does not matter here because no two cases share a value.
                    Case 17
                        Select Case iSlvLength
                            Case 1
                                strSymbolName = "TieCuffShortL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 2
                                strSymbolName = "TieCuffElbowL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 3
                                strSymbolName = "TieCuffMedL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                            Case 4
                                strSymbolName = "TieCuffLongL"
                                PlaceBackDrawingSymbolBP(strSymbolName, pntInsertion)

                        End Select

                End Select

        End Select

    End Sub

End Module
