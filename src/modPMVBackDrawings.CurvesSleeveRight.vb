' Picks named drawing symbols for a sleeve from the sleeve fields of the shared udtStyle record
' and hands each name to PlaceBackDrawingSymbolBP, one call per symbol. Four checks run in a fixed
' order: an outline chosen by SleeveStyle, seam details chosen by SleeveSeam, a placket when
' SleevePlacket is above zero, and hem and cuff symbols chosen by SleeveHemShape and SleeveCuff.
' Many choices are keyed on SleeveLenOption, where 1 to 4 pick the Short, Elbow, Med and Long
' variant of a symbol name. Nothing is returned. The result is only the sequence of placement
' calls, and a value that no case handles adds nothing at that stage.
Partial Module modPMVBackDrawings
    ''' <summary>
    ''' Reads udtStyle and never writes it, so the symbols it requests depend only on the record's
    ''' state when it is called. It can request anywhere from zero symbols to half a dozen or more.
    ''' For example, SleeveStyle 2, SleeveLenOption 3, SleeveSeam 6, SleevePlacket 0, SleeveHemShape
    ''' 3 and SleeveCuff 1 give FlaredSleeveMedR, then GathersMedR, then BarrelCuffMedR. Every
    ''' symbol name passed here ends in R.
    ''' </summary>
    Friend Sub GetCurvesSleeveRightBackDrawing()

        ' Scratch holder that is reassigned before every placement call. It carries no meaning
        ' between calls, so each call sees only the name set just above it.
        Dim SymbolToPlace As String
        ' This method never assigns SymbolPoint itself. Every call passes the same variable, so
        ' any position handling rests with PlaceBackDrawingSymbolBP.
        Dim SymbolPoint As Point2d

        ' Stage one chooses the sleeve outline. Style numbers are scattered between 2 and 49 with
        ' gaps, such as 1, 24 and 30. A value with no case here, including 30 and -1, places no
        ' outline, but the seam, placket, hem and cuff stages below still run for it.
        Select Case udtStyle.SleeveStyle
            'Sleeve Set in
            Case 2
                ' Only the length picks the symbol family. A SleeveLenOption outside 1 to 4
                ' matches nothing, so this style then gets no outline at all.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        ' SleeveSeam 6 swaps the set-in outline for the flared one of the same
                        ' length. For SleeveLenOption 1, seam 6 gives FlaredSleeveShortR and any
                        ' other seam gives SetInShortR. Seam 6 also has no case in the seam stage
                        ' below, and it suppresses the straight-hem or no-cuff edge further down.
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveShortR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInShortR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                    ' Same flared-or-set-in choice as the short case, using the Elbow names.
                    Case 2  'Elbow
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveElbowR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInElbowR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                    ' Same choice, using the Med names.
                    Case 3  'Med
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveMedR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInMedR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                    ' Same choice, using the Long names.
                    Case 4  'Long
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                End Select

                'Darted Cap
            Case 3
                ' The darted cap goes first for every length, and the length outline follows, so
                ' this style makes at least two calls whenever SleeveLenOption is 1 to 4. For
                ' example, length 4 with SleeveSeam 3 gives DartedCapR then SetInLongR.
                SymbolToPlace = "DartedCapR"
                'the same symbol is used for all 4 sleeve length options
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                ' From here the length and seam choice matches the set-in style (case 2) exactly.
                ' A change to one block has to be copied into the other to keep the two styles
                ' consistent.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveShortR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInShortR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                    Case 2  'Elbow
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveElbowR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInElbowR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                    Case 3  'Med
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveMedR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInMedR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                    Case 4  'Long
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                End Select

                'CutOn/Raglan Cap
            Case 49
                ' This style ignores SleeveLenOption. It always places CutOnCapR followed by the
                ' short half-circle symbol, even when a longer length is selected.
                SymbolToPlace = "CutOnCapR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                SymbolToPlace = "HalfCircleShortR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                'OffShoulder
            Case 39
                ' The off-shoulder base symbol is placed for any length. A length-specific overlay
                ' is added only for lengths 1 to 4, and SleeveSeam plays no part here.
                SymbolToPlace = "OffShoulderSleeveR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "OffShoulderShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "OffShoulderElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "OffShoulderMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "OffShoulderLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select

                'Ruched Straight
            Case 41
                ' Length picks one ruched symbol. The explicit Case Else is empty, so any other
                ' length places nothing for this style.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "RuchedShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "RuchedElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "RuchedMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "RuchedLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case Else
                End Select

                'Back Petal
            Case 4
                ' One symbol for every length and seam value. The length is still used by the
                ' later stages.
                SymbolToPlace = "BackPetalR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                'Bell
            Case 5  'Bell
                ' Bell outlines depend only on length. A flared seam (6) has no effect on which
                ' bell symbol is chosen.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "BellShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "BellElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "BellMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "BellLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case Else
                End Select
                'Bishop
            Case 26
                ' Bishop outlines follow the same length-only pattern as bell. Other lengths fall
                ' to the empty Case Else.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "BishopShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "BishopElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "BishopMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "BishopLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case Else
                End Select

                'Raglan Sleeve: CutOn Sleeve
            Case 6, 9, 16  'raglan, CutOn, western
                ' Raglan, cut-on and western styles share this block. Each length first places the
                ' flared or set-in outline by the SleeveSeam 6 test, then a split-seam symbol
                ' whose family comes from ArmholeType.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveShortR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInShortR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                        End If
                        ' ArmholeType 1 adds the Classic split and 2 adds the Casual split. Any
                        ' other armhole value leaves only the outline. For example, length 1, seam
                        ' 2 and ArmholeType 2 give SetInShortR then CasualSplitShortR.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolToPlace = "ClassicSplitShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2
                                SymbolToPlace = "CasualSplitShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 2  'Elbow
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveElbowR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInElbowR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                        End If
                        ' The same armhole choice as the short branch, with Elbow names.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolToPlace = "ClassicSplitElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2
                                SymbolToPlace = "CasualSplitElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 3  'Med
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveMedR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInMedR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                        End If
                        ' The same armhole choice, with Med names.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolToPlace = "ClassicSplitMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2
                                SymbolToPlace = "CasualSplitMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 4  'Long
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                        End If
                        ' The same armhole choice, with Long names.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolToPlace = "ClassicSplitLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2
                                SymbolToPlace = "CasualSplitLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                End Select
            ' One symbol regardless of length or seam.
            Case 31 'Short Cap
                SymbolToPlace = "ShortCapR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                'Cap
            Case 7
                ' Plain cap style. Case 27 below reuses this same CapR symbol.
                SymbolToPlace = "CapR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
            Case 27 'CutOnCap
                ' CapR is placed first and CutOnCapR second, so the cut-on cap symbol always
                ' follows the plain cap in the call sequence.
                SymbolToPlace = "CapR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                SymbolToPlace = "CutOnCapR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                'Puff
            Case 8
                ' The puff outline depends only on length. A length outside 1 to 4 places nothing.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "PuffShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "PuffElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "PuffMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "PuffLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select

                'Cowl
            Case 10
                ' Only the long cowl checks SleeveSeam. Long with seam 6 places FlaredSleeveLongR
                ' instead of CowlLongR, while short, elbow and medium always use their cowl
                ' symbols.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "CowlShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "CowlElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "CowlMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "CowlLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                End Select

                'Pleated Straight
            Case 11
                ' ArmholeType is tested before length. 1 gives the Classic pleat family and 2 or 3
                ' give the Casual family. Any other armhole value places nothing for this style,
                ' not even the set-in or flared outline.
                Select Case udtStyle.ArmholeType
                    Case 1
                        Select Case udtStyle.SleeveLenOption
                            Case 1  'short
                                ' Each length places the outline first, by the seam 6 test, and
                                ' then the matching pleat symbol. For example, length 1, seam 6
                                ' and ArmholeType 1 give FlaredSleeveShortR then
                                ' ClassicPleatedShortR.
                                If udtStyle.SleeveSeam = 6 Then
                                    SymbolToPlace = "FlaredSleeveShortR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Else    'not flared
                                    SymbolToPlace = "SetInShortR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                End If
                                SymbolToPlace = "ClassicPleatedShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2
                                If udtStyle.SleeveSeam = 6 Then
                                    SymbolToPlace = "FlaredSleeveElbowR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Else    'not flared
                                    SymbolToPlace = "SetInElbowR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                End If
                                SymbolToPlace = "ClassicPleatedElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3
                                If udtStyle.SleeveSeam = 6 Then
                                    ' The flared medium outline in this block is requested under
                                    ' the name FlaredMedR. The non-flared branch uses SetInMedR as
                                    ' elsewhere.
                                    SymbolToPlace = "FlaredMedR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Else    'not flared
                                    SymbolToPlace = "SetInMedR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                End If
                                SymbolToPlace = "ClassicPleatedMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4
                                If udtStyle.SleeveSeam = 6 Then
                                    SymbolToPlace = "FlaredSleeveLongR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Else    'not flared
                                    SymbolToPlace = "SetInLongR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                End If
                                SymbolToPlace = "ClassicPleatedLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    ' Armhole values 2 and 3 share the Casual pleat names. The outline choice per
                    ' length is the same as in the classic branch above.
                    Case 2, 3
                        Select Case udtStyle.SleeveLenOption
                            Case 1  'short
                                If udtStyle.SleeveSeam = 6 Then
                                    SymbolToPlace = "FlaredSleeveShortR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Else    'not flared
                                    SymbolToPlace = "SetInShortR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                End If
                                SymbolToPlace = "CasualPleatedShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2
                                If udtStyle.SleeveSeam = 6 Then
                                    SymbolToPlace = "FlaredSleeveElbowR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Else    'not flared
                                    SymbolToPlace = "SetInElbowR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                End If
                                SymbolToPlace = "CasualPleatedElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3
                                If udtStyle.SleeveSeam = 6 Then
                                    ' The flared medium name here is FlaredMedR, the same name as
                                    ' in the classic branch.
                                    SymbolToPlace = "FlaredMedR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Else    'not flared
                                    SymbolToPlace = "SetInMedR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                End If
                                SymbolToPlace = "CasualPleatedMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4
                                If udtStyle.SleeveSeam = 6 Then
                                    SymbolToPlace = "FlaredSleeveLongR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Else    'not flared
                                    SymbolToPlace = "SetInLongR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                End If
                                SymbolToPlace = "CasualPleatedLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                End Select

                'Slit
            Case 36
                ' Slit outlines depend on length only. Other lengths fall to the empty Case Else.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "SlitShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "SlitElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "SlitMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "SlitLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case Else
                End Select

                'Round Straight
            Case 12
                ' Length maps straight to a circle symbol. Case 13 below reuses exactly these four
                ' names.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "CircleShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "CircleElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "CircleMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "CircleLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case Else
                End Select

                'Half Circle Straight
            Case 28
                ' Half-circle outlines by length, with no seam test.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "HalfCircleShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "HalfCircleElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "HalfCircleMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "HalfCircleLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select

                'Round Trapezoid
            Case 13
                ' Round trapezoid requests the same circle symbols as round straight (case 12), so
                ' at this stage the two styles cannot be told apart.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "CircleShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "CircleElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "CircleMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "CircleLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select

                'Juliet
            Case 14
                ' One symbol for every length.
                SymbolToPlace = "JulietR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
            ' The pointed variant, also independent of length.
            Case 35
                SymbolToPlace = "JulietPointedR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                'Ruffle Straight
            Case 15
                'Set in
                Select Case udtStyle.SleeveLenOption
                    ' This style always uses the set-in outline. SleeveSeam 6 does not switch it
                    ' to flared here, unlike the set-in style.
                    Case 1
                        SymbolToPlace = "SetInShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2
                        SymbolToPlace = "SetInElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3
                        SymbolToPlace = "SetInMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4
                        SymbolToPlace = "SetInLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select
                ' This second pass adds shirring and a wrist dart only for Med (3) and Long (4).
                ' With SleeveSeam 4 the seam stage below requests the same wrist-dart symbol
                ' again. For example, length 4 with seam 4 gives SetInLongR, ShirringLongR,
                ' WristDartLongR and then WristDartLongR from the seam stage.
                Select Case udtStyle.SleeveLenOption
                    Case 3
                        SymbolToPlace = "ShirringMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        SymbolToPlace = "WristDartMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4
                        SymbolToPlace = "ShirringLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        SymbolToPlace = "WristDartLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select

                'Set In with a Circle
            Case 17
                ' Set-in outline by length with no seam 6 test, so a flared seam still gives a
                ' set-in outline here.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "SetInShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "SetInElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "SetInMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "SetInLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select

                'Leg O' Mutton
            Case 18
                ' One symbol regardless of length.
                SymbolToPlace = "LegOMuttonR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                'Lantern
            Case 19
                ' Lantern outlines by length only.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "LanternShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "LanternElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "LanternMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "LanternLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select

                'Ruffle (off the shoulder)
            Case 25
                ' Off-the-shoulder ruffle, with one symbol for every length.
                SymbolToPlace = "RuffleR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                'Short Flange (off the shoulder)
            Case 37
                ' Off-the-shoulder short flange, with one symbol for every length.
                SymbolToPlace = "ShortFlangeR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                ' Sleeve Flangeless
            Case 20
                ' The set-in outline is used for short, elbow and medium. Only Long (4) checks
                ' SleeveSeam 6 and switches to FlaredSleeveLongR.
                Select Case udtStyle.SleeveLenOption
                    Case 1 'short
                        SymbolToPlace = "SetInShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2 'Elbow
                        SymbolToPlace = "SetInElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3 'Med
                        SymbolToPlace = "SetInMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                End Select

                ' Fitted Armholes/Kimino
            Case 21
                ' This case makes exactly the same choices as case 20 above.
                Select Case udtStyle.SleeveLenOption
                    Case 1 'short
                        SymbolToPlace = "SetInShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2 'Elbow
                        SymbolToPlace = "SetInElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3 'Med
                        SymbolToPlace = "SetInMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4
                        If udtStyle.SleeveSeam = 6 Then
                            SymbolToPlace = "FlaredSleeveLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Else    'not flared
                            SymbolToPlace = "SetInLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                End Select


                'Fitted Armholes/Kimino, Kimino Sleeve
            Case 22 'Kimono, Kimono Sleeve
                ' StyleName is compared as a string under the module's Option Compare setting.
                ' Only a value equal to "Shrug" takes the set-in path, where a long flared seam
                ' becomes FlaredSleeveLongR. Every other name gets the kimono symbols.
                Select Case udtStyle.StyleName
                    Case "Shrug"
                        Select Case udtStyle.SleeveLenOption
                            Case 1  'short
                                SymbolToPlace = "SetInShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2  'Elbow
                                SymbolToPlace = "SetInElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3  'Med
                                SymbolToPlace = "SetInMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4
                                If udtStyle.SleeveSeam = 6 Then
                                    SymbolToPlace = "FlaredSleeveLongR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Else    'not flared
                                    SymbolToPlace = "SetInLongR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                End If
                        End Select
                    Case Else
                        ' Kimono outlines by length, with no seam test.
                        Select Case udtStyle.SleeveLenOption
                            Case 1  'short
                                SymbolToPlace = "KimonoShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2  'Elbow
                                SymbolToPlace = "KimonoElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3  'Med
                                SymbolToPlace = "KimonoMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4  'Long
                                SymbolToPlace = "KimonoLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                End Select

            Case 23 'Kimono, Kimono Sleeve
                ' Same kimono symbols as the non-shrug branch of case 22, with no StyleName check.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "KimonoShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "KimonoElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "KimonoMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'Long
                        SymbolToPlace = "KimonoLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case Else
                End Select

            Case 29 ' Sleeve Flange
                ' The first pass pairs a set-in outline with a flange symbol of the same length.
                ' For example, length 2 gives SetInElbowR then FlangeElbowR.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "SetInShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        SymbolToPlace = "FlangeShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "SetInElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        SymbolToPlace = "FlangeElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "SetInMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        SymbolToPlace = "FlangeMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                    Case 4  'Long
                        SymbolToPlace = "SetInLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        SymbolToPlace = "FlangeLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case Else
                End Select

                ' The second pass always adds flared symbols without testing SleeveSeam, so a
                ' medium or long flange sleeve gets set-in, flange and flared symbols in that
                ' order. Medium and long also add a fit-flare symbol.
                Select Case udtStyle.SleeveLenOption
                    Case 1  'short
                        SymbolToPlace = "FlaredSleeveShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2  'Elbow
                        SymbolToPlace = "FlaredSleeveElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3  'Med
                        SymbolToPlace = "FlaredSleeveMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        SymbolToPlace = "FitFlareMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        ' SleeveHemShape 3 adds the fit-gathers symbol here. The same hem value
                        ' also reaches the gathered branch in the hem stage below, because style
                        ' 29 is not excluded there. Medium length with hem 3 therefore requests
                        ' FitGathersMedR and later GathersMedR.
                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolToPlace = "FitGathersMedR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                    Case 4  'Long
                        SymbolToPlace = "FlaredSleeveLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        SymbolToPlace = "FitFlareLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolToPlace = "FitGathersLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End If
                End Select

            Case 32  'Two-Piece Fitted
                ' SetInLongR is placed for every SleeveLenOption, because this style has no length
                ' switch. The armhole then adds the Classic (1) or Casual (2) two-piece symbol.
                SymbolToPlace = "SetInLongR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolToPlace = "ClassicTwoPcLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2
                        SymbolToPlace = "CasualTwoPcLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select

            ' This case makes the same calls as case 32, so both two-piece styles request
            ' identical symbols at this stage.
            Case 33  'Two-Piece Straight
                SymbolToPlace = "SetInLongR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolToPlace = "ClassicTwoPcLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2
                        SymbolToPlace = "CasualTwoPcLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select

            Case 34 'Flared/Goreted
                ' ArmholeType 1 selects the Classic gored names and 2 or 3 select the Casual ones.
                ' Any other armhole value, or a length outside 1 to 4, places nothing for this
                ' style.
                Select Case udtStyle.ArmholeType
                    Case 1 'Classic
                        Select Case udtStyle.SleeveLenOption
                            Case 1  'short
                                SymbolToPlace = "ClassicFlaredGoredShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2  'Elbow
                                SymbolToPlace = "ClassicFlaredGoredElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3 'Med
                                SymbolToPlace = "ClassicFlaredGoredMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4
                                SymbolToPlace = "ClassicFlaredGoredLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case Else
                        End Select
                    Case 2, 3 'Casual
                        Select Case udtStyle.SleeveLenOption
                            Case 1  'short
                                SymbolToPlace = "CasualFlaredGoredShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2  'Elbow
                                SymbolToPlace = "CasualFlaredGoredElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3 'Med
                                SymbolToPlace = "CasualFlaredGoredMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4
                                SymbolToPlace = "CasualFlaredGoredLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case Else
                        End Select
                End Select
        End Select
        ' Stage two runs for every style, including styles that placed nothing above. Only seam
        ' values 4, 5 and 7 add symbols here, and seam 6 (flared) has already acted through the
        ' outline choices.
        Select Case udtStyle.SleeveSeam
            Case 4      '4=wrist dart
                ' Wrist darts are drawn only for Med and Long. Short and elbow sleeves with seam 4
                ' get no seam symbol.
                Select Case udtStyle.SleeveLenOption
                    Case 3  'med
                        SymbolToPlace = "WristDartMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'long
                        SymbolToPlace = "WristDartLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case Else
                End Select
            Case 5
                ' Elbow darts are likewise limited to Med and Long lengths.
                Select Case udtStyle.SleeveLenOption
                    Case 3  'med
                        SymbolToPlace = "ElbowDartMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4  'long
                        SymbolToPlace = "ElbowDartLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case Else
                End Select
            Case 7
                ' The wing-tip symbol is placed for any length, and seam 7 also suppresses the
                ' straight-hem or no-cuff edge further down.
                SymbolToPlace = "WingTipR"
                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
        End Select

        'Add the Placket of Fold, If there is one
        If udtStyle.SleevePlacket > 0 Then
            ' Stage three adds a placket symbol of the current length whenever SleevePlacket is
            ' above zero. Its actual value does not matter beyond that, so 1 and 5 give the same
            ' result.
            Select Case udtStyle.SleeveLenOption
                Case 1
                    SymbolToPlace = "PlacketShortR"
                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                Case 2
                    SymbolToPlace = "PlacketElbowR"
                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                Case 3
                    SymbolToPlace = "PlacketMedR"
                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                Case 4
                    SymbolToPlace = "PlacketLongR"
                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
            End Select
        End If

        'Add the Bottom Hem Shape (if there is one and it is not a
        'pleated hem)
        Select Case udtStyle.SleeveHemShape
            ' Stage four starts with the hem shape. Shapes 5 and 7 each place one length-specific
            ' hem symbol and nothing else, because the cuff selection lives only inside Case Else
            ' below. A cuff set in SleeveCuff is therefore not drawn for these two hems.
            Case 5   '5=acute angle/pointed hem
                Select Case udtStyle.SleeveLenOption
                    Case 1   'short
                        SymbolToPlace = "NotchedHemShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2   'elbow
                        ' The elbow name requested for hem shape 5 is NotchesHemElbowR.
                        SymbolToPlace = "NotchesHemElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3   'med
                        SymbolToPlace = "NotchedHemMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4   'long
                        SymbolToPlace = "NotchedHemLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select
            Case 7    'angle
                ' Hem shape 7 places one pointed-hem symbol by length, with no cuff.
                Select Case udtStyle.SleeveLenOption
                    Case 1
                        SymbolToPlace = "PointedHemShortR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 2
                        SymbolToPlace = "PointedHemElbowR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 3
                        SymbolToPlace = "PointedHemMedR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                    Case 4
                        SymbolToPlace = "PointedHemLongR"
                        Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                End Select
            ' Every other hem shape lands here, including 0, 3 and 4. This branch draws the
            ' sleeve-end edge, then any gathered or pleated hem overlay, then the cuff, in that
            ' order.
            Case Else
                ' SleeveStyle -1 skips only the edge selection. The hem overlay and cuff selects
                ' that follow still run for it.
                If udtStyle.SleeveStyle <> -1 Then
                    Select Case udtStyle.SleeveStyle
                        ' These styles get no sleeve-end edge symbol. The case body is empty on
                        ' purpose, so matching it only stops the Case Else from running.
                        Case 4, 5, 7, 12, 13, 25, 26, 27, 28, 30, 31, 34, 37, 38, 49
                        Case 15
                            ' Ruffle straight (15) gets a no-cuff edge only at Med or Long,
                            ' matching the lengths where it received shirring and a wrist dart
                            ' above.
                            Select Case udtStyle.SleeveLenOption
                                Case 3  'med
                                    SymbolToPlace = "NoCuffMedR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Case 4  'long
                                    SymbolToPlace = "NoCuffLongR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Case Else
                            End Select
                        ' These styles always get the long no-cuff edge, whatever SleeveLenOption
                        ' holds. For example, a short cowl (10, length 1) still requests
                        ' NoCuffLongR.
                        Case 10, 14, 16, 18, 32, 33
                            SymbolToPlace = "NoCuffLongR"
                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        Case Else
                            ' And evaluates both tests, and the condition is true only when the
                            ' seam is neither flared (6) nor wing tip (7). With seam 6 or 7 no
                            ' edge symbol is placed for these styles.
                            If udtStyle.SleeveSeam <> 6 And udtStyle.SleeveSeam <> 7 Then   'no seam flare
                                ' A cuff value above zero selects the straight-hem edge, and zero
                                ' selects the no-cuff edge. For example, style 2, length 3, seam 1
                                ' and cuff 2 give StraightHemMedR here and FrenchCuffMedR later.
                                If udtStyle.SleeveCuff > 0 Then
                                    Select Case udtStyle.SleeveLenOption
                                        Case 1  'short
                                            SymbolToPlace = "StraightHemShortR"
                                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                        Case 2  'Elbow
                                            SymbolToPlace = "StraightHemElbowR"
                                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                        Case 3  'Med
                                            SymbolToPlace = "StraightHemMedR"
                                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                        Case 4  'Long
                                            SymbolToPlace = "StraightHemLongR"
                                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                        Case Else
                                    End Select
                                Else    'cuffless
                                    ' A cuffless sleeve with lengths 1 to 4 gets the matching
                                    ' no-cuff edge. Other lengths fall to the empty Case Else.
                                    Select Case udtStyle.SleeveLenOption
                                        Case 1  'short
                                            SymbolToPlace = "NoCuffShortR"
                                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                        Case 2  'Elbow
                                            SymbolToPlace = "NoCuffElbowR"
                                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                        Case 3  'Med
                                            SymbolToPlace = "NoCuffMedR"
                                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                        Case 4  'Long
                                            SymbolToPlace = "NoCuffLongR"
                                            Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                        Case Else
                                    End Select
                                End If
                            End If
                    End Select
                End If

                ' Only shapes 3 and 4 are handled in this nested select. Shapes 5 and 7 never
                ' reach it because the outer select already took them.
                Select Case udtStyle.SleeveHemShape
                    Case 3   '3=gathered
                        ' Style 30 is excluded from the gathered hem overlay, although any other
                        ' style, including ones with no outline above, gets the gathers symbol of
                        ' its length.
                        If udtStyle.SleeveStyle <> 30 Then  'Sleeve with a circle cannot have gathered hem
                            Select Case udtStyle.SleeveLenOption
                                Case 1   'short
                                    SymbolToPlace = "GathersShortR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Case 2   'elbow
                                    SymbolToPlace = "GathersElbowR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Case 3   'med
                                    SymbolToPlace = "GathersMedR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                                Case 4   'long
                                    SymbolToPlace = "GathersLongR"
                                    Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            End Select
                        End If
                    Case 4   '4=pleated
                        ' The pleated hem overlay by length, with no style exclusion.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "PleatedHemShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "PleatedHemElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "PleatedHemMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "PleatedHemLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                End Select
                'Add the Cuff Shape (if there is one)
                Select Case udtStyle.SleeveCuff
                    ' Cuff 0 adds nothing at this point, because the no-cuff edge was already
                    ' chosen in the edge selection above.
                    Case 0 'No Cuff
                        '==No Cuff drawing was added to the list
                    Case 1, 19  'Plain Barrel Cuff
                        ' Cuff values 1 and 19 share the barrel-cuff names. Codes 12 and 13
                        ' further down reuse them as well.
                        Select Case udtStyle.SleeveLenOption
                            Case 1    'short
                                SymbolToPlace = "BarrelCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2    'elbow
                                SymbolToPlace = "BarrelCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3    'med
                                SymbolToPlace = "BarrelCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4    'long
                                SymbolToPlace = "BarrelCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 2, 14  'French Cuff
                        ' French cuff names are shared by codes 2 and 14.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "FrenchCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "FrenchCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "FrenchCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "FrenchCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 3   'Knit
                        ' Knit cuff. The short variant uses the BandCuffshortR name rather than a
                        ' KnitCuff name.
                        Select Case udtStyle.SleeveLenOption
                            Case 1
                                SymbolToPlace = "BandCuffshortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2
                                SymbolToPlace = "KnitCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3
                                SymbolToPlace = "KnitCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4
                                SymbolToPlace = "KnitCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)

                        End Select
                    Case 4  'Western Cuff
                        ' Western cuff symbols by length.
                        Select Case udtStyle.SleeveLenOption
                            Case 1    'short
                                SymbolToPlace = "WesternCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2    'elbow
                                SymbolToPlace = "WesternCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3    'med
                                SymbolToPlace = "WesternCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4    'long
                                SymbolToPlace = "WesternCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 5   'Flounce
                        ' Flounce cuff symbols by length.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "FlounceCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "FlounceCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "FlounceCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "FlounceCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 6   'French Flounce
                        ' The French flounce requests the same flounce names as code 5, so the two
                        ' cuffs produce identical symbols.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "FlounceCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "FlounceCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "FlounceCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "FlounceCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 7   'Roll Up
                        ' Roll-up cuff symbols by length.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "RollUpCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "RollUpCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "RollUpCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "RollUpCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 9   'Wing Cuff
                        ' Wing cuff symbols by length. Cuff code 8 has no case anywhere in this
                        ' select, so it adds no cuff symbol.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "WingCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "WingCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "WingCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "WingCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 10  'Handkerchief
                        ' Handkerchief cuff symbols by length.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "HandkerchiefCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "HandkerchiefCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "HandkerchiefCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "HandkerchiefCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 11, 15  'Standout w Center Pleat
                        ' Codes 11 and 15 share the stand-out cuff names.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "StandOutCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "StandOutCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "StandOutCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "StandOutCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 12   'Fancy Notch
                        ' The fancy notch cuff is drawn with the barrel-cuff symbols.
                        Select Case udtStyle.SleeveLenOption
                            Case 1  'short
                                SymbolToPlace = "BarrelCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2  'elbow
                                SymbolToPlace = "BarrelCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3  'med
                                SymbolToPlace = "BarrelCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "BarrelCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 13   'Rounded Notch
                        ' The rounded notch cuff also uses the barrel-cuff symbols, so codes 1,
                        ' 12, 13 and 19 all request the same names.
                        Select Case udtStyle.SleeveLenOption
                            Case 1  'short
                                SymbolToPlace = "BarrelCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2  'elbow
                                SymbolToPlace = "BarrelCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3  'med
                                SymbolToPlace = "BarrelCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4    'long
                                SymbolToPlace = "BarrelCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 16   'Ruffle
                        ' Ruffle cuff symbols by length.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "RuffleCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "RuffleCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "RuffleCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "RuffleCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 18   'pleated cuff
                        ' Pleated cuff symbols by length. This is separate from the pleated hem
                        ' overlay chosen by SleeveHemShape 4, and both can be requested together.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "PleatedCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "PleatedCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "PleatedCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "PleatedCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                    Case 17   'tie
                        ' Tie cuff symbols by length. A cuff code above 19, or a length outside 1
                        ' to 4, adds nothing here.
                        Select Case udtStyle.SleeveLenOption
                            Case 1   'short
                                SymbolToPlace = "TieCuffShortR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 2   'elbow
                                SymbolToPlace = "TieCuffElbowR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 3   'med
                                SymbolToPlace = "TieCuffMedR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                            Case 4   'long
                                SymbolToPlace = "TieCuffLongR"
                                Call PlaceBackDrawingSymbolBP(SymbolToPlace, SymbolPoint)
                        End Select
                End Select
        End Select
    End Sub
End Module
