Partial Module modPMVBackDrawings

    ''' <summary>
    ''' Builds the back-view sleeve sketch from the module-level udtStyle in four passes: the body
    ''' chosen by SleeveStyle, then seam darts, then the placket, then the hem with its gathers,
    ''' pleats and cuff. Each pass reads udtStyle on its own, so one sleeve can receive symbols from
    ''' every pass. The length option picks the family throughout: 1 Short, 2 Elbow, 3 Med or
    ''' ThreeQtr, 4 Long. Any other value places no length-dependent symbol anywhere in this method.
    ''' </summary>
    Friend Sub GetCurvesSleeveBackDrawing()

        ' Receives the name of each symbol just before it is placed, and the next assignment
        ' overwrites it. On every path, each placement call below follows an assignment on that
        ' same path. The name passed is therefore always the one chosen in the current branch,
        ' never one left over from an earlier branch or pass.
        Dim sSymbolName As String
        ' CurvePoint is never assigned in this method, so every call below passes the same value
        ' it was declared with.
        Dim CurvePoint As Point2d
        ' Read once from udtStyle at entry, so the body, seam, placket and hem passes all see the
        ' same length, even if udtStyle.SleeveLenOption changes while the placement calls run.
        ' Only the exact values 1 to 4 match a Case. A length of 0, 5 or a negative value falls
        ' silently through every length Select.
        Dim lSleeveLenOption As Integer

        ' All passes below branch on this local copy of the length option rather than on udtStyle.
        lSleeveLenOption = udtStyle.SleeveLenOption

        ' This outer Select has no Case Else. An unlisted SleeveStyle, including -1, places no
        ' body symbol, but the seam, placket and hem passes below still run.
        Select Case udtStyle.SleeveStyle

            ' Worked example for style 2: length 3 with SleeveSeam 4 places SetInMed here and
            ' WristDartThreeQtr in the seam pass. With hem shape 0 and SleeveCuff 1, the hem pass
            ' then adds StraightHemMed followed by BarrelCuffMed. With SleeveSeam 6 instead, the
            ' outline becomes FlaredSleeveMed and no dart is added. The hem pass then skips the
            ' straight hem but still places the barrel cuff.
            Case 2
                ' Each length from 1 to 4 chooses one of two outlines and places exactly one of
                ' them. The call sits after the If, so flared and set-in never both appear. A
                ' length outside that range leaves style 2 with no body symbol, though the later
                ' passes still run for it.
                Select Case lSleeveLenOption
                    Case 1
                        ' SleeveSeam 6 swaps the SetIn outline for the FlaredSleeve outline of the
                        ' same length. The same test recurs in styles 3, 6, 9, 16 and 11 for every
                        ' length, and in 10, 20, 21 and 22 for the long sleeve only.
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveShort"
                        Else
                            sSymbolName = "SetInShort"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveElbow"
                        Else
                            sSymbolName = "SetInElbow"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveMed"
                        Else
                            sSymbolName = "SetInMed"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveLong"
                        Else
                            sSymbolName = "SetInLong"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Style 39 places the left and right off-shoulder bases before checking the length. A
            ' length outside 1 to 4 still draws the two bases on their own.
            Case 39
                ' The left base is placed before the right one, and the length pieces follow both
                ' bases in the same left-then-right order. A style 39 sleeve of a valid length
                ' therefore receives four body symbols in total, and one of another length
                ' receives two.
                sSymbolName = "OffShoulderSleeveL"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                sSymbolName = "OffShoulderSleeveR"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                ' Style 39 is not in the hem pass's built-in-hem list, so it reaches the generic
                ' hem branch. Unless SleeveSeam is 6, it also gets a straight or no-cuff hem of
                ' the same length there, placed after these four pieces.
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "OffShoulderShortL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "OffShoulderShortR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "OffShoulderElbowL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "OffShoulderElbowR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "OffShoulderMedL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "OffShoulderMedR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "OffShoulderLongL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "OffShoulderLongR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Style 49 always uses the short half-circle pieces, whatever the length option, and
            ' adds the cut-on cap after them.
            Case 49
                ' Style 49 is in the hem pass's built-in-hem list, so the hem pass adds no style
                ' hem for it. Gathers, pleats and a cuff of the chosen length can still be added,
                ' even though the pieces here are always short. Example: length 4, hem shape 0 and
                ' SleeveCuff 1 give HalfCircleShortL, HalfCircleShortR, CutOnCap and then
                ' BarrelCuffLong.
                sSymbolName = "HalfCircleShortL"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                sSymbolName = "HalfCircleShortR"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                'Sleeve
                sSymbolName = "CutOnCap"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

            ' Ruched sleeves place a left and right pair for each length. Style 41 is not in the
            ' built-in-hem list, so the hem pass adds a straight hem when SleeveCuff is positive
            ' or a no-cuff hem otherwise. It adds no hem when SleeveSeam is 6, even though this
            ' branch never places a flared outline.
            Case 41
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "RuchedShortL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "RuchedShortR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "RuchedElbowL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "RuchedElbowR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "RuchedMedL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "RuchedMedR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "RuchedLongL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "RuchedLongR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Style 3 uses the same length and seam mapping as style 2, with DartedCap placed
            ' first. Keep the two tables in step when editing either one.
            Case 3                     'Possibility that they may have different symbols behind them
                ' DartedCap is placed before the length is checked. A style 3 sleeve with a length
                ' outside 1 to 4 therefore shows the cap alone. Like style 2, style 3 reaches the
                ' generic hem branch, so it also gets a straight or no-cuff hem unless SleeveSeam
                ' is 6.
                sSymbolName = "DartedCap"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

                Select Case lSleeveLenOption
                    Case 1
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveShort"
                        Else
                            sSymbolName = "SetInShort"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveElbow"
                        Else
                            sSymbolName = "SetInElbow"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveMed"
                        Else
                            sSymbolName = "SetInMed"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveLong"
                        Else
                            sSymbolName = "SetInLong"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' BackPetal and the other single-symbol styles below (31, 7, 27, 14, 35, 18, 25, 37)
            ' ignore the length option.
            Case 4
                ' Style 4 is in the built-in-hem list. Apart from this one symbol, it can only
                ' gain a seam dart, a placket, a notched or pointed hem, gathers or pleats, and a
                ' cuff from the later passes.
                sSymbolName = "BackPetal"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

            ' Bell sleeves follow the length option with one symbol each. Style 5 is also in the
            ' built-in-hem list, so the hem pass never adds a straight or no-cuff hem on top of
            ' these outlines. Gathers from hem shape 3 are still added, for example BellShort then
            ' GathersShort at length 1.
            Case 5
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "BellShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "BellElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "BellMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "BellLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Style 26 maps each length to a single bishop symbol. Because 26 is in the
            ' built-in-hem list, the hem pass places no separate hem for it, but the cuff Select
            ' still runs when the hem shape is not 5 or 6.
            Case 26
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "BishopShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "BishopElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "BishopMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "BishopLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Styles 6, 9 and 16 add a split overlay keyed on ArmholeType 1 for classic or 2 for
            ' casual. ArmholeType 3 or any other value leaves only the base outline, unlike styles
            ' 11 and 34, which treat 3 as casual.
            Case 6, 9, 16
                ' In the hem pass, styles 6 and 9 go through the generic branch, while style 16 is
                ' in the always-long no-cuff list. Example with hem shape 0 and SleeveSeam 0:
                ' style 16 at length 1 with ArmholeType 1 gives SetInShort, ClassicSplitShort and
                ' then NoCuffLong. Style 6 with the same settings ends with NoCuffShort instead.
                Select Case lSleeveLenOption
                    Case 1

                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveShort"
                        Else
                            sSymbolName = "SetInShort"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        ' The split overlay is placed after the base outline of the same length.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                'classic armhole
                                sSymbolName = "ClassicSplitShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                'casual armhole
                                sSymbolName = "CasualSplitShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select
                    Case 2
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveElbow"
                        Else
                            sSymbolName = "SetInElbow"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        Select Case udtStyle.ArmholeType
                            Case 1
                                'classic armhole
                                sSymbolName = "ClassicSplitElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                'casual armhole
                                sSymbolName = "CasualSplitElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select
                    ' For length 3 the split overlays carry ThreeQtr names, while the base outline
                    ' keeps the Med name. Both belong to length option 3, so an edit to either
                    ' name must keep the pair matched.
                    Case 3
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveMed"
                        Else
                            sSymbolName = "SetInMed"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        Select Case udtStyle.ArmholeType
                            Case 1
                                'classic armhole
                                sSymbolName = "ClassicSplitThreeQtr"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                'casual armhole
                                sSymbolName = "CasualSplitThreeQtr"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select
                    Case 4
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveLong"
                        Else
                            sSymbolName = "SetInLong"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        Select Case udtStyle.ArmholeType
                            Case 1
                                'classic armhole
                                sSymbolName = "ClassicSplitLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                'casual armhole
                                sSymbolName = "CasualSplitLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select
                End Select

            ' ShortCap, Cap and the other fixed symbols in this Select are placed whatever the
            ' length. With a length outside 1 to 4, these styles are among the few that still get
            ' a body symbol. Styles 31, 7 and 27 are all in the built-in-hem list, so the hem pass
            ' adds no style hem for them.
            Case 31
                sSymbolName = "ShortCap"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

            Case 7
                sSymbolName = "Cap"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)


            ' Style 27 places CutOnCap on top of the plain Cap that style 7 uses alone.
            Case 27
                sSymbolName = "Cap"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                sSymbolName = "CutOnCap"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
            ' Puff sleeves are not in the built-in-hem list. Each length here is later paired with
            ' a straight hem when SleeveCuff is positive, or with a no-cuff hem otherwise. With
            ' SleeveSeam 6 no hem is added, even though this branch never draws a flared outline.
            Case 8
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "PuffShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "PuffElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "PuffMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "PuffLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Style 10 is in the hem pass's always-long list, so every cowl length gets NoCuffLong
            ' there unless the hem shape is 5 or 6. That list does not check SleeveSeam. A seam 6
            ' long cowl therefore gets FlaredSleeveLong here and still NoCuffLong there, while
            ' length 2 gives CowlElbow followed by NoCuffLong.
            Case 10
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "CowlShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "CowlElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "CowlMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        ' Only the long cowl sleeve switches to the flared outline for seam 6. The
                        ' shorter cowl lengths ignore SleeveSeam.
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveLong"
                        Else
                            sSymbolName = "CowlLong"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Pleated sleeves choose the overlay by armhole: 1 is classic, and 2 or 3 are casual.
            ' Any other armhole value places nothing for this style, not even the base outline.
            Case 11
                ' The armhole is tested before the length, the reverse of styles 6, 9 and 16.
                ' ArmholeType 0 therefore leaves style 11 with no body symbol at all. The seam,
                ' placket and hem passes still run for it, so it can still receive a dart, a
                ' placket, a hem and a cuff.
                Select Case udtStyle.ArmholeType
                    Case 1                      'classic armhole
                        Select Case lSleeveLenOption
                            Case 1
                                If udtStyle.SleeveSeam = 6 Then
                                    sSymbolName = "FlaredSleeveShort"
                                Else
                                    sSymbolName = "SetInShort"
                                End If
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                ' The pleat overlay is placed after the base outline of the same
                                ' length.
                                sSymbolName = "ClassicPleatedShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                If udtStyle.SleeveSeam = 6 Then
                                    sSymbolName = "FlaredSleeveElbow"
                                Else
                                    sSymbolName = "SetInElbow"
                                End If
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "ClassicPleatedElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                If udtStyle.SleeveSeam = 6 Then
                                    ' With seam 6, the three-quarter length uses FlaredThreeQtr
                                    ' here. Styles 2, 3, 6, 9 and 16 use FlaredSleeveMed for the
                                    ' same case.
                                    sSymbolName = "FlaredThreeQtr"
                                Else
                                    sSymbolName = "SetInMed"
                                End If
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "ClassicPleatedThreeQtr"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                If udtStyle.SleeveSeam = 6 Then
                                    sSymbolName = "FlaredSleeveLong"
                                Else
                                    sSymbolName = "SetInLong"
                                End If
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "ClassicPleatedLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select
                    ' The casual table repeats the classic one symbol for symbol, except for the
                    ' Casual overlay names. A change to the base outlines or to the seam 6 test
                    ' must be made in both tables. A style 11 sleeve with hem shape 4 also gets a
                    ' PleatedHem symbol from the hem pass on top of its pleat overlay.
                    Case 2, 3                      'casual armhole
                        Select Case lSleeveLenOption
                            Case 1
                                If udtStyle.SleeveSeam = 6 Then
                                    sSymbolName = "FlaredSleeveShort"
                                Else
                                    sSymbolName = "SetInShort"
                                End If
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "CasualPleatedShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                If udtStyle.SleeveSeam = 6 Then
                                    sSymbolName = "FlaredSleeveElbow"
                                Else
                                    sSymbolName = "SetInElbow"
                                End If
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "CasualPleatedElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                If udtStyle.SleeveSeam = 6 Then
                                    sSymbolName = "FlaredThreeQtr"
                                Else
                                    sSymbolName = "SetInMed"
                                End If
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "CasualPleatedThreeQtr"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                If udtStyle.SleeveSeam = 6 Then
                                    sSymbolName = "FlaredSleeveLong"
                                Else
                                    sSymbolName = "SetInLong"
                                End If
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "CasualPleatedLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select
                End Select

            ' Slit sleeves place a left and right pair for each length and go through the generic
            ' hem branch. Example: length 4 with SleeveSeam 0, SleeveCuff 0 and hem shape 0 gives
            ' SlitLongL, SlitLongR and then NoCuffLong. The empty Case 0 of the cuff Select then
            ' adds nothing further.
            Case 36
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "SlitShortL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "SlitShortR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "SlitElbowL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "SlitElbowR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "SlitMedL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "SlitMedR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "SlitLongL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "SlitLongR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Styles 12 and 13 place the same circle symbols here, and both are in the
            ' built-in-hem list below. The two styles behave identically in every pass of this
            ' method.
            Case 12
                ' A circle sleeve of length 2 is drawn as CircleElbow alone in this pass. Any edit
                ' to this table must be repeated in the style 13 table, or the two styles will
                ' stop matching.
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "CircleShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "CircleElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "CircleMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "CircleLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Unlike style 49, style 28 follows the length option for its half-circle pieces.
            Case 28
                ' Style 28 is in the built-in-hem list. In the generic hem branch, only gathers,
                ' pleats and the cuff can follow these half-circle pieces, all of the same length
                ' as the pieces chosen here.
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "HalfCircleShortL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "HalfCircleShortR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "HalfCircleElbowL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "HalfCircleElbowR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "HalfCircleMedL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "HalfCircleMedR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "HalfCircleLongL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "HalfCircleLongR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            Case 13
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "CircleShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "CircleElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "CircleMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "CircleLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Juliet has a single symbol whatever the length. In the hem pass, style 14 is in the
            ' always-long list, so any hem shape other than 5 and 6 adds NoCuffLong, even when the
            ' length option is short.
            Case 14
                sSymbolName = "Juliet"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

            ' The right point is placed before the left. Style 35 is in no hem-pass list, so it
            ' takes the generic branch. There its hem follows the length option, even though the
            ' body symbols here do not.
            Case 35
                'Side Seam Point Right
                sSymbolName = "JulietPointedR"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                'Side Seam Point Left
                sSymbolName = "JulietPointedL"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

            ' Style 15 draws the set-in outline for every length, then shirring and a wrist dart
            ' only for lengths 3 and 4. If SleeveSeam is also 4, the seam pass below places the
            ' same WristDart symbol a second time.
            Case 15
                ' The first Select draws the base outline for lengths 1 to 4 and ignores
                ' SleeveSeam, so seam 6 still yields a set-in outline for style 15. Because the
                ' second Select is separate, shirring and the wrist dart are added after the
                ' outline, and only at lengths 3 and 4.
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "SetInShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "SetInMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "SetInLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select
                Select Case lSleeveLenOption
                    Case 3
                        'back wrist dart left
                        sSymbolName = "ShirredMedL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        'back wrist dart right
                        sSymbolName = "ShirredMedR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        ' This wrist dart does not depend on SleeveSeam. It is placed for every
                        ' style 15 sleeve of length 3, after both shirred pieces.
                        sSymbolName = "WristDartThreeQtr"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    ' The long length places the right shirred piece before the left, the reverse
                    ' of length 3.
                    Case 4
                        'back wrist dart right
                        sSymbolName = "ShirredLongR"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        'back wrist dart left
                        sSymbolName = "ShirredLongL"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "WristDartLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Style 17 uses plain set-in outlines and never consults SleeveSeam.
            Case 17
                ' Style 17 reaches the generic hem branch. With SleeveSeam 6 it keeps its set-in
                ' outline here, yet it gets no straight or no-cuff hem there. Gathers, pleats and
                ' a cuff can still follow.
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "SetInShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "SetInMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "SetInLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select
            ' Style 18 uses one symbol whatever the length. In the hem pass it is in the
            ' always-long list, so a hem shape other than 5 or 6 adds NoCuffLong after it.
            Case 18
                sSymbolName = "LegOMutton"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

            ' Lantern sleeves follow the length option. Style 19 is not in the built-in-hem list,
            ' so it also receives the generic straight or no-cuff hem of the same length unless
            ' SleeveSeam is 6.
            Case 19
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "LanternShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "LanternElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "LanternMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "LanternLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Ruffle (style 25) and the short flange pair (style 37) are both in the built-in-hem
            ' list, so neither gets a separate hem symbol from the hem pass. Both still accept a
            ' cuff when the hem shape is not 5 or 6.
            Case 25
                sSymbolName = "Ruffle"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
            ' The left flange is placed before the right. No length test is made, so the same two
            ' symbols appear for every length option.
            Case 37
                'short flange
                'left side
                sSymbolName = "ShortFlangeL"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                'right side
                sSymbolName = "ShortFlangeR"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

            ' Styles 20 and 21 share one mapping: set-in outlines, with the flared outline only
            ' for a long sleeve on seam 6.
            Case 20
                ' Worked example with SleeveSeam 6: length 4 gives FlaredSleeveLong, while length
                ' 3 gives SetInMed. In the hem pass, seam 6 suppresses the hem for both lengths,
                ' because style 20 reaches the generic branch.
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "SetInShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "SetInMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveLong"
                        Else
                            sSymbolName = "SetInLong"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' An edit to this table must also be made in style 20 and in the Shrug branch of style
            ' 22, which place the same symbols under the same conditions.
            Case 21
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "SetInShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "SetInMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        If udtStyle.SleeveSeam = 6 Then
                            sSymbolName = "FlaredSleeveLong"
                        Else
                            sSymbolName = "SetInLong"
                        End If
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

                End Select

            Case 22
                ' Only a StyleName equal to Shrug gets the set-in outlines. Any other name with
                ' style 22 draws the kimono outlines, exactly as style 23 does.
                If udtStyle.StyleName = "Shrug" Then
                    ' The Shrug branch matches style 20's table exactly, including the seam 6 test
                    ' on the long sleeve only.
                    Select Case lSleeveLenOption
                        Case 1
                            sSymbolName = "SetInShort"
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        Case 2
                            sSymbolName = "SetInElbow"
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        Case 3
                            sSymbolName = "SetInMed"
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        Case 4
                            If udtStyle.SleeveSeam = 6 Then
                                sSymbolName = "FlaredSleeveLong"
                            Else
                                sSymbolName = "SetInLong"
                            End If
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    End Select
                Else
                    ' The kimono branch never consults SleeveSeam, so seam 6 keeps KimonoLong
                    ' here. The hem pass still drops the straight or no-cuff hem for seam 6,
                    ' because style 22 reaches its generic branch.
                    Select Case lSleeveLenOption
                        Case 1
                            sSymbolName = "KimonoShort"
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        Case 2
                            sSymbolName = "KimonoElbow"
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        Case 3
                            sSymbolName = "KimonoMed"
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        Case 4
                            sSymbolName = "KimonoLong"
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    End Select
                End If

            ' Style 23 has no StyleName test, so its kimono outlines never depend on the name. An
            ' edit to the kimono symbols must be made both here and in the non-Shrug branch of
            ' style 22.
            Case 23
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "KimonoShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "KimonoElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "KimonoMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "KimonoLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

                End Select

            ' Flange sleeves pair a set-in outline with a flange overlay of the same length.
            ' SleeveSeam is not consulted, so seam 6 keeps the set-in outline.
            Case 29
                ' Each length places the set-in outline first and the flange overlay after it.
                ' Style 29 also reaches the generic hem branch, so the flange is followed by a
                ' straight or no-cuff hem unless SleeveSeam is 6.
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "SetInShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "FlangeShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "FlangeElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "SetInMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "FlangeMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "SetInLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "FlangeLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Style 30 always uses the flared outline and never consults SleeveSeam. Fit-flare
            ' exists only for lengths 3 and 4, and hem shape 3 adds FitGathers here. The hem pass
            ' skips its own gathers for style 30, so at lengths 1 and 2 a style 30 sleeve gets no
            ' gathers from either place.
            Case 30
                ' Worked example: length 4 with hem shape 3 places FlaredSleeveLong, FitFlareLong
                ' and FitGathersLong here. The hem pass then adds neither a style hem, because 30
                ' is in the built-in list, nor GathersLong, because of its style 30 exception.
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "FlaredSleeveShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "FlaredSleeveElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "FlaredSleeveMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "FitFlareThreeQtr"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        ' Hem shape 3 adds fit gathers on top of the fit-flare overlay. Other hem
                        ' shapes leave the fit-flare alone.
                        If udtStyle.SleeveHemShape = 3 Then
                            sSymbolName = "FitGathersThreeQtr"
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End If
                    Case 4
                        sSymbolName = "FlaredSleeveLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        sSymbolName = "FitFlareLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        If udtStyle.SleeveHemShape = 3 Then
                            sSymbolName = "FitGathersLong"
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End If
                End Select

            ' Styles 32 and 33 always draw the long set-in sleeve and ignore the length option.
            ' ArmholeType 1 or 2 adds the two-piece overlay, and other values add nothing.
            Case 32
                ' Style 32 places SetInLong even when the length option is short, and the hem pass
                ' gives it NoCuffLong. Only the seam, placket, hem-shape and cuff passes follow
                ' the length option. For example, length 1 with SleeveCuff 1 ends with
                ' BarrelCuffShort on a long outline.
                sSymbolName = "SetInLong"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                'Sleeve wrist dart
                Select Case udtStyle.ArmholeType
                    Case 1       'classic armhole
                        sSymbolName = "ClassicTwoPcLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "CasualTwoPcLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            Case 33
                ' Style 33 matches style 32 here and shares its entry in the hem pass's
                ' always-long list, so the two styles place the same symbols in every pass. An
                ' edit to either one must be repeated in the other.
                sSymbolName = "SetInLong"
                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                'sleeve wrist dart
                Select Case udtStyle.ArmholeType
                    Case 1        'classic armhole
                        sSymbolName = "ClassicTwoPcLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "CasualTwoPcLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select

            ' Flared gored sleeves exist only as armhole-specific symbols: 1 is classic, and 2 or
            ' 3 are casual. Another armhole value places nothing for this style.
            Case 34
                ' Unlike style 11, style 34 places no separate set-in or flared outline; the gored
                ' symbol is the whole body. Style 34 is also in the built-in-hem list. The classic
                ' three-quarter symbol is named with 3Qtr, while the casual one uses ThreeQtr.
                Select Case udtStyle.ArmholeType
                    Case 1        'classic armhole
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "ClassicFlaredGoredShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "ClassicFlaredGoredElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "ClassicFlaredGored3Qtr"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "ClassicFlaredGoredLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select
                    Case 2, 3        'casual armhole
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "CasualFlaredGoredShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "CasualFlaredGoredElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "CasualFlaredGoredThreeQtr"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "CasualFlaredGoredLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select
                End Select
        End Select

        'wrist dart  need to know armhole hi lo & armhole rnd also
        Select Case udtStyle.SleeveSeam
            ' Seam darts run for every sleeve style, and only three-quarter and long lengths have
            ' a dart symbol. Seam 4 places a wrist dart and seam 5 an elbow dart. Other seam
            ' values add nothing here.
            Case 4
                ' These darts are added after, and independently of, the body symbol already
                ' placed. Example: style 5 at length 4 with SleeveSeam 4 gets BellLong followed by
                ' WristDartLong, even though style 5 never reads SleeveSeam in the body pass.
                Select Case lSleeveLenOption
                    Case 3
                        sSymbolName = "WristDartThreeQtr"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "WristDartLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select
            Case 5
                Select Case lSleeveLenOption
                    Case 3
                        sSymbolName = "ElbowDartThreeQtr"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "ElbowDartLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select
        End Select

        'sleeve placket
        If udtStyle.SleevePlacket > 0 Then                          'sleeve placket
            ' Any positive SleevePlacket draws the same pair, since the value beyond being above
            ' zero does not change the symbol. The right side is placed before the left. Zero or a
            ' negative value places no placket.
            Select Case lSleeveLenOption
                ' Worked example: SleevePlacket 2 at length 2 places PlacketElbowR then
                ' PlacketElbowL. The same placket value with length 0 places nothing, because the
                ' length Select has no match.
                Case 1
                    sSymbolName = "PlacketShortR"
                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    sSymbolName = "PlacketShortL"
                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                Case 2
                    sSymbolName = "PlacketElbowR"
                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    sSymbolName = "PlacketElbowL"
                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                Case 3
                    sSymbolName = "PlacketMedR"
                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    sSymbolName = "PlacketMedL"
                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                Case 4
                    sSymbolName = "PlacketLongR"
                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    sSymbolName = "PlacketLongL"
                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
            End Select
        End If

        'sleeve hem notches or extra shape
        Select Case udtStyle.SleeveHemShape
            ' Hem shapes 5 and 6 replace the whole Case Else section below. A notched or pointed
            ' hem therefore never gets the style hem, gathers, pleats or any cuff, even when
            ' SleeveCuff is set.
            Case 5
                ' Worked example: style 2 with hem shape 5, length 1 and SleeveCuff 1 gives
                ' SetInShort and NotchedHemShort only. No straight hem and no barrel cuff follow,
                ' and a length outside 1 to 4 leaves the hem pass empty.
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "NotchedHemShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "NotchesHemElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "NotchedHemMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "NotchedHemLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select
            ' Pointed hems use the same length mapping as notched ones. This Select is the last
            ' step of the method, so nothing is placed after a pointed hem.
            Case 6
                Select Case lSleeveLenOption
                    Case 1
                        sSymbolName = "PointedHemShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 2
                        sSymbolName = "PointedHemElbow"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 3
                        sSymbolName = "PointedHemMed"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                    Case 4
                        sSymbolName = "PointedHemLong"
                        PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                End Select


            ' Every hem shape other than 5 and 6 lands here, including 0. This branch places the
            ' style's own hem first, then gathers or pleats, then the cuff. The cuff Select sits
            ' inside it, so a cuff is drawn only when this branch runs.
            Case Else   'sleeve hem
                'some styles already have the hem included NoCuff, etc
                If Not udtStyle.SleeveStyle = -1 Then
                    ' Skipped only for SleeveStyle -1. In that case the style hem is left out, but
                    ' the gathers, pleats and cuff Selects after this block still run. A style
                    ' value with no body branch, other than 38, falls to this Select's Case Else
                    ' and gets a straight or no-cuff hem.
                    Select Case udtStyle.SleeveStyle
                        ' These styles carry their hem in the body symbol, so nothing is added
                        ' here. 38 is listed although the body pass has no branch for it. Such a
                        ' sleeve gets no body symbol and no style hem, but it can still get
                        ' gathers, pleats and a cuff.
                        Case 4, 5, 7, 12, 13, 25, 26, 27, 28, 30, 31, 34, 37, 38, 49

                        ' Style 15 gets a plain hem only at lengths 3 and 4, matching where its
                        ' shirring is drawn.
                        Case 15
                            ' For style 15 the plain hem is placed whatever SleeveCuff is. A style
                            ' 15 long sleeve with cuff 1 therefore gets NoCuffLong followed by
                            ' BarrelCuffLong, not the straight hem the generic branch would use.
                            Select Case lSleeveLenOption
                                Case 3
                                    sSymbolName = "NoCuffMed"
                                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                Case 4
                                    sSymbolName = "NoCuffLong"
                                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            End Select

                        ' These styles always receive the long no-cuff hem, regardless of the
                        ' length option.
                        Case 10, 14, 16, 18, 32, 33
                            ' This list checks neither SleeveSeam nor SleeveCuff. A seam 6 or
                            ' cuffed sleeve in these styles still gets NoCuffLong, followed by any
                            ' gathers, pleats and cuff of the selected length.
                            sSymbolName = "NoCuffLong"
                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)

                        ' Reached by every style not listed above, such as 2, 3, 6, 8, 9, 11, 17,
                        ' 19 to 23, 29, 35, 36, 39 and 41. Style values with no body branch and no
                        ' entry in the lists above reach it too.
                        Case Else
                            ' A seam 6 flared sleeve gets no separate hem symbol here, whatever
                            ' the cuff. Gathers, pleats and the cuff below are still placed for
                            ' it.
                            If Not udtStyle.SleeveSeam = 6 Then
                                ' A positive cuff code places the straight hem the cuff attaches
                                ' to. Zero or a negative code places the finished no-cuff hem
                                ' instead. The long straight hem is a right and left pair, while
                                ' the other lengths use one symbol.
                                If udtStyle.SleeveCuff > 0 Then
                                    ' Worked example: style 2 at length 4 with SleeveCuff 3 places
                                    ' StraightHemLongR then StraightHemLongL here. The cuff Select
                                    ' later adds KnitCuffLong.
                                    Select Case lSleeveLenOption
                                        Case 1
                                            sSymbolName = "StraightHemShort"
                                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                        Case 2
                                            sSymbolName = "StraightHemElbow"
                                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                        Case 3
                                            sSymbolName = "StraightHemMed"
                                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                        Case 4
                                            sSymbolName = "StraightHemLongR"
                                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                            sSymbolName = "StraightHemLongL"
                                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                    End Select
                                Else
                                    ' Worked example: SleeveCuff 0 at length 2 gives NoCuffElbow
                                    ' here and nothing from the cuff Select, whose Case 0 is
                                    ' empty. A negative cuff also gets NoCuffElbow here and
                                    ' matches no cuff Case.
                                    Select Case lSleeveLenOption
                                        Case 1
                                            sSymbolName = "NoCuffShort"
                                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                        Case 2
                                            sSymbolName = "NoCuffElbow"
                                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                        Case 3
                                            sSymbolName = "NoCuffMed"
                                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                        Case 4
                                            sSymbolName = "NoCuffLong"
                                            PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                    End Select

                                End If
                            End If
                    End Select
                End If
                ' Hem shape 3 adds gathers and 4 adds pleats. Other shapes add neither, but the
                ' cuff below is still drawn.
                Select Case udtStyle.SleeveHemShape
                    ' This Select sits outside the style check above, so it runs for every style,
                    ' including -1 and the built-in-hem styles. For example, style 5 at length 1
                    ' with hem shape 3 gets BellShort then GathersShort.
                    Case 3
                        ' Style 30 places its own FitGathers in the body pass, so the generic
                        ' gathers are left out for it. Removing this test would place two sets of
                        ' gathers at lengths 3 and 4.
                        If Not udtStyle.SleeveStyle = 30 Then
                            Select Case lSleeveLenOption
                                Case 1
                                    sSymbolName = "GathersShort"
                                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                Case 2
                                    sSymbolName = "GathersElbow"
                                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                Case 3
                                    sSymbolName = "GathersMed"
                                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                Case 4
                                    sSymbolName = "GathersLong"
                                    PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            End Select
                        End If

                    ' Pleats have no style exception. Style 30 with hem shape 4 at length 3 gets
                    ' FlaredSleeveMed, FitFlareThreeQtr and then PleatedHemMed. At lengths 1 and 2
                    ' it gets only the flared outline and the pleated hem.
                    Case 4
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "PleatedHemShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "PleatedHemElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "PleatedHemMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "PleatedHemLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select
                End Select

                'sleeve cuff
                Select Case udtStyle.SleeveCuff
                    ' Code 0 and any code without a branch add no cuff. Codes 1, 19, 12 and 13 all
                    ' place the barrel cuff, 2 and 14 the French cuff, 5 and 6 the flounce cuff,
                    ' and 11 and 15 the stand-out pair.
                    Case 0
                    ' Worked example: SleeveCuff 19 at length 3 places BarrelCuffMed, the same
                    ' symbol that codes 1, 12 and 13 give. A change to the barrel cuff names must
                    ' be made in all three tables.
                    Case 1, 19
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "BarrelCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "BarrelCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "BarrelCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "BarrelCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' French cuff codes 2 and 14 share one table, so both codes always place the
                    ' same symbol for a given length.
                    Case 2, 14
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "FrenchCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "FrenchCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "FrenchCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "FrenchCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' The short length uses BandCuffshort, while the other lengths use the knit
                    ' cuff symbols.
                    Case 3
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "BandCuffshort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "KnitCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "KnitCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "KnitCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Cuff code 4 is read independently of hem shape 4. A sleeve with both can
                    ' carry a PleatedHem symbol from the hem-shape Select and then a WesternCuff
                    ' symbol here.
                    Case 4
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "WesternCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "WesternCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "WesternCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "WesternCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Flounce codes 5 and 6 share one table. Cuff codes 5 and 6 are unrelated to
                    ' hem shapes 5 and 6, which prevent this Select from running at all.
                    Case 5, 6
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "FlounceCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "FlounceCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "FlounceCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "FlounceCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Roll-up cuffs map one symbol to each length, with the same Short, Elbow, Med
                    ' and Long naming as the other single-symbol cuffs.
                    Case 7
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "RollUpCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "RollUpCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "RollUpCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "RollUpCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Wing cuffs follow the same one-symbol-per-length pattern. A length outside 1
                    ' to 4 places no cuff, even though cuff code 9 is matched.
                    Case 9
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "WingCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "WingCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "WingCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "WingCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Handkerchief cuffs follow the same pattern, and there is no cuff code 10
                    ' exception for any sleeve style.
                    Case 10
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "HandkerchiefCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "HandkerchiefCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "HandkerchiefCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "HandkerchiefCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Stand-out cuffs are placed right then left, while the pleated and tie cuffs
                    ' below are placed left then right.
                    Case 11, 15
                        ' Worked example: code 11 or 15 at length 1 places StandOutCuffShortR then
                        ' StandOutCuffShortL, a pair rather than the single symbol most cuffs use.
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "StandOutCuffShortR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "StandOutCuffShortL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "StandOutCuffElbowR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "StandOutCuffElbowL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "StandOutCuffMedR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "StandOutCuffMedL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "StandOutCuffLongR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "StandOutCuffLongL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Code 12 has its own copy of the barrel cuff table, matching the one for
                    ' codes 1 and 19.
                    Case 12
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "BarrelCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "BarrelCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "BarrelCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "BarrelCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Code 13 is a third copy of the same barrel cuff table. Since every Case
                    ' value in this Select is distinct, the order of the Case clauses does not
                    ' change which one matches.
                    Case 13
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "BarrelCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "BarrelCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "BarrelCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "BarrelCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Rib cuffs, code 8, follow the single-symbol-per-length pattern.
                    Case 8
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "RibCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "RibCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "RibCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "RibCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Ruffle cuff code 16 is unrelated to sleeve style 25. A style 25 sleeve with
                    ' cuff 16 gets Ruffle from the body pass and a RuffleCuff symbol of its length
                    ' here.
                    Case 16
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "RuffleCuffShort"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "RuffleCuffElbow"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "RuffleCuffMed"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "RuffleCuffLong"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Pleated cuffs place a left and right pair. A style 11 sleeve with hem shape
                    ' 4 and cuff 18 can carry a pleat overlay, a PleatedHem and this pleated cuff
                    ' pair together.
                    Case 18
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "PleatedCuffShortL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "PleatedCuffShortR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "PleatedCuffElbowL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "PleatedCuffElbowR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "PleatedCuffMedL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "PleatedCuffMedR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "PleatedCuffLongL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "PleatedCuffLongR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                    ' Tie cuffs, code 17, are the last Case. A positive code with no Case, such as
                    ' 20, gets a straight hem from the generic branch above but no cuff symbol
                    ' here.
                    Case 17
                        Select Case lSleeveLenOption
                            Case 1
                                sSymbolName = "TieCuffShortL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "TieCuffShortR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 2
                                sSymbolName = "TieCuffElbowL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "TieCuffElbowR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 3
                                sSymbolName = "TieCuffMedL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "TieCuffMedR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                            Case 4
                                sSymbolName = "TieCuffLongL"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                                sSymbolName = "TieCuffLongR"
                                PlaceBackDrawingSymbolBP(sSymbolName, CurvePoint)
                        End Select

                End Select
        End Select
    End Sub

End Module
