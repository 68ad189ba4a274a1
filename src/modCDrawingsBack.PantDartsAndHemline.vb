' Chooses which named drawing symbols make up the back view of a pant style, reading only the
' codes in udtStyle and handing each chosen name, with the point dpP0, to
' PlaceBackDrawingSymbolBP. GetPantBackDarts handles the back waist: box pleats, or one to four
' round waist darts. GetPantsBackHemlineDrawing handles the leg finish by nesting three codes: hem
' type first, then pant length, then for some lengths the leg shape. Both routines write the
' shared variables iLength and SymbolName before placing anything. A code combination with no
' matching Case places no symbol and leaves SymbolName holding whatever name was set last.
Option Strict Off
Option Explicit On

Imports DevExpress.Utils

Imports CADEngine2D
Imports DevExpress.XtraEditors
Imports FocusedTextBox
Imports System.Data.SqlServerCe


Partial Module modCDrawingsBack


    ''' <summary>
    ''' Draws at most one waist treatment for the back view. The box-pleat check runs before the
    ''' dart count, so a style coded for box pleats never also gets waist darts, whatever
    ''' NumBWaistDarts holds.
    ''' </summary>
    Private Sub GetPantBackDarts()

        '--------------------------------------
        'PantLenOption: 1=short  2=Bermuda  3=knee cap(pirate) 
        '               4=short/full capri  5=full

        iLength = udtStyle.PantLenOption

        ' Only LDarts = 3 is acted on here; every other LDarts value falls through to the
        ' waist-dart selection below.
        Select Case udtStyle.LDarts
            Case 3
                SymbolName = "BoxPleats"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Leaving here is what keeps a WaistDart symbol from also being placed over the
                ' box pleats at the same point dpP0.
                Exit Sub
        End Select

        'pants have only waist indent-darts (no back-darts)

        Select Case udtStyle.NumBWaistDarts

            'WAIST DARTS
            Case 1  'round darts at waist  - single
                ' The dart count maps straight onto the symbol name's suffix: NumBWaistDarts = 2
                ' gives "WaistDart2" and NumBWaistDarts = 4 gives "WaistDart4". A count of 0, or
                ' anything above 4, matches no Case and places nothing.
                SymbolName = "WaistDart1"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case 2  'round darts at waist  - double
                SymbolName = "WaistDart2"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case 3  'round darts at waist  - triple
                SymbolName = "WaistDart3"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case 4  'round darts at waist  - quad
                SymbolName = "WaistDart4"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

    End Sub

    'DRAWS PANT HEMS IN BACK VIEW
    Private Sub GetPantsBackHemlineDrawing()

        '-------------------------------------------------------------------------------------
        'Code options in TTPANTSTYLES.PantsHemline: 0=ordinary hem 1=stirrups 2=bands 
        'PantLenOption: 1=short  2=Bermuda  3=knee cap(pirate) 4=short/full capri  5=full
        '-------------------------------------------------------------------------------------

        'Get hem type and leg shape

        iLength = udtStyle.PantLenOption

        ' The outer code picks the finish family and sets the name prefix or suffix. For example,
        ' PantsHemline = 0, PantLenOption = 5 and PantLegStyle = 3 go through Case 0, then Case 5,
        ' then Case 3, and place "FlaredHem". PantsHemline values outside 0 to 11 place no hem
        ' symbol.
        Select Case udtStyle.PantsHemline
            Case 0  'straight hem

                ' For an ordinary hem, lengths 1 to 3 use one symbol each whatever the leg shape.
                ' Only capri (4) and full length (5) also read PantLegStyle.
                Select Case iLength

                    'SHORTS--------------------------------------------------------------

                    Case 1  ' Short -- same for all styles
                        SymbolName = "ShortsHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2  'Bermuda - same for all styles
                        SymbolName = "BermudaHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3  'knee cap - same for all styles
                        SymbolName = "KneeHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' Each of the five leg-style codes has its own capri hem name here. A
                    ' PantLegStyle outside 1 to 5 places nothing.
                    Case 4  'short and full capri display differently
                        ' The leg-style Cases are listed as 2, 1, 3, 5, 4 rather than in numeric
                        ' order. Select Case matches on value, so reordering them does not change
                        ' which symbol is chosen.
                        Select Case udtStyle.PantLegStyle
                            Case 2  ' tapered leg
                                SymbolName = "CapriHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "SlimCapriHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' flared leg
                                SymbolName = "FlaredCapriHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5  ' boot cut leg
                                SymbolName = "BootCutCapriHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  ' straight leg
                                SymbolName = "StraightCapriHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The full-length names do not all follow one pattern: tapered, slim and
                    ' straight end in "HemLong", while flared and boot cut do not. A maintainer
                    ' adding a leg style must copy the exact symbol name, not derive it.
                    Case 5  'full length
                        Select Case udtStyle.PantLegStyle
                            Case 2  ' tapered leg
                                SymbolName = "TaperedHemLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "SlimHemLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' flared leg
                                SymbolName = "FlaredHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5  ' boot cut leg
                                SymbolName = "BootCutHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  ' straight leg
                                SymbolName = "StraightHemLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Stirrups ignore iLength entirely, so the same symbol is chosen for every length.
            ' Only slim (1) and tapered (2) legs have a stirrup symbol; flared, straight and
            ' boot-cut legs place nothing in this branch.
            Case 1  'stirrups

                Select Case udtStyle.PantLegStyle
                    Case 2  ' tapered leg
                        SymbolName = "TaperedStirrups"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1  ' slim leg
                        SymbolName = "SlimStirrups"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Bands at lengths 1 to 4 use one symbol each, whatever the leg shape. At full length
            ' only the straight leg (4) has a band symbol; for example, PantLegStyle = 2 with
            ' PantLenOption = 5 places no band.
            Case 2  'bands - same for each pant style
                Select Case iLength
                    Case 1  'short
                        SymbolName = "BandShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  'Bermuda
                        SymbolName = "BandBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  'knee cap - same for each pant style
                        SymbolName = "BandKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  'full or short capri - same for each pant style
                        SymbolName = "BandCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5
                        Select Case udtStyle.PantLegStyle
                            Case 4  ' straight leg
                                SymbolName = "StraightBand"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Godets at lengths 1 to 4 ignore leg shape, and both short and full capri share
            ' "GodetCapri". At full length only tapered (2) and slim (1) legs get a godet symbol.
            Case 3  'Godets - same for each pant style
                Select Case iLength
                    Case 1  'short
                        SymbolName = "GodetShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  'Bermuda
                        SymbolName = "GodetBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  'knee cap
                        SymbolName = "GodetKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  'short or full capri (give same drawing for now)
                        SymbolName = "GodetCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5  ' full length

                        Select Case udtStyle.PantLegStyle
                            Case 2  ' tapered leg
                                SymbolName = "TaperedGodet"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "SlimGodet"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Flounces follow the full pattern used by most finishes. Lengths 1 to 4 give
            ' "Flounce" plus a length word, and full length gives a leg-shape word plus "Flounce"
            ' for all five leg styles. For example, length 5 with leg style 5 places
            ' "BootCutFlounce".
            Case 4  'Flounces - same forms for each pant style

                Select Case iLength

                    Case 1  'short
                        SymbolName = "FlounceShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  'Bermuda
                        SymbolName = "FlounceBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  'knee cap
                        SymbolName = "FlounceKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  ' short and full capri
                        SymbolName = "FlounceCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5  'full length
                        Select Case udtStyle.PantLegStyle
                            Case 2  ' tapered leg
                                SymbolName = "TaperedFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "SlimFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' flared leg
                                SymbolName = "FlaredFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5  ' boot cut leg
                                SymbolName = "BootCutFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  ' straight leg
                                SymbolName = "StraightFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Cuffs use the same length-then-leg layout as flounces. For example, PantLenOption =
            ' 2 places "CuffsBermuda" with no leg-style check, while PantLenOption = 5 with
            ' PantLegStyle = 4 places "StraightCuffs".
            Case 5  'cuffs - same for each pant style

                Select Case iLength
                    Case 1  'short
                        SymbolName = "CuffsShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  'Bermuda
                        SymbolName = "CuffsBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  'knee cap
                        SymbolName = "CuffsKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  ' short and full capri
                        SymbolName = "CuffsCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5  'full length
                        Select Case udtStyle.PantLegStyle
                            Case 2  'tapered leg
                                SymbolName = "TaperedCuffs"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "SlimCuffs"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' flared leg
                                SymbolName = "FlaredCuffs"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5  ' boot cut leg
                                SymbolName = "BootCutCuffs"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  ' straight leg
                                SymbolName = "StraightCuffs"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Ruffles use the same layout: a single symbol for each length from 1 to 4, and a
            ' per-leg-shape symbol for all five leg styles at full length.
            Case 6  'ruffles - same for each pant style

                Select Case iLength
                    Case 1  'short
                        SymbolName = "RufflesShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  'Bermuda
                        SymbolName = "RufflesBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  'knee cap
                        SymbolName = "RufflesKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  ' short and full capri
                        SymbolName = "RufflesCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5  'full length
                        Select Case udtStyle.PantLegStyle
                            Case 2  'tapered leg
                                SymbolName = "TaperedRuffles"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "SlimRuffles"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' flared leg
                                SymbolName = "FlaredRuffles"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5  ' boot cut leg
                                SymbolName = "BootCutRuffles"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  ' straight leg
                                SymbolName = "StraightRuffles"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Scallops use the same layout as ruffles. The leg-shape word always leads at full
            ' length ("TaperedScallops"), and the finish word leads at shorter lengths
            ' ("ScallopsKnee").
            Case 7  'scallops - same for each pant style

                Select Case iLength
                    Case 1  'short
                        SymbolName = "ScallopsShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  'Bermuda
                        SymbolName = "ScallopsBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  'knee cap
                        SymbolName = "ScallopsKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  ' short and full capri
                        SymbolName = "ScallopsCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5  'full length
                        Select Case udtStyle.PantLegStyle
                            Case 2  'tapered leg
                                SymbolName = "TaperedScallops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "SlimScallops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' flared leg
                                SymbolName = "FlaredScallops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5  ' boot cut leg
                                SymbolName = "BootCutScallops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  ' straight leg
                                SymbolName = "StraightScallops"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Points use the same layout. For example, length 4 places "PointsCapri" for every leg
            ' shape, and length 5 with leg style 3 places "FlaredPoints".
            Case 8  'points - same for each pant style

                Select Case iLength
                    Case 1  'short
                        SymbolName = "PointsShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  'Bermuda
                        SymbolName = "PointsBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  'knee cap
                        SymbolName = "PointsKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  ' short and full capri
                        SymbolName = "PointsCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5  'full length
                        Select Case udtStyle.PantLegStyle
                            Case 2  'tapered leg
                                SymbolName = "TaperedPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "SlimPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' flared leg
                                SymbolName = "FlaredPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5  ' boot cut leg
                                SymbolName = "BootCutPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  ' straight leg
                                SymbolName = "StraightPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Handkerchief hems are the only finish here whose capri length also depends on leg
            ' shape. Lengths 1 to 3 still use a single symbol each.
            Case 9  'handkerchief - same for each pant style

                Select Case iLength
                    Case 1  'short
                        SymbolName = "HandkerchiefShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  'Bermuda
                        SymbolName = "HandkerchiefBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  'knee cap
                        SymbolName = "HandkerchiefKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4  ' short and full capri
                        ' Only tapered (2), slim (1) and straight (4) legs have a handkerchief
                        ' capri symbol; flared or boot-cut capri places nothing. The slim leg uses
                        ' the plain name "HandkerchiefCapri", with no leg word in it.
                        Select Case udtStyle.PantLegStyle
                            Case 2  'tapered leg
                                SymbolName = "HandkerchiefTaperedCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "HandkerchiefCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  ' straight leg
                                SymbolName = "HandkerchiefStraightCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' At full length, all five leg styles have a handkerchief symbol, with the
                    ' leg-shape word leading the name.
                    Case 5  'full length
                        Select Case udtStyle.PantLegStyle
                            Case 2  'tapered leg
                                SymbolName = "TaperedHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "SlimHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3  ' flared leg
                                SymbolName = "FlaredHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5  ' boot cut leg
                                SymbolName = "BootCutHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  ' straight leg
                                SymbolName = "StraightHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

            ' Codes 10 and 11 share one branch, so the two ribbing looks draw the same back-view
            ' symbols and cannot be told apart in this view. Lengths 1 to 4 use one symbol each.
            ' At full length only tapered (2), slim (1) and straight (4) legs get a ribbing
            ' symbol.
            Case 10, 11 ' Two different looks Pant Ribbing 

                Select Case iLength
                    Case 1  'short
                        SymbolName = "RibbingShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2  '  Bermuda
                        SymbolName = "RibbingBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3  '  knee
                        SymbolName = "RibbingKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4   '  Capri
                        SymbolName = "RibbingCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5  'full length
                        Select Case udtStyle.PantLegStyle
                            Case 2  'tapered leg
                                SymbolName = "TaperedRibbing"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1  ' slim leg
                                SymbolName = "SlimRibbing"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4  ' straight leg
                                SymbolName = "StraightRibbing"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

        End Select

    End Sub

End Module
