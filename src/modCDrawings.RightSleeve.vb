' Builds the right-sleeve picture for the current style. It chooses named drawing symbols from the
' settings in udtStyle and places each one with PlaceDrawingSymbolBP at the shared point dpP0. One
' routine runs two passes in a fixed order. The first pass picks the sleeve body from SleeveStyle,
' refined by length, seam and armhole type. The second pass picks a hem treatment from
' SleeveHemShape and, unless the hem is notched or pointed, adds a hem line, gathers or a godet,
' and a cuff. The module-level iSlvLength and SymbolName are written here and reused for every
' placement, so udtStyle and dpP0 must be set before the call.
Imports CADEngineCameo.NET
Imports CADEngineCameo.NET.Extensions
Imports CADEngineCameo.NET.State


Partial Module modCDrawings

    ''' <summary>
    ''' The result is only the side effect of the placements, which can number zero or several.
    ''' Length codes 1 to 4 select the Short, Elbow, Med and Long variants throughout. Any other
    ''' length code makes every length-dependent branch place nothing. Branches that ignore length,
    ''' such as cap, petal, Juliet, leg-o-mutton and ruffle, still place their symbol. No code is
    ''' validated, so an unknown value falls through silently. SymbolName is assigned just before
    ''' each placement, so after return it holds the last symbol placed, or is unchanged if none
    ''' was.
    ''' </summary>
    Private Sub GetSleeveRightDrawing()

        ' The length is copied once into iSlvLength so both passes read the same value. The
        ' variable is not local, so the value stays set after this routine returns.
        iSlvLength = udtStyle.SleeveLenOption

        ' First pass: the sleeve body. Style codes without a Case (for example 0, 21 or -1) and
        ' style 1 place no body. The second pass below still runs for them and can add hem,
        ' gathers and cuff symbols on their own.
        Select Case udtStyle.SleeveStyle
            ' Style 2 places one body symbol chosen by length and then by seam. For example,
            ' length 3 with seam 4 places SetInMedR, and length 3 with seam 6 places
            ' FlaredSleeveMedR. Styles 2 and 6 share exactly the same body logic and neither is
            ' listed in the hem pass, so they produce identical symbol sets in this routine.
            Case 2
                Select Case iSlvLength
                    ' A length of 1 selects the short pair. The same four-way length split repeats
                    ' in nearly every branch below, and each branch handles only 1 through 4.
                    Case 1

                        ' Seam code 6 is the only value that swaps the set-in outline for a flared
                        ' one. The same test recurs in styles 3, 6 and 11, and in the long
                        ' variants of styles 10, 20 and 22.
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Elbow length uses the same seam rule. Only the Elbow suffix of the symbol
                    ' name changes.
                    Case 2

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Medium length follows the same pattern as short and elbow.
                    Case 3

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Long length closes the style-2 choices. A length outside 1 to 4 leaves this
                    ' style with no body symbol.
                    Case 4

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Style 29 layers two symbols at the same point for each length: the set-in body
            ' first, then a flange overlay of matching length. No seam test is made, so seam 6
            ' still gets the set-in outline. With a length outside 1 to 4, neither symbol is
            ' placed.
            Case 29

                Select Case iSlvLength
                    Case 1

                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 3 places DartedCapR unconditionally, before the length test. It then adds the
            ' same length and seam body as style 2. For example, length 0 leaves only the darted
            ' cap, while length 4 with seam 6 places DartedCapR and then FlaredSleeveLongR.
            Case 3

                SymbolName = "DartedCapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' The length and seam choices for style 3 are identical to style 2's. Only the
                ' extra darted-cap symbol above tells the two styles apart.
                Select Case iSlvLength
                    Case 1

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 3

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Style 4 uses one petal symbol for every length, so SleeveLenOption has no effect on
            ' its body. Style 4 is also in the hem pass's skip list, so it never gets a hem-line
            ' symbol.
            Case 4

                SymbolName = "PetalR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 5 places one bell symbol per length, with no seam test. Style 5 is in the hem
            ' pass's skip list, so only gathers, godet or cuff symbols can follow it.
            Case 5

                Select Case iSlvLength
                    Case 1

                        SymbolName = "BellShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "BellElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "BellMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "BellLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 26 places one bishop symbol per length. Because 26 falls in the hem pass's 24
            ' To 28 range, no hem-line symbol is added afterwards.
            Case 26

                Select Case iSlvLength
                    Case 1

                        SymbolName = "BishopShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "BishopElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "BishopMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "BishopLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select


            ' Style 6 repeats style 2's length and seam logic line for line. Treat the two codes
            ' as aliases when changing either branch.
            Case 6

                Select Case iSlvLength
                    Case 1

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 3

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 4

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Style 31 places a single short cap regardless of length. Style 31 is also in the hem
            ' skip list, so any further symbols come only from the gathers, godet and cuff steps.
            Case 31

                SymbolName = "ShortCapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 7 places a single cap symbol regardless of length. Style 7 is in the hem skip
            ' list too.
            Case 7

                SymbolName = "CapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 27 places the same cap as style 7 and then adds a cut-on overlay at the same
            ' point, so the two symbols appear together.
            Case 27

                SymbolName = "CapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CutOnCapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 8 places a puff body chosen only by length. Style 8 is not in either hem-pass
            ' list, so the seam and cuff test below decides its hem line.
            Case 8

                Select Case iSlvLength
                    Case 1

                        SymbolName = "PuffShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "PuffElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "PuffMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "PuffLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 10 places cowl bodies by length. Only the long variant checks the seam, and
            ' seam 6 then swaps in the flared long outline. In the hem pass, style 10 always
            ' receives NoCuffLongR, even for a short cowl.
            Case 10

                Select Case iSlvLength
                    Case 1

                        SymbolName = "CowlShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "CowlElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "CowlMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' Long cowl is the only cowl length that honours seam 6. For example, length 4
                    ' with seam 6 places FlaredSleeveLongR and no cowl symbol at all.
                    Case 4

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CowlLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Styles 9, 15, 16 and 17 each place only the set-in body for the length, with no seam
            ' test, so seam 6 does not make them flared. In the hem pass, 15 and 16 always get
            ' NoCuffLongR, while 9 and 17 go through the seam and cuff test.
            Case 9

                Select Case iSlvLength
                    Case 1

                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 11 branches on ArmholeType first. Value 1 adds a classic pleat overlay, values
            ' 2 or 3 add a casual one, and any other armhole value places nothing for this style.
            ' Within each branch, the body is chosen by seam and then the pleat overlay of the
            ' same length is placed.
            Case 11

                Select Case udtStyle.ArmholeType
                    Case 1

                        Select Case iSlvLength
                            Case 1

                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                ' The pleat overlay is placed after the body whatever the seam, so
                                ' it combines with either the set-in or the flared outline. For
                                ' example, armhole 1, length 1, seam 6 places FlaredSleeveShortR
                                ' and then ClassicPleatedShortR.
                                SymbolName = "ClassicPleatedShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                ' Same two-step placement at elbow length: body first, classic
                                ' pleat overlay second.
                                SymbolName = "ClassicPleatedElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                ' At medium length, seam 6 places a flared medium symbol;
                                ' otherwise SetInMedR is placed before the pleat overlay.
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "ClassicPleatedMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                ' The long classic pleat overlay follows whichever long body the
                                ' seam test chose.
                                SymbolName = "ClassicPleatedLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Armhole values 2 and 3 share this branch. It matches the classic branch
                    ' above except that the overlays are the casual pleated symbols.
                    Case 2, 3
                        Select Case iSlvLength
                            Case 1

                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                ' The casual overlay is placed after the body, as in the classic
                                ' branch.
                                SymbolName = "CasualPleatedShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "CasualPleatedElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                ' Medium casual pleats follow the same seam-driven body choice as
                                ' the classic medium case.
                                SymbolName = "CasualPleatedMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "CasualPleatedLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

            ' Style 36 places a slit body per length, with no seam test. Code 36 is not in either
            ' hem-pass list, so the seam and cuff test still adds a hem line.
            Case 36

                Select Case iSlvLength
                    Case 1

                        SymbolName = "SlitShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "SlitElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "SlitMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "SlitLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 12 places circle bodies by length. Style 13 below places the same symbols, and
            ' both codes are in the hem skip list, so 12 and 13 produce identical results
            ' throughout this routine.
            Case 12

                Select Case iSlvLength
                    Case 1

                        SymbolName = "CircleShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "CircleElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "CircleMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "CircleLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 28 places half-circle bodies by length. Because 28 lies in the 24 To 28 skip
            ' range, no hem-line symbol is added for it.
            Case 28

                Select Case iSlvLength
                    Case 1

                        SymbolName = "HalfCircleShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "HalfCircleElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "HalfCircleMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "HalfCircleLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 13 repeats style 12's circle bodies exactly. Change both branches together if
            ' they are meant to stay alike.
            Case 13

                Select Case iSlvLength
                    Case 1

                        SymbolName = "CircleShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "CircleElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "CircleMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "CircleLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 14 places one Juliet symbol for every length. In the hem pass, 14 always
            ' receives NoCuffLongR.
            Case 14

                SymbolName = "JulietR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 35 places one pointed Juliet symbol for every length. Unlike 14, code 35 is in
            ' neither hem-pass list, so its hem line depends on seam and cuff.
            Case 35

                SymbolName = "JulietPointedR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


            ' Style 15 is a plain set-in body by length. In the hem pass, 15 is in the NoCuffLongR
            ' list.
            Case 15

                Select Case iSlvLength
                    Case 1

                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 16 draws the same bodies as 15 and is also in the NoCuffLongR list, so the two
            ' codes give identical results here.
            Case 16

                Select Case iSlvLength
                    Case 1

                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 17 draws the same set-in bodies, but unlike 15 and 16 it reaches the seam and
            ' cuff hem test.
            Case 17

                Select Case iSlvLength
                    Case 1

                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 18 places one leg-o-mutton symbol regardless of length. In the hem pass, 18
            ' always receives NoCuffLongR.
            Case 18

                SymbolName = "LegOMuttonR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


            ' Style 19 places lantern bodies by length with no seam test.
            Case 19

                Select Case iSlvLength
                    Case 1

                        SymbolName = "LanternShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "LanternElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "LanternMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "LanternLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 25 places one ruffle symbol for every length. Code 25 is in the hem skip list.
            Case 25

                SymbolName = "RuffleR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 37 places one short flange symbol for every length. Code 37 is in the hem skip
            ' list, so only gathers, godet or cuff can follow.
            Case 37

                SymbolName = "ShortFlangeR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 20 draws set-in bodies like style 9, except that at long length seam 6
            ' switches to the flared outline. For example, length 4 with seam 6 places
            ' FlaredSleeveLongR, while length 3 with seam 6 still places SetInMedR.
            Case 20

                Select Case iSlvLength
                    Case 1

                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Style 22 also tests the style's name string. With the default binary Option Compare,
            ' only an exact, case-matching "Shrug" takes the set-in branch. Every other name,
            ' including an empty one, gets the kimono bodies.
            Case 22

                Select Case udtStyle.StyleName
                    Case "Shrug"

                        ' The Shrug variant mirrors style 20: set-in for short, elbow and medium,
                        ' and seam-dependent for long.
                        Select Case iSlvLength
                            Case 1

                                SymbolName = "SetInShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "SetInElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "SetInMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case Else
                                        SymbolName = "SetInLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                End Select

                        End Select

                    ' Non-Shrug style-22 names place the same kimono symbols as style 23 below.
                    Case Else

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "KimonoShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "KimonoElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "KimonoMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "KimonoLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

            ' Style 23 always places kimono bodies by length, with no seam or name test.
            Case 23

                Select Case iSlvLength
                    Case 1

                        SymbolName = "KimonoShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "KimonoElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "KimonoMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "KimonoLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 24 places peasant bodies by length. Code 24 starts the 24 To 28 skip range, so
            ' no hem line is added.
            Case 24

                Select Case iSlvLength
                    Case 1

                        SymbolName = "PeasantShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "PeasantElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "PeasantMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "PeasantLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 30 places flared bodies. Medium and long lengths also add a fitted-flare
            ' overlay. With hem shape 3, they further add fitted gathers. For example, length 4
            ' with hem 3 places FlaredSleeveLongR, FitFlareLongR and FitGathersLongR.
            Case 30

                Select Case iSlvLength
                    Case 1

                        SymbolName = "FlaredSleeveShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "FlaredSleeveElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "FlaredSleeveMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        ' These fitted gathers replace the general gathers step. That step
                        ' excludes style 30, so a short or elbow style-30 sleeve with hem 3 gets
                        ' no gathers symbol from either place.
                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersMedR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    Case 4

                        SymbolName = "FlaredSleeveLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersLongR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select

            ' Style 32 ignores length entirely and always places the long set-in body plus a
            ' two-piece front overlay. In the hem pass, it also always gets NoCuffLongR.
            Case 32

                SymbolName = "SetInLongR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "TwoPcFrontLongR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Style 33 is long-only. Armhole 1 adds the classic three-piece overlay, 2 or 3 add
            ' the casual one, and any other armhole value places nothing. The hem pass adds
            ' NoCuffLongR for 33.
            Case 33
                Select Case udtStyle.ArmholeType
                    Case 1

                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ClassicThreePcLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2, 3

                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CasualThreePcLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Style 34 picks classic or casual flared-gored bodies by armhole and then by length.
            ' Unknown armhole values place nothing. Code 34 is in the hem skip list.
            Case 34
                Select Case udtStyle.ArmholeType
                    Case 1
                        Select Case iSlvLength
                            Case 1

                                SymbolName = "ClassicFlaredGoredShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "ClassicFlaredGoredElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "ClassicFlaredGoredMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "ClassicFlaredGoredLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case 2, 3

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "CasualFlaredGoredShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "CasualFlaredGoredElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "CasualFlaredGoredMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "CasualFlaredGoredLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

            ' Style 1 matches explicitly and places no body, so it behaves like an unlisted code
            ' in this pass. In the hem pass it is also skipped.
            Case Is = 1

        End Select

        'end of style

        Select Case udtStyle.SleeveHemShape
            ' Second pass, hem shape 5 places notched hem symbols by length. Shapes 5 and 6 each
            ' have their own Case, so the Case Else that adds hem lines, gathers, godets and cuffs
            ' never runs for them. A notched or pointed hem therefore gets no cuff even when
            ' SleeveCuff is set.
            Case 5

                Select Case iSlvLength
                    Case 1

                        SymbolName = "NotchedHemShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "NotchesHemElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "NotchedHemMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "NotchedHemLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Hem shape 6 places pointed hem symbols by length, for any sleeve style including
            ' those with no body symbol.
            Case 6

                Select Case iSlvLength
                    Case 1

                        SymbolName = "PointedHemShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2

                        SymbolName = "PointedHemElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "PointedHemMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 4

                        SymbolName = "PointedHemLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' For every other hem shape, three steps run in order: a hem-line or no-cuff edge
            ' symbol chosen from style, seam and cuff; then gathers or a godet chosen from hem
            ' shape; then the cuff symbol.
            Case Else

                ' A SleeveStyle of -1 skips only the hem-line step. The gathers, godet and cuff
                ' steps below still run for it.
                If udtStyle.SleeveStyle <> -1 Then

                    Select Case udtStyle.SleeveStyle
                        ' The empty Case means these styles receive no hem-line symbol. The range
                        ' 24 To 28 covers 24, 25, 26, 27 and 28.
                        Case 1, 4, 5, 7, 12, 13, 24 To 28, 30, 31, 34, 37

                        Case Else

                            ' A second Select on the same style value separates the fixed-edge
                            ' styles from those whose edge depends on seam and cuff.
                            Select Case udtStyle.SleeveStyle
                                ' These seven styles always get NoCuffLongR, whatever iSlvLength
                                ' and SleeveCuff hold. A short style-10 sleeve still receives the
                                ' long variant, and a cuff symbol may still be placed after it in
                                ' the cuff step.
                                Case 10, 14, 15, 16, 18, 32, 33

                                    SymbolName = "NoCuffLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    ' With seam 6 no hem-line or no-cuff symbol is placed. For
                                    ' example, style 2 with seam 6 and length 1 gives
                                    ' FlaredSleeveShortR and then nothing in this step.
                                    If udtStyle.SleeveSeam <> 6 Then

                                        Select Case udtStyle.SleeveCuff
                                            ' Any positive cuff code places a straight hem line.
                                            ' Zero or negative codes fall to Case Else and place
                                            ' the no-cuff edge instead. For example, cuff 3 with
                                            ' length 2 places StraightHemElbowR here and
                                            ' KnitCuffElbowR in the cuff step.
                                            Case Is > 0

                                                Select Case iSlvLength
                                                    Case 1

                                                        SymbolName = "StraightHemShortR"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2

                                                        SymbolName = "StraightHemElbowR"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 3

                                                        SymbolName = "StraightHemMedR"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 4

                                                        SymbolName = "StraightHemLongR"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                End Select

                                            Case Else

                                                ' No cuff is chosen, so the sleeve end gets the
                                                ' no-cuff edge for its length. A length outside 1 to
                                                ' 4 places nothing.
                                                Select Case iSlvLength
                                                    Case 1

                                                        SymbolName = "NoCuffShortR"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2

                                                        SymbolName = "NoCuffElbowR"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 3

                                                        SymbolName = "NoCuffMedR"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 4

                                                        SymbolName = "NoCuffLongR"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                End Select

                                        End Select

                                    End If

                            End Select


                    End Select

                End If

                ' Gathers and godet step. Only hem shapes 3 and 8 add anything. It runs whether or
                ' not the hem-line step placed a symbol, including for style -1.
                Select Case udtStyle.SleeveHemShape
                    Case 3

                        ' Style 30 is excluded because its first-pass branch already handles
                        ' fitted gathers for medium and long. Without this test, those lengths
                        ' would receive two gathers symbols.
                        If udtStyle.SleeveStyle <> 30 Then

                            Select Case iSlvLength
                                Case 1

                                    SymbolName = "GathersShortR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)


                                Case 2

                                    SymbolName = "GathersElbowR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3

                                    SymbolName = "GathersMedR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4

                                    SymbolName = "GathersLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                        End If

                    ' Hem shape 8 places a godet symbol by length, with no style exclusion.
                    Case 8

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "SleeveGodetShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "SleeveGodetElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "SleeveGodetMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "SleeveGodetLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

                ' Cuff step, reached for every hem shape except 5 and 6. Code 0 and any code
                ' without a Case (such as 8, negatives, or values above 19) place nothing. Several
                ' codes share the same symbols.
                Select Case udtStyle.SleeveCuff
                    ' Explicitly empty: code 0 means no cuff symbol.
                    Case 0

                    ' Codes 1 and 19 place barrel cuffs. Codes 12 and 13 further down place the
                    ' same barrel symbols, so four codes draw identically here.
                    Case 1, 19

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "BarrelCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "BarrelCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "BarrelCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "BarrelCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Codes 2 and 14 both place French cuff symbols by length.
                    Case 2, 14

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "FrenchCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "FrenchCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "FrenchCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "FrenchCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Code 3 mixes families: the short length places a band-cuff symbol, while
                    ' elbow, medium and long place knit-cuff symbols.
                    Case 3

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "BandCuffshortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "KnitCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "KnitCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "KnitCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Code 4 places Western cuff symbols chosen only by length.
                    Case 4 ' Western

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "WesternCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "WesternCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "WesternCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "WesternCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Codes 5 and 6 place identical flounce cuff symbols. The distinction
                    ' described on code 6 is not reflected in what is placed here.
                    Case 5 ' Flounce

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "FlounceCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "FlounceCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "FlounceCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "FlounceCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case 6 ' Flounce with elastic casing; looks like a cuff with gathers

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "FlounceCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "FlounceCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "FlounceCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "FlounceCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select


                    ' Code 7 places roll-up cuff symbols by length.
                    Case 7

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "RollUpCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "RollUpCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "RollUpCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "RollUpCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Code 9 places wing cuff symbols by length. Code 8 has no Case, so it places
                    ' no cuff.
                    Case 9

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "WingCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "WingCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "WingCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "WingCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Code 10 places handkerchief cuff symbols by length.
                    Case 10

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "HandkerchiefCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "HandkerchiefCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "HandkerchiefCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "HandkerchiefCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Code 11 places stand-out cuff symbols by length.
                    Case 11 ' Stand Out

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "StandOutCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "StandOutCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "StandOutCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "StandOutCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select


                    Case 12
                        'could be var opening size

                        Select Case iSlvLength
                            ' Code 12 reuses the barrel cuff set, so its drawing matches codes 1,
                            ' 13 and 19.
                            Case 1

                                SymbolName = "BarrelCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "BarrelCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "BarrelCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "BarrelCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Code 13 places the same barrel cuff set as 12.
                    Case 13

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "BarrelCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "BarrelCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "BarrelCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "BarrelCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Code 15 places bell cuff symbols by length.
                    Case 15

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "BellCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "BellCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "BellCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "BellCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Code 16 places ruffle cuff symbols by length.
                    Case 16

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "RuffleCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "RuffleCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "RuffleCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "RuffleCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select


                    ' Code 18 places pleated cuffs. It is listed before 17, which is harmless
                    ' because each cuff value appears in only one Case.
                    Case 18
                        Select Case iSlvLength
                            Case 1

                                SymbolName = "PleatedCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "PleatedCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "PleatedCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "PleatedCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Code 17 places tie cuff symbols by length. A length outside 1 to 4 leaves
                    ' the sleeve without a cuff symbol here too.
                    Case 17 ' Tie

                        Select Case iSlvLength
                            Case 1

                                SymbolName = "TieCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "TieCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3

                                SymbolName = "TieCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4

                                SymbolName = "TieCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

        End Select

    End Sub


End Module
