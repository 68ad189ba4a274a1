Partial Module modCDrawings

    ''' <summary>
    ''' Picks the sleeve drawing symbols for the current udtStyle and places each one at dpP0. It
    ''' runs in three passes: the sleeve body by SleeveStyle, then the hem by SleeveHemShape, then
    ''' gathers or godet and the cuff. Every symbol shares the one anchor dpP0, and SymbolName is
    ''' module-level, so after this runs it holds the last name placed. For example, style 2, length
    ''' 4, seam 1, hem 1 and cuff 1 places SetInLong, then StraightHemLongR and StraightHemLongL,
    ''' then BarrelCuffLong.
    ''' </summary>
    Private Sub GetSleeveDrawing()

        ' iSlvLength is 1 short, 2 elbow, 3 med (three-quarter), or 4 long. Any other value places
        ' nothing in the branches keyed by length, while symbols placed regardless of length, such
        ' as DartedCap, Cap or Petal, are still drawn.
        iSlvLength = udtStyle.SleeveLenOption

        '~~> Sleeve Style
        Select Case udtStyle.SleeveStyle
            ' When SleeveSeam is 6, the flared outline of the same length is used. Any other seam
            ' value uses the set-in outline.
            Case 2 ' set in
                ' The outer Select tests the length and the inner one tests SleeveSeam, so each
                ' length picks one of two names. For example, length 3 with seam 6 gives
                ' FlaredSleeveMed, and length 3 with seam 0 gives SetInMed. A length outside 1 to
                ' 4 matches no Case, so this style places no body symbol at all. What follows then
                ' depends only on the hem, gathers and cuff passes, and those are also keyed by
                ' length.
                Select Case iSlvLength
                    Case 1
                        ' SleeveSeam is compared only with 6. Zero, negative numbers and every
                        ' other code fall to Case Else and get the set-in outline, so a new seam
                        ' code that needs its own outline must be added as its own Case here and
                        ' in every other style that tests the seam.
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShort"
                                ' The call receives SymbolName rather than a literal, so the
                                ' assignment must come first. Swapping the two lines would place
                                ' whatever name the previous step left in SymbolName, or a stale
                                ' name from an earlier call of this method.
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' With seam 6 the flared outline also closes the hem, because PointMarks adds
                    ' no hem mark for seam 6. For example, style 2, length 4, seam 6, hem 1 and
                    ' cuff 1 places FlaredSleeveLong and then BarrelCuffLong, with no straight-hem
                    ' symbols between them.
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' The flange is drawn as a set-in outline with a flange overlay of the same length.
            ' SleeveSeam is not consulted for this style.
            Case 29 ' flange
                ' Each length places two symbols at the same anchor: first the outline, then the
                ' overlay. Style 29 is in none of the jump lists of the hem pass, so it falls
                ' through to PointMarks. There seam 6 still suppresses the hem mark, even though
                ' this body pass ignores the seam. For example, length 1, seam 6 and cuff 0 places
                ' SetInShort and FlangeShort but no NoCuffShort.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' SymbolName is reassigned between the two calls, so after this branch it
                        ' holds the flange name, not the outline name.
                        SymbolName = "FlangeShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' DartedCap is placed for every length, even one outside 1 to 4, before the outline
            ' for that length.
            Case 3 ' darted cap
                ' DartedCap is placed before the length is tested. For example, style 3 with
                ' length 7 places DartedCap. PointMarks then matches no length, and the gathers
                ' and cuff passes are keyed by length too, so DartedCap is the whole drawing.
                SymbolName = "DartedCap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' This inner choice is the same two-way choice as in style 2; the extra DartedCap
                ' is the only difference in this pass. Style 3 also jumps to PointMarks in the hem
                ' pass, as styles 2 and 6 do.
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case 4 ' petal
                ' One symbol serves every length. Style 4 is in the GetCuff list, so no
                ' straight-hem or no-cuff mark is added, but the cuff pass still picks by length.
                ' For example, cuff 2 with length 3 places Petal and then FrenchCuffMed.
                SymbolName = "Petal"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case 5 ' bell
                ' One name per length, and SleeveSeam is not consulted. Style 5 is in the GetCuff
                ' list, so a seam of 6 changes nothing for it, unlike the styles that reach
                ' PointMarks.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "BellShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BellElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BellMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BellLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 26 ' bishop
                ' The bishop outlines follow the same one-name-per-length pattern as bell. Style
                ' 26 is also in the GetCuff list, so any cuff attaches straight to these outlines
                ' without a hem mark.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "BishopShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BishopElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "BishopMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BishopLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' This style draws exactly what style 2 draws.
            Case 6
                ' The hem pass also sends styles 2 and 6 through the same jump to PointMarks, so
                ' the whole drawing is identical for both. Changing the body branch or the jump
                ' list for one of them without the other ends that match.
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case 31 ' short Cap
                ' One symbol for any length. Style 31 is in the GetCuff list, so with cuff 0 and
                ' hem 1 the ShortCap symbol is the whole drawing.
                SymbolName = "ShortCap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case 7 ' cap
                ' Like ShortCap, the cap ignores length in this pass. Style 7 is in the GetCuff
                ' list, so only gathers, a godet or a cuff can follow it.
                SymbolName = "Cap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' The cap is drawn first and then the cut-on-cap overlay.
            Case 27 ' cap with cut on cap
                ' Style 27 is also in the GetCuff list, so after these two symbols only the
                ' gathers, godet and cuff passes can add anything.
                SymbolName = "Cap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CutOnCap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case 8 ' puff
                ' Style 8 is named in none of the hem-pass lists, so it falls through to
                ' PointMarks and gets a hem mark. For example, length 2, seam 0, hem 1 and cuff 0
                ' places PuffElbow and then NoCuffElbow.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "PuffShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PuffElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PuffMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PuffLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 10 ' cowl
                ' Style 10 belongs to the group that places NoCuffLong and jumps to NoCuff before
                ' the seam test at PointMarks. So length 4 with seam 6 places FlaredSleeveLong and
                ' then NoCuffLong, while style 2 with the same inputs adds no hem mark.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CowlShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CowlElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CowlMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' For this style, seam 6 changes only the long sleeve. Short, elbow and med
                    ' always use the cowl outlines.
                    Case 4
                        ' The seam test sits under length 4 alone. At lengths 1 to 3, seam 6
                        ' changes nothing in this pass.
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CowlLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case 9 'set in
                ' This style never reads SleeveSeam here, but it falls through to PointMarks,
                ' where seam 6 removes the hem mark. For example, length 1, seam 6 and cuff 0
                ' places SetInShort alone, which is a set-in outline with neither a flared body
                ' nor a no-cuff mark.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 11
                ' The pleated sleeve needs ArmholeType 1 for Classic, or 2 or 3 for Casual. Any
                ' other armhole type places no body symbol for this style.
                Select Case udtStyle.ArmholeType
                    ' Each length places a body outline and then a pleat overlay. The outline is
                    ' flared or set-in by seam, as in style 2. Style 11 is sent to PointMarks by
                    ' an explicit jump, so its hem mark follows the same seam and cuff rules as
                    ' style 2.
                    Case 1
                        Select Case iSlvLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The overlay comes after the inner End Select, so it is placed
                                ' after either outline, flared or set-in. Moving it inside one
                                ' seam branch would drop the pleats for the other.
                                SymbolName = "ClassicPleatedShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        ' At length 3 with seam 6, this style uses FlaredThreeQtr,
                                        ' not the FlaredSleeveMed used by the other styles.
                                        SymbolName = "FlaredThreeQtr"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMed"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The overlay at this length takes the ThreeQtr name, matching the
                                ' flared outline chosen above rather than the Med naming of the
                                ' set-in one.
                                SymbolName = "ClassicPleatedThreeQtr"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "ClassicPleatedLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The Casual branch has the same structure as the Classic one; only the
                    ' overlay names differ. With an ArmholeType outside 1 to 3 no body is drawn,
                    ' but PointMarks still places a hem mark. For example, armhole 0, length 2,
                    ' seam 0 and cuff 1 gives StraightHemElbow and then BarrelCuffElbow.
                    Case 2, 3
                        Select Case iSlvLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbow"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredThreeQtr"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMed"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedThreeQtr"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                SymbolName = "CasualPleatedLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case 12 ' circle
                ' Style 12 is in the GetCuff list, so no hem mark follows the circle outline. Any
                ' cuff is placed directly after it, or after gathers or a godet if the hem shape
                ' asks for them.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CircleShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CircleElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CircleMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "CircleLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The half circle is drawn as a left and a right symbol at each length. The slit below
            ' is drawn the same way.
            Case 28 'halfcircle
                ' The L symbol is placed before the R one at every length. Style 28 is in the
                ' GetCuff list, so unlike the slit below it gets no straight-hem or no-cuff mark.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "HalfCircleShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HalfCircleShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "HalfCircleElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HalfCircleElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "HalfCircleMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HalfCircleMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "HalfCircleLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HalfCircleLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 36 'slit
                ' Style 36 is in none of the hem-pass lists and falls through to PointMarks. For
                ' example, length 4, seam 0, hem 1 and cuff 1 places SlitLongL, SlitLongR,
                ' StraightHemLongR, StraightHemLongL and then BarrelCuffLong.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SlitShortL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SlitShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SlitElbowL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SlitElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SlitMedL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SlitMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SlitLongL"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SlitLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' This style draws the same circle outlines as style 12.
            Case 13 ' princess
                ' Styles 12 and 13 also share the GetCuff jump and have no other special case, so
                ' every combination of inputs gives them the same symbols in the same order.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CircleShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CircleElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CircleMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "CircleLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 14
                ' One symbol for every length, yet style 14 is in the NoCuffLong group of the hem
                ' pass, and the cuff pass still goes by length. For example, length 1, hem 1 and
                ' cuff 2 places Juliet, NoCuffLong and then FrenchCuffShort.
                SymbolName = "Juliet"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' This style places both pointed halves regardless of length.
            Case 35
                ' R is placed before L, the reverse of the half circle and slit order. Style 35 is
                ' not named in the hem pass, so it reaches PointMarks. For example, length 2, seam
                ' 0 and cuff 0 places JulietPointedR, JulietPointedL and then NoCuffElbow.
                SymbolName = "JulietPointedR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "JulietPointedL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Styles 15, 16 and 17 draw the same set-in outlines and differ only in the hem pass.
            Case 15
                ' Even with a cuff, style 15 gets a no-cuff mark rather than a straight hem,
                ' because its hem branch never reads SleeveCuff. For example, length 3, hem 1 and
                ' cuff 1 places SetInMed, NoCuffMed and then BarrelCuffMed.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 16
                ' This body branch is the same as in style 15. In the hem pass, style 16 is in the
                ' NoCuffLong group, so it gets NoCuffLong at every length, not just Med and Long.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 17
                ' This body branch is the same as in styles 15 and 16. Style 17, however, is sent
                ' to PointMarks, so its hem mark follows SleeveSeam and SleeveCuff as it does for
                ' style 2.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 18
                ' One symbol for every length. Style 18 is in the NoCuffLong group, so NoCuffLong
                ' follows it whatever the length or cuff.
                SymbolName = "LegOMutton"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case 19
                ' Style 19 is not named in the hem pass and falls through to PointMarks, so a
                ' lantern outline gets a straight-hem or no-cuff mark unless the seam is 6.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "LanternShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "LanternElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "LanternMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "LanternLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 25
                ' One symbol for every length. Style 25 is in the GetCuff list, so only gathers, a
                ' godet or a cuff can follow.
                SymbolName = "Ruffle"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case 37
                ' L is placed before R. Style 37 is in the GetCuff list, so no hem mark is added,
                ' while the cuff pass still picks by iSlvLength even though these two symbols do
                ' not depend on it.
                SymbolName = "ShortFlangeL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ShortFlangeR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case 20
                ' Style 20 falls through to PointMarks, and the seam test there does not look at
                ' length. At lengths 1 to 3, seam 6 therefore keeps the set-in outline and still
                ' drops the hem mark. For example, length 2, seam 6 and cuff 0 places SetInElbow
                ' alone.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        ' For styles 20, 21 and the Shrug, seam 6 changes only the long sleeve.
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case 21
                ' This branch is symbol for symbol the same as style 20, and style 21 reaches
                ' PointMarks in the same way, so the two styles draw alike.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case 22

                ' The match on StyleName is exact, so only a style named "Shrug" gets set-in
                ' outlines. Every other name under this style gets the kimono outlines.
                Select Case udtStyle.StyleName
                    ' This branch matches style 20 and style 21, and style 22 also falls through
                    ' to PointMarks, so a style named Shrug draws exactly as style 20 does.
                    Case "Shrug"
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "SetInShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "SetInElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SetInMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' The kimono branch matches style 23 symbol for symbol, and both styles reach
                    ' PointMarks, so a non-Shrug style 22 draws exactly as style 23 does.
                    Case Else
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "KimonoShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "KimonoElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "KimonoMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "KimonoLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            Case 23
                ' SleeveSeam plays no part in this body pass, but the style falls through to
                ' PointMarks, where seam 6 still suppresses the straight-hem or no-cuff mark after
                ' the kimono outline.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "KimonoShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "KimonoElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "KimonoMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "KimonoLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 24 ' peasant
                ' Style 24 is in the GetCuff list, so the peasant outline gets no hem mark; a
                ' cuff, if any, attaches directly.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "PeasantShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PeasantElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PeasantMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PeasantLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Style 30 ignores SleeveSeam and always starts from the flared outline. Only lengths
            ' 3 and 4 add a fitted flare overlay.
            Case 30
                ' Style 30 is in the GetCuff list, so no hem mark follows. For example, length 4,
                ' hem 3 and cuff 1 places FlaredSleeveLong, FitFlareLong, FitGathersLong and then
                ' BarrelCuffLong. The gathers pass is skipped for this style.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "FlaredSleeveShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FlaredSleeveElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "FlaredSleeveMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' The fitted flare overlay is placed after the flared outline and before
                        ' the fit gathers. With hem 5 or 6, the notched or pointed hem is added by
                        ' the hem pass instead of any gathers.
                        SymbolName = "FitFlareThreeQtr"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' These are the gathers that replace the general gathers pass for style 30
                        ' at these lengths.
                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersThreeQtr"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 4
                        SymbolName = "FlaredSleeveLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

            ' This style always draws the long outline, whatever iSlvLength is. Style 33 does the
            ' same.
            Case 32
                ' Both symbols ignore iSlvLength, but the hem pass adds NoCuffLong and the cuff
                ' pass still picks by length. For example, length 2 with cuff 1 places SetInLong,
                ' TwoPcFrontLong, NoCuffLong and then BarrelCuffElbow.
                SymbolName = "SetInLong"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "TwoPcFrontLong"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case 33
                ' ArmholeType 1 gives the Classic three-piece sleeve and 2 or 3 gives the Casual
                ' one. Any other armhole type draws only what the hem and cuff passes add.
                Select Case udtStyle.ArmholeType
                    ' Each branch places the long set-in outline before its three-piece overlay.
                    ' Style 33 is in the NoCuffLong group of the hem pass, as style 32 is.
                    Case 1
                        SymbolName = "SetInLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ClassicThreePcLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2, 3
                        SymbolName = "SetInLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CasualThreePcLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 34
                ' The gored flare sleeve has no separate body outline. The gored symbol alone
                ' draws the sleeve, Classic for ArmholeType 1 and Casual for 2 or 3.
                Select Case udtStyle.ArmholeType
                    ' Style 34 is in the GetCuff list, so no hem mark is added. With ArmholeType
                    ' outside 1 to 3 only the gathers, godet and cuff passes can draw anything,
                    ' and those still go by length.
                    Case 1
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "ClassicFlaredGoredShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ClassicFlaredGoredElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ClassicFlaredGored3Qtr"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "ClassicFlaredGoredLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2, 3
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "CasualFlaredGoredShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "CasualFlaredGoredElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "CasualFlaredGoredThreeQtr"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "CasualFlaredGoredLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Style 1 places no body symbol. In the hem pass it goes straight to the cuff.
            Case 1

        End Select

        '~~> Hem
        Select Case udtStyle.SleeveHemShape
            ' Notched and pointed hems end the drawing here. The gathers, godet and cuff passes
            ' sit inside the Case Else below, so neither a cuff nor gathers are drawn for hem
            ' shapes 5 and 6, whatever SleeveCuff holds.
            Case 5 ' notched
                ' This pass runs after the body pass has finished, so the hem symbol is placed
                ' after the whole body. For example, style 8 with length 1, hem 5 and cuff 1
                ' places PuffShort and then NotchedHemShort, and the cuff is dropped.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "NotchedHemShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "NotchesHemElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "NotchedHemMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "NotchedHemLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Like the notched hem, the pointed hem ends the drawing, so no gathers and no cuff
            ' follow for it.
            Case 6 ' pointed
                ' The pointed hem follows the same length-by-length pattern as the notched hem. A
                ' length outside 1 to 4 leaves only the body symbols.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "PointedHemShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PointedHemElbow"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PointedHemMed"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "PointedHemLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Every hem shape other than 5 and 6 comes here, including 3 (gathers) and 7 (godet).
            ' The hem marks come first, then the gathers or godet pass, then the cuff pass.
            Case Else
                ' A SleeveStyle of -1 skips only the hem-end marks (straight hem or no-cuff). The
                ' gathers, godet and cuff passes after End If still run for it.
                If udtStyle.SleeveStyle <> -1 Then
                    ' The first list that contains the style decides the jump. A style in neither
                    ' list falls to the If chain below, which handles 15 and the NoCuffLong group
                    ' before everything else reaches PointMarks.
                    Select Case udtStyle.SleeveStyle
                        ' These styles get no straight-hem or no-cuff mark and go straight to the
                        ' cuff. Style 1 also gets no body symbol, so with cuff 0 and hem 1 it
                        ' draws nothing at all.
                        Case 1, 4, 5, 7, 12, 13, 24, 25, 26, 27, 28, 30, 31, 34, 37
                            ' The GoTo target lies inside this same If block, just before End If,
                            ' so the jump skips both the style-specific no-cuff marks and
                            ' PointMarks. The gathers, godet and cuff passes then run as usual.
                            GoTo GetCuff
                        ' These styles go straight to the hem marks, where seam 6, cuff or no cuff
                        ' decides the symbol.
                        Case 2, 3, 6
                            ' This jump bypasses the style 15 and NoCuffLong checks below, so for
                            ' these three styles the hem mark depends only on SleeveSeam,
                            ' SleeveCuff and length.
                            GoTo PointMarks
                    End Select

                    '15-sleeveless; 16-strapless; 17- spaghetti

                    '10-Cowl; 14-Juliet; 16-Strapless; 18-leg-o-mutton
                    If udtStyle.SleeveStyle = 15 Then
                        ' For style 15, only the Med and Long lengths get a no-cuff mark. Short
                        ' and elbow get nothing here, and the jump to NoCuff still skips the
                        ' straight-hem marks for them.
                        Select Case iSlvLength
                            ' iSlvLength decides the mark here, and SleeveCuff and SleeveSeam are
                            ' not read, so a cuff value does not turn this into a straight hem.
                            Case 3
                                SymbolName = "NoCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "NoCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' Jumping to NoCuff skips PointMarks entirely, so a seam of 6 does not
                        ' suppress the no-cuff mark for style 15 as it would for styles that reach
                        ' PointMarks.
                        GoTo NoCuff
                    ElseIf udtStyle.SleeveStyle = 10 Or udtStyle.SleeveStyle = 14 _
                               Or udtStyle.SleeveStyle = 16 Or udtStyle.SleeveStyle = 18 _
                               Or udtStyle.SleeveStyle = 32 Or udtStyle.SleeveStyle = 33 Then
                        ' NoCuffLong is placed for these styles whatever iSlvLength is. For
                        ' example, cowl at elbow length (style 10, length 2) places CowlElbow and
                        ' then NoCuffLong.
                        SymbolName = "NoCuffLong"
                        ' The symbol is placed before the jump, and neither SleeveSeam nor
                        ' SleeveCuff is read, so these styles get NoCuffLong even with seam 6 or
                        ' with a cuff.
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        GoTo NoCuff
                    Else
                        ' Only the styles not caught by the earlier lists, style 15 or the
                        ' NoCuffLong group get this far.
                        Select Case udtStyle.SleeveStyle
                            ' Styles 12 and 13 never reach this line because the first Select
                            ' already sent them to GetCuff. Any style not named in this block,
                            ' such as 8, 9, 19 to 23, 29, 35 or 36, also reaches PointMarks,
                            ' because the label follows directly.
                            Case 11, 12, 13, 17
                                GoTo PointMarks
                        End Select
                    End If

' This is reached by styles 2, 3 and 6 through the jump, by 11 and 17 through the jump, and by
' every style not handled above by falling through.
PointMarks:

                    ' A seam of 6 places no hem mark here. The flared body symbols chosen in the
                    ' first pass already end the sleeve, so no straight-hem or no-cuff symbol is
                    ' added.
                    If udtStyle.SleeveSeam = 6 Then
                        'these reqire flares w/seam in front
                    ElseIf udtStyle.SleeveCuff > 0 Then
                        ' A positive SleeveCuff draws a straight hem for the cuff to attach to.
                        ' The cuff itself is placed later, by the cuff pass.
                        Select Case iSlvLength
                            ' Lengths outside 1 to 4 place no straight hem, and the cuff pass
                            ' below will also find no matching length.
                            Case 1
                                SymbolName = "StraightHemShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightHemElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightHemMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                ' The long straight hem is drawn as two halves, R then L. The
                                ' other lengths use a single symbol.
                                SymbolName = "StraightHemLongR"
                                ' R is placed before L. Code that reads SymbolName after this
                                ' branch sees StraightHemLongL.
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightHemLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Else
                        ' A SleeveCuff of 0 or less draws the open no-cuff hem. That is why cuff
                        ' Case 0 below places nothing more.
                        Select Case iSlvLength
                            ' This branch also handles negative cuff codes, which then match no
                            ' Case in the cuff pass, so the no-cuff mark alone closes the sleeve.
                            Case 1
                                SymbolName = "NoCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "NoCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "NoCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "NoCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
' NoCuff and GetCuff mark the same point, just past the hem marks. Whichever jump is taken, the
' gathers, godet and cuff passes below still run.
NoCuff:
GetCuff:
                End If

                '~~> Sleeve Style
                Select Case udtStyle.SleeveHemShape
                    ' The gathers pass runs for every style that reaches this Case Else, including
                    ' those that jumped to GetCuff or NoCuff. For example, style 5 with length 4,
                    ' hem 3 and cuff 0 places BellLong and then GathersLong.
                    Case 3 ' gathers
                        ' Style 30 draws its own gathers in the first pass, but only for lengths 3
                        ' and 4. So style 30 at lengths 1 and 2 with hem 3 gets no gathers symbol
                        ' at all.
                        If udtStyle.SleeveStyle <> 30 Then
                            ' The gathers are chosen by length alone, and SleeveSeam is not read,
                            ' so a flared body from seam 6 still gets these gathers.
                            Select Case iSlvLength
                                Case 1
                                    SymbolName = "GathersShort"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "GathersElbow"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "GathersMed"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "GathersLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If

                    ' A godet is placed along with whatever hem mark was drawn above, and along
                    ' with any cuff placed below.
                    Case 7 ' godet
                        ' The godet is chosen by length alone. For example, style 8 with length 2,
                        ' seam 0, hem 7 and cuff 1 places PuffElbow, StraightHemElbow,
                        ' SleeveGodetElbow and then BarrelCuffElbow.
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "SleeveGodetShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "SleeveGodetElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SleeveGodetMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "SleeveGodetLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                '~~> Cuff - Hem is handled by sleeve style
                Select Case udtStyle.SleeveCuff
                    ' With no cuff, the hem is already closed by the no-cuff mark from PointMarks,
                    ' or left to the body symbol for styles that jumped to GetCuff or NoCuff.
                    Case 0
                        'already found
                    Case 1, 19 ' barrel
                        ' Cuff codes 1, 19, 12 and 13 all place the same barrel symbols.
                        Select Case iSlvLength
                            ' SleeveCuff codes with no Case in this Select, such as 20, or any
                            ' negative value, place no cuff symbol. For example, with SleeveStyle
                            ' -1, hem 3, length 2 and cuff 4, the whole drawing is GathersElbow
                            ' and WesternCuffElbow.
                            Case 1
                                SymbolName = "BarrelCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BarrelCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "BarrelCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "BarrelCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' French cuff codes 2 and 14 share this branch. Because SleeveCuff is
                    ' positive, a style that reached PointMarks will already have a straight hem
                    ' under this cuff.
                    Case 2, 14 ' french
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "FrenchCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FrenchCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FrenchCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "FrenchCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The cuff is placed after any gathers or godet from the pass above, since
                    ' that Select runs first.
                    Case 3 ' band
                        Select Case iSlvLength
                            Case 1
                                ' The band cuff uses the band symbol only at short length. Elbow,
                                ' med and long use the knit cuff symbols.
                                SymbolName = "BandCuffshort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "KnitCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "KnitCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "KnitCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The western cuff uses one symbol per length, like the barrel and French
                    ' cuffs.
                    Case 4 ' western
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "WesternCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "WesternCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "WesternCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "WesternCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff codes 5 and 6 both place the flounce symbols. These are SleeveCuff
                    ' values, unrelated to hem shapes 5 and 6, which never reach this pass.
                    Case 5, 6 ' flounce
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "FlounceCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlounceCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FlounceCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "FlounceCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The roll-up cuff follows the one-symbol-per-length pattern.
                    Case 7 ' roll up
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "RollUpCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "RollUpCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "RollUpCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "RollUpCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The wing cuff follows the one-symbol-per-length pattern.
                    Case 9 ' wing
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "WingCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "WingCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "WingCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "WingCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The handkerchief cuff follows the one-symbol-per-length pattern.
                    Case 10 ' handkerchief
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "HandkerchiefCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "HandkerchiefCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "HandkerchiefCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "HandkerchiefCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 11 ' stand out
                        Select Case iSlvLength
                            Case 1
                                ' The stand-out, pleated, tie and petal cuffs are each drawn as
                                ' two symbols, one for each half, at every length.
                                SymbolName = "StandOutCuffShortR"
                                ' The stand-out cuff places R before L, while the pleated, tie and
                                ' petal cuffs below place L before R.
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StandOutCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StandOutCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StandOutCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StandOutCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StandOutCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "StandOutCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StandOutCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' This branch places the same names as the 1, 19 branch above, so any change
                    ' to the barrel symbols must be made in all three barrel branches.
                    Case 12 ' barrel
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "BarrelCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BarrelCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "BarrelCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "BarrelCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' This branch is the third copy of the barrel choice, after the 1, 19 and 12
                    ' branches.
                    Case 13 ' barrel
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "BarrelCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BarrelCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "BarrelCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "BarrelCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Rib is listed after the higher codes, but Select Case matches values and not
                    ' positions, so the order of these distinct Cases does not change the result.
                    Case 8 ' rib
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "RibCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "RibCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "RibCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "RibCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The ruffle cuff places one symbol per length. Style 25, the Ruffle body, is
                    ' a separate code in SleeveStyle, and the two can be combined.
                    Case 16
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "RuffleCuffShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "RuffleCuffElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "RuffleCuffMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "RuffleCuffLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Each length places the L half and then the R half, so SymbolName ends on the
                    ' R name.
                    Case 18
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "PleatedCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PleatedCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "PleatedCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PleatedCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PleatedCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PleatedCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "PleatedCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PleatedCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Like the pleated cuff, the tie cuff places L before R at every length.
                    Case 17
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "TieCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TieCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TieCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TieCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "TieCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TieCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "TieCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TieCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The petal cuff places L before R. Cuff code 15 is a separate value from body
                    ' style 4, Petal, so selecting one does not select the other.
                    Case 15
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "PetalCuffShortL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PetalCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "PetalCuffElbowL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PetalCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PetalCuffMedL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PetalCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "PetalCuffLongL"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PetalCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select
        End Select

    End Sub

End Module
