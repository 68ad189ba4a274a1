' Turns the coded sleeve choices in udtStyle into named drawing symbols, placing each one with
' PlaceDrawingSymbolBP at the same dpP0 argument. Two independent Select Case passes run in order:
' the first draws the sleeve body chosen by SleeveStyle, the second draws hem lines, gathers or
' godets, and cuffs chosen by SleeveHemShape and SleeveCuff. Both passes read iSlvLength, which is
' set once at the start from SleeveLenOption. SymbolName is overwritten before every placement,
' and udtStyle itself is only read, never written. Codes with no matching Case place nothing
' rather than raising an error, so one call draws anywhere from zero to several symbols.
Partial Module modWDrawings

    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect is the ordered series of
    ''' PlaceDrawingSymbolBP calls. Body symbols always come before any hem, gathers, godet or cuff
    ''' symbol, because the SleeveStyle Select ends before the SleeveHemShape Select begins.
    ''' Example: SleeveStyle 9, length 4, SleeveSeam 0, SleeveHemShape 1 and SleeveCuff 1 place
    ''' SetInLong, StraightHemLongR, StraightHemLongL and BarrelCuffLong, four symbols in that
    ''' order.
    ''' </summary>
    Friend Sub GetSleeveDrawing()

        ' The length code is read once and shared by both passes. Codes 1 to 4 select the Short,
        ' Elbow, Med (ThreeQtr or 3Qtr in some families) and Long variants. Any other value makes
        ' every length-dependent branch below place nothing, while branches that ignore length,
        ' such as Petal, Juliet or Cap, still place their symbol.
        iSlvLength = udtStyle.SleeveLenOption

        ' Body pass. Each Case holds one SleeveStyle code, and the cases are not in numeric order.
        ' Codes not listed, including -1, fall through the whole Select and place no body symbol.
        Select Case udtStyle.SleeveStyle
            ' Style 2 draws one body symbol whose family depends on SleeveSeam: 6 chooses a
            ' FlaredSleeve symbol and every other seam value a SetIn symbol.
            Case 2
                ' Example: iSlvLength 3 with SleeveSeam 6 gives FlaredSleeveMed, and the same
                ' length with SleeveSeam 0 gives SetInMed.
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShort"

                            Case Else
                                SymbolName = "SetInShort"
                        End Select
                        ' The placement sits after the inner Select, so exactly one of the two
                        ' names is drawn for this length.
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbow"
                            Case Else
                                SymbolName = "SetInElbow"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMed"
                            Case Else
                                SymbolName = "SetInMed"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLong"

                            Case Else
                                SymbolName = "SetInLong"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Style 29 draws two symbols per length: the SetIn body first, then the matching
            ' Flange symbol. SleeveSeam is not read here, so seam 6 still draws SetIn for this
            ' style.
            Case 29
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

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

            ' Style 3 places DartedCap first and unconditionally, even when iSlvLength is outside
            ' 1 to 4. The length branch after it repeats the seam-dependent SetIn/FlaredSleeve
            ' choice of style 2, so a valid length draws two symbols.
            Case 3
                SymbolName = "DartedCap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShort"
                            Case Else
                                SymbolName = "SetInShort"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbow"
                            Case Else
                                SymbolName = "SetInElbow"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMed"
                            Case Else
                                SymbolName = "SetInMed"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLong"
                            Case Else
                                SymbolName = "SetInLong"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Style 4 draws only Petal, whatever the length or seam. It is also in the exclusion
            ' list of the hem pass, so no hem line or no-cuff symbol follows it.
            Case 4
                SymbolName = "Petal"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 5 picks a Bell symbol by length alone and ignores SleeveSeam. Like style 4, it
            ' is excluded from the later hem-line step.
            Case 5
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

            ' Style 26 picks a Bishop symbol by length only. It is excluded from the hem-line
            ' step, but gathers, godet and cuff symbols can still follow it in the second pass.
            Case 26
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

            ' Style 6 repeats the style 2 logic exactly: length picks the variant, and SleeveSeam
            ' 6 switches SetIn to FlaredSleeve. The blocks for styles 2, 3 and 6 are separate
            ' copies, so editing one leaves the others unchanged.
            Case 6
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShort"
                            Case Else
                                SymbolName = "SetInShort"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbow"
                            Case Else
                                SymbolName = "SetInElbow"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMed"
                            Case Else
                                SymbolName = "SetInMed"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLong"
                            Case Else
                                SymbolName = "SetInLong"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Style 31 draws ShortCap alone for any length and is excluded from the hem-line step.
            Case 31
                SymbolName = "ShortCap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 7 draws Cap alone. Style 27 below draws the same Cap and adds CutOnCap.
            Case 7
                SymbolName = "Cap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 27 draws two symbols in a fixed order, Cap then CutOnCap, for any length
            ' value.
            Case 27
                SymbolName = "Cap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "CutOnCap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 8 picks a Puff variant by length. Unlike styles 2, 3 and 6, it does not check
            ' SleeveSeam.
            Case 8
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

            ' Style 10 picks a Cowl variant by length. At length 4 only, a SleeveSeam of 6
            ' replaces CowlLong with FlaredSleeveLong rather than adding to it. In the hem pass
            ' this style always gets NoCuffLong, even at short lengths.
            Case 10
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
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CowlLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Styles 9, 15, 16 and 17 share the same body rule: a SetIn symbol by length with no
            ' seam check. SleeveSeam 6 therefore never produces a flared body for them.
            Case 9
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

            ' Style 11 branches first on ArmholeType: 1 leads to the Classic pleated symbols, and
            ' 2 or 3 to the Casual ones. Any other ArmholeType places nothing for this style.
            Case 11
                Select Case udtStyle.ArmholeType
                    Case 1
                        Select Case iSlvLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShort"
                                    Case Else
                                        SymbolName = "SetInShort"
                                End Select
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' Within each length, the seam-dependent base body is placed first
                                ' and the pleat overlay second, so every valid length draws two
                                ' symbols.
                                SymbolName = "ClassicPleatedShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbow"
                                    Case Else
                                        SymbolName = "SetInElbow"
                                End Select
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ClassicPleatedElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        ' At length 3 the flared choice here is FlaredThreeQtr,
                                        ' not the FlaredSleeveMed used by styles 2, 3 and 6, and
                                        ' the pleat overlay also uses the ThreeQtr suffix.
                                        SymbolName = "FlaredThreeQtr"
                                    Case Else
                                        SymbolName = "SetInMed"
                                End Select
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ClassicPleatedThreeQtr"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLong"
                                    Case Else
                                        SymbolName = "SetInLong"
                                End Select
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ClassicPleatedLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' ArmholeType 2 and 3 share one branch. It mirrors the Classic branch above,
                    ' with Casual pleat symbols in place of Classic ones and the same
                    ' seam-dependent base body.
                    Case 2, 3
                        Select Case iSlvLength
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShort"
                                    Case Else
                                        SymbolName = "SetInShort"
                                End Select
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CasualPleatedShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbow"
                                    Case Else
                                        SymbolName = "SetInElbow"
                                End Select
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CasualPleatedElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredThreeQtr"
                                    Case Else
                                        SymbolName = "SetInMed"
                                End Select
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CasualPleatedThreeQtr"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLong"
                                    Case Else
                                        SymbolName = "SetInLong"
                                End Select
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CasualPleatedLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Style 12 and style 13 below produce identical output in both passes. Here each draws
            ' the same Circle symbol by length, and both codes are excluded from the hem-line
            ' step.
            Case 12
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

            ' Style 28 draws a left and then a right HalfCircle symbol at every length, so each
            ' call makes two placements. SleeveSeam is ignored.
            Case 28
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

            ' Style 36 uses the same left-then-right pairing with Slit symbols. Unlike 28, code 36
            ' is not in the hem-line exclusion list, so with a seam other than 6 it also gets a
            ' straight-hem or no-cuff symbol.
            Case 36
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

            ' Style 13 is an identical copy of the style 12 block.
            Case 13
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

            ' Style 14 draws Juliet regardless of length. In the hem pass it is one of the codes
            ' that always receive NoCuffLong.
            Case 14
                SymbolName = "Juliet"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 35 draws a right and then a left JulietPointed symbol, independent of length.
            ' It is not in the hem-line exclusion list, so in the hem pass it falls to the generic
            ' straight-hem/no-cuff rule.
            Case 35
                SymbolName = "JulietPointedR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "JulietPointedL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 15 draws a SetIn symbol by length. In the hem pass this code has its own rule,
            ' which places NoCuff only at lengths 3 and 4.
            Case 15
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

            ' Style 16 uses the same SetIn-by-length body as 9, 15 and 17. Its hem symbol is
            ' always NoCuffLong.
            Case 16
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

            ' Style 17 uses the same body as style 9. In the hem pass it is handled by the generic
            ' straight-hem/no-cuff rule.
            Case 17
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

            ' Style 18 draws LegOMutton for any length. The hem pass gives it NoCuffLong.
            Case 18
                SymbolName = "LegOMutton"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 19 picks a Lantern variant by length with no seam check. It falls to the
            ' generic hem rule later.
            Case 19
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

            ' Style 25 draws Ruffle alone for any length and is excluded from the hem-line step.
            Case 25
                SymbolName = "Ruffle"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 37 draws the ShortFlange left and right pair for any length and is excluded
            ' from the hem-line step.
            Case 37
                SymbolName = "ShortFlangeL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ShortFlangeR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Styles 20 and 21 are identical copies. Each draws a SetIn symbol by length, and the
            ' seam 6 flared swap applies only at length 4; lengths 1 to 3 ignore the seam.
            Case 20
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

            ' Style 21 behaves exactly like style 20 above.
            Case 21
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

            ' Style 22 is the only case keyed on the style's name. When StyleName is "Shrug", it
            ' draws the SetIn family with the length-4 flared swap, like style 20. Any other name
            ' draws a Kimono symbol by length, the same as style 23.
            Case 22
                Select Case udtStyle.StyleName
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
                                    Case Else
                                        SymbolName = "SetInLong"
                                End Select
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                    ' Names other than Shrug share the Kimono symbols with style 23 and do not
                    ' look at SleeveSeam.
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

            ' Style 23 draws a Kimono symbol by length only.
            Case 23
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

            ' Style 24 draws a Peasant symbol by length and is excluded from the hem-line step.
            Case 24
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

            ' Style 30 always uses FlaredSleeve bodies, whatever SleeveSeam holds. Lengths 3 and 4
            ' add a FitFlare overlay, plus a FitGathers symbol when SleeveHemShape is 3; lengths 1
            ' and 2 get neither. Example: length 4 with hem shape 3 places FlaredSleeveLong,
            ' FitFlareLong and FitGathersLong, in that order.
            Case 30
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
                        SymbolName = "FitFlareThreeQtr"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' The hem pass skips its generic Gathers symbols when SleeveStyle is 30.
                        ' Gathers for this style therefore come only from this FitGathers
                        ' placement, at lengths 3 and 4, and lengths 1 and 2 get no gathers at
                        ' all.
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

            ' Style 32 draws SetInLong and then TwoPcFrontLong, whatever iSlvLength holds, so even
            ' a short length code produces long symbols. The hem pass gives it NoCuffLong.
            Case 32
                SymbolName = "SetInLong"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "TwoPcFrontLong"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 33 always draws long symbols: SetInLong, followed by the Classic three-piece
            ' overlay for ArmholeType 1 or the Casual one for 2 or 3. Any other ArmholeType places
            ' nothing, not even SetInLong.
            Case 33
                Select Case udtStyle.ArmholeType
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

            ' Style 34 places a single flared-gored symbol, chosen first by ArmholeType (1
            ' Classic, 2 or 3 Casual) and then by length, with no separate base body. Other
            ' ArmholeType values place nothing. The Classic length-3 name ends in 3Qtr, while the
            ' Casual one ends in ThreeQtr.
            Case 34
                Select Case udtStyle.ArmholeType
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

            ' Code 1 is matched only so that it places nothing. It is also in the hem-line
            ' exclusion list below.
            Case 1
                ' Print nothing

        End Select

        ' Hem and cuff pass, independent of the body pass. Hem shapes 5 and 6 place only their
        ' notched or pointed hem symbol and nothing else. Gathers, godets, straight hems, no-cuff
        ' lines and every cuff symbol are reachable only through the Case Else branch, so
        ' SleeveCuff has no effect when the hem shape is 5 or 6.
        Select Case udtStyle.SleeveHemShape
            ' Hem shape 5 draws a notched hem symbol by length. This branch never checks
            ' SleeveStyle, so it draws even for code 1 or -1.
            Case 5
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

            ' Hem shape 6 draws a pointed hem symbol by length, likewise with no SleeveStyle
            ' check.
            Case 6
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

            ' Every other hem shape runs three steps in order: a hem-line or no-cuff symbol chosen
            ' by SleeveStyle, then gathers or a godet chosen by SleeveHemShape, then a cuff chosen
            ' by SleeveCuff. Each step can place nothing independently of the others.
            Case Else
                ' SleeveStyle -1 skips only the hem-line step. The gathers, godet and cuff steps
                ' after End If still run for it.
                If udtStyle.SleeveStyle = -1 Then
                    ' Print nothing
                ElseIf udtStyle.SleeveStyle <> 1 AndAlso
                        udtStyle.SleeveStyle <> 4 AndAlso
                        udtStyle.SleeveStyle <> 5 AndAlso
                        udtStyle.SleeveStyle <> 7 AndAlso
                        udtStyle.SleeveStyle <> 12 AndAlso
                        udtStyle.SleeveStyle <> 13 AndAlso
                        udtStyle.SleeveStyle <> 24 AndAlso
                        udtStyle.SleeveStyle <> 25 AndAlso
                        udtStyle.SleeveStyle <> 26 AndAlso
                        udtStyle.SleeveStyle <> 27 AndAlso
                        udtStyle.SleeveStyle <> 28 AndAlso
                        udtStyle.SleeveStyle <> 30 AndAlso
                        udtStyle.SleeveStyle <> 31 AndAlso
                        udtStyle.SleeveStyle <> 34 AndAlso
                        udtStyle.SleeveStyle <> 37 Then
                    ' This is reached only for styles outside the exclusion list above, which
                    ' holds 1, 4, 5, 7, 12, 13, 24 to 28, 30, 31, 34 and 37; those codes get no
                    ' hem-line symbol at all. Each code is a separate AndAlso test, so excluding
                    ' another style means adding another <> clause.
                    Select Case udtStyle.SleeveStyle
                        ' Style 15 gets NoCuffMed or NoCuffLong at lengths 3 and 4 and nothing at
                        ' lengths 1 and 2. SleeveCuff and SleeveSeam are not read here, so a
                        ' cuffed style 15 never gets a StraightHem symbol.
                        Case 15
                            Select Case iSlvLength
                                Case 3
                                    SymbolName = "NoCuffMed"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "NoCuffLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ' These six codes always get NoCuffLong, whatever the length or cuff.
                        ' Example: style 10 with iSlvLength 1 draws CowlShort in the body pass and
                        ' NoCuffLong here.
                        Case 10, 14, 16, 18, 32, 33
                            SymbolName = "NoCuffLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' All remaining styles use a generic rule based on seam and cuff. These
                        ' include 2, 3, 6, 8, 9, 11, 17, 19 to 23, 29, 35 and 36, and any code the
                        ' body pass does not list.
                        Case Else
                            ' A SleeveSeam of 6 suppresses this step entirely, so flared-seam
                            ' sleeves get neither a StraightHem nor a NoCuff symbol.
                            If udtStyle.SleeveSeam <> 6 Then
                                ' A positive SleeveCuff chooses a straight hem, and 0 or a
                                ' negative value chooses the NoCuff line. This test uses > 0,
                                ' while the cuff Select below matches exact codes, so a positive
                                ' code with no cuff case, such as 20, gets a straight hem but no
                                ' cuff symbol.
                                If udtStyle.SleeveCuff > 0 Then
                                    Select Case iSlvLength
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
                                            ' Only the long length draws two straight-hem symbols,
                                            ' right then left; the other lengths draw one each.
                                            SymbolName = "StraightHemLongR"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "StraightHemLongL"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Else
                                    ' The no-cuff branch draws one NoCuff symbol by length. It is
                                    ' the counterpart of Case 0 in the cuff step, which draws
                                    ' nothing.
                                    Select Case iSlvLength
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
                            End If
                    End Select
                End If

                ' This gathers-or-godet step runs for every style that reaches Case Else,
                ' including -1 and 1. Only hem shapes 3 and 7 place anything here.
                Select Case udtStyle.SleeveHemShape
                    Case 3
                        ' Style 30 is passed over here; its gathers come only from the FitGathers
                        ' symbols placed in the body pass.
                        If udtStyle.SleeveStyle <> 30 Then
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

                    ' Hem shape 7 draws a godet symbol by length with no style exception, so style
                    ' 30 receives it too.
                    Case 7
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

                ' Cuff step. Codes are matched exactly, and any code not listed places nothing.
                ' Several codes share symbols: 1, 19, 12 and 13 all draw the Barrel cuff, 2 and 14
                ' the French cuff, and 5 and 6 the Flounce cuff. The cases are not in numeric
                ' order, so look up a code by value rather than by position.
                Select Case udtStyle.SleeveCuff
                    ' Zero means no cuff, which matches the SleeveCuff > 0 test that chose the
                    ' NoCuff line above.
                    Case 0
                        ' Do nothing
                    Case 1, 19
                        ' Codes 1 and 19 draw the Barrel cuff by length.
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

                    ' Codes 2 and 14 draw the French cuff by length.
                    Case 2, 14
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

                    ' Code 3 mixes families: length 1 draws a Band cuff, while lengths 2 to 4 draw
                    ' Knit cuff symbols.
                    Case 3
                        Select Case iSlvLength
                            Case 1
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
                    ' Code 4 draws the Western cuff by length.
                    Case 4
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
                    ' Codes 5 and 6 share the Flounce cuff symbols.
                    Case 5, 6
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
                    ' Code 7 draws the RollUp cuff by length.
                    Case 7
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
                    ' Code 9 draws the Wing cuff by length.
                    Case 9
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
                    ' Code 10 draws the Handkerchief cuff by length.
                    Case 10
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
                    ' Code 11 draws a right and then a left StandOut cuff symbol at each length,
                    ' two placements per call.
                    Case 11
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "StandOutCuffShortR"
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
                    ' Code 12 draws the same Barrel cuff symbols as codes 1 and 19; this block is
                    ' a separate copy.
                    Case 12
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
                    ' Code 13 is another copy of the Barrel cuff block, with the same symbols as
                    ' codes 1, 12 and 19.
                    Case 13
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
                    ' Code 8 draws the Rib cuff by length.
                    Case 8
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
                    ' Code 16 draws the Ruffle cuff by length.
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
                    ' Code 18 draws a left and then a right Pleated cuff symbol at each length.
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
                    ' Code 17 draws a left and then a right Tie cuff symbol at each length.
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
                    ' Code 15 draws a left and then a right Petal cuff symbol at each length. An
                    ' iSlvLength outside 1 to 4 places nothing here, as in every other cuff case.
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
