' Picks one hem-line symbol for the back view of pants from the current style settings and places
' it. GetPantsBackHemlineDrawing reads three fields of the shared udtStyle record: the hemline
' code, the length option and the leg style. It copies the length into the shared iLength and
' walks nested Select Case blocks to settle on a symbol name. That name and the local point Pt go
' to PlaceBackDrawingSymbolBP, at most once per run. Combinations that match no case place
' nothing, and the routine returns no value.
Partial Module modWDrawingsBack

#Region "Pants back hem lines"

    ''' <summary>
    ''' Works from the outside in: hemline code first, then length, then leg style where a branch
    ''' splits further. Every leaf assigns strSymbol and makes exactly one placement call, so a run
    ''' makes one call or none. No Select here has a Case Else, so an unexpected value at any level
    ''' ends the routine with nothing placed and no error raised.
    ''' </summary>
    Friend Sub GetPantsBackHemlineDrawing()

        'Purpose: Determine pants back hem line & place

        Dim Pt As Point2d
        ' Assigned only on a leaf, right before that leaf's call. On paths that place nothing it
        ' is never set and never read.
        Dim strSymbol As String

        ' iLength is not declared in this routine, so this assignment writes to state held outside
        ' it. After the call it keeps the current length option whether or not a symbol was
        ' placed.
        iLength = udtStyle.PantLenOption

        ' The outer switch is on a numeric hemline code rather than an enum; the trailing comments
        ' give the meaning of each number. Codes 0 through 11 are handled, and 10 and 11 share one
        ' branch. Any other code, negative or above 11, places nothing.
        Select Case udtStyle.PantsHemline
            ' For a plain hem, the length alone decides the symbol at Shorts, Bermuda and Knee. At
            ' Capri and Long the leg style decides it as well, and all five leg styles are covered
            ' at both lengths.
            Case 0 'Hem
                Select Case iLength
                    Case ePantLengths.eShorts
                        strSymbol = "ShortsHem"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eBermuda
                        strSymbol = "BermudaHem"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eKnee
                        strSymbol = "KneeHem"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eCapri
                        ' Capri hem names are not built by one rule. Tapered gives plain
                        ' "CapriHem", while the other four styles put the style name first, for
                        ' example Flared gives "FlaredCapriHem".
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "CapriHem"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "SlimCapriHem"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eFlared
                                strSymbol = "FlaredCapriHem"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eBootCut
                                strSymbol = "BootCutCapriHem"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eStraight
                                strSymbol = "StraightCapriHem"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                    Case ePantLengths.eLong
                        ' Long hem names are irregular too. Tapered, Slim and Straight end in
                        ' "HemLong", but Flared and BootCut end in "Hem". For example, code 0 with
                        ' eLong and eBootCut places "BootCutHem". Because each string is passed
                        ' exactly as written, a new entry has to match this spelling pattern case
                        ' by case.
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "TaperedHemLong"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "SlimHemLong"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eFlared
                                strSymbol = "FlaredHem"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eBootCut
                                strSymbol = "BootCutHem"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eStraight
                                strSymbol = "StraightHemLong"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                End Select
            ' Stirrups is the only code that never looks at iLength; the symbol depends only on
            ' leg style. Only Tapered and Slim are listed, so Flared, BootCut or Straight with
            ' code 1 place nothing at any length.
            Case 1  'Stirrups
                Select Case udtStyle.PantLegStyle
                    Case ePantsLegStyles.eTapered
                        strSymbol = "TaperedStirrups"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantsLegStyles.eSlim
                        strSymbol = "SlimStirrups"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                End Select
            ' Hem band gives one symbol per length from Shorts to Capri, with no leg-style split
            ' at Capri. For example, code 2 with eCapri places "BandCapri" for any leg style.
            Case 2  'Hem Band
                Select Case iLength
                    Case ePantLengths.eShorts
                        strSymbol = "BandShorts"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eBermuda
                        strSymbol = "BandBermuda"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eKnee
                        strSymbol = "BandKnee"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eCapri
                        strSymbol = "BandCapri"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eLong
                        ' At Long length a band is placed only for Straight legs. For example,
                        ' code 2 with eLong and eTapered matches no case, and no call is made.
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eStraight
                                strSymbol = "StraightBand"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                End Select
            ' Godet follows the band layout for the shorter lengths: one name per length, built as
            ' "Godet" plus the length.
            Case 3  'Hem Godet
                Select Case iLength
                    Case ePantLengths.eShorts
                        strSymbol = "GodetShorts"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eBermuda
                        strSymbol = "GodetBermuda"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eKnee
                        strSymbol = "GodetKnee"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eCapri
                        strSymbol = "GodetCapri"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eLong
                        ' At Long length a godet is placed only for Tapered and Slim. The other
                        ' three leg styles fall through with nothing placed.
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "TaperedGodet"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "SlimGodet"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                End Select
            ' Flounce is the first code whose Long branch covers all five leg styles. Its names
            ' follow two patterns. Shorter lengths put the length after the style ("FlounceKnee"),
            ' while Long puts the leg style before it ("TaperedFlounce").
            Case 4  'Flounce
                Select Case iLength
                    Case ePantLengths.eShorts
                        strSymbol = "FlounceShorts"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eBermuda
                        strSymbol = "FlounceBermuda"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eKnee
                        strSymbol = "FlounceKnee"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eCapri
                        strSymbol = "FlounceCapri"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eLong
                        ' Leg style is consulted only here, at Long length. Code 4 with eBermuda
                        ' places "FlounceBermuda" whatever the leg style is.
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "TaperedFlounce"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "SlimFlounce"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eFlared
                                strSymbol = "FlaredFlounce"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eBootCut
                                strSymbol = "BootCutFlounce"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eStraight
                                strSymbol = "StraightFlounce"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)

                        End Select
                End Select
            ' Cuffs repeat the Flounce shape exactly: four length-only names, then five leg-style
            ' names at Long. For example, code 5 with eLong and eBootCut places "BootCutCuffs".
            Case 5  'Cuffs
                Select Case iLength
                    Case ePantLengths.eShorts
                        strSymbol = "CuffsShorts"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eBermuda
                        strSymbol = "CuffsBermuda"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eKnee
                        strSymbol = "CuffsKnee"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eCapri
                        strSymbol = "CuffsCapri"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eLong
                        ' All five leg styles are matched at Long length, so under code 5 a Long
                        ' length places nothing only if the leg style holds a value outside these
                        ' five.
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "TaperedCuffs"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "SlimCuffs"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eFlared
                                strSymbol = "FlaredCuffs"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eBootCut
                                strSymbol = "BootCutCuffs"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eStraight
                                strSymbol = "StraightCuffs"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                End Select
            ' Ruffles use the same two-level layout and naming as Flounce and Cuffs. For example,
            ' code 6 with eKnee places "RufflesKnee" for every leg style.
            Case 6  'Ruffles
                Select Case iLength
                    Case ePantLengths.eShorts
                        strSymbol = "RufflesShorts"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eBermuda
                        strSymbol = "RufflesBermuda"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eKnee
                        strSymbol = "RufflesKnee"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eCapri
                        strSymbol = "RufflesCapri"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eLong
                        ' The five Long names are the leg style followed by "Ruffles". The same
                        ' Tapered, Slim, Flared, BootCut, Straight order is used as in the other
                        ' full branches.
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "TaperedRuffles"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "SlimRuffles"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eFlared
                                strSymbol = "FlaredRuffles"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eBootCut
                                strSymbol = "BootCutRuffles"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eStraight
                                strSymbol = "StraightRuffles"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                End Select
            ' Scallops again follow the Flounce layout: the length decides the name up to Capri,
            ' and the leg style decides it at Long.
            Case 7  'Scallops
                Select Case iLength
                    Case ePantLengths.eShorts
                        strSymbol = "ScallopsShorts"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eBermuda
                        strSymbol = "ScallopsBermuda"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eKnee
                        strSymbol = "ScallopsKnee"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eCapri
                        strSymbol = "ScallopsCapri"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eLong
                        ' Every leg style is listed here, so code 7 with a Long length and any of
                        ' the five styles always makes one call.
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "TaperedScallops"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "SlimScallops"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eFlared
                                strSymbol = "FlaredScallops"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eBootCut
                                strSymbol = "BootCutScallops"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eStraight
                                strSymbol = "StraightScallops"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                End Select
            ' Points mirror Scallops case for case, differing only in the word used in each symbol
            ' name.
            Case 8  'Points
                Select Case iLength
                    Case ePantLengths.eShorts
                        strSymbol = "PointsShorts"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eBermuda
                        strSymbol = "PointsBermuda"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eKnee
                        strSymbol = "PointsKnee"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eCapri
                        strSymbol = "PointsCapri"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eLong
                        ' For example, code 8 with eLong and eSlim places "SlimPoints", and with
                        ' eCapri it places "PointsCapri" regardless of style.
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "TaperedPoints"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "SlimPoints"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eFlared
                                strSymbol = "FlaredPoints"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eBootCut
                                strSymbol = "BootCutPoints"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eStraight
                                strSymbol = "StraightPoints"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                End Select
            ' Handkerchief/angle is the only code besides the plain hem that splits Capri by leg
            ' style. Shorts, Bermuda and Knee still use one name per length.
            Case 9  'Handkerchief/Angle
                Select Case iLength
                    Case ePantLengths.eShorts
                        strSymbol = "HandkerchiefShorts"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eBermuda
                        strSymbol = "HandkerchiefBermuda"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eKnee
                        strSymbol = "HandkerchiefKnee"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eCapri
                        ' Only three styles are handled at Capri. Tapered and Straight get their
                        ' style inside the name, while Slim gets the plain "HandkerchiefCapri".
                        ' Flared and BootCut at Capri place nothing under code 9.
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "HandkerchiefTaperedCapri"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "HandkerchiefCapri"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eStraight
                                strSymbol = "HandkerchiefStraightCapri"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                    Case ePantLengths.eLong
                        ' At Long length all five styles are covered, with the leg style as a
                        ' prefix. For example, code 9 with eLong and eFlared places
                        ' "FlaredHandkerchief".
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "TaperedHandkerchief"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "SlimHandkerchief"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eFlared
                                strSymbol = "FlaredHandkerchief"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eBootCut
                                strSymbol = "BootCutHandkerchief"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eStraight
                                strSymbol = "StraightHandkerchief"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                End Select
            ' Codes 10 and 11 lead to identical symbols, so nothing in this routine can tell them
            ' apart. For example, code 10 with eShorts and code 11 with eShorts both place
            ' "RibbingShorts".
            Case 10, 11  'Ribbing
                Select Case iLength
                    Case ePantLengths.eShorts
                        strSymbol = "RibbingShorts"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eBermuda
                        strSymbol = "RibbingBermuda"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eKnee
                        strSymbol = "RibbingKnee"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eCapri
                        strSymbol = "RibbingCapri"
                        Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                    Case ePantLengths.eLong
                        ' Only Tapered, Slim and Straight are matched at Long length. Ribbing with
                        ' a Flared or BootCut leg places nothing here.
                        Select Case udtStyle.PantLegStyle
                            Case ePantsLegStyles.eTapered
                                strSymbol = "TaperedRibbing"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eSlim
                                strSymbol = "SlimRibbing"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                            Case ePantsLegStyles.eStraight
                                strSymbol = "StraightRibbing"
                                Call PlaceBackDrawingSymbolBP(strSymbol, Pt)
                        End Select
                End Select

        End Select

    End Sub

#End Region

End Module
