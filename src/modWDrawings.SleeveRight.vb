' Places the right-sleeve picture for the current style by choosing symbol names from the udtStyle
' fields: sleeve style, length option, seam, armhole type, style name, hem shape and cuff.
' GetSleeveRightDrawing works in a fixed order. It first places the sleeve body, then a hem step
' chosen by SleeveHemShape, and then, except for notched and pointed hems, an edge symbol, gathers
' or godet, and a cuff. Every symbol name goes through the shared SymbolName variable to
' PlaceDrawingSymbolBP at the same point dpP0, so all pieces of one sleeve share one origin.
' Option values that no case lists place nothing in that step and raise no error.
Imports System.Math
Imports pPoint = PLUSManaged.PLUSPoint
Imports PLUSManaged

Partial Module modWDrawings
    ''' <summary>
    ''' Reads udtStyle and dpP0 as they are when called, so the caller must fill both first. It
    ''' returns no value: its only effect is the series of PlaceDrawingSymbolBP calls, and
    ''' SymbolName is left holding the last name placed. With every option at an unlisted value, it
    ''' places nothing at all.
    ''' </summary>
    Friend Sub GetSleeveRightDrawing()
        ' The length option is copied once, and every length-dependent branch below reads this
        ' copy. The trailing comments show that 1 is short, 2 elbow, 3 medium and 4 long. Any
        ' other value makes each length select place nothing, while the length-free symbols, such
        ' as PetalR or DartedCapR, are still drawn.
        iSlvLength = udtStyle.SleeveLenOption
        ' Body step. Each SleeveStyle case places one or more symbols. Style 1 has an empty case,
        ' and unlisted values such as 21 or -1 match nothing, so neither places a body. The hem
        ' and cuff steps below still run for them.
        Select Case udtStyle.SleeveStyle
            ' Style 2 picks its body from length and seam together: seam value 6 swaps the set-in
            ' outline for the flared outline of the same length. Example: length 3 with seam 6
            ' places FlaredSleeveMedR, and length 3 with seam 2 places SetInMedR.
            Case 2      'CapR and Main Body
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortR"
                                ' SymbolName is assigned just before every call, so each call gets
                                ' the name set on the line above; no branch relies on a value left
                                ' from an earlier branch.
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case Else
                                SymbolName = "SetInShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                        End Select
                    ' Elbow length follows the same seam rule: seam 6 gives the flared elbow
                    ' outline, and any other seam gives the set-in one.
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case Else
                                SymbolName = "SetInElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                        End Select
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case Else
                                SymbolName = "SetInMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                        End Select
                    ' Long length ends the table. A length of 5 or 0 falls through every case here
                    ' and places no style 2 body.
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                            Case Else
                                SymbolName = "SetInLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                End Select
            ' The flange sleeve builds each length from two calls at dpP0: the set-in body of that
            ' length, then the flange symbol of the same length. Seam is not read here, so seam 6
            ' still gives the set-in outline under the flange.
            Case 29     'Flange Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                        SymbolName = "FlangeShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    ' Example: length 2 places SetInElbowR and then FlangeElbowR, in that order.
                    Case 2
                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                        SymbolName = "FlangeElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                        SymbolName = "FlangeMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        SymbolName = "FlangeLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select

            ' The darted cap symbol is placed first and for every length, even one outside 1 to 4.
            ' After it comes the same seam-dependent body table that style 2 uses.
            Case 3      'DartedCapR and Main Body
                SymbolName = "DartedCapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' From here on the table matches style 2 case for case, so a change to one of
                ' these tables does not carry over to the other.
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case Else
                                SymbolName = "SetInShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                        End Select
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case Else
                                SymbolName = "SetInElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                        End Select
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case Else
                                SymbolName = "SetInMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                        End Select
                    ' Example: length 4 with seam 6 gives DartedCapR followed by
                    ' FlaredSleeveLongR.
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                            Case Else
                                SymbolName = "SetInLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                End Select
            ' Petal uses one symbol that ignores iSlvLength, so changing the length option does
            ' not change this body.
            Case 4      'Petal Sleeve
                SymbolName = "PetalR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' The bell sleeve has one symbol per length and no seam check; seam 6 does not switch
            ' it to the flared outline.
            Case 5      'BellSleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "BellShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "BellElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "BellMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "BellLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Bishop bodies depend only on length. This style is also in the no-edge list of the
            ' hem step, so with a normal hem no straight-hem or no-cuff symbol is added.
            Case 26     'Bishop Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "BishopShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "BishopElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "BishopMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "BishopLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Style 6 repeats the style 2 table. The flared outline still depends on seam 6, not
            ' on the style number, so a flared style with seam 2 draws set-in outlines.
            Case 6      'Flared Sleeve
                Select Case iSlvLength
                    Case 1
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case Else
                                SymbolName = "SetInShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                        End Select
                    Case 2
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case Else
                                SymbolName = "SetInElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                        End Select
                    Case 3
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case Else
                                SymbolName = "SetInMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                        End Select
                    ' Example: style 6, length 4, seam 1 places SetInLongR, not a flared symbol.
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                            Case Else
                                SymbolName = "SetInLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                End Select
            ' Style 31 places ShortCapR and style 7 places CapR. Both ignore the length option,
            ' and both are in the no-edge list of the hem step.
            Case 31     'Cap Sleeve
                SymbolName = "ShortCapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 7      'Cap Sleeve
                SymbolName = "CapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Style 27 places two symbols at the same point, the cap first and then CutOnCapR, and
            ' ignores length.
            Case 27
                SymbolName = "CapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CutOnCapR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Puff bodies are chosen by length alone; seam is not read.
            Case 8      'Puff Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "PuffShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "PuffElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "PuffMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "PuffLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Cowl has its own symbols for lengths 1 to 3. At length 4, seam 6 replaces CowlLongR
            ' with the flared long outline, so seam matters only for long cowls.
            Case 10     'Cowl Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CowlShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "CowlElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "CowlMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        ' Example: length 4 with seam 6 gives FlaredSleeveLongR, and with any
                        ' other seam it gives CowlLongR. Cowl later gets NoCuffLongR in the hem
                        ' step, whatever the length.
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                            Case Else
                                SymbolName = "CowlLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                End Select
            ' Style 9 places only the plain set-in body for its length and ignores seam.
            Case 9      'Kimono Set Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' The pleated sleeve branches on ArmholeType first: 1 chooses the classic pleat
            ' symbols and 2 or 3 the casual ones. Any other armhole type places no pleated body at
            ' all. In each branch the seam-dependent base is placed before the pleat symbol.
            Case 11     'Pleated Sleeve
                Select Case udtStyle.ArmholeType
                    Case Is = 1
                        Select Case iSlvLength      'Classic
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                                    Case Else
                                        SymbolName = "SetInShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                                End Select
                                ' The pleat symbol is placed after the seam select, so it is added
                                ' whichever base outline was chosen.
                                SymbolName = "ClassicPleatedShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                                    Case Else
                                        SymbolName = "SetInElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                                End Select
                                SymbolName = "ClassicPleatedElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                                    Case Else
                                        SymbolName = "SetInMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                                End Select
                                ' Example: armhole 1, length 3, seam 1 places SetInMedR and then
                                ' ClassicPleatedMedR.
                                SymbolName = "ClassicPleatedMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                                    Case Else
                                        SymbolName = "SetInLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                                End Select
                                SymbolName = "ClassicPleatedLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Armhole types 2 and 3 share the casual table. Example: armhole 2, length 2,
                    ' seam 6 places FlaredSleeveElbowR and then CasualPleatedElbowR.
                    Case 2, 3
                        Select Case iSlvLength          'Casual
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                                    Case Else
                                        SymbolName = "SetInShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                                End Select
                                SymbolName = "CasualPleatedShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                                    Case Else
                                        SymbolName = "SetInElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                                End Select
                                SymbolName = "CasualPleatedElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                                    Case Else
                                        SymbolName = "SetInMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                                End Select
                                ' As in the classic branch, the casual pleat symbol comes after
                                ' the base, so there are two calls for each listed length.
                                SymbolName = "CasualPleatedMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                                    Case Else
                                        SymbolName = "SetInLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                                End Select
                                SymbolName = "CasualPleatedLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                End Select
            ' Style 36 places one slit symbol per length and has no seam check.
            Case 36
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SlitShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "SlitElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "SlitMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "SlitLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Circle bodies depend only on length. Style 12 is in the no-edge list below, so only
            ' gathers, godet or a cuff can follow it.
            Case 12     'Circle Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CircleShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "CircleElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "CircleMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "CircleLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Half circle works like circle, with its own symbol names, and it is also in the
            ' no-edge list.
            Case 28     'Half Circle Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "HalfCircleShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "HalfCircleElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "HalfCircleMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "HalfCircleLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Style 13 uses the same circle symbols as style 12, so for a given length both styles
            ' draw the same body.
            Case 13     'Bulb Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "CircleShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "CircleElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "CircleMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "CircleLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Juliet and pointed Juliet each place one symbol that ignores length. Style 14 later
            ' gets NoCuffLongR in the hem step, but style 35 goes on to the seam and cuff rule
            ' there.
            Case 14     'Juliet Sleeve
                SymbolName = "JulietR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 35     'PointedJuliet Sleeve
                SymbolName = "JulietPointedR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Styles 15, 16 and 17 each place only the set-in body for the length. In the hem
            ' step, 15 and 16 get NoCuffLongR, while 17 goes on to the seam and cuff rule.
            Case 15     'PokePet Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Like style 15, this style's body depends only on length.
            Case 16     'Flutter Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' The flounce body is the plain set-in outline. Any flounce effect from this option
            ' comes from the cuff step, where cuff values 5 and 6 add flounce symbols.
            Case 17     'Flounce Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Leg o mutton places a single symbol whatever the length, and it later gets
            ' NoCuffLongR in the hem step.
            Case 18     'Leg O Mutton Sleeve
                SymbolName = "LegOMuttonR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Lantern bodies depend only on length; seam is ignored.
            Case 19     'Lantern Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "LanternShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "LanternElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "LanternMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "LanternLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Ruffle places one symbol without a length check and is in the no-edge list, so no
            ' hem edge is added for it.
            Case 25     'Ruffle Sleeve
                SymbolName = "RuffleR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Style 37 places ShortFlangeR alone. Unlike style 29, it adds no set-in body and
            ' ignores length.
            Case 37
                SymbolName = "ShortFlangeR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Full face, like cowl, checks the seam only at length 4, where seam 6 gives the
            ' flared long outline. Shorter lengths always use the set-in outline.
            Case 20     'Full Face Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "SetInShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "SetInElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "SetInMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        Select Case udtStyle.SleeveSeam
                            Case 6
                                SymbolName = "FlaredSleeveLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                            Case Else
                                SymbolName = "SetInLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                End Select
            ' Style 22 branches on the style name text. An exact match of Shrug gives set-in
            ' bodies, with the flared option at length 4 only. Any other name, including an empty
            ' one, gives the kimono bodies that style 23 uses.
            Case 22     'Shrug Sleeve
                Select Case udtStyle.StyleName
                    Case Is = "Shrug"
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "SetInShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "SetInElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "SetInMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                                    Case Else
                                        SymbolName = "SetInLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                                End Select
                        End Select
                    ' Example: style 22 with a style name other than Shrug and length 3 places
                    ' KimonoMedR, the same as style 23 at length 3.
                    Case Else
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "KimonoShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "KimonoElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "KimonoMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "KimonoLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                End Select
            ' Kimono bodies depend only on length.
            Case 23     'Kimono Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "KimonoShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "KimonoElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "KimonoMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "KimonoLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Peasant bodies depend only on length. Style 24 is in the no-edge list, so with a
            ' normal hem only gathers, godet or a cuff can follow.
            Case 24     'Peasant Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "PeasantShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "PeasantElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "PeasantMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "PeasantLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Style 30 always uses the flared outline, whatever the seam. Medium and long lengths
            ' add a FitFlare symbol, and with SleeveHemShape 3 also a FitGathers symbol; short and
            ' elbow get neither. The gathered-hem step later skips style 30, so its gathers come
            ' only from these branches.
            Case 30     'Bell Sleeve
                Select Case iSlvLength
                    Case 1
                        SymbolName = "FlaredSleeveShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "FlaredSleeveElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "FlaredSleeveMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                        SymbolName = "FitFlareMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Example: length 3 with hem 3 places FlaredSleeveMedR, FitFlareMedR and
                        ' FitGathersMedR, in that order. With hem 0, the third call is left out.
                        If udtStyle.SleeveHemShape = 3 Then 'Gathered Hem
                            SymbolName = "FitGathersMedR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                        End If
                    Case 4
                        SymbolName = "FlaredSleeveLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        SymbolName = "FitFlareLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.SleeveHemShape = 3 Then 'Gathered Hem
                            SymbolName = "FitGathersLongR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End If
                End Select
            ' The two-piece front sleeve ignores iSlvLength. It always places the set-in long
            ' body, then TwoPcFrontLongR, and it later gets NoCuffLongR in the hem step.
            Case 32     '2 Piece Front Sleeve
                SymbolName = "SetInLongR"
                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                SymbolName = "TwoPcFrontLongR"
                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
            ' The three-piece sleeve is also long only. The armhole type picks a classic (1) or
            ' casual (2 or 3) third symbol after the set-in long body. Any other armhole type
            ' places nothing for this style.
            Case 33     '3 Piece Sleeve
                Select Case udtStyle.ArmholeType
                    Case Is = 1
                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Classic Long
                        SymbolName = "ClassicThreePcLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Classic Long
                    Case 2, 3
                        SymbolName = "SetInLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Casual Long
                        SymbolName = "CasualThreePcLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Casual Long
                End Select
            ' Flared gored bodies depend on armhole type and length together, with no set-in base
            ' under them. An armhole type outside 1 to 3 places nothing.
            Case 34     'Flared Go
                Select Case udtStyle.ArmholeType
                    Case Is = 1
                        Select Case iSlvLength      'Classic
                            Case 1
                                SymbolName = "ClassicFlaredGoredShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "ClassicFlaredGoredElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "ClassicFlaredGoredMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "ClassicFlaredGoredLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    Case 2, 3
                        Select Case iSlvLength          'Casual
                            Case 1
                                SymbolName = "CasualFlaredGoredShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "CasualFlaredGoredElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "CasualFlaredGoredMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "CasualFlaredGoredLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                End Select
            ' Style 1 places no body symbol. It is also in the no-edge list of the hem step, so
            ' with a normal hem only gathers, godet or a cuff can be drawn for it.
            Case 1
        End Select

        ' Hem step. A notched (5) or pointed (6) hem places its own edge symbol for the length,
        ' and the procedure then ends, because the edge, gathers, godet and cuff selects all sit
        ' in the Case Else branch. So for these two hems no cuff is drawn, whatever SleeveCuff
        ' holds.
        Select Case udtStyle.SleeveHemShape
            Case Is = 5     'NotchedHem
                ' Example: hem 5 with length 4 places NotchedHemLongR as the last symbol of the
                ' drawing, even if SleeveCuff is 1.
                Select Case iSlvLength
                    Case 1
                        SymbolName = "NotchedHemShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "NotchesHemElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "NotchedHemMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "NotchedHemLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' The pointed hem follows the same pattern, one symbol per length, and also stops
            ' before the cuff select.
            Case Is = 6     'PointedHem
                Select Case iSlvLength
                    Case 1
                        SymbolName = "PointedHemShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                    Case 2
                        SymbolName = "PointedHemElbowR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                    Case 3
                        SymbolName = "PointedHemMedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                    Case 4
                        SymbolName = "PointedHemLongR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                End Select
            ' Every other hem shape, including 0, gathered (3) and godet (8), runs three steps in
            ' order: the edge symbol, then gathers or godet, then the cuff.
            Case Else       'Normal Hem
                ' A SleeveStyle of -1 skips the edge step but still reaches the gathers, godet and
                ' cuff selects below.
                If udtStyle.SleeveStyle <> -1 Then
                    Select Case udtStyle.SleeveStyle
                        ' Styles in this list get no edge symbol. It holds the length-free bodies
                        ' and the bell, bishop, circle, bulb, half circle, peasant, flared bell
                        ' and flared gored bodies. These styles still go on to gathers, godet and
                        ' cuff.
                        Case 1, 4, 5, 7, 12, 13, 24, 25, 26, 27, 28, 30, 31, 34, 37 'No Cuff
                        Case Else
                            Select Case udtStyle.SleeveStyle
                                ' These styles always get NoCuffLongR, whatever the length or
                                ' cuff. Example: cowl (10) at length 1 still gets the long no-cuff
                                ' edge, and a cuff symbol may still follow it in the cuff select.
                                Case 10, 14, 15, 16, 18, 32, 33  'No Cuff
                                    SymbolName = "NoCuffLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                                Case Else
                                    ' For all remaining styles, seam 6 places no edge. Otherwise,
                                    ' a cuff value above 0 picks the straight hem for the length,
                                    ' and 0 or a negative value picks the no-cuff edge for the
                                    ' length.
                                    If udtStyle.SleeveSeam = 6 Then
                                    Else
                                        ' Example: style 2, seam 1, cuff 1, length 2 places
                                        ' StraightHemElbowR here, and the cuff step then adds
                                        ' BarrelCuffElbowR.
                                        If udtStyle.SleeveCuff > 0 Then
                                            Select Case iSlvLength
                                                Case 1
                                                    SymbolName = "StraightHemShortR"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                                                Case 2
                                                    SymbolName = "StraightHemElbowR"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                                                Case 3
                                                    SymbolName = "StraightHemMedR"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                                                Case 4
                                                    SymbolName = "StraightHemLongR"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                                            End Select
                                        Else
                                            ' Example: style 9, seam 1, cuff 0, length 3 places
                                            ' NoCuffMedR, and the cuff step then adds nothing
                                            ' because case 0 is empty.
                                            Select Case iSlvLength
                                                Case 1
                                                    SymbolName = "NoCuffShortR"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                                                Case 2
                                                    SymbolName = "NoCuffElbowR"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                                                Case 3
                                                    SymbolName = "NoCuffMedR"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                                                Case 4
                                                    SymbolName = "NoCuffLongR"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                                            End Select
                                        End If
                                    End If
                            End Select
                    End Select
                End If
                ' Gathers or godet are added on top of the edge placed above. The hem shape is
                ' read again here because the outer Case Else covers every shape except 5 and 6.
                Select Case udtStyle.SleeveHemShape
                    Case Is = 3     'Gathered Hem
                        ' Style 30 is left out here because its medium and long gathers were
                        ' placed in the body step. At short or elbow length with hem 3, it gets no
                        ' gathers symbol from either place.
                        If udtStyle.SleeveStyle = 30 Then 'Bell Sleeve
                        Else
                            ' Example: style 8, length 1, hem 3 places PuffShortR in the body step
                            ' and GathersShortR here.
                            Select Case iSlvLength
                                Case 1
                                    SymbolName = "GathersShortR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                                Case 2
                                    SymbolName = "GathersElbowR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                                Case 3
                                    SymbolName = "GathersMedR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                                Case 4
                                    SymbolName = "GathersLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                            End Select
                        End If
                    ' A godet hem adds one godet symbol for the length, and the cuff select still
                    ' runs afterwards.
                    Case Is = 8     'Sleeve Godet (view pattern drawing)
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "SleeveGodetShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "SleeveGodetElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "SleeveGodetMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "SleeveGodetLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                End Select

                ' Cuff step. Value 0 and unlisted values such as 8 place nothing. Some values
                ' share a symbol set: 1 and 19 give barrel cuff, 2 and 14 give French cuff, and 12
                ' and 13 use the barrel cuff symbols. The straight-hem edge chosen above for cuff
                ' values above 0 is placed before the cuff.
                Select Case udtStyle.SleeveCuff
                    Case 0          'No Cuff

                    ' Example: style 2, length 1, seam 1, hem 0, cuff 19 places SetInShortR,
                    ' StraightHemShortR and BarrelCuffShortR, in that order.
                    Case 1, 19      'Barrel Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "BarrelCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "BarrelCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "BarrelCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "BarrelCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' French cuff is chosen by cuff value 2 or 14, with one symbol per length.
                    Case 2, 14      'French Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "FrenchCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "FrenchCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "FrenchCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "FrenchCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Band cuff uses BandCuffshortR only at length 1. Lengths 2 to 4 use the knit
                    ' cuff symbols.
                    Case 3          'Band Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "BandCuffshortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "KnitCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "KnitCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "KnitCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Western cuff places one symbol per length; a length outside 1 to 4 places
                    ' none.
                    Case 4          'Western Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "WesternCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "WesternCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "WesternCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "WesternCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Straight flounce (5) and flared flounce (6) place the same symbols, so the
                    ' two values give the same drawing.
                    Case 5          'Straight Flounce Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "FlounceCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "FlounceCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "FlounceCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "FlounceCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    Case 6          'Flared Flounce Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "FlounceCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "FlounceCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "FlounceCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "FlounceCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Roll-up cuff follows the usual one-symbol-per-length pattern.
                    Case 7          'Roll up Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "RollUpCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "RollUpCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "RollUpCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "RollUpCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Example: style 9, length 4, seam 1, hem 0, cuff 9 places SetInLongR,
                    ' StraightHemLongR and WingCuffLongR.
                    Case 9          'Wing Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "WingCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "WingCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "WingCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "WingCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Handkerchief cuff has its own symbol for each length.
                    Case 10         'HandkerchiefCuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "HandkerchiefCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "HandkerchiefCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "HandkerchiefCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "HandkerchiefCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Stand-out cuff has its own symbol for each length.
                    Case 11         'Stand Out Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "StandOutCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "StandOutCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "StandOutCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "StandOutCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Scalloped barrel cuff places the plain barrel cuff symbols, so it looks the
                    ' same as values 1 and 19 in this drawing.
                    Case 12         'Scalloped Barrel Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "BarrelCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "BarrelCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "BarrelCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "BarrelCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' The straight scalloped barrel cuff also uses the barrel cuff symbols, so
                    ' values 1, 12, 13 and 19 all give the same cuff.
                    Case 13         'Straight Scalloped Barrel Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "BarrelCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "BarrelCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "BarrelCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "BarrelCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Ruffle cuff is separate from the ruffle body style 25. That style is in the
                    ' no-edge list, but it can still get this cuff.
                    Case 16         'Ruffle Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "RuffleCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "RuffleCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "RuffleCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "RuffleCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Pleated cuff places one symbol per length, whatever the pleated body branch
                    ' placed earlier.
                    Case 18         'Pleated Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "PleatedCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "PleatedCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "PleatedCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "PleatedCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Tie cuff (17) is listed before petal cuff (15). Order does not matter here
                    ' because every case value is a distinct constant.
                    Case 17         'Tie-Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "TieCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "TieCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "TieCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "TieCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                    ' Petal cuff is the last case. Any cuff value not matched above falls out of
                    ' this select and adds nothing.
                    Case 15         'Petal Cuff
                        Select Case iSlvLength
                            Case 1
                                SymbolName = "PetalCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Short
                            Case 2
                                SymbolName = "PetalCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Elbow
                            Case 3
                                SymbolName = "PetalCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Medium
                            Case 4
                                SymbolName = "PetalCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Long
                        End Select
                End Select
        End Select
    End Sub

End Module
