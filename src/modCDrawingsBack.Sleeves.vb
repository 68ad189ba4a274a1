Partial Module modCDrawingsBack

    ''' <summary>
    ''' Builds the back sleeve sketch for udtStyle by placing named symbols at dpP0 in a fixed
    ''' order. First comes the sleeve body for the style, then seam darts and the placket. Last
    ''' comes either a notched or pointed hem, or else the hem edge, gathers or pleats, and the
    ''' cuff. SymbolName is overwritten before every call to PlaceBackDrawingSymbolBP, so when the
    ''' method ends it holds the last name placed.
    ''' </summary>
    Private Sub GetSleeveBackDrawing()
        'Requires:dpP0
        iSlvLength = udtStyle.SleeveLenOption
        ' A style with no Case here, such as SleeveStyle.None, draws no body symbol. The Select
        ' blocks after this one still run.
        Select Case udtStyle.SleeveStyle
            ' The darted flared cap places only the body symbol. Unlike DartedCap below, no cap
            ' symbol is added.
            Case SleeveStyle.DartedFlaredCap
                ' Each length case picks one body by name. An iSlvLength that matches none of the
                ' four members places nothing here. The seam, placket, hem and cuff blocks later
                ' in the method still test the same value, so they also place nothing for it.
                Select Case iSlvLength
                    ' For example, DartedFlaredCap at Shrt with a Flare seam places only
                    ' FlaredSleeveShort. With a WristDart seam it places SetInShort, and the seam
                    ' block adds no dart because darts are drawn only at ThreeQtr and Long.
                    Case eStyleLenOption.Shrt
                        ' A Flare seam swaps the set-in body for the flared one at the same
                        ' length. Any other seam value keeps the set-in body.
                        Select Case udtStyle.SleeveSeam
                            ' Only eSlvSeam.Flare changes the body. WristDart and ElbowDart fall
                            ' to Case Else and get the set-in body here, and their dart marks come
                            ' from the separate seam block after the style Select.
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The Elbow case follows the same Flare-or-set-in rule as Shrt and uses the
                    ' Elbow suffix on both names.
                    Case eStyleLenOption.Elbow
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' At this length the body names end in Med, not ThreeQtr. Darts, splits,
                    ' pleats and the fitted flare use ThreeQtr, while bodies, hems, gathers,
                    ' plackets and cuffs use Med. A new symbol name has to follow the suffix of
                    ' its own family.
                    Case eStyleLenOption.ThreeQtr
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Long is a Visual Basic keyword, so the enum member is written in brackets to
                    ' be usable as a name.
                    Case eStyleLenOption.[Long]
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' DartedCap places its cap symbol first, then the same length and seam body as
            ' DartedFlaredCap.
            Case SleeveStyle.DartedCap
                ' The cap symbol is placed before the length test. An iSlvLength outside the four
                ' members therefore still leaves DartedCap as the only body symbol for this style.
                SymbolName = "DartedCap"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' This nested block matches the one under DartedFlaredCap name for name. The
                ' MagicCircle group, the Dolman groups and several other styles repeat the same
                ' pattern, so changing a body name means editing each copy.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case eStyleLenOption.Elbow
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case eStyleLenOption.ThreeQtr
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case eStyleLenOption.[Long]
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' BackPetal uses one symbol at every length.
            Case SleeveStyle.BackPetal
                ' BackPetal reads neither iSlvLength nor SleeveSeam here. It is also in the hem
                ' block's list of styles without a hem edge, so its later symbols come only from
                ' the dart, placket, gather, pleat and cuff blocks.
                SymbolName = "BackPetal"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Bell chooses its body by length alone, and a Flare seam has no effect on it. Bell is
            ' in the list that gets no hem edge, but a dart seam still adds its dart at ThreeQtr
            ' or Long.
            Case SleeveStyle.Bell
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "BellShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "BellElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "BellMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "BellLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Bishop follows the same length-only rule as Bell and is also in the list that gets
            ' no hem edge.
            Case SleeveStyle.Bishop
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "BishopShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "BishopElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "BishopMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "BishopLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' These three styles share one drawing: the length body followed by an armhole split
            ' symbol.
            Case SleeveStyle.MagicCircle, SleeveStyle.TunicBoyAMag, SleeveStyle.TunicBoyB
                ' For example, MagicCircle at Elbow with a WristDart seam and a Casual armhole
                ' places SetInElbow, then CasualSplitElbow. TunicBoyB shares these symbols, but in
                ' the hem block it gets NoCuffLong, while MagicCircle and TunicBoyAMag go through
                ' the SleeveSeam and SleeveCuff test instead.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' Only Classic and Casual armholes add a split on top of the body. A
                        ' dropped or other armhole adds nothing.
                        Select Case udtStyle.ArmholeType
                            ' The split always comes after the body, so the body name is placed
                            ' first at every length.
                            Case eStyArmhole.ClassicArmhole
                                SymbolName = "ClassicSplitShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyArmhole.CasualArmhole
                                SymbolName = "CasualSplitShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The Elbow case keeps the same two steps, a body chosen by seam and then a
                    ' split chosen by armhole.
                    Case eStyleLenOption.Elbow
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case udtStyle.ArmholeType
                            Case eStyArmhole.ClassicArmhole
                                SymbolName = "ClassicSplitElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyArmhole.CasualArmhole
                                SymbolName = "CasualSplitElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case eStyleLenOption.ThreeQtr
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' The split names at this length end in ThreeQtr, but the body placed just
                        ' above uses the Med suffix.
                        Select Case udtStyle.ArmholeType
                            Case eStyArmhole.ClassicArmhole
                                SymbolName = "ClassicSplitThreeQtr"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyArmhole.CasualArmhole
                                SymbolName = "CasualSplitThreeQtr"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' A Long body with a Classic armhole places FlaredSleeveLong or SetInLong
                    ' first, then ClassicSplitLong.
                    Case eStyleLenOption.[Long]
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case udtStyle.ArmholeType
                            Case eStyArmhole.ClassicArmhole
                                SymbolName = "ClassicSplitLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyArmhole.CasualArmhole
                                SymbolName = "CasualSplitLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Short cap and cap ignore the length option and place one symbol each.
            Case SleeveStyle.CapShort
                ' CapShort and Cap are both in the list that gets no hem edge. With a plain hem, a
                ' cap sleeve only adds gathers, pleats or a cuff after this single symbol.
                SymbolName = "ShortCap"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case SleeveStyle.Cap
                SymbolName = "Cap"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Places the plain Cap symbol and then CutOnCap, both at every length.
            Case SleeveStyle.CutOnCap
                ' CutOnCap is placed after the plain Cap symbol, so the Cap base comes first.
                ' CutOnCap is also in the list that gets no hem edge.
                SymbolName = "Cap"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CutOnCap"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Puff chooses by length only and ignores SleeveSeam for its body. Puff is in neither
            ' special hem list, so its hem edge is StraightHem or NoCuff, chosen by SleeveCuff,
            ' unless the seam is Flare.
            Case SleeveStyle.Puff
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "PuffShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "PuffElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "PuffMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "PuffLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Cowl is one of the styles that gets NoCuffLong as its hem edge at every length,
            ' whatever length is drawn here.
            Case SleeveStyle.Cowl
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "CowlShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "CowlElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "CowlMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        ' Only the long cowl honours a Flare seam, and shorter cowls ignore
                        ' SleeveSeam.
                        Select Case udtStyle.SleeveSeam
                            ' A long cowl with a Flare seam places FlaredSleeveLong and no cowl
                            ' symbol. Its hem edge is still NoCuffLong, because the Cowl hem rule
                            ' does not check the seam.
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CowlLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Dolman branches on the armhole first. An armhole type other than Classic, Casual or
            ' Dropped draws no Dolman symbol at all.
            Case SleeveStyle.Dolman
                ' Dolman is the only style whose body test sits inside the armhole test. Each
                ' armhole group places a body chosen by seam and then a pleat symbol for that
                ' armhole and length.
                Select Case udtStyle.ArmholeType
                    Case eStyArmhole.ClassicArmhole
                        ' A Classic armhole with an iSlvLength matching no case places neither a
                        ' body nor a pleat.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                Select Case udtStyle.SleeveSeam
                                    ' For example, Dolman with a Classic armhole at Shrt and a
                                    ' Flare seam places FlaredSleeveShort, then
                                    ' ClassicPleatedShort. Dolman is in neither special hem list,
                                    ' so the Flare seam also means no hem edge later.
                                    Case eSlvSeam.Flare
                                        SymbolName = "FlaredSleeveShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The pleat symbol follows the body at every length, whatever the
                                ' seam.
                                SymbolName = "ClassicPleatedShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.Elbow
                                Select Case udtStyle.SleeveSeam
                                    Case eSlvSeam.Flare
                                        SymbolName = "FlaredSleeveElbow"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbow"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The Elbow pleat follows the body in the same order as at Shrt.
                                SymbolName = "ClassicPleatedElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.ThreeQtr
                                Select Case udtStyle.SleeveSeam
                                    Case eSlvSeam.Flare
                                        ' Dolman's three-quarter flare places FlaredThreeQtr,
                                        ' where the other styles place FlaredSleeveMed. Folding
                                        ' this branch into the shared body logic would change the
                                        ' drawing.
                                        SymbolName = "FlaredThreeQtr"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMed"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' At this length the pleat name uses the ThreeQtr suffix, even
                                ' when the body placed above is SetInMed.
                                SymbolName = "ClassicPleatedThreeQtr"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.[Long]
                                Select Case udtStyle.SleeveSeam
                                    Case eSlvSeam.Flare
                                        SymbolName = "FlaredSleeveLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' A dropped armhole draws the same casual pleated symbols as a casual one.
                    Case eStyArmhole.CasualArmhole, eStyArmhole.DroppedArmhole
                        ' The Casual and Dropped group mirrors the Classic group, with Casual
                        ' pleat names in place of Classic ones.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                Select Case udtStyle.SleeveSeam
                                    Case eSlvSeam.Flare
                                        SymbolName = "FlaredSleeveShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.Elbow
                                Select Case udtStyle.SleeveSeam
                                    Case eSlvSeam.Flare
                                        SymbolName = "FlaredSleeveElbow"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbow"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.ThreeQtr
                                Select Case udtStyle.SleeveSeam
                                    Case eSlvSeam.Flare
                                        ' The FlaredThreeQtr exception applies in this group as
                                        ' well, so both Dolman armhole groups differ from the
                                        ' shared body choice at this length.
                                        SymbolName = "FlaredThreeQtr"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMed"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedThreeQtr"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.[Long]
                                Select Case udtStyle.SleeveSeam
                                    Case eSlvSeam.Flare
                                        SymbolName = "FlaredSleeveLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' For example, Dolman with a Dropped armhole at Long and a plain
                                ' seam places SetInLong, then CasualPleatedLong.
                                SymbolName = "CasualPleatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                End Select

            ' Slit sleeves place a left and right symbol at each length.
            Case SleeveStyle.DoubleSlit
                ' DoubleSlit ignores SleeveSeam and places the left slit before the right one. It
                ' is in neither special hem list, so its hem edge depends on SleeveSeam and
                ' SleeveCuff.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "SlitShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SlitShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "SlitElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SlitElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "SlitMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SlitMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "SlitLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SlitLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Double-tie sleeves draw the same circle symbols as HalfCirclePetal.
            Case SleeveStyle.DoubleTieSlv
                ' DoubleTieSlv is in the list that gets no hem edge, so at every length only the
                ' circle body comes from this branch.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "CircleShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "CircleElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "CircleMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "CircleLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Each length places a left and right half-circle pair.
            Case SleeveStyle.HalfCircleSleeve
                ' The left half is placed before the right one at every length. HalfCircleSleeve
                ' is also in the list that gets no hem edge.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "HalfCircleShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HalfCircleShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "HalfCircleElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HalfCircleElbowR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "HalfCircleMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HalfCircleMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "HalfCircleLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HalfCircleLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Shares the circle symbols with DoubleTieSlv.
            Case SleeveStyle.HalfCirclePetal
                ' HalfCirclePetal is in the list that gets no hem edge, the same as DoubleTieSlv,
                ' so the two styles draw the same symbols whenever their other fields match.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "CircleShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "CircleElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "CircleMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "CircleLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Juliet ignores iSlvLength here, and in the hem block it gets NoCuffLong at every
            ' length. A short Juliet therefore still gets the long uncuffed edge, while any cuff
            ' symbol follows iSlvLength.
            Case SleeveStyle.Juliet
                SymbolName = "Juliet"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Juliet petal places its pointed pair right first, then left, at every length.
            Case SleeveStyle.JulietPetal
                ' JulietPetal is in neither special hem list, unlike Juliet. Its hem edge comes
                ' from the SleeveSeam and SleeveCuff test.
                SymbolName = "JulietPointedR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "JulietPointedL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Shirred sleeve places the set-in body at every length. Shirring and a wrist dart
            ' follow only at ThreeQtr and Long.
            Case SleeveStyle.ShirredSleeve
                ' At Shrt and Elbow a shirred sleeve places only the set-in body. The hem block
                ' also gives it no hem edge at those lengths, so only gathers, pleats or a cuff
                ' can follow.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "SetInShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "SetInMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "SetInLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

                ' Short and Elbow have no shirring symbols, so a short shirred sleeve draws like a
                ' plain set-in one.
                Select Case iSlvLength
                    ' At ThreeQtr the left shirring is placed before the right. If SleeveSeam is
                    ' also WristDart, the seam block places WristDartThreeQtr again after this
                    ' one.
                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "ShirredMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "ShirredMedR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "WristDartThreeQtr"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        ' At Long the right shirring is placed before the left, the reverse of the
                        ' ThreeQtr order. With a WristDart seam, WristDartLong is placed here and
                        ' again by the seam block.
                        SymbolName = "ShirredLongR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "ShirredLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "WristDartLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Jet sleeve draws the plain set-in body at each length and ignores SleeveSeam.
            Case SleeveStyle.JetSleeve
                ' JetSleeve places the same bodies as the non-Flare path of the shared body logic.
                ' Its hem edge comes from the SleeveSeam and SleeveCuff test.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "SetInShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "SetInMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "SetInLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' LegOMutton uses one symbol at every length.
            Case SleeveStyle.LegOMutton
                ' LegOMutton ignores iSlvLength for its body, and its hem edge is NoCuffLong at
                ' every length.
                SymbolName = "LegOMutton"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Lantern chooses its body by length only and is in neither special hem list.
            Case SleeveStyle.Lantern
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "LanternShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "LanternElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "LanternMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "LanternLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Ruffle uses one symbol at every length.
            Case SleeveStyle.Ruffle
                ' SleeveStyle.Ruffle is a body style and is separate from the cuff value
                ' eSlvCuff.Ruffle. A Ruffle sleeve with a Ruffle cuff places this symbol and later
                ' a RuffleCuff symbol. The style is in the list that gets no hem edge.
                SymbolName = "Ruffle"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' ShortFlange ignores the length option and places a left and right pair.
            Case SleeveStyle.ShortFlange
                ' The left flange is placed before the right. ShortFlange is in the list that gets
                ' no hem edge, so after these two only gathers, pleats or a cuff can follow.
                SymbolName = "ShortFlangeL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ShortFlangeR"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Set-in honours a Flare seam only at Long. The shorter lengths always draw the set-in
            ' body.
            Case SleeveStyle.SetIn
                ' For example, SetIn at ThreeQtr with a Flare seam places SetInMed. In the hem
                ' block the Flare seam then suppresses the hem edge, although no flared body was
                ' drawn.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "SetInShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "SetInMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        Select Case udtStyle.SleeveSeam
                            ' A long SetIn with a Flare seam places FlaredSleeveLong, the same
                            ' body the shared body logic uses at this length.
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Same symbols as SetIn, so the Flare seam matters only at Long.
            Case SleeveStyle.SetInPuff
                ' SetInPuff places no puff symbol of its own. Any difference from SetIn in the
                ' drawing comes only from other style fields.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "SetInShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "SetInMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        Select Case udtStyle.SleeveSeam
                            Case eSlvSeam.Flare
                                SymbolName = "FlaredSleeveLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case SleeveStyle.Shrug
                ' Only a StyleName matching "Shrug" draws the set-in body. Every other style name
                ' under the Shrug sleeve draws kimono symbols, so renaming a style changes its
                ' drawing.
                Select Case udtStyle.StyleName
                    ' A whole-string comparison against the literal decides the branch. Under
                    ' Option Compare Binary, the language default, "shrug" or "Shrug " with a
                    ' trailing space would take the kimono branch.
                    Case "Shrug"
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "SetInShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.Elbow
                                SymbolName = "SetInElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "SetInMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            ' As with SetIn, the Flare seam is honoured only at Long.
                            Case eStyleLenOption.[Long]
                                Select Case udtStyle.SleeveSeam
                                    Case eSlvSeam.Flare
                                        SymbolName = "FlaredSleeveLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select

                    ' Any style name other than "Shrug" lands here and draws the kimono body, the
                    ' same symbols as SleeveStyle.Kimono.
                    Case Else
                        ' This kimono branch ignores SleeveSeam at every length, so a Flare seam
                        ' changes only the later hem edge and not the body.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "KimonoShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.Elbow
                                SymbolName = "KimonoElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "KimonoMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case eStyleLenOption.[Long]
                                SymbolName = "KimonoLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Kimono places one body per length and ignores SleeveSeam. Its hem edge comes from
            ' the SleeveSeam and SleeveCuff test.
            Case SleeveStyle.Kimono
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "KimonoShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "KimonoElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "KimonoMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "KimonoLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Peasant chooses by length only and is in the list that gets no hem edge.
            Case SleeveStyle.Peasant
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "PeasantShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "PeasantElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "PeasantMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "PeasantLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Pivoted flange places the set-in body and then the flange at each length, and
            ' SleeveSeam is ignored.
            Case SleeveStyle.PivotedFlange
                ' The set-in body is placed before the flange at each length. PivotedFlange is in
                ' neither special hem list, so a hem edge is then chosen from SleeveSeam and
                ' SleeveCuff.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "SetInShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "SetInMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.[Long]
                        SymbolName = "SetInLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The flared body is placed at all four lengths. The fitted flare is added only at
            ' ThreeQtr and Long, and at those lengths a gathered hem also adds the fitted gathers.
            Case SleeveStyle.SetInFlare
                ' SetInFlare ignores SleeveSeam, so it draws the flared body even without a Flare
                ' seam. It is in the list that gets no hem edge, so no StraightHem or NoCuff
                ' symbol follows.
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "FlaredSleeveShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.Elbow
                        SymbolName = "FlaredSleeveElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "FlaredSleeveMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ' The fitted flare comes after the flared body. The hem block later adds
                        ' only pleats or a cuff for this style, never the general gathers.
                        SymbolName = "FitFlareThreeQtr"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' These gathers take the place of the general GathersMed, which the hem
                        ' block skips for SetInFlare.
                        If udtStyle.SleeveHemShape = eSlvHem.Gathered Then
                            SymbolName = "FitGathersThreeQtr"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    ' For example, SetInFlare at Long with a gathered hem places FlaredSleeveLong,
                    ' FitFlareLong and FitGathersLong in that order. The hem block skips
                    ' GathersLong for it.
                    Case eStyleLenOption.[Long]
                        SymbolName = "FlaredSleeveLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FitFlareLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Takes the place of the general GathersLong, for the same reason.
                        If udtStyle.SleeveHemShape = eSlvHem.Gathered Then
                            SymbolName = "FitGathersLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

            ' Folded arms always draw the long set-in body, whatever the length option. A
            ' two-piece symbol follows for Classic or Casual armholes, and a dropped armhole adds
            ' none.
            Case SleeveStyle.FoldedArms
                ' The body ignores iSlvLength, but the dart, placket and cuff blocks still use it.
                ' For example, FoldedArms at Shrt with a barrel cuff places SetInLong, NoCuffLong
                ' and then BarrelCuffShort.
                SymbolName = "SetInLong"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' A Dropped armhole, or any type other than Classic or Casual, leaves SetInLong as
                ' the only body symbol.
                Select Case udtStyle.ArmholeType
                    Case eStyArmhole.ClassicArmhole
                        SymbolName = "ClassicTwoPcLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case eStyArmhole.CasualArmhole
                        SymbolName = "CasualTwoPcLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Draws exactly the same symbols as FoldedArms.
            Case SleeveStyle.TwoPcFoldArms
                ' TwoPcFoldArms is in the same NoCuffLong hem list as FoldedArms, so the whole
                ' drawing matches FoldedArms whenever the other fields match.
                SymbolName = "SetInLong"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.ArmholeType
                    Case eStyArmhole.ClassicArmhole
                        SymbolName = "ClassicTwoPcLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case eStyArmhole.CasualArmhole
                        SymbolName = "CasualTwoPcLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Gored flare picks the classic or casual set by armhole. Dropped uses the casual set,
            ' and any other armhole draws nothing.
            Case SleeveStyle.GoredFlaredSleeve
                ' GoredFlaredSleeve is in the list that gets no hem edge, so only this gored
                ' symbol, darts, placket, gathers, pleats and a cuff can be drawn for it.
                Select Case udtStyle.ArmholeType
                    Case eStyArmhole.ClassicArmhole
                        Select Case iSlvLength
                            ' These cases test iSlvLength against the literal numbers 1 to 4, not
                            ' the eStyleLenOption members used everywhere else. Any other value
                            ' places no gored symbol.
                            Case 1
                                ' These literal cases match only when iSlvLength holds one of
                                ' these numbers. The later blocks test the same value against
                                ' eStyleLenOption members.
                                SymbolName = "ClassicFlaredGoredShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ClassicFlaredGoredElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ClassicFlaredGored3Qtr"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "ClassicFlaredGoredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Dropped shares the casual gored set, and the casual ThreeQtr name is spelled
                    ' in full where the classic one above uses 3Qtr.
                    Case eStyArmhole.CasualArmhole, eStyArmhole.DroppedArmhole
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "CasualFlaredGoredShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "CasualFlaredGoredElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "CasualFlaredGoredThreeQtr"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "CasualFlaredGoredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Sleeveless places no body symbol, but the seam, placket, gather, pleat and cuff
            ' blocks after this Select still run on their own fields.
            Case SleeveStyle.Sleeveless

        End Select

        ' Seam darts are drawn only at ThreeQtr and Long. This block runs for every sleeve style,
        ' Sleeveless included.
        Select Case udtStyle.SleeveSeam
            ' For example, a sleeve with a WristDart seam at Long places WristDartLong after its
            ' body symbols, whatever its style. At Shrt or Elbow nothing is placed here.
            Case eSlvSeam.WristDart
                Select Case iSlvLength
                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "WristDartThreeQtr"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case eStyleLenOption.[Long]
                        SymbolName = "WristDartLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' ElbowDart follows the same rule, with a dart only at ThreeQtr and Long.
            Case eSlvSeam.ElbowDart
                Select Case iSlvLength
                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "ElbowDartThreeQtr"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case eStyleLenOption.[Long]
                        SymbolName = "ElbowDartLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' Any positive SleevePlacket draws the placket as a right and left pair at the sleeve
        ' length. Zero or a negative value draws none.
        If udtStyle.SleevePlacket > 0 Then
            ' The right placket is placed before the left at every length. The placket is drawn
            ' for Sleeveless and None too, because this test reads only SleevePlacket.
            Select Case iSlvLength
                Case eStyleLenOption.Shrt
                    SymbolName = "PlacketShortR"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "PlacketShortL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case eStyleLenOption.Elbow
                    SymbolName = "PlacketElbowR"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "PlacketElbowL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case eStyleLenOption.ThreeQtr
                    SymbolName = "PlacketMedR"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "PlacketMedL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case eStyleLenOption.[Long]
                    SymbolName = "PlacketLongR"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "PlacketLongL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If


        ' Notched and Pointed hems end the drawing here. The hem edge, gather, pleat and cuff
        ' blocks all sit under Case Else, so a sleeve with one of these hems gets no cuff symbol
        ' even when SleeveCuff is set.
        Select Case udtStyle.SleeveHemShape
            ' A Notched hem places one notched symbol for the length and nothing more, so gathers,
            ' pleats and cuffs are skipped for it.
            Case eSlvHem.Notched
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "NotchedHemShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case eStyleLenOption.Elbow
                        SymbolName = "NotchesHemElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "NotchedHemMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case eStyleLenOption.[Long]
                        SymbolName = "NotchedHemLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' A Pointed hem also ends the method after its one symbol, with the same skip as
            ' Notched.
            Case eSlvHem.Pointed
                Select Case iSlvLength
                    Case eStyleLenOption.Shrt
                        SymbolName = "PointedHemShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case eStyleLenOption.Elbow
                        SymbolName = "PointedHemElbow"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case eStyleLenOption.ThreeQtr
                        SymbolName = "PointedHemMed"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case eStyleLenOption.[Long]
                        SymbolName = "PointedHemLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Every other hem shape lands here, including Gathered, Pleated and any plain value.
            ' It then runs up to three independent steps: the hem edge, gathers or pleats, and the
            ' cuff.
            Case Else
                ' SleeveStyle.None skips only the hem edge symbols. The gather, pleat and cuff
                ' blocks below still run for it.
                If udtStyle.SleeveStyle <> SleeveStyle.None Then
                    ' The hem edge is chosen in three tiers: the list without a hem edge, then the
                    ' list that always gets NoCuffLong, then the seam and cuff test for all
                    ' remaining styles.
                    Select Case udtStyle.SleeveStyle
                        ' Styles in this list get no hem edge symbol, and this empty branch is
                        ' what keeps them out of the Case Else below. Adding a style here removes
                        ' its StraightHem or NoCuff edge.
                        Case SleeveStyle.Sleeveless, SleeveStyle.BackPetal, SleeveStyle.Bell, SleeveStyle.Cap,
                             SleeveStyle.DoubleTieSlv, SleeveStyle.HalfCirclePetal, SleeveStyle.Peasant, SleeveStyle.Ruffle,
                             SleeveStyle.Bishop, SleeveStyle.CutOnCap, SleeveStyle.HalfCircleSleeve, SleeveStyle.SetInFlare,
                             SleeveStyle.CapShort, SleeveStyle.GoredFlaredSleeve, SleeveStyle.ShortFlange

                        Case Else
                            Select Case udtStyle.SleeveStyle
                                ' These styles get NoCuffLong at every length, including Short,
                                ' Elbow and ThreeQtr, whatever SleeveCuff holds.
                                Case SleeveStyle.Cowl, SleeveStyle.Juliet, SleeveStyle.TunicBoyB, SleeveStyle.LegOMutton,
                                     SleeveStyle.FoldedArms, SleeveStyle.TwoPcFoldArms
                                    ' For example, Cowl at Elbow with a barrel cuff places
                                    ' CowlElbow, then NoCuffLong here, then BarrelCuffElbow in the
                                    ' cuff block.
                                    SymbolName = "NoCuffLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                ' A shirred sleeve gets a hem edge only at ThreeQtr and Long, the
                                ' same lengths that place the shirring symbols in its style
                                ' branch.
                                Case SleeveStyle.ShirredSleeve
                                    ' At Shrt and Elbow a shirred sleeve gets no hem edge, and no
                                    ' SleeveCuff test applies to it here.
                                    Select Case iSlvLength
                                        Case eStyleLenOption.ThreeQtr
                                            SymbolName = "NoCuffMed"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case eStyleLenOption.[Long]
                                            SymbolName = "NoCuffLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select

                                Case Else
                                    ' The seam test comes before the cuff test, so a Flare seam
                                    ' outranks SleeveCuff when the hem edge is chosen.
                                    Select Case udtStyle.SleeveSeam
                                        ' A Flare seam gets no hem edge symbol, whether or not a
                                        ' cuff is set.
                                        Case eSlvSeam.Flare

                                        Case Else
                                            ' Any positive SleeveCuff draws the straight hem that
                                            ' sits under the cuff. Zero or less draws the uncuffed
                                            ' edge instead.
                                            If udtStyle.SleeveCuff > 0 Then
                                                ' The numeric test here and the eSlvCuff cases below
                                                ' read the same field. For example, Lantern at Elbow
                                                ' with a plain seam and a positive SleeveCuff places
                                                ' StraightHemElbow here, then a cuff symbol in the
                                                ' cuff block.
                                                Select Case iSlvLength
                                                    Case eStyleLenOption.Shrt
                                                        SymbolName = "StraightHemShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case eStyleLenOption.Elbow
                                                        SymbolName = "StraightHemElbow"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case eStyleLenOption.ThreeQtr
                                                        SymbolName = "StraightHemMed"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case eStyleLenOption.[Long]
                                                        ' The long straight hem is a left and right pair,
                                                        ' while shorter lengths use a single symbol.
                                                        SymbolName = "StraightHemLongL"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        SymbolName = "StraightHemLongR"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            Else    'Straight
                                                ' With no positive cuff, the edge follows
                                                ' iSlvLength. For example, Puff at Shrt with a plain
                                                ' seam and no cuff places PuffShort, then
                                                ' NoCuffShort.
                                                Select Case iSlvLength
                                                    Case eStyleLenOption.Shrt
                                                        SymbolName = "NoCuffShort"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case eStyleLenOption.Elbow
                                                        SymbolName = "NoCuffElbow"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case eStyleLenOption.ThreeQtr
                                                        SymbolName = "NoCuffMed"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case eStyleLenOption.[Long]
                                                        SymbolName = "NoCuffLong"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            End If
                                    End Select
                            End Select
                    End Select
                End If

                ' Gathers and pleats are drawn for every style that reached this Case Else. That
                ' includes Sleeveless, None and the styles listed above that get no hem edge.
                Select Case udtStyle.SleeveHemShape
                    ' The gather test does not look at SleeveStyle beyond SetInFlare, so
                    ' Sleeveless, None and every style without a hem edge still get gathers when
                    ' the hem is Gathered.
                    Case eSlvHem.Gathered
                        ' SetInFlare is skipped because its style branch already places
                        ' FitGathersThreeQtr or FitGathersLong for a gathered hem, and without
                        ' this test those lengths would get both gather marks. At Short and Elbow
                        ' a gathered SetInFlare gets no gather symbol at all.
                        If udtStyle.SleeveStyle <> SleeveStyle.SetInFlare Then
                            ' For example, Bell at ThreeQtr with a gathered hem places BellMed,
                            ' then GathersMed, and no hem edge.
                            Select Case iSlvLength
                                Case eStyleLenOption.Shrt
                                    SymbolName = "GathersShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case eStyleLenOption.Elbow
                                    SymbolName = "GathersElbow"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case eStyleLenOption.ThreeQtr
                                    SymbolName = "GathersMed"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case eStyleLenOption.[Long]
                                    SymbolName = "GathersLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    ' Pleated hem symbols are separate from eSlvCuff.Pleated below, so one sleeve
                    ' can show both.
                    Case eSlvHem.Pleated
                        ' Pleated hem symbols follow iSlvLength only. A style whose body ignores
                        ' length, such as Juliet, still gets a pleated hem at the stored length.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "PleatedHemShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "PleatedHemElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "PleatedHemMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "PleatedHemLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                ' Cuffs are placed last, after the hem edge and any gathers or pleats. A cuff
                ' value with no Case here places nothing.
                Select Case udtStyle.SleeveCuff
                    ' This value places no cuff symbol. The hem edge for it was already chosen by
                    ' the SleeveCuff test above.
                    Case eSlvCuff.None

                    ' Shp2TowelHem shares the barrel cuff symbols and has no drawing of its own.
                    Case eSlvCuff.Barrel, eSlvCuff.Shp2TowelHem
                        ' The cuff block runs for every style that reached this Case Else,
                        ' including Sleeveless and a Flare seam that got no hem edge. For example,
                        ' Sleeveless at Long with a barrel cuff places only BarrelCuffLong.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "BarrelCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "BarrelCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "BarrelCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "BarrelCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Shp3ScoopCutHem shares the French cuff symbols.
                    Case eSlvCuff.French, eSlvCuff.Shp3ScoopCutHem
                        ' A French cuff follows any hem edge and gathers or pleats placed above,
                        ' so it is always placed after them.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "FrenchCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "FrenchCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "FrenchCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "FrenchCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Band has its own symbol only at Short. Elbow and longer reuse the KnitCuff
                    ' symbols.
                    Case eSlvCuff.Band
                        ' At Shrt a Band cuff places its own symbol, and at the other lengths it
                        ' shares the KnitCuff names. Those names are separate from
                        ' eSlvCuff.KnitCuff, which places RibCuff symbols.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "BandCuffshort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "KnitCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "KnitCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "KnitCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Western places one symbol per length, chosen by iSlvLength alone.
                    Case eSlvCuff.Western
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "WesternCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "WesternCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "WesternCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "WesternCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Shp4FullTowelHem shares the flounce cuff symbols.
                    Case eSlvCuff.Flounce, eSlvCuff.Shp4FullTowelHem
                        ' The flounce cuff is chosen by length alone and ignores SleeveStyle, so
                        ' it is drawn the same way under a Ruffle body.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "FlounceCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "FlounceCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "FlounceCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "FlounceCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' RollUp places one symbol per length, with no left or right pair.
                    Case eSlvCuff.RollUp
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "RollUpCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "RollUpCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "RollUpCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "RollUpCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Wing places one symbol per length, chosen the same way as Western and
                    ' RollUp.
                    Case eSlvCuff.Wing
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "WingCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "WingCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "WingCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "WingCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Handkerchief places one symbol per length, chosen by iSlvLength alone.
                    Case eSlvCuff.Handkerchief
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "HandkerchiefCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "HandkerchiefCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "HandkerchiefCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "HandkerchiefCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' StandingCollar draws the same stand-out cuff pair as Under, right side
                    ' first.
                    Case eSlvCuff.Under, eSlvCuff.StandingCollar
                        ' Both values place a right and left pair at each length, and an
                        ' iSlvLength outside the four members places neither.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "StandOutCuffShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StandOutCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "StandOutCuffElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StandOutCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "StandOutCuffMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StandOutCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "StandOutCuffLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StandOutCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Tab draws the plain barrel cuff, and no tab symbol is placed.
                    Case eSlvCuff.Tab
                        ' Tab and Barrel place the same names at every length, so the cuff symbols
                        ' do not tell a tab cuff from a barrel cuff.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "BarrelCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "BarrelCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "BarrelCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "BarrelCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Snap also draws the plain barrel cuff.
                    Case eSlvCuff.Snap
                        ' Snap places the barrel names too, which makes Barrel, Shp2TowelHem, Tab
                        ' and Snap look the same in the cuff step.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "BarrelCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "BarrelCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "BarrelCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "BarrelCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' eSlvCuff.KnitCuff draws the RibCuff symbols, not the KnitCuff ones that Band
                    ' uses.
                    Case eSlvCuff.KnitCuff
                        ' For example, KnitCuff at Elbow places RibCuffElbow, while Band at Elbow
                        ' places KnitCuffElbow.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "RibCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "RibCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "RibCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "RibCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The cuff Ruffle value is independent of SleeveStyle.Ruffle, so any body
                    ' style can carry a ruffle cuff.
                    Case eSlvCuff.Ruffle
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "RuffleCuffShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "RuffleCuffElbow"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "RuffleCuffMed"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "RuffleCuffLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The pleated cuff is a left and right pair at every length, as is the tied
                    ' cuff below.
                    Case eSlvCuff.Pleated
                        ' The pleated cuff places left before right, the reverse of the stand-out
                        ' cuff above. A Pleated hem shape can add PleatedHem symbols before these.
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "PleatedCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PleatedCuffShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "PleatedCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PleatedCuffElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "PleatedCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PleatedCuffMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "PleatedCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PleatedCuffLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Tied is the last case in the cuff block. If no branch anywhere in the method
                    ' places a symbol, SymbolName keeps the value it held on entry.
                    Case eSlvCuff.Tied
                        Select Case iSlvLength
                            Case eStyleLenOption.Shrt
                                SymbolName = "TieCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TieCuffShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.Elbow
                                SymbolName = "TieCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TieCuffElbowR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.ThreeQtr
                                SymbolName = "TieCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TieCuffMedR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case eStyleLenOption.[Long]
                                SymbolName = "TieCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TieCuffLongR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
    End Sub

End Module
