' Builds the right sleeve part of a back garment drawing. It picks named drawing symbols from the
' current style settings in udtStyle and passes each name to PlaceBackDrawingSymbolBP. The single
' method works in four fixed stages: the sleeve body chosen by SleeveStyle, overlays chosen by
' SleeveSeam, an optional placket, and finally either a special hem or the default hem edge,
' gathers or pleats and cuff symbols. Almost every branch picks its symbol by the length code
' copied into iSlvLength, and codes outside 1 to 4 place nothing in those branches. Symbols are
' requested in the order the stages run, and many settings request more than one symbol per stage.
Imports DevExpress.XtraEditors
Imports PlusManagedObject

Partial Module modWDrawingsBack

    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect is the sequence of
    ''' PlaceBackDrawingSymbolBP calls, plus copying SleeveLenOption into iSlvLength, which is not a
    ''' local, so the value stays set after the method returns. It expects udtStyle to be filled in
    ''' already. Every stage runs with no early exit, so one setup can place nothing at all (style
    ''' 1, seam 0, no placket, hem 0, cuff 0) and another can place six or more symbols.
    ''' </summary>
    Friend Sub GetSleeveRightBackDrawing()

        ' Holds the symbol name. Each branch overwrites it just before a placement call, or a
        ' nested Select sets it and the single call after End Select places it.
        Dim varSym As String
        ' Never assigned in this method; the same variable goes to every placement call, so any
        ' point those calls use comes from PlaceBackDrawingSymbolBP itself rather than from a
        ' position worked out here.
        Dim pntSym1 As Point2d

        '   Get sleeve length
        iSlvLength = udtStyle.SleeveLenOption

        '   Sleeve style
        Select Case udtStyle.SleeveStyle

            ' For this style only the seam option changes the result. SleeveSeam 6 picks the
            ' flared variant, and any other value, including 0, picks the set-in variant, giving
            ' one body symbol for each length code 1 to 4.
            Case 2              '   blouson
                Select Case iSlvLength
                    Case 1              '   short
                        ' The inner Select only chooses the name; the one call after End Select
                        ' places whichever name won, so exactly one body symbol results for this
                        ' length.
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveShortR"
                            Case Else
                                varSym = "SetInShortR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 2              '   elbow
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveElbowR"
                            Case Else
                                varSym = "SetInElbowR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 3              '   med
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveMedR"
                            Case Else
                                varSym = "SetInMedR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 4              '   long
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveLongR"
                            Case Else
                                varSym = "SetInLongR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select


            ' DartedCapR is placed before the length check, so it appears even when iSlvLength is
            ' outside 1 to 4. The length-dependent flared or set-in symbol is then added after it.
            Case 3              '   capped raglan
                varSym = "DartedCapR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                ' Mirrors the length and seam mapping of code 2 case for case, so on the back
                ' codes 2 and 3 differ in this stage only by the extra DartedCapR.
                Select Case iSlvLength
                    Case 1              '   short
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveShortR"
                            Case Else
                                varSym = "SetInShortR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 2              '   elbow
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveElbowR"
                            Case Else
                                varSym = "SetInElbowR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 3              '   med
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveMedR"
                            Case Else
                                varSym = "SetInMedR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 4              '   long
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveLongR"
                            Case Else
                                varSym = "SetInLongR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select

            ' One fixed symbol whatever the length and seam. Later stages still add length-based
            ' symbols such as a placket or cuff, and code 4 is in the list that skips the default
            ' hem-edge symbol.
            Case 4              '   petal
                varSym = "BackPetalR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)


            ' Bell sleeves ignore SleeveSeam here and map length codes 1 to 4 straight onto four
            ' symbols; any other length places no body symbol.
            Case 5              '   bell sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "BellShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 2
                        varSym = "BellElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 3
                        varSym = "BellMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 4
                        varSym = "BellLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                End Select


            ' Bishop sleeves follow the same one-symbol-per-length pattern as bell sleeves. Code
            ' 26 is in the cuff-default skip list, so its only later edge symbols come from
            ' gathers, pleats or an explicit cuff.
            Case 26             '   bishop sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "BishopShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 2
                        varSym = "BishopElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 3
                        varSym = "BishopMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 4
                        varSym = "BishopLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                End Select

            ' Three style codes share this branch and draw the same symbols in this stage. Each
            ' length places two symbols in order: the flared or set-in body chosen by SleeveSeam,
            ' then a split line chosen by ArmholeType. For example, code 9 with length 2, seam 0
            ' and armhole 2 places SetInElbowR, then CasualSplitElbowR. Only code 16 later gets
            ' the fixed NoCuffLongR edge.
            Case 6, 9, 16       '   raglan, 9 = cropped raglan, 16 = magyar
                Select Case iSlvLength
                    Case 1              '   short
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveShortR"
                            Case Else
                                varSym = "SetInShortR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        ' Only armhole types 1 and 2 add a split symbol; any other value,
                        ' including 3, leaves just the body symbol. The pleated and flared gored
                        ' branches treat 3 like 2 instead.
                        Select Case udtStyle.ArmholeType
                            Case 1      '   classic
                                varSym = "ClassicSplitShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                            Case 2      '   casual
                                varSym = "CasualSplitShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        End Select
                    Case 2              '   elbow
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveElbowR"
                            Case Else
                                varSym = "SetInElbowR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        Select Case udtStyle.ArmholeType
                            Case 1      '   classic
                                varSym = "ClassicSplitElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                            Case 2      '   casual
                                varSym = "CasualSplitElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        End Select
                    Case 3              '   med
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveMedR"
                            Case Else
                                varSym = "SetInMedR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        Select Case udtStyle.ArmholeType
                            Case 1      '   classic
                                varSym = "ClassicSplitMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                            Case 2      '   casual
                                varSym = "CasualSplitMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        End Select

                    Case 4              '   long
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveLongR"
                            Case Else
                                varSym = "SetInLongR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        Select Case udtStyle.ArmholeType
                            Case 1      '   classic
                                varSym = "ClassicSplitLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                            Case 2      '   casual
                                varSym = "CasualSplitLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        End Select
                End Select

            ' Short cap raglan is one fixed symbol for every length, and code 31 also skips the
            ' default hem-edge symbol later.
            Case 31             '   short cap raglan
                varSym = "ShortCapR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

            ' The cap sleeve uses CapR alone. Code 7 is in the skip list of the cuff-default step,
            ' so no straight-hem or no-cuff symbol follows it.
            Case 7              '   cap
                varSym = "CapR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

            ' The cut-on cap draws the same CapR as code 7 and then adds CutOnCapR, so at every
            ' length the two symbols are placed in that order.
            Case 27             '   cut-on cap
                varSym = "CapR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                varSym = "CutOnCapR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)


            ' Puff sleeve, one symbol per length code, seam ignored. Code 8 is in no cuff-default
            ' list, so it later gets a straight-hem or no-cuff edge depending on SleeveSeam and
            ' SleeveCuff.
            Case 8              '   puff sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "PuffShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 2
                        varSym = "PuffElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 3
                        varSym = "PuffMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 4
                        varSym = "PuffLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                End Select

            ' The cowl sleeve checks the seam only at length 4, where SleeveSeam 6 swaps the cowl
            ' symbol for the shared flared long symbol. Code 10 always gets NoCuffLongR later in
            ' the cuff-default step, even at shorter lengths.
            Case 10             '   cowl sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "CowlShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 2
                        varSym = "CowlElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 3
                        varSym = "CowlMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveLongR"
                            Case Else
                                varSym = "CowlLongR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select


            ' Pleated sleeves branch on ArmholeType first. Value 1 draws classic pleats, 2 and 3
            ' draw casual pleats, and any other armhole value draws nothing for this style, not
            ' even the base sleeve. Within each group every length places the flared or set-in
            ' base first and then the matching pleat symbol.
            Case 11             '   pleated sleeve
                Select Case udtStyle.ArmholeType
                Case 1
                    Select Case iSlvLength
                        Case 1              '   short
                            Select Case udtStyle.SleeveSeam
                                Case 6      '   flared sleeve
                                    varSym = "FlaredSleeveShortR"
                                Case Else
                                    varSym = "SetInShortR"
                            End Select
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            ' The pleat symbol always follows the base symbol, and the seam choice
                            ' made for the base does not change which pleat symbol is placed.
                            varSym = "ClassicPleatedShortR"
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        Case 2              '   elbow
                            Select Case udtStyle.SleeveSeam
                                Case 6      '   flared sleeve
                                    varSym = "FlaredSleeveElbowR"
                                Case Else
                                    varSym = "SetInElbowR"
                            End Select
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            varSym = "ClassicPleatedElbowR"
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        Case 3              '   med
                            Select Case udtStyle.SleeveSeam
                                Case 6      '   flared sleeve
                                    varSym = "FlaredMedR"
                                Case Else
                                    varSym = "SetInMedR"
                            End Select
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            varSym = "ClassicPleatedMedR"
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        Case 4              '   long
                            Select Case udtStyle.SleeveSeam
                                Case 6      '   flared sleeve
                                    varSym = "FlaredSleeveLongR"
                                Case Else
                                    varSym = "SetInLongR"
                            End Select
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            varSym = "ClassicPleatedLongR"
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    End Select
                ' Armhole type 3 is grouped with 2 here, so both produce the casual pleat symbols.
                Case 2, 3
                    Select Case iSlvLength
                        Case 1              '   short
                            Select Case udtStyle.SleeveSeam
                                Case 6      '   flared sleeve
                                    varSym = "FlaredSleeveShortR"
                                Case Else
                                    varSym = "SetInShortR"
                            End Select
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            varSym = "CasualPleatedShortR"
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        Case 2              '   elbow
                            Select Case udtStyle.SleeveSeam
                                Case 6      '   flared sleeve
                                    varSym = "FlaredSleeveElbowR"
                                Case Else
                                    varSym = "SetInElbowR"
                            End Select
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            varSym = "CasualPleatedElbowR"
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        Case 3              '   med
                            Select Case udtStyle.SleeveSeam
                                Case 6      '   flared sleeve
                                    varSym = "FlaredMedR"
                                Case Else
                                    varSym = "SetInMedR"
                            End Select
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            varSym = "CasualPleatedMedR"
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        Case 4              '   long
                            Select Case udtStyle.SleeveSeam
                                Case 6      '   flared sleeve
                                    varSym = "FlaredSleeveLongR"
                                Case Else
                                    varSym = "SetInLongR"
                            End Select
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            varSym = "CasualPleatedLongR"
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    End Select
                End Select


            ' The slit sleeve maps each length to one symbol and ignores seam and armhole. Code 36
            ' is not in the skip list, so the general hem-edge rule applies to it later.
            Case 36             '   slit sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "SlitShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "SlitElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "SlitMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "SlitLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select


            ' Circle sleeve, one symbol per length; code 12 is in the cuff-default skip list.
            Case 12             '   circle sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "CircleShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "CircleElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "CircleMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "CircleLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                End Select


            ' Half circle has its own symbol set, one per length, and code 28 skips the default
            ' hem-edge symbol.
            Case 28             '   half circle sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "HalfCircleShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "HalfCircleElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "HalfCircleMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "HalfCircleLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                End Select


            ' Crop circle reuses exactly the circle symbols, and code 13 sits in the same skip
            ' list as 12. With all other settings equal, codes 12 and 13 request the same symbols
            ' throughout this method.
            Case 13             '   crop circle sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "CircleShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "CircleElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "CircleMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "CircleLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                End Select


            ' One fixed symbol whatever the length; code 14 later receives NoCuffLongR in the
            ' cuff-default step.
            Case 14             '   Juliet sleeve
                varSym = "JulietR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

            ' Code 35 uses a separate pointed symbol and, unlike 14, is in neither cuff-default
            ' list, so it falls through to the general straight-hem or no-cuff choice.
            Case 35             '   Juliet sleeve
                varSym = "JulietPointedR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)


            ' The wrist dart sleeve runs two passes over the length. The first places the set-in
            ' base for each length. The second adds shirring and a wrist dart only for med and
            ' long, so short and elbow end with the base alone.
            Case 15             '   wrist dart sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "SetInShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "SetInElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "SetInMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "SetInLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select

                ' Shirring is placed before the dart. If SleeveSeam is also 4, the seam stage
                ' requests the same wrist dart symbol again, so length 4 gives SetInLongR,
                ' ShirringLongR, WristDartLongR, WristDartLongR.
                Select Case iSlvLength
                    Case 3
                        varSym = "ShirringMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        varSym = "WristDartMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "ShirringLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        varSym = "WristDartLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select


            ' The German cuff sleeve draws only the set-in base here, with no flared option. The
            ' cuff itself comes from SleeveCuff in the last step, since code 17 is in no skip
            ' list.
            Case 17             '   German Cuff sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "SetInShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "SetInElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "SetInMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "SetInLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select

            ' One symbol for every length; code 18 later gets NoCuffLongR whatever the length.
            Case 18             '   Leg-O'Mutton sleeve
                varSym = "LegOMuttonR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

            ' Lantern sleeve, one symbol per length, seam ignored; it takes the general hem-edge
            ' rule later.
            Case 19             '   Lantern sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "LanternShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "LanternElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "LanternMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "LanternLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select

            ' One fixed ruffle symbol; code 25 skips the default hem-edge symbol.
            Case 25             '   Ruffle sleeve
                varSym = "RuffleR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

            ' One fixed flange symbol; code 37 also skips the default hem-edge symbol.
            Case 37             '   Short Flange sleeve
                varSym = "ShortFlangeR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)


            ' The gathered cuff sleeve uses the set-in base for lengths 1 to 3; only length 4
            ' honours SleeveSeam 6 with the flared long symbol.
            Case 20             '   Gathered cuff sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "SetInShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "SetInElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "SetInMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveLongR"
                            Case Else
                                varSym = "SetInLongR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select


            ' Same mapping as code 20 case for case, so the two styles draw alike in this stage.
            Case 21             '   Gathered elbow length sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "SetInShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "SetInElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "SetInMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6      '   flared sleeve
                                varSym = "FlaredSleeveLongR"
                            Case Else
                                varSym = "SetInLongR"
                        End Select
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                End Select

            ' Shrug sleeves branch on the text of StyleName, not on a numeric code. A style named
            ' Shrug gets set-in sleeves (flared at length 4 with seam 6), and any other name gets
            ' the kimono symbols.
            Case 22             '   Shrug sleeve
                '   Shrug
                Select Case udtStyle.StyleName
                    Case "Shrug"
                        '   Sleeves are not attached
                        Select Case iSlvLength
                            Case 1
                                varSym = "SetInShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "SetInElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "SetInMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6      '   flared sleeve
                                        varSym = "FlaredSleeveLongR"
                                    Case Else
                                        varSym = "SetInLongR"
                                End Select
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        End Select

                    ' Any StyleName other than Shrug, including an empty one, draws the same four
                    ' kimono symbols as code 23.
                    Case Else
                        Select Case iSlvLength
                            Case 1
                                varSym = "KimonoShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "KimonoElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "KimonoMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "KimonoLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        End Select
                End Select


            ' Kimono sleeve, one symbol per length; seam and armhole are ignored here.
            Case 23             '   Kimono sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "KimonoShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "KimonoElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "KimonoMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "KimonoLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select


            ' Peasant sleeve, one symbol per length; code 24 skips the default hem-edge symbol.
            Case 24             '   Peasant sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "PeasantShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "PeasantElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "PeasantMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "PeasantLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select


            ' Fit and flare builds the sleeve in two passes over the same length. The first places
            ' the set-in base and a flange. The second adds the flared body, and for med and long
            ' also the fit-and-flare line, plus fit gathers when SleeveHemShape is 3.
            Case 29             '   Fit and Flare sleeve
                Select Case iSlvLength
                    Case 1
                        varSym = "SetInShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        varSym = "FlangeShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "SetInElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        varSym = "FlangeElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "SetInMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        varSym = "FlangeMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "SetInLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        varSym = "FlangeLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select

                ' Runs after the first pass, so length 1 requests SetInShortR, FlangeShortR, then
                ' FlaredSleeveShortR.
                Select Case iSlvLength
                    Case 1
                        varSym = "FlaredSleeveShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "FlaredSleeveElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "FlaredSleeveMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        varSym = "FitFlareMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        ' Hem shape 3 also triggers the general gathers symbol in the hem stage,
                        ' because code 29 is not the excluded code 30. Length 3 with hem 3 thus
                        ' requests SetInMedR, FlangeMedR, FlaredSleeveMedR, FitFlareMedR and
                        ' FitGathersMedR, and later GathersMedR.
                        If udtStyle.SleeveHemShape = 3 Then
                            varSym = "FitGathersMedR"
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        End If

                    Case 4
                        varSym = "FlaredSleeveLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        varSym = "FitFlareLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        If udtStyle.SleeveHemShape = 3 Then
                            varSym = "FitGathersLongR"
                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        End If

                End Select


            ' This branch places SetInLongR and the two-piece line whatever iSlvLength holds. The
            ' placket, hem and cuff stages below still key on iSlvLength, and the cuff-default
            ' step places NoCuffLongR for code 32.
            Case 32              '   2-piece - long
                varSym = "SetInLongR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                ' Armhole 1 and 2 add classic or casual two-piece lines; other armhole values
                ' leave only the base.
                Select Case udtStyle.ArmholeType
                    Case 1      '   classic
                        varSym = "ClassicTwoPcLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 2      '   casual
                        varSym = "CasualTwoPcLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select

            ' Same as code 32 here and in the cuff-default step, so codes 32 and 33 request the
            ' same back sleeve symbols.
            Case 33             '   2-piece - 4 piece - long
                varSym = "SetInLongR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                Select Case udtStyle.ArmholeType
                    Case 1      '   classic
                        varSym = "ClassicTwoPcLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                    Case 2      '   casual
                        varSym = "CasualTwoPcLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select

            ' Flared gored sleeves have no separate base symbol. Armhole 1 picks the classic gored
            ' set and 2 or 3 the casual set, one symbol per length, and any other armhole value
            ' draws nothing in this stage.
            Case 34             '   flared gored sleeve
                Select Case udtStyle.ArmholeType
                    Case 1      '   classic
                        Select Case iSlvLength
                            Case 1
                                varSym = "ClassicFlaredGoredShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                            Case 2
                                varSym = "ClassicFlaredGoredElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                            Case 3
                                varSym = "ClassicFlaredGoredMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                            Case 4
                                varSym = "ClassicFlaredGoredLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        End Select

                    Case 2, 3   '   casual
                        Select Case iSlvLength
                            Case 1
                                varSym = "CasualFlaredGoredShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                            Case 2
                                varSym = "CasualFlaredGoredElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                            Case 3
                                varSym = "CasualFlaredGoredMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                            Case 4
                                varSym = "CasualFlaredGoredLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                        End Select

                End Select

            ' Code 1 places no body symbol, but the method goes on through the seam, placket and
            ' hem stages, and code 1 is in the list that skips the default hem edge. Style codes
            ' with no Case here, such as 30, also place nothing in this stage.
            Case 1


        End Select

        '   Sleeve Seam
        Select Case udtStyle.SleeveSeam
            ' The seam stage runs for every sleeve style after the body, adding its symbols after
            ' whatever the body placed. Wrist darts apply only at med and long; shorter lengths
            ' get nothing from this case. SleeveSeam 6 has no case here because the body branches
            ' already acted on it.
            Case 4              '   Wrist Dart
                Select Case iSlvLength
                    Case 3
                        varSym = "WristDartMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "WristDartLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                End Select


            ' Elbow darts likewise need length 3 or 4; short and elbow lengths add nothing.
            Case 5              '   Elbow Dart
                Select Case iSlvLength
                    Case 3
                        varSym = "ElbowDartMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "ElbowDartLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                End Select

            ' Wing tip is one symbol placed at any length, even outside 1 to 4. SleeveSeam 7 also
            ' suppresses the straight-hem and no-cuff edge in the cuff-default step.
            Case 7              '   Wing tip
                varSym = "WingTipR"
                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

        End Select

        '   Sleeve Placket
        If udtStyle.SleevePlacket > 0 Then
            ' Any positive SleevePlacket value draws the same placket for the current length; the
            ' value only switches the placket on, and zero or negative values place nothing.
            Select Case iSlvLength
                Case 1
                    varSym = "PlacketShortR"
                    Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                Case 2
                    varSym = "PlacketElbowR"
                    Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                Case 3
                    varSym = "PlacketMedR"
                    Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                Case 4
                    varSym = "PlacketLongR"
                    Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

            End Select

        End If

        '   hem shape
        Select Case udtStyle.SleeveHemShape
            ' Hem shapes 5 and 7 replace the whole final stage. When either is chosen, no default
            ' hem edge, gathers, pleated hem or cuff symbol is placed, even if SleeveCuff is set.
            Case 5      '   Notched hem
                Select Case iSlvLength
                    Case 1
                        varSym = "NotchedHemShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "NotchesHemElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "NotchedHemMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "NotchedHemLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)
                End Select


            ' The pointed hem uses the same one-symbol-per-length pattern as the notched hem and
            ' likewise ends the method without cuff symbols.
            Case 7      '   Pointed hem
                Select Case iSlvLength
                    Case 1
                        varSym = "PointedHemShortR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 2
                        varSym = "PointedHemElbowR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 3
                        varSym = "PointedHemMedR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                    Case 4
                        varSym = "PointedHemLongR"
                        Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                End Select


            ' Every other hem shape, including 0, 3 and 4, reaches this branch. It runs three
            ' steps in order: the default hem edge chosen from style, seam and cuff, then gathers
            ' or pleats for hem shapes 3 and 4, then the cuff symbol.
            Case Else
                '   Sleeve cuff
                If udtStyle.SleeveStyle = -1 Then
                Else
                    ' Reached only when SleeveStyle is not -1. A style of -1 skips the default hem
                    ' edge but still gets the gathers, pleats and cuff steps below.
                    Select Case udtStyle.SleeveStyle
                        ' Styles in this list take no default hem-edge symbol; their lower edge
                        ' comes only from the body, the hem shape or the cuff step. The list
                        ' includes 30, which has no body branch above.
                        Case 1, 4, 5, 7, 12, 13, 24, 25, 26, 27, 28, 30, 31, 34, 37

                        Case Else
                            ' A second Select on the same value splits the remaining styles into
                            ' those with a fixed no-cuff edge and those using the general rule.
                            Select Case udtStyle.SleeveStyle
                                ' Wrist dart sleeves add a no-cuff edge only at med and long, the
                                ' same lengths that got shirring and darts in the body stage.
                                Case 15
                                    Select Case iSlvLength
                                        Case 3
                                            varSym = "NoCuffMedR"
                                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                        Case 4
                                            varSym = "NoCuffLongR"
                                            Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                    End Select

                                ' These styles always get the long no-cuff edge, whatever
                                ' iSlvLength is. For example, code 10 at length 1 requests
                                ' CowlShortR in the body stage and NoCuffLongR here.
                                Case 10, 14, 16, 18, 32, 33
                                    varSym = "NoCuffLongR"
                                    Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                Case Else
                                    ' Seam 6 or 7 suppresses the default edge entirely. Otherwise
                                    ' a positive SleeveCuff draws a straight hem under the cuff,
                                    ' and zero or a negative value draws the no-cuff edge. For
                                    ' example, code 8 with length 2, seam 0, hem 0 and cuff 1
                                    ' requests PuffElbowR, then StraightHemElbowR here, then
                                    ' BarrelCuffElbowR in the cuff step.
                                    If udtStyle.SleeveSeam = 6 Or _
                                        udtStyle.SleeveSeam = 7 Then

                                    ElseIf udtStyle.SleeveCuff > 0 Then
                                        ' One straight-hem symbol per length; the cuff symbol is
                                        ' added separately below, so this draws only the edge.
                                        Select Case iSlvLength
                                            Case 1
                                                varSym = "StraightHemShortR"
                                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                            Case 2
                                                varSym = "StraightHemElbowR"
                                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                            Case 3
                                                varSym = "StraightHemMedR"
                                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                            Case 4
                                                varSym = "StraightHemLongR"
                                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                        End Select
                                    Else

                                        ' Reached when SleeveCuff is zero or negative. A negative
                                        ' cuff code also gets no cuff symbol later, since the cuff
                                        ' step has no case for it.
                                        Select Case iSlvLength
                                            Case 1
                                                varSym = "NoCuffShortR"
                                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                            Case 2
                                                varSym = "NoCuffElbowR"
                                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                            Case 3
                                                varSym = "NoCuffMedR"
                                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                            Case 4
                                                varSym = "NoCuffLongR"
                                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                        End Select
                                    End If
                            End Select
                    End Select

                End If
                ' Runs whether or not the default hem-edge block above ran, so gathers or pleats
                ' come after the edge and before the cuff.
                Select Case udtStyle.SleeveHemShape
                    Case 3      '   Gathers hem
                        ' Code 30 is excluded from gathers; every other style, including -1, gets
                        ' the gathers symbol for lengths 1 to 4.
                        If udtStyle.SleeveStyle = 30 Then   '   Petal
                            '   Do nothing
                        Else
                            Select Case iSlvLength
                                Case 1
                                    varSym = "GathersShortR"
                                    Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                Case 2
                                    varSym = "GathersElbowR"
                                    Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                Case 3
                                    varSym = "GathersMedR"
                                    Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                                Case 4
                                    varSym = "GathersLongR"
                                    Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            End Select
                        End If

                    ' The pleated hem has no style exclusion; any style with hem shape 4 gets one
                    ' pleated-hem symbol per length.
                    Case 4      '   Pleated hem
                        Select Case iSlvLength
                            Case 1
                                varSym = "PleatedHemShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "PleatedHemElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "PleatedHemMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "PleatedHemLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select

                End Select


                ' The cuff step maps SleeveCuff to a symbol family and then picks the member by
                ' length. Several codes share a family: 1, 19, 12 and 13 all draw barrel cuffs, 2
                ' and 14 French cuffs, 5 and 6 flounce cuffs, and 11 and 15 stand-out cuffs. Zero
                ' and any code without a case, such as 8 or a negative value, add nothing.
                Select Case udtStyle.SleeveCuff
                    Case 0

                    ' Both regular cuff codes draw the barrel cuff symbols, one per length.
                    Case 1, 19          '   Regular cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "BarrelCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "BarrelCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "BarrelCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "BarrelCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Codes 2 and 14 share the French cuff symbols, one per length.
                    Case 2, 14          '   French cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "FrenchCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "FrenchCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "FrenchCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "FrenchCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' The band cuff uses its own symbol only at short length; elbow, med and long
                    ' draw the knit cuff symbols instead.
                    Case 3          '   Band cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "BandCuffshortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "KnitCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "KnitCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "KnitCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Western cuff, one symbol per length, with no dependence on style or seam.
                    Case 4          '   Western cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "WesternCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "WesternCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "WesternCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "WesternCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Flounce cuff, one symbol per length; code 6 below draws the same set.
                    Case 5          '   Flounce cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "FlounceCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "FlounceCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "FlounceCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "FlounceCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Ruffle cuff code 6 reuses the flounce cuff symbols; the separate ruffle cuff
                    ' symbols belong to code 16.
                    Case 6          '   Ruffle cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "FlounceCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "FlounceCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "FlounceCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "FlounceCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Roll-up cuff, one symbol per length.
                    Case 7          '   Roll-up cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "RollUpCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "RollUpCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "RollUpCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "RollUpCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Wing cuff, one symbol per length; it does not depend on the wing tip seam
                    ' option above.
                    Case 9          '   Wing cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "WingCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "WingCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "WingCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "WingCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Handkerchief cuff, one symbol per length.
                    Case 10          '   Handkerchief cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "HandkerchiefCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "HandkerchiefCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "HandkerchiefCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "HandkerchiefCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Codes 11 and 15 share the stand-out cuff symbols.
                    Case 11, 15          '   Stand out band cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "StandOutCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "StandOutCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "StandOutCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "StandOutCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' The shell cuff draws the barrel cuff symbols, the same as codes 1 and 19.
                    Case 12          '   Shell cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "BarrelCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "BarrelCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "BarrelCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "BarrelCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' The flare band cuff also draws the barrel cuff symbols, so codes 1, 12, 13
                    ' and 19 give the same back cuff.
                    Case 13          '   Flare Band cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "BarrelCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "BarrelCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "BarrelCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "BarrelCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Code 16 is the only code that draws the ruffle cuff symbols.
                    Case 16        '   Ruffle cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "RuffleCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "RuffleCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "RuffleCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "RuffleCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Pleated cuff, one symbol per length. It is separate from the pleated hem
                    ' placed earlier, so hem shape 4 with cuff 18 requests both.
                    Case 18         '   pleated cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "PleatedCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "PleatedCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "PleatedCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "PleatedCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select
                    ' Tie cuff, one symbol per length; lengths outside 1 to 4 add nothing, as in
                    ' every other cuff case.
                    Case 17         '   Tie cuff
                        Select Case iSlvLength
                            Case 1
                                varSym = "TieCuffShortR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 2
                                varSym = "TieCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 3
                                varSym = "TieCuffMedR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                            Case 4
                                varSym = "TieCuffLongR"
                                Call PlaceBackDrawingSymbolBP(varSym, pntSym1)

                        End Select

                End Select

        End Select

    End Sub

End Module
