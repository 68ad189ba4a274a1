' Turns the codes in udtStyle into a sequence of named left-sleeve symbols for the back drawing,
' passing each name with the same point dpP0 to PlaceBackDrawingSymbolBP. The work runs in fixed
' stages: sleeve body by SleeveStyle, seam overlays by SleeveSeam, a placket when SleevePlacket is
' positive, then hem finish, gathers or pleats, and cuff by SleeveHemShape and SleeveCuff. Most
' stages split again on the length code iSlvLength, read once from SleeveLenOption at the start.
' SymbolName is overwritten before every placement, so afterwards it holds only the last name
' placed.
Partial Module modCDrawingsBack

#Region "Sleeve"

    ''' <summary>
    ''' Takes no parameters and returns nothing: its input is udtStyle and its output is the
    ''' sequence of PlaceBackDrawingSymbolBP calls, each anchored at dpP0, so the symbols differ
    ''' only by name. The stages are independent Select blocks run one after another, so one style
    ''' can collect several symbols. For example SleeveStyle 11 with ArmholeType 2, length 3,
    ''' SleeveSeam 0, SleevePlacket 1, SleeveHemShape 0 and SleeveCuff 1 places SetInMedL,
    ''' CasualPleatedMedL, PlacketMedL, StraightHemMedL and BarrelCuffMedL, in that order.
    ''' </summary>
    Private Sub GetSleeveLeftBackDrawing()
        ' Read once so that every length-dependent branch below, including the hem and cuff
        ' stages, tests the same code, where 1 is short, 2 elbow, 3 med and 4 long. Any other
        ' value matches none of the length cases, so those branches place nothing. Symbols that
        ' ignore length, such as BackPetalL or WingTipL, still appear.
        iSlvLength = udtStyle.SleeveLenOption
        ' Chooses the body of the sleeve. A SleeveStyle with no Case here, such as 0 or anything
        ' above 37, places no body symbol, and neither does the empty Case 1 at the end. In both
        ' cases execution still continues to the seam, placket, hem and cuff stages below.
        Select Case udtStyle.SleeveStyle
            Case 2  ' Set-in sleeve
                ' For the set-in style, length picks the symbol family and SleeveSeam then picks
                ' between two variants; a length outside 1 to 4 leaves the set-in body undrawn.
                Select Case iSlvLength
                    Case 1  ' short
                        ' SleeveSeam 6 replaces the plain set-in outline with the flared outline
                        ' of the same length. Every other seam value, including the dart and
                        ' wing-tip codes handled later, keeps the set-in outline. The same
                        ' 6-versus-else test repeats for each length, so adding a length needs
                        ' both names.
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2  ' elbow
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3  ' med
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4  '  long
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' The darted cap symbol is placed before the length test and independent of it, so it
            ' appears even when iSlvLength is outside 1 to 4. The base outline that follows is
            ' chosen exactly as for the set-in style: length 2 with SleeveSeam 6 gives DartedCapL,
            ' then FlaredSleeveElbowL.
            Case 3  ' Darted Cap sleeve
                SymbolName = "DartedCapL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case iSlvLength
                    Case 1  ' short
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2  ' elbow
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3  ' med
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4  '  long
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Places a single symbol with no length or seam test. Style 4 is also in the later
            ' list that suppresses the straight-hem and no-cuff symbols, but cuff, gathers and
            ' pleated-hem symbols can still be added to it.
            Case 4  ' Petal Sleeve
                SymbolName = "BackPetalL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Bell symbols ignore SleeveSeam, so seam 6 does not switch them to a flared outline.
            ' Style 5 is also excluded from the straight-hem and no-cuff symbols later.
            Case 5
                Select Case iSlvLength
                    Case 1
                        SymbolName = "BellShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BellElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BellMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BellLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Bishop symbols are chosen by length alone. Style 26 is another style that later
            ' receives no straight-hem or no-cuff symbol.
            Case 26
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "BishopShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  ' elbow
                        SymbolName = "BishopElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "BishopMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        SymbolName = "BishopLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' These three style codes share one branch. At each length it first places the same
            ' set-in or flared base used by style 2, then a split overlay chosen by ArmholeType.
            ' Style 16 also appears in the later hem list, where it gets NoCuffLongL at any
            ' length; 6 and 9 instead go through the general straight-hem or no-cuff rule.
            Case 6, 9, 16   '  Classic Split, Casual Split, Continous Lap
                Select Case iSlvLength
                    Case 1  ' short
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' ArmholeType 1 adds the classic split and 2 the casual split. Any other
                        ' value, including 3, which the pleated and gored branches treat as
                        ' casual, adds no split overlay and leaves only the base outline.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolName = "ClassicSplitShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "CasualSplitShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Elbow length repeats the short rule: the base outline first, then the split
                    ' overlay chosen by ArmholeType.
                    Case 2  ' elbow
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolName = "ClassicSplitElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "CasualSplitElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3  ' med
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolName = "ClassicSplitMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "CasualSplitMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Long follows the same order as the shorter lengths, with the overlay placed
                    ' second, after the outline it goes with.
                    Case 4  '  long
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolName = "ClassicSplitLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "CasualSplitLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Short cap (31) and cap (7) each place one fixed symbol whatever the length. Both
            ' styles are in the later list that skips the straight-hem and no-cuff symbols.
            Case 31 ' Short cap sleeve
                SymbolName = "ShortCapL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 7  ' Cap sleeve
                SymbolName = "CapL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Style 27 places the same CapL symbol as style 7, followed by CutOnCapL, both
            ' independent of length.
            Case 27    'kimono with dartedback + short cap
                SymbolName = "CapL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CutOnCapL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Puff symbols depend only on length. Style 8 is not in the hem exclusion list, so
            ' when SleeveSeam is neither 6 nor 7 it later also gets a straight-hem or no-cuff
            ' symbol.
            Case 8
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "PuffShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  ' elbow
                        SymbolName = "PuffElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "PuffMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        SymbolName = "PuffLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Cowl sleeves check SleeveSeam only at long length. With seam 6 the long cowl is
            ' replaced entirely by FlaredSleeveLongL, while short, elbow and med cowls ignore the
            ' seam. Style 10 is later given NoCuffLongL whatever the length, so a short cowl gets
            ' that symbol as well.
            Case 10
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "CowlShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  ' elbow
                        SymbolName = "CowlElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "CowlMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CowlLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' The pleated style nests the other way round from the split styles: ArmholeType is
            ' tested first and length second. An ArmholeType other than 1, 2 or 3 therefore places
            ' nothing at all for this style, not even the base outline.
            Case 11     ' Pleated
                Select Case udtStyle.ArmholeType
                    Case 1  ' Classic
                        Select Case iSlvLength
                            Case 1  ' short
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The pleat overlay is placed after the base outline chosen just
                                ' above, so each valid length yields exactly two body symbols.
                                SymbolName = "ClassicPleatedShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' ArmholeType 2 and 3 both use the casual pleat symbols, the same grouping the
                    ' flared gored style uses further down.
                    Case 2, 3  'casual
                        Select Case iSlvLength
                            Case 1  ' short
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Slit symbols depend on length only. Style 36 is not in the hem exclusion list, so it
            ' can later gain a straight-hem or no-cuff symbol.
            Case 36
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SlitShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SlitElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SlitMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SlitLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Styles 12 and 13 select identical circle symbols, so the two look the same in this
            ' drawing. Both are also excluded from the straight-hem and no-cuff symbols later.
            Case 12
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CircleShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CircleElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CircleMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "CircleLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Half circle is the length-indexed choice for style 28, which the end-finish step
            ' also skips.
            Case 28
                Select Case iSlvLength
                    Case 1
                        SymbolName = "HalfCircleShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "HalfCircleElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "HalfCircleMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "HalfCircleLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 13
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CircleShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CircleElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CircleMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "CircleLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Juliet (14) and pointed Juliet (35) are single symbols with no length test. Style 14
            ' later gets NoCuffLongL, while 35 goes through the general straight-hem or no-cuff
            ' rule.
            Case 14
                SymbolName = "JulietL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 35
                SymbolName = "JulietPointedL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 15 ' other pleated/gathered sleeves
                ' The first pass places the set-in base for any valid length. The second pass adds
                ' shirring and wrist-dart overlays only for med and long, so short and elbow get
                ' the base alone.
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  ' elbow
                        SymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        SymbolName = "SetInLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' If SleeveSeam is also 4, the seam stage below places the same WristDart symbol
                ' again for med and long, so this combination calls placement twice with that
                ' name.
                Select Case iSlvLength
                    Case 3
                        SymbolName = "ShirringMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "WristDartMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "ShirringLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "WristDartLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 17 draws only the set-in base and, unlike style 2, never switches to the
            ' flared outline for SleeveSeam 6.
            Case 17
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  ' elbow
                        SymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        SymbolName = "SetInLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Places a single LegOMuttonL symbol whatever the length. Style 18 later also gets
            ' NoCuffLongL regardless of length.
            Case 18
                SymbolName = "LegOMuttonL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Lantern symbols follow length only; style 19 has no seam or armhole variant.
            Case 19
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "LanternShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  ' elbow
                        SymbolName = "LanternElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "LanternMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        SymbolName = "LanternLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Ruffle (25) and short flange (37) are fixed symbols. Both styles are in the hem
            ' exclusion list, though cuff symbols can still follow.
            Case 25
                SymbolName = "RuffleL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 37
                SymbolName = "ShortFlangeL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Style 20 draws set-in bases and honours SleeveSeam 6 only at long length, where it
            ' gives the flared long outline. Gathers symbols are added only through SleeveHemShape
            ' 3 in the hem stage.
            Case 20 '  Kimono with gathers
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  ' elbow
                        SymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Style 21 repeats the style 20 rule exactly: set-in outlines, with the flared outline
            ' substituted only for long length when SleeveSeam is 6.
            Case 21 ' others gathered sleeve
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  ' elbow
                        SymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Style 22 is the only branch that looks at the text field StyleName. The value
            ' "Shrug" gives set-in outlines like style 20, and any other name gives kimono
            ' outlines like style 23.
            Case 22 '  Shrug
                Select Case udtStyle.StyleName
                    ' This is a Select Case string comparison, so a different spelling, or
                    ' different letter case unless the project compares text case-insensitively,
                    ' falls to Case Else.
                    Case "Shrug"
                        Select Case iSlvLength
                            Case 1  ' short
                                SymbolName = "SetInShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "SetInElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "SetInMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case Else
                        ' For names other than "Shrug", kimono outlines are chosen by length,
                        ' matching style 23 exactly.
                        Select Case iSlvLength
                            Case 1  ' short
                                SymbolName = "KimonoShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "KimonoElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "KimonoMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "KimonoLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Kimono outlines are chosen by length alone; SleeveSeam 6 has no effect here.
            Case 23 '  Kimono with gathers
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "KimonoShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  ' elbow
                        SymbolName = "KimonoElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "KimonoMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        SymbolName = "KimonoLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Peasant outlines are chosen by length. Style 24 is in the hem exclusion list, so no
            ' straight-hem or no-cuff symbol follows.
            Case 24
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "PeasantShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  ' elbow
                        SymbolName = "PeasantElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "PeasantMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        SymbolName = "PeasantLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Each length places the set-in base and then the matching flange symbol, giving two
            ' symbols per valid length.
            Case 29
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 30 ' flared Sleeve
                ' Style 30 draws its own flared outline regardless of SleeveSeam. Short and elbow
                ' get that outline only, while med and long add a fitting overlay and, for
                ' SleeveHemShape 3, a gathers overlay.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "FlaredSleeveShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FlaredSleeveElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Med is the first length to add the FitFlare overlay, which is placed right
                    ' after the outline.
                    Case 3
                        SymbolName = "FlaredSleeveMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The later hem stage skips its generic gathers for style 30, so this is
                        ' the only place gathers are drawn for it; at short or elbow length a
                        ' SleeveHemShape of 3 therefore draws no gathers. For example, length 4
                        ' with hem 3 and SleeveSeam, SleevePlacket and SleeveCuff all 0 gives
                        ' FlaredSleeveLongL, FitFlareLongL and FitGathersLongL, and nothing else.
                        If udtStyle.SleeveHemShape = 3 Then     'gathers
                            SymbolName = "FitGathersMedL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 4
                        SymbolName = "FlaredSleeveLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.SleeveHemShape = 3 Then     'gathers
                            SymbolName = "FitGathersLongL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
            Case 32   'two piece sleeve
                ' Always places the long set-in outline whatever iSlvLength holds, so this style
                ' draws even when the length code is outside 1 to 4.
                SymbolName = "SetInLongL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' ArmholeType 1 gives the classic two-piece overlay and 2 the casual one; 3 and
                ' other values leave only the long outline.
                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolName = "ClassicTwoPcLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CasualTwoPcLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Style 33 is handled the same way as 32 and produces the same symbols. Both later
            ' receive NoCuffLongL.
            Case 33   'two piece sleeve
                SymbolName = "SetInLongL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolName = "ClassicTwoPcLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CasualTwoPcLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Gored symbols replace the base outline entirely, and ArmholeType is tested before
            ' length, as in the pleated style. An ArmholeType outside 1 to 3 draws nothing, and
            ' style 34 skips the straight-hem and no-cuff symbols later.
            Case 34   ' Flared Gored
                Select Case udtStyle.ArmholeType
                    Case 1  ' Classic
                        Select Case iSlvLength
                            Case 1  ' short
                                SymbolName = "ClassicFlaredGoredShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "ClassicFlaredGoredElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "ClassicFlaredGoredMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "ClassicFlaredGoredLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' As in the pleated style, 2 and 3 share the casual variant.
                    Case 2, 3  'casual
                        Select Case iSlvLength
                            Case 1  ' short
                                SymbolName = "CasualFlaredGoredShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "CasualFlaredGoredElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "CasualFlaredGoredMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "CasualFlaredGoredLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Style 1 is listed with no action, so it draws no body. It is also in the hem
            ' exclusion list, which leaves only the seam, placket, gathers, pleated-hem and cuff
            ' symbols for it.
            Case 1
        End Select
        ' end select for sleeve types

        Select Case udtStyle.SleeveSeam
            ' Seam overlays are added after whatever body was drawn and do not check SleeveStyle,
            ' so they also land on styles such as petal or cap.
            Case 4  'wrist dart
                ' Short and elbow have no case here, so a wrist-dart seam on a short or elbow
                ' sleeve adds nothing.
                Select Case iSlvLength
                    Case 3  ' med
                        SymbolName = "WristDartMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        SymbolName = "WristDartLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' The elbow dart (5) follows the same med-and-long-only rule. Seam 6, the flared
            ' switch used above, has no overlay of its own in this block.
            Case 5  'elbow dart
                Select Case iSlvLength
                    Case 3  ' med
                        SymbolName = "ElbowDartMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  '  long
                        SymbolName = "ElbowDartLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' The wing tip (7) is a single symbol with no length test. Seam 7, like seam 6, also
            ' stops the straight-hem and no-cuff symbols further down.
            Case 7  'wing tip
                SymbolName = "WingTipL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Any positive SleevePlacket adds the placket for the current length; zero or a negative
        ' value adds none. The placket does not depend on the sleeve style or the cuff.
        If udtStyle.SleevePlacket > 0 Then  ' placket
            ' A positive placket code with a length outside 1 to 4 still draws nothing.
            Select Case iSlvLength
                Case 1
                    SymbolName = "PlacketShortL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "PlacketElbowL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    SymbolName = "PlacketMedL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 4
                    SymbolName = "PlacketLongL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' Notched (5) and pointed (7) hem shapes draw their own hem and stop there. For those two
        ' values, none of the straight-hem, no-cuff, gathers, pleated-hem or cuff symbols in Case
        ' Else are placed, even when SleeveCuff is set.
        Select Case udtStyle.SleeveHemShape
            Case 5  'notched
                Select Case iSlvLength
                    Case 1  ' short
                        SymbolName = "NotchedHemShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "NotchesHemElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  ' med
                        SymbolName = "NotchedHemMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "NotchedHemLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Pointed hem symbols follow length only, like the notched ones above.
            Case 7  ' pointed
                Select Case iSlvLength
                    Case 1
                        SymbolName = "PointedHemShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PointedHemElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PointedHemMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PointedHemLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Every other hem shape, including 0, reaches this branch. It adds an end finish, then
            ' optional gathers or pleats, then a cuff, in that fixed order.
            Case Else
                ' cuff
                If udtStyle.SleeveStyle <> -1 Then
                    ' A SleeveStyle of -1 skips only the end-finish choice; the gathers,
                    ' pleated-hem and cuff selects after End If still run for it.
                    Select Case udtStyle.SleeveStyle
                        ' Styles in this list get no straight-hem or no-cuff symbol, whatever
                        ' SleeveCuff or SleeveSeam hold.
                        Case 1, 4, 5, 7, 12, 13, 24, 25, 26, 27, 28, 30, 31, 34, 37
                        Case Else
                            ' Re-tests SleeveStyle to split the remaining styles into three rules.
                            Select Case udtStyle.SleeveStyle
                                ' Style 15 gets the no-cuff finish only at med and long, the same
                                ' lengths that received shirring and wrist darts in the body
                                ' stage.
                                Case 15
                                    Select Case iSlvLength
                                        Case 3
                                            SymbolName = "NoCuffMedL"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4
                                            SymbolName = "NoCuffLongL"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                ' These styles always get the long no-cuff symbol, even at short,
                                ' elbow or med length and even if SleeveCuff is positive; a cuff
                                ' symbol may still be added below. For example, style 10 at length
                                ' 1 places CowlShortL and then NoCuffLongL.
                                Case 10, 14, 16, 18, 32, 33
                                    SymbolName = "NoCuffLongL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' All remaining styles, for example 2, 6 or 8, use the general
                                ' rule below.
                                Case Else

                                    ' A SleeveSeam of 6, which drew the flared outline above, or
                                    ' 7, which drew the wing tip, leaves the sleeve with no
                                    ' straight-hem or no-cuff symbol.
                                    If udtStyle.SleeveSeam <> 6 And udtStyle.SleeveSeam <> 7 Then
                                        ' A positive SleeveCuff selects the straight-hem symbol,
                                        ' and the cuff symbol itself is placed later by the
                                        ' SleeveCuff select. A cuff code with no case there, such
                                        ' as 8, leaves the straight hem with no cuff symbol.
                                        If udtStyle.SleeveCuff > 0 Then
                                            Select Case iSlvLength
                                                Case 1  ' short
                                                    SymbolName = "StraightHemShortL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 2  ' elbow
                                                    SymbolName = "StraightHemElbowL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 3  ' med
                                                    SymbolName = "StraightHemMedL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 4  '  long
                                                    SymbolName = "StraightHemLongL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        Else
                                            ' A SleeveCuff of zero or below gives the no-cuff
                                            ' finish for each length instead.
                                            Select Case iSlvLength
                                                Case 1  ' short
                                                    SymbolName = "NoCuffShortL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 2  ' elbow
                                                    SymbolName = "NoCuffElbowL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 3  ' med
                                                    SymbolName = "NoCuffMedL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 4  '  long
                                                    SymbolName = "NoCuffLongL"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        End If
                                    End If
                            End Select

                    End Select
                End If
                ' Repeats the hem-shape test, but only 3 and 4 act here, because 5 and 7 never
                ' reach Case Else; other values add nothing.
                Select Case udtStyle.SleeveHemShape
                    Case 3  'gathers
                        ' Style 30 is skipped here. It gets FitGathers overlays in the body stage
                        ' instead, and only at med and long.
                        If udtStyle.SleeveStyle <> 30 Then      'flared
                            Select Case iSlvLength
                                Case 1  ' short
                                    SymbolName = "GathersShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2  ' elbow
                                    SymbolName = "GathersElbowL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3  ' med
                                    SymbolName = "GathersMedL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4  '  long
                                    SymbolName = "GathersLongL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    ' Pleated hem symbols are added for every style, including those in the
                    ' exclusion list above, because this select does not check SleeveStyle.
                    Case 4  'pleated
                        Select Case iSlvLength
                            Case 1  ' short
                                SymbolName = "PleatedHemShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "PleatedHemElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "PleatedHemMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "PleatedHemLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                ' The cuff symbol depends only on SleeveCuff and length, with no SleeveStyle or
                ' SleeveSeam test. A cuff can therefore be drawn even where the end finish was
                ' suppressed, for example on style 4 or with SleeveSeam 6.
                Select Case udtStyle.SleeveCuff

                    ' Zero draws nothing, and so does any code without a case, such as 8 or a
                    ' negative value.
                    Case 0 'no cuff
                    ' Codes 1 and 19 share the barrel cuff symbols.
                    Case 1, 19 'barrel cuff
                        Select Case iSlvLength
                            Case 1  ' short
                                SymbolName = "BarrelCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "BarrelCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "BarrelCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "BarrelCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Codes 2 and 14 share the French cuff symbols.
                    Case 2, 14 'french cuff
                        Select Case iSlvLength
                            Case 1  ' short
                                SymbolName = "FrenchCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "FrenchCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "FrenchCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "FrenchCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' At short length this cuff places BandCuffshortL rather than a KnitCuff
                    ' symbol; the other three lengths use KnitCuff names.
                    Case 3 'knit cuff
                        Select Case iSlvLength
                            Case 1  ' short
                                SymbolName = "BandCuffshortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "KnitCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "KnitCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "KnitCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Western cuff symbols follow length only.
                    Case 4 'western cuff
                        Select Case iSlvLength
                            Case 1  ' short
                                SymbolName = "WesternCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "WesternCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "WesternCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "WesternCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Code 6 below reuses these exact flounce symbols.
                    Case 5 'flounce cuff
                        Select Case iSlvLength
                            Case 1  ' short
                                SymbolName = "FlounceCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "FlounceCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "FlounceCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "FlounceCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Circular flounce has no symbols of its own here and draws the same flounce
                    ' cuff as code 5.
                    Case 6 'circular flounce cuff
                        Select Case iSlvLength

                            Case 1  ' short
                                SymbolName = "FlounceCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2  ' elbow
                                SymbolName = "FlounceCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3  ' med
                                SymbolName = "FlounceCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 4  '  long
                                SymbolName = "FlounceCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                    ' Roll-up cuff symbols are chosen by length only.
                    Case 7 'roll up cuff
                        Select Case iSlvLength

                            Case 1  ' short
                                SymbolName = "RollUpCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "RollUpCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "RollUpCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "RollUpCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The wing cuff is separate from the wing tip placed for SleeveSeam 7, and
                    ' both can appear together.
                    Case 9 'wing cuff
                        Select Case iSlvLength

                            Case 1  ' short
                                SymbolName = "WingCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "WingCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "WingCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "WingCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Handkerchief cuff symbols are chosen by length only.
                    Case 10 'Handkerchief cuff
                        Select Case iSlvLength

                            Case 1  ' short
                                SymbolName = "HandkerchiefCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "HandkerchiefCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "HandkerchiefCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "HandkerchiefCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Codes 11 and 15 share the stand-out cuff symbols.
                    Case 11, 15 'stand out cuff
                        Select Case iSlvLength

                            Case 1  ' short
                                SymbolName = "StandOutCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "StandOutCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "StandOutCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "StandOutCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Code 12 draws the plain barrel cuff symbols, so in this drawing it looks the
                    ' same as codes 1 and 19.
                    Case 12 'barrel with point cuff
                        Select Case iSlvLength

                            Case 1  ' short
                                SymbolName = "BarrelCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "BarrelCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "BarrelCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "BarrelCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Code 13 also reuses the barrel cuff symbols, giving the same result as codes
                    ' 1, 12 and 19.
                    Case 13 'band with point cuff
                        Select Case iSlvLength

                            Case 1  ' short
                                SymbolName = "BarrelCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "BarrelCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "BarrelCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "BarrelCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The ruffle cuff is separate from the ruffle body of style 25, and both can
                    ' be placed together.
                    Case 16 'ruffle cuff
                        Select Case iSlvLength

                            Case 1  ' short
                                SymbolName = "RuffleCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "RuffleCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "RuffleCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "RuffleCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The pleated cuff (18) is independent of the pleated hem (SleeveHemShape 4)
                    ' above, so both can be drawn.
                    Case 18  'pleated cuff
                        Select Case iSlvLength

                            Case 1  ' short
                                SymbolName = "PleatedCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "PleatedCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "PleatedCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "PleatedCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Tie cuff is the last listed code; code 8 and anything above 19 fall through
                    ' with no cuff symbol.
                    Case 17  'tie cuff
                        Select Case iSlvLength

                            Case 1  ' short
                                SymbolName = "TieCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  ' elbow
                                SymbolName = "TieCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' med
                                SymbolName = "TieCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  '  long
                                SymbolName = "TieCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select
        End Select

    End Sub

#End Region

End Module
