' Builds the left sleeve of a back drawing by placing named symbols. It reads only fields of the
' shared udtStyle record and hands each chosen name to PlaceBackDrawingSymbolBP. One routine runs
' four stages in a fixed order. First the sleeve style picks the base shape symbols. Then the seam
' setting adds darts or a wing tip, and a positive placket setting adds a placket symbol. Last,
' the hem shape chooses either a notched or pointed hem symbol, or a block that adds straight-hem
' or no-cuff, gathers or pleats, and cuff symbols. Most names end in a length suffix (Short,
' Elbow, Med, Long) chosen from SleeveLenOption 1 to 4, and a length outside that range places
' nothing in those branches.
Partial Module modPMVBackDrawings


    ''' <summary>
    ''' Takes no arguments and returns nothing. Its only effect is the sequence of
    ''' PlaceBackDrawingSymbolBP calls, issued in the order the stages below run. Worked trace:
    ''' SleeveStyle 2, SleeveLenOption 4, SleeveSeam 4, SleevePlacket 1, SleeveHemShape 0,
    ''' SleeveCuff 1. This places SetInLongL (style), WristDartLongL (seam), PlacketLongL (placket),
    ''' StraightHemLongL (hem Case Else, because the seam is neither 6 nor 7 and the cuff is
    ''' positive), then BarrelCuffLongL (cuff).
    ''' </summary>
    Friend Sub GetCurvesSleeveLeftBackDrawing()
        ' Holds one symbol name at a time. Each assignment is followed at once by a placement
        ' call, so a value only matters for the call right after it.
        Dim sName$
        ' The routine never assigns pt2d itself. It hands this same variable to every placement
        ' call, so any positioning comes from how PlaceBackDrawingSymbolBP treats it.
        Dim pt2d As Point2d
        ' Stage one: the sleeve style picks the base outline. A SleeveStyle with no Case here (for
        ' example 1, 24 or 38) places nothing in this stage, but the seam, placket, hem and cuff
        ' stages below still run for it.
        Select Case udtStyle.SleeveStyle
            ' Each of the four lengths places one base symbol. SleeveSeam 6 selects the flared
            ' name and any other seam selects the set-in name. Example: SleeveLenOption 3 with
            ' SleeveSeam 2 places SetInMedL.
            Case 2
                ' A SleeveLenOption outside 1 to 4 matches no Case, so style 2 then places nothing
                ' at all in this stage.
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        Select Case udtStyle.SleeveSeam
                            ' SleeveSeam 6 counts again later: in the hem stage, seam 6 or 7 stops
                            ' the straight-hem and no-cuff symbols from being placed.
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in sleeve
                                sName = ("SetInShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    Case 2 ' elbo sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    Case 3 ' med sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    Case 4 ' long sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
            ' Same length-and-seam table as style 2, with DartedCapL placed first. The two tables
            ' are written out separately, so editing one leaves the other unchanged.
            Case 3 'dartedcap sleeve
                ' DartedCapL is placed before the length check, so it appears even when
                ' SleeveLenOption is outside 1 to 4.
                sName = ("DartedCapL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in sleeve
                                sName = ("SetInShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    Case 2 ' elbo sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    Case 3 ' med sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    Case 4 ' long sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
            ' Places exactly two symbols and never reads SleeveLenOption. HalfCircleShortL is
            ' placed with the Short suffix even for a long sleeve. Style 49 is also in the hem
            ' stage's skip list, so it gets no straight-hem or no-cuff symbol.
            Case 49 ' cut on cap sleeve
                sName = ("CutOnCapL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
                sName = ("HalfCircleShortL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
            ' OffShoulderSleeveL is placed for any length, then one length-specific overlay is
            ' added. SleeveSeam is not read for this style, so seam 6 gives no flared variant
            ' here.
            Case 39 ' off shoulder sleeve
                sName = ("OffShoulderSleeveL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
                Select Case udtStyle.SleeveLenOption
                    Case 1
                        sName = ("OffShoulderShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2
                        sName = ("OffShoulderElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3
                        sName = ("OffShoulderMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4
                        sName = ("OffShoulderLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' The ruched symbol depends only on length. Seam and armhole type are not read, and a
            ' length outside 1 to 4 places nothing here.
            Case 41 ' ruched sleeve 
                Select Case udtStyle.SleeveLenOption
                    Case 1
                        sName = ("RuchedShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2
                        sName = ("RuchedElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3
                        sName = ("RuchedMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4
                        sName = ("RuchedLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' A single symbol, independent of length. Style 4 is in the hem stage's skip list, so
            ' no straight-hem or no-cuff symbol follows.
            Case 4 ' back petal sleeve
                sName = ("BackPetalL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
            ' The bell symbol depends only on length. Style 5 is also skipped by the straight-hem
            ' and no-cuff block later.
            Case 5 ' bell sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("BellShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("BellElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("BellMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("BellLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' The Bishop symbol depends only on length. Style 26 is in the hem skip list, but
            ' gathers, pleats and cuffs can still be added for it.
            Case 26 ' Bishop sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("BishopShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("BishopElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("BishopMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("BishopLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' Styles 6, 9 and 16 share this block. Each length places a flared or set-in base
            ' chosen by SleeveSeam, then a split overlay chosen by ArmholeType: 1 classic, 2
            ' casual. Unlike styles 11 and 34, ArmholeType 3 adds no split symbol here. Example:
            ' style 9, length 2, seam 1, armhole 2 places SetInElbowL then CasualSplitElbowL. In
            ' the hem stage, 16 goes to the fixed NoCuffLongL group, while 6 and 9 fall to the
            ' cuff-dependent branch.
            Case 6, 9, 16 'armhole split sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in sleeve
                                sName = ("SetInShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                        ' Runs after the base symbol for the same length, so the split overlay is
                        ' placed second. An ArmholeType outside 1 and 2 leaves only the base.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                sName = ("ClassicSplitShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2
                                sName = ("CasualSplitShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    Case 2 ' elbo sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                        Select Case udtStyle.ArmholeType
                            Case 1
                                sName = ("ClassicSplitElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2
                                sName = ("CasualSplitElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    Case 3 ' med sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                        Select Case udtStyle.ArmholeType
                            Case 1
                                sName = ("ClassicSplitMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2
                                sName = ("CasualSplitMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    Case 4 ' long sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                        Select Case udtStyle.ArmholeType
                            Case 1
                                sName = ("ClassicSplitLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2
                                sName = ("CasualSplitLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
            ' A single symbol for any length. Style 31 is in the hem skip list.
            Case 31 ' short cap sleeve
                sName = ("ShortCapL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
            ' A single symbol for any length. Style 7 is skipped by the straight-hem and no-cuff
            ' block later.
            Case 7 ' cap sleeve
                sName = ("CapL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
            ' Places CapL and then CutOnCapL, with no length check. Style 49 instead pairs
            ' CutOnCapL with HalfCircleShortL.
            Case 27 ' cut on cap
                sName = ("CapL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
                sName = ("CutOnCapL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
            ' The puff symbol depends only on length. Style 8 is not in the hem skip list, so the
            ' hem stage can add a straight-hem or no-cuff symbol according to seam and cuff.
            Case 8 ' puff sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("PuffShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2
                        sName = ("PuffElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3
                        sName = ("PuffMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4
                        sName = ("PuffLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' Only the long length reads SleeveSeam. Seam 6 there places FlaredSleeveLongL instead
            ' of CowlLongL, so a flared long cowl sleeve gets no Cowl symbol. The hem stage adds
            ' NoCuffLongL for style 10 at any length.
            Case 10 ' cowl sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("CowlShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("CowlElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("CowlMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("CowlLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
            ' Pleated sleeves branch on ArmholeType first: 1 gives the classic names, and 2 or 3
            ' give the casual names. Any other armhole value places nothing for this style, not
            ' even a base symbol.
            Case 11 ' classic/casual pleated sleeve
                Select Case udtStyle.ArmholeType
                    Case 1 ' classic
                        ' For each length, a flared or set-in base is placed first and the classic
                        ' pleat overlay for that length follows.
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sleeve 
                                        sName = ("FlaredSleeveShortL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                    Case Else ' set in sleeve
                                        sName = ("SetInShortL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                End Select
                                sName = ("ClassicPleatedShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sleeve 
                                        sName = ("FlaredSleeveElbowL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                    Case Else ' set in
                                        sName = ("SetInElbowL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                End Select
                                sName = ("ClassicPleatedElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sleeve 
                                        sName = ("FlaredMedL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                    Case Else ' set in
                                        sName = ("SetInMedL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                End Select
                                sName = ("ClassicPleatedMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sleeve 
                                        sName = ("FlaredSleeveLongL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                    Case Else ' set in
                                        sName = ("SetInLongL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                End Select
                                sName = ("ClassicPleatedLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' ArmholeType 3 is drawn the same as 2 here. The split styles 6, 9 and 16 do
                    ' not do this.
                    Case 2, 3 'casual
                        ' Mirrors the classic table with the Casual pleat names. Example: length
                        ' 1, seam 6 places FlaredSleeveShortL then CasualPleatedShortL.
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sleeve 
                                        sName = ("FlaredSleeveShortL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                    Case Else ' set in sleeve
                                        sName = ("SetInShortL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                End Select
                                sName = ("CasualPleatedShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sleeve 
                                        sName = ("FlaredSleeveElbowL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                    Case Else ' set in
                                        sName = ("SetInElbowL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                End Select
                                sName = ("CasualPleatedElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sleeve 
                                        sName = ("FlaredMedL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                    Case Else ' set in
                                        sName = ("SetInMedL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                End Select
                                sName = ("CasualPleatedMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sleeve 
                                        sName = ("FlaredSleeveLongL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                    Case Else ' set in
                                        sName = ("SetInLongL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                End Select
                                sName = ("CasualPleatedLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
            ' The slit symbol depends only on length. Style 36 falls to the cuff-dependent hem
            ' branch.
            Case 36 ' slit sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("SlitShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("SlitElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("SlitMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("SlitLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select

            ' The circle symbol depends only on length. Style 12 is in the hem skip list.
            Case 12 ' circle sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("CircleShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("CircleElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("CircleMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("CircleLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' The half-circle symbol depends only on length. Style 28 is in the hem skip list.
            Case 28 ' halfcircle sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("HalfCircleShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("HalfCircleElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("HalfCircleMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("HalfCircleLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' Style 13 places exactly the same names as style 12, and both are in the hem skip
            ' list, so the two draw identically in every stage.
            Case 13 ' circular sleeve         
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("CircleShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("CircleElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("CircleMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("CircleLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' A single symbol for any length. The hem stage later places NoCuffLongL for style 14,
            ' whatever the length.
            Case 14 ' juliet sleeve
                sName = ("JulietL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
            ' A single symbol for any length. Style 35 is in neither hem list, so the
            ' cuff-dependent hem branch applies to it.
            Case 35 ' pointed julies sleeve
                sName = ("JulietPointedL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
            ' Kimono two-piece first places the set-in base for the length.
            Case 15 ' kimono 2 piece sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("SetInShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("SetInElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("SetInMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("SetInLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
                ' A second pass on the same length adds shirring and a wrist dart for the med and
                ' long lengths only. Short and elbow get just the base. With SleeveSeam 4, the
                ' seam stage places the wrist dart name for that length again.
                Select Case udtStyle.SleeveLenOption
                    Case 3
                        sName = ("ShirringMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                        sName = ("WristDartMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4
                        sName = ("ShirringLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                        sName = ("WristDartLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select

            ' The set-in base only. SleeveSeam is not read and no shirring or dart is added,
            ' unlike style 15.
            Case 17 ' kimono 3 piece sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("SetInShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("SetInElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("SetInMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("SetInLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' A single symbol for any length. The hem stage adds NoCuffLongL for style 18.
            Case 18 ' leg o' mutton sleeve
                sName = ("LegOMuttonL")
                PlaceBackDrawingSymbolBP(sName, pt2d)

            ' The lantern symbol depends only on length. Style 19 falls to the cuff-dependent hem
            ' branch.
            Case 19 ' lantern sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("LanternShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("LanternElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("LanternMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("LanternLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' A single symbol for any length. Style 25 is in the hem skip list.
            Case 25 ' ruffle sleeve
                sName = ("RuffleL")
                PlaceBackDrawingSymbolBP(sName, pt2d)

            ' A single symbol for any length. Style 37 is in the hem skip list.
            Case 37 ' short flange sleeve
                sName = ("ShortFlangeL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
            ' The set-in base by length. Only the long length reads SleeveSeam, so seam 6 at
            ' short, elbow or med still gives the set-in name.
            Case 20 ' set in sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("SetInShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("SetInElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("SetInMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
            ' Produces exactly the same names as style 20. No tuck symbol is placed for this style
            ' in this stage.
            Case 21 ' set in tuck sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("SetInShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("SetInElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("SetInMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        Select Case udtStyle.SleeveSeam
                            Case 6 'flared sleeve 
                                sName = ("FlaredSleeveLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case Else ' set in
                                sName = ("SetInLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
            ' Branches on the StyleName text rather than a numeric code. "Shrug" gets the set-in
            ' names, and any other style name gets the kimono names.
            Case 22 ' shrug/kimono in 1 piece sleeve
                Select Case udtStyle.StyleName
                    ' Select Case compares strings under the file's Option Compare setting, which
                    ' is case-sensitive under the default Binary mode. A differently cased name
                    ' takes the Case Else branch.
                    Case "Shrug"
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("SetInShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("SetInElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("SetInMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            ' As in styles 20 and 21, only the long shrug sleeve reads SleeveSeam,
                            ' and seam 6 swaps in the flared long name.
                            Case 4 ' long sleeve

                                Select Case udtStyle.SleeveSeam
                                    Case 6 'flared sleeve 
                                        sName = ("FlaredSleeveLongL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                    Case Else ' set in
                                        sName = ("SetInLongL")
                                        PlaceBackDrawingSymbolBP(sName, pt2d)
                                End Select
                        End Select
                    ' Any non-shrug StyleName, including an empty one, is drawn with the kimono
                    ' symbols by length, the same as style 23.
                    Case Else

                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("KimonoShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("KimonoElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("KimonoMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("KimonoLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
            ' The kimono symbol depends only on length. This table matches the non-shrug branch of
            ' style 22.
            Case 23 ' kimono in 1 piece sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("KimonoShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("KimonoElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("KimonoMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("KimonoLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select

            ' Each length places two symbols: the set-in base, then the flange overlay for the
            ' same length.
            Case 29 ' flange cap sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("SetInShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                        sName = ("FlangeShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("SetInElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                        sName = ("FlangeElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("SetInMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                        sName = ("FlangeMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("SetInLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                        sName = ("FlangeLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' Short and elbow place one flared symbol. Med and long also add a fit-flare symbol
            ' and, when SleeveHemShape is 3, a fit-gathers symbol. The hem stage skips its own
            ' gathers for style 30, so gathers come only from here.
            Case 30 ' flared sleeve
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("FlaredSleeveShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("FlaredSleeveElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("FlaredSleeveMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                        sName = ("FitFlareMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                        ' This is why the hem stage's gathers block excludes style 30. With
                        ' SleeveHemShape 3 and a short or elbow flared sleeve, no gathers symbol
                        ' is placed anywhere.
                        If udtStyle.SleeveHemShape = 3 Then
                            sName = ("FitGathersMedL")
                            PlaceBackDrawingSymbolBP(sName, pt2d)
                        End If
                    Case 4 ' long sleeve
                        sName = ("FlaredSleeveLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                        sName = ("FitFlareLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                        If udtStyle.SleeveHemShape = 3 Then
                            sName = ("FitGathersLongL")
                            PlaceBackDrawingSymbolBP(sName, pt2d)
                        End If
                End Select
            ' SetInLongL is placed for any length, then ArmholeType 1 or 2 adds the classic or
            ' casual two-piece overlay. ArmholeType 3 adds nothing beyond the base. The hem stage
            ' adds NoCuffLongL for style 32.
            Case 32 ' classic/casual two piece sleeve
                sName = ("SetInLongL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
                Select Case udtStyle.ArmholeType
                    Case 1 ' classic
                        sName = ("ClassicTwoPcLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' casual
                        sName = ("CasualTwoPcLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' Uses exactly the same names as style 32, including the two-piece overlays, and is
            ' also in the NoCuffLongL group of the hem stage.
            Case 33 ' classic/casual tuck sleeve
                sName = ("SetInLongL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
                Select Case udtStyle.ArmholeType
                    Case 1 ' classic
                        sName = ("ClassicTwoPcLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' casual
                        sName = ("CasualTwoPcLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' Gored sleeves branch on ArmholeType first. Value 1 uses the classic names, and any
            ' other armhole value places nothing for this style.
            Case 34 ' classic/casual flared gored sleeve
                Select Case udtStyle.ArmholeType
                    Case 1
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("ClassicFlaredGoredShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("ClassicFlaredGoredElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("ClassicFlaredGoredMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("ClassicFlaredGoredLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' ArmholeType 2 and 3 both use the casual gored names by length. No separate
                    ' base symbol is placed for style 34.
                    Case 2, 3 'casual
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("CasualFlaredGoredShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("CasualFlaredGoredElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("CasualFlaredGoredMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("CasualFlaredGoredLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
        End Select

        ' check for seams
        Select Case udtStyle.SleeveSeam
            ' Stage two runs for every sleeve style, including ones with no stage-one Case. Only
            ' seam codes 4, 5 and 7 add a symbol. Seam 6 only chose flared names in stage one, and
            ' it adds nothing here. A wrist dart is drawn only for med and long lengths.
            Case 4  ' wrist dart
                Select Case udtStyle.SleeveLenOption
                    Case 3
                        sName = ("WristDartMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4
                        sName = ("WristDartLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' The elbow dart, like the wrist dart, appears only on med and long sleeves. Short and
            ' elbow lengths add nothing.
            Case 5 ' elbow dart
                Select Case udtStyle.SleeveLenOption
                    Case 3
                        sName = ("ElbowDartMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4
                        sName = ("ElbowDartLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' The wing tip is placed for any length. Seam 7 also stops the straight-hem and
            ' no-cuff symbols later on.
            Case 7  'wing tip
                sName = ("WingTipL")
                PlaceBackDrawingSymbolBP(sName, pt2d)
        End Select

        ' check for placket
        If udtStyle.SleevePlacket > 0 Then
            ' Any positive SleevePlacket places the same placket symbol for the length. The
            ' value's size does not pick a different placket, and zero or negative skips this
            ' stage.
            Select Case udtStyle.SleeveLenOption
                Case 1 ' short sleeve
                    sName = ("PlacketShortL")
                    PlaceBackDrawingSymbolBP(sName, pt2d)
                Case 2 ' elbo sleeve
                    sName = ("PlacketElbowL")
                    PlaceBackDrawingSymbolBP(sName, pt2d)
                Case 3 ' med sleeve
                    sName = ("PlacketMedL")
                    PlaceBackDrawingSymbolBP(sName, pt2d)
                Case 4 ' long sleeve
                    sName = ("PlacketLongL")
                    PlaceBackDrawingSymbolBP(sName, pt2d)
            End Select
        End If

        ' check for hem shape
        Select Case udtStyle.SleeveHemShape
            ' Stage four picks on SleeveHemShape. Only notched (5) and pointed (7) have their own
            ' Case. The gathers, pleats and whole cuff block sit inside Case Else, so choosing 5
            ' or 7 places no cuff at all.
            Case 5 ' notched
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("NotchedHemShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        ' The elbow notched hem is placed under the name spelled NotchesHemElbowL,
                        ' unlike the other three lengths.
                        sName = ("NotchesHemElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("NotchedHemMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("NotchedHemLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' A pointed hem symbol by length. As with notched, the cuff and hem-finish blocks
            ' below are skipped.
            Case 7 ' pointed
                Select Case udtStyle.SleeveLenOption
                    Case 1 ' short sleeve
                        sName = ("PointedHemShortL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 2 ' elbo sleeve
                        sName = ("PointedHemElbowL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 3 ' med sleeve
                        sName = ("PointedHemMedL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                    Case 4 ' long sleeve
                        sName = ("PointedHemLongL")
                        PlaceBackDrawingSymbolBP(sName, pt2d)
                End Select
            ' Reached for any hem shape other than 5 and 7. It runs three blocks in order:
            ' straight-hem or no-cuff, then gathers or pleats, then the cuff.
            Case Else
                ' SleeveStyle -1 skips only the straight-hem and no-cuff block. The gathers,
                ' pleats and cuff selects below still run for it.
                If udtStyle.SleeveStyle = -1 Then
                Else
                    Select Case udtStyle.SleeveStyle
                        ' These styles get no straight-hem or no-cuff symbol. The empty Case just
                        ' stops further matching. It includes 38, which has no stage-one Case.
                        Case 4, 5, 7, 12, 13, 25, 26, 27, 28, 30, 31, 34, 37, 38, 49
                        Case Else
                            ' Re-selects on the same SleeveStyle to split the remaining styles
                            ' into three groups: 15, a fixed long no-cuff group, and the rest.
                            Select Case udtStyle.SleeveStyle
                                ' Kimono two-piece gets a no-cuff symbol only at med and long,
                                ' matching the lengths where stage one added shirring and a wrist
                                ' dart.
                                Case 15
                                    Select Case udtStyle.SleeveLenOption
                                        Case 3
                                            sName = "NoCuffMedL"
                                            PlaceBackDrawingSymbolBP(sName, pt2d)
                                        Case 4
                                            sName = "NoCuffLongL"
                                            PlaceBackDrawingSymbolBP(sName, pt2d)
                                    End Select
                                ' These styles place NoCuffLongL whatever the length or cuff
                                ' value. Example: style 14 with length 1 gives JulietL, then
                                ' NoCuffLongL. A positive SleeveCuff still adds its cuff symbol
                                ' below.
                                Case 10, 14, 16, 18, 32, 33

                                    sName = "NoCuffLongL"
                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                ' Every other style reaches here. Seam 6 or 7 suppresses the
                                ' symbol entirely. Otherwise a positive SleeveCuff gives the
                                ' straight hem for the length and a zero or negative cuff gives
                                ' the no-cuff symbol. Example: style 20, length 2, seam 1, cuff 0
                                ' places SetInElbowL, then NoCuffElbowL.
                                Case Else
                                    ' VB's And evaluates both comparisons. Both are plain field
                                    ' reads, so the result is the same as with AndAlso.
                                    If (udtStyle.SleeveSeam <> 6) And (udtStyle.SleeveSeam <> 7) Then
                                        ' Any cuff code above zero counts as cuffed here, even
                                        ' codes such as 8 that the cuff select below does not
                                        ' draw.
                                        If udtStyle.SleeveCuff > 0 Then
                                            Select Case udtStyle.SleeveLenOption
                                                Case 1 ' short sleeve
                                                    sName = ("StraightHemShortL")
                                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                                Case 2 ' elbo sleeve
                                                    sName = ("StraightHemElbowL")
                                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                                Case 3 ' med sleeve
                                                    sName = ("StraightHemMedL")
                                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                                Case 4 ' long sleeve
                                                    sName = ("StraightHemLongL")
                                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                            End Select
                                        Else

                                            ' Reached when SleeveCuff is zero or negative. A
                                            ' length outside 1 to 4 places nothing.
                                            Select Case udtStyle.SleeveLenOption
                                                Case 1 ' short sleeve
                                                    sName = ("NoCuffShortL")
                                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                                Case 2 ' elbo sleeve
                                                    sName = ("NoCuffElbowL")
                                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                                Case 3 ' med sleeve
                                                    sName = ("NoCuffMedL")
                                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                                Case 4 ' long sleeve
                                                    sName = ("NoCuffLongL")
                                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                            End Select
                                        End If
                                    End If
                            End Select
                    End Select
                End If
                ' Runs for every style reaching Case Else, including -1 and the skip-list styles.
                ' Only hem shape 3 (gathers) and 4 (pleated) add a symbol.
                Select Case udtStyle.SleeveHemShape
                    Case 3 ' gathers
                        ' Style 30 is excluded because its flared branch places its own FitGathers
                        ' symbol for med and long lengths.
                        If udtStyle.SleeveStyle = 30 Then
                        Else
                            Select Case udtStyle.SleeveLenOption
                                Case 1 ' short sleeve
                                    sName = ("GathersShortL")
                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                Case 2 ' elbo sleeve
                                    sName = ("GathersElbowL")
                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                Case 3 ' med sleeve
                                    sName = ("GathersMedL")
                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                                Case 4 ' long sleeve
                                    sName = ("GathersLongL")
                                    PlaceBackDrawingSymbolBP(sName, pt2d)
                            End Select
                        End If
                    ' The pleated hem depends only on length and is placed for any sleeve style
                    ' that reached Case Else.
                    Case 4 'pleated
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("PleatedHemShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("PleatedHemElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("PleatedHemMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("PleatedHemLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
                ' check for cuff
                Select Case udtStyle.SleeveCuff
                    ' Zero places no cuff. Codes with no Case, such as 8 or anything above 19,
                    ' also place nothing.
                    Case 0
                    ' Codes 1 and 19 share the barrel cuff names. Codes 12 and 13 below place the
                    ' very same names.
                    Case 1, 19' Convertible/barrel cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("BarrelCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("BarrelCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("BarrelCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("BarrelCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' Codes 2 and 14 both draw the French cuff for the length.
                    Case 2, 14' French Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("FrenchCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("FrenchCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("FrenchCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("FrenchCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' The short band cuff is placed as BandCuffshortL. Elbow, med and long band
                    ' cuffs use the KnitCuff names instead.
                    Case 3 ' Band Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("BandCuffshortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("KnitCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("KnitCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("KnitCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' The western cuff depends only on length.
                    Case 4 ' Western Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("WesternCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("WesternCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("WesternCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("WesternCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' Code 5 draws the flounce cuff. Code 6 below places exactly the same names.
                    Case 5 ' Flounce Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("FlounceCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("FlounceCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("FlounceCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("FlounceCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' Code 6 shares the flounce cuff names with code 5.
                    Case 6
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("FlounceCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("FlounceCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("FlounceCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("FlounceCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select

                    ' The rolled-up cuff depends only on length.
                    Case 7 ' Rolled up Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("RollUpCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("RollUpCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("RollUpCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("RollUpCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' The wing cuff depends only on length. It has no link to the WingTipL placed
                    ' for seam 7.
                    Case 9 ' Wing Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("WingCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("WingCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("WingCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("WingCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' The handkerchief cuff depends only on length.
                    Case 10 ' Handkerchief Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("HandkerchiefCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("HandkerchiefCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("HandkerchiefCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("HandkerchiefCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' Codes 11 and 15 both draw the stand-out cuff.
                    Case 11, 15  ' Stand Out Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("StandOutCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("StandOutCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("StandOutCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("StandOutCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' Code 12 places the same barrel names as codes 1 and 19.
                    Case 12  ' Convertible/barrel cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("BarrelCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("BarrelCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("BarrelCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("BarrelCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' Code 13 is drawn with the barrel cuff names.
                    Case 13  ' Single Button cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("BarrelCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("BarrelCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("BarrelCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("BarrelCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' The ruffle cuff depends only on length. It is separate from the stage-one
                    ' ruffle sleeve style 25.
                    Case 16 ' Ruffle Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("RuffleCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("RuffleCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("RuffleCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("RuffleCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' Code 18 draws the pleated cuff. It is independent of hem shape 4, so both
                    ' pleat symbols can appear together.
                    Case 18 ' Pleated Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("PleatedCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("PleatedCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("PleatedCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("PleatedCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                    ' Code 17 comes after 18 in the source. Case values do not overlap, so the
                    ' order of Cases does not change which branch runs.
                    Case 17 ' Tie Cuff
                        Select Case udtStyle.SleeveLenOption
                            Case 1 ' short sleeve
                                sName = ("TieCuffShortL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 2 ' elbo sleeve
                                sName = ("TieCuffElbowL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 3 ' med sleeve
                                sName = ("TieCuffMedL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                            Case 4 ' long sleeve
                                sName = ("TieCuffLongL")
                                PlaceBackDrawingSymbolBP(sName, pt2d)
                        End Select
                End Select
        End Select
    End Sub


End Module
