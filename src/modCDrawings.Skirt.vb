' Builds the front sketch of a skirt on the shared front CAD surface. It places named drawing
' symbols chosen from the style, sweep, length, yoke, tier, closure and waist settings held in
' module-level records. The finished length is first turned into a knee or long code that most
' later branches use. The surface is then hidden and cleared, and symbols are added in a fixed
' order: style body, center-front and side pleats, darts or princess lines, closure, waistline,
' hem shape and treatment, and pockets. Within this method nothing is removed after the clear, so
' option combinations stack; finally the surface is shown, zoomed to fit, and the back sketch
' routine runs.
Imports CADEngineCameo.NET
Imports PLUSManaged
Imports System.Math
Imports System.Windows.Forms

Partial Module modCDrawings

    ''' <summary>
    ''' Takes no arguments and returns nothing. All input comes from udtSetting, udtStyle and
    ''' udtStyleText, and all output goes to gsDrawFrontCAD through PlaceDrawingSymbolBP and the
    ''' helper drawing routines. The style switches compare exact strings such as "S1100-C" or
    ''' "Paper Bag". A style name that matches no case gets no body symbols, but it still passes
    ''' through the pleat, closure, waist, hem, pocket and back-drawing steps.
    ''' </summary>
    Public Sub GetCSkirtDrawing()

        ' The same variable goes to every PlaceDrawingSymbolBP call in this method, and no
        ' statement here assigns it.
        Dim pntNewPoint As Point2d
        ' Scratch holder for the symbol name. Each placement sets it just before the call, and
        ' only the next PlaceDrawingSymbolBP call reads it, so its value carries no meaning
        ' between steps.
        Dim strSymbolName As String

        'find if hem length is knee, tea, or ankle length [ 2 = knee, 3 = long]
        If udtSetting.FinLength > gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' iLength is not declared here, so the code set now stays at module level after this
            ' method returns. The long threshold is the midpoint between KneeDepth and gdSideseam.
            ' With gdSideseam 40 and KneeDepth 24 it is 40 - (40 - 24) / 2 = 32. A FinLength of 35
            ' gives 3 (long), but exactly 32 does not, because this test is strictly greater than.
            iLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' A FinLength from KneeDepth up to and including the midpoint gives 2; with the
            ' numbers above that is 24 through 32.
            iLength = 2
        Else
            ' Lengths shorter than KneeDepth, such as 20 in the example, also get 2, so short
            ' finished lengths are drawn with the knee-length symbols.
            iLength = 2
        End If

        ' Hiding the surface keeps the clear and the many placements below off screen. It is shown
        ' again only after every front layer has been added and the selection has been cleared.
        gsDrawFrontCAD.Visible = False
        ' Empties the previous front sketch so a repeated call starts from a blank surface.
        ' Without this, symbols from the last style would remain under the new ones, because every
        ' later step only adds.
        gsDrawFrontCAD.ClearDrawing()

        ' Style body switch. Each case places the main front silhouette, usually an upper fitted
        ' symbol followed by one or two length symbols. At long length most branches place a knee
        ' symbol and a separate long symbol, so the long sketch is built from both. Style names
        ' not listed here add nothing in this switch.
        Select Case udtStyle.StyleName

            'Basic Skirt == S1100-C, S1101-C, S1102-C, S1103-C, S1104-C, S1105-C
            'First must inlude fitted side seam as current 
            'sweep setting is remaining same as jeans For front hem drawing
            'Based on hemline sweep setting defined in Style Tab to draw
            'Principal bottom portion of skirt
            Case Is = "S1100-C", "S1101-C", "S1102-C", "S1103-C", "S1104-C", "S1105-C"

                ' For the basic styles the numeric sweep code picks the body; the trailing
                ' comments mark 1 as straight, 2 as flared and 3 as tapered. Any other sweep value
                ' leaves these styles without a body here, though later sections can still add
                ' darts, princess lines, closures and a waistline.
                Select Case udtStyle.HemlineSweep
                    Case 1                      ' STRAIGHT

                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then

                            strSymbolName = "HipHuggerHipCurve"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Else

                            strSymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End If

                        Select Case iLength

                            ' Knee length is a single knee symbol on top of the fitted upper side
                            ' placed just before.
                            Case 2                                                              'KNEE LENGTH
                                strSymbolName = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            ' Long straight places StraightLong and then StraightKnee, so the long
                            ' sketch always includes the knee piece as well.
                            Case 3

                                ' A "Fish Tail" hem shape text suppresses the long straight
                                ' extension, leaving only the knee symbol at long length. For
                                ' these styles the hem shape itself is added later by
                                ' GetHemShapeDrawing when the hem treatment text is not "Godets".
                                If udtStyleText.HemShape <> "Fish Tail" Then
                                    strSymbolName = "StraightLong"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                                End If

                                strSymbolName = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select                       'END CASE LENGTH

                    Case 2                      ' FLARED

                        ' The flared body depends on LDarts. Values 0, 1, 3 and 4 draw the fitted
                        ' top plus flared length symbols. Value 2 draws one pleated flared symbol
                        ' with no separate fitted top. Any other value draws no flared body.
                        Select Case udtStyle.LDarts                         'NO FLOUNCE NORMAL FLARED HEM DRAWING
                            Case 0, 1, 3, 4
                                ''''''' UPPER FITTED
                                If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then

                                    strSymbolName = "HipHuggerHipCurve"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Else

                                    strSymbolName = "FittedLowerSide"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End If

                                Select Case iLength
                                    ' Case 3 is long and Case Else covers the knee code. Both
                                    ' start with FlaredKnee; long pairs it with FlaredLong, while
                                    ' knee pairs it with FlaredKneeHem.
                                    Case 3

                                        strSymbolName = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        strSymbolName = "FlaredLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case Else

                                        strSymbolName = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        strSymbolName = "FlaredKneeHem"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End Select

                            ' The pleated flared symbols stand alone: one symbol per length, with
                            ' no fitted upper side and no knee-plus-long pairing.
                            Case 2
                                Select Case iLength
                                    Case 2

                                        strSymbolName = "FlaredPleatedKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case 3

                                        strSymbolName = "FlaredPleatedLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                                End Select
                        End Select

                    ' Tapered uses the same fitted upper side as straight; only the length symbols
                    ' differ.
                    Case 3                      'TAPERED DRAWING

                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then

                            strSymbolName = "HipHuggerHipCurve"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Else

                            strSymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End If

                        Select Case iLength

                            Case 2                                                      'KNEE LENGTH

                                strSymbolName = "TaperedKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            ' Tapered long is built from StraightKnee plus TaperedLong rather than
                            ' from TaperedKnee; knee length uses TaperedKnee alone.
                            Case 3

                                strSymbolName = "StraightKnee"                          'LONG LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "TaperedLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                End Select
                'End of S1100-C to S1105-C drawing

                ' S1106-C CIRCULAR SKIRT
            Case Is = "S1106-C"                                  'Basic Flared Skirt(Circular Skirt) 
                '''''''''''''' UPPER FITTED
                strSymbolName = "FittedLowerSide"
                ' The S1106-C style always gets the fitted top and the flared length symbols,
                ' whatever its sweep. The sweep text only selects a petal overlay further down.
                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                Select Case iLength
                    ' Knee pairs FlaredKnee with FlaredKneeHem, the same pair the basic flared
                    ' knee uses.
                    Case 2
                        strSymbolName = "FlaredKnee"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        strSymbolName = "FlaredKneeHem"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    ' Long uses three pieces: the knee flare, the long flare and a separate long
                    ' hem.
                    Case 3
                        strSymbolName = "FlaredKnee"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        strSymbolName = "FlaredLong"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        strSymbolName = "FlaredLongHem"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                End Select

                '''  IMPLEMENTED CODE TO DRAW FLARED PETAL SKIRT OF S1106 CIRCULAR SKIRT

                Select Case udtStyleText.HemlineSweep
                    'draw if it is circular hem
                    Case Is = "Straight"
                        'use symbolset of flared petal skirt
                        Select Case iLength
                            ' This petal selection reads the text field udtStyleText.HemlineSweep,
                            ' not the numeric udtStyle.HemlineSweep used for the basic styles. A
                            ' text other than "Straight", "Flared" or "Tapered" adds no petal
                            ' overlay. In each branch Case 3 is long and Case Else covers knee.
                            Case 3
                                strSymbolName = "StraightPetalLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case Else
                                strSymbolName = "StraightPetalKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    ' The flared petal overlay is added on top of the flared body already placed
                    ' above, so the circular skirt ends up with both.
                    Case Is = "Flared"
                        Select Case iLength
                            Case 3
                                strSymbolName = "FlaredPetalLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case Else
                                strSymbolName = "FlaredPetalKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select


                    ' The petal symbol names here are the same ones the "Petal" wrap shape places
                    ' in the closure section for styles other than Yoked.
                    Case Is = "Tapered"
                        Select Case iLength
                            Case 3
                                strSymbolName = "TaperedPetalLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case Else
                                strSymbolName = "TaperedPetalKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                End Select

                'S1107 - FLARED GATHERED SKIRT (first draw tiered sketch and then flounces accornding to tiers)
            Case Is = "S1107-C"
                '''''''''''''' UPPER FITTED
                strSymbolName = "FittedLowerSide"
                ' This style draws only the fitted top before the tier sketch. Its tier symbols do
                ' not depend on iLength: the flounce text picks the family and NumTiers picks the
                ' count.
                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                ' The tier count maps with an offset of two: NumTiers 1, 2 and 3 select the three,
                ' four and five tier symbols. For example, "Gathered" with NumTiers 2 places
                ' FourTieredGathered. A flounce text not listed, or a NumTiers outside 1 to 3,
                ' leaves only the fitted top.
                Select Case udtStyleText.SkirtFlounce
                    Case Is = "Circular"
                        Select Case udtStyle.NumTiers
                            Case 1
                                strSymbolName = "ThreeTieredFlounced"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 2
                                strSymbolName = "FourTieredFlounced"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "FiveTieredFlounced"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    ' Same count mapping as the circular flounce: 1, 2, 3 give three, four and
                    ' five tiers.
                    Case Is = "Gathered"
                        Select Case udtStyle.NumTiers
                            Case 1
                                strSymbolName = "ThreeTieredGathered"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 2
                                strSymbolName = "FourTieredGathered"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "FiveTieredGathered"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select


                    Case Is = "Pleated"
                        Select Case udtStyle.NumTiers
                            Case 1
                                strSymbolName = "ThreeTieredPleated"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 2
                                strSymbolName = "FourTieredPleated"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "FiveTieredPleated"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    Case Is = "Handkerchief"
                        Select Case udtStyle.NumTiers
                            Case 1
                                strSymbolName = "ThreeTieredHandkerchief"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 2
                                strSymbolName = "FourTieredHandkerchief"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "FiveTieredHandkerchief"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    Case Is = "Petal"
                        Select Case udtStyle.NumTiers
                            Case 1
                                strSymbolName = "ThreeTieredPetal"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 2
                                strSymbolName = "FourTieredPetal"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "FiveTieredPetal"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    Case Is = "Points"
                        Select Case udtStyle.NumTiers
                            Case 1
                                strSymbolName = "ThreeTieredPoints"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 2
                                strSymbolName = "FourTieredPoints"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "FiveTieredPPoints"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select
                End Select

                '*********************************************************************
                ' S1108 - CIRCLE SKIRT WITH YOKE SOLUTION

            Case Is = "S1108-C"
                ' One front symbol covers the whole S1108-C body, with Case Else taking the knee
                ' code, and no fitted top is placed. In the closure section, a side zipper for
                ' this style uses CircleSideZipperKnee at both lengths.
                Select Case iLength
                    Case 3
                        strSymbolName = "S1108FrontLong"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case Else
                        strSymbolName = "S1108Front"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select


                '*********************************************************************


                '*********************************************************************
                '   S1109-C drawing
            Case Is = "S1109-C"

                ' The peplum routine runs before the straight length symbols, so its output is
                ' added first. The argument 1 is passed as is. This style also gets the hem-shape
                ' step later unless the hem treatment text is "Godets".
                Call GetPeplumDrawing(1)

                ' After the peplum, the length symbols follow the basic straight pattern: knee
                ' alone, or long plus knee.
                Select Case iLength                                                     'SELECT LENGTH
                    Case 2                                                        'KNEE LENGTH
                        strSymbolName = "StraightKnee"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3

                        strSymbolName = "StraightLong"                          'LONG LENGTH
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        strSymbolName = "StraightKnee"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select                       'END CASE LENGTH
                '*********************************************************************
                'S1110 - GATHERED SKIRT
            Case Is = "S1110-C"
                ' S1110-C has no fitted top and handles only sweep codes 1 and 2; any other sweep
                ' value draws no body. Each length is one self-contained gathered symbol.
                Select Case udtStyle.HemlineSweep
                    Case 1                      ' STRAIGHT
                        Select Case iLength
                            Case 2                                                       'KNEE LENGTH
                                strSymbolName = "StraightGatheredKnee"                          'SHORT LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "StraightGatheredLong"                          'LONG LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select
                    Case 2                      ' FLARED
                        Select Case iLength
                            Case 2                                                       'KNEE LENGTH
                                strSymbolName = "FlaredGatheredKnee"                          'SHORT LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "FlaredGatheredLong"                          'LONG LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select
                End Select

                ' DRAWING INTERPLAY for pleated skirt options 
            Case Is = "Pleated"
                ' The Pleated style draws the fitted top for every sweep. Straight and tapered
                ' then add a separate Pleats overlay after the length symbols. Flared uses the
                ' pleated flared symbols with no overlay. The flared case is also excluded from
                ' the hem-shape step further down.
                Select Case udtStyle.HemlineSweep
                    Case 1                       'straight
                        'DRAW FITTED SKIRT
                        strSymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        ' The straight bodies repeat the basic pattern before the pleat overlay is
                        ' added.
                        Select Case iLength
                            Case 2                                                       'KNEE LENGTH
                                strSymbolName = "StraightKnee"                          'SHORT LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "StraightLong"                          'LONG LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "StraightKnee"                          'SHORT LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                        ' Added after the length symbols at either length, so the pleat lines go
                        ' over a complete straight body.
                        strSymbolName = "Pleats"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    ' Flared pleated draws the fitted top plus one pleated flared symbol, with no
                    ' Pleats overlay.
                    Case 2                      'Flared Skirt
                        'DRAW FITTED SKIRT
                        strSymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Select Case iLength
                            Case 2                                                           'KNEE LENGTH
                                strSymbolName = "FlaredPleatedKnee"                          'SHORT LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "FlaredPleatedLong"                          'LONG LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    ' Tapered pleated repeats the basic tapered pairing and then adds the same
                    ' Pleats overlay as straight.
                    Case 3                      'Tapered Skirt
                        'DRAW FITTED SKIRT
                        strSymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Select Case iLength
                            Case 2                                                           'KNEE LENGTH
                                strSymbolName = "TaperedKnee"                          'SHORT LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3                                                         'LONG LENGTH

                                ' Tapered long again pairs StraightKnee with TaperedLong.
                                strSymbolName = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                                strSymbolName = "TaperedLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                        strSymbolName = "Pleats"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

                'S1111 - Gored Skirt each 1111(6 goare) & 1111(4 gore)
            Case Is = "Gored"

                ' For Gored skirts, straight and tapered always get the fitted top, but flared
                ' gets it only when LDarts is 1. With any other LDarts value the flared gored body
                ' is the length symbols alone. Side box pleats for this style add princess and
                ' panel pleat symbols in the pleat section below.
                Select Case udtStyle.HemlineSweep

                    Case 1                       'Straight
                        strSymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Select Case iLength                                                     'SELECT LENGTH
                            Case 2                                                        'KNEE LENGTH
                                strSymbolName = "StraightKnee"                          'SHORT LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3                                                         'LONG LENGTH
                                strSymbolName = "StraightLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "StraightKnee"                          'SHORT LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select
                    Case 2                      'Flared Skirt
                        Select Case udtStyle.LDarts
                            Case 1
                                strSymbolName = "FittedLowerSide"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                        ' Flared gored knee is FlaredKnee alone, with no FlaredKneeHem, unlike the
                        ' basic flared knee.
                        Select Case iLength
                            Case 2                                                           'KNEE LENGTH
                                strSymbolName = "FlaredKnee"                          'SHORT LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3                                                         'LONG LENGTH

                                strSymbolName = "FlaredKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                                strSymbolName = "FlaredLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    Case 3                      'tapered
                        strSymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                        Select Case iLength
                            Case 2                                                           'KNEE LENGTH
                                strSymbolName = "TaperedKnee"                          'SHORT LENGTH
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3                                                         'LONG LENGTH

                                ' Tapered gored long uses the same StraightKnee plus TaperedLong
                                ' pairing as the basic styles.
                                strSymbolName = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "TaperedLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select
                End Select

            ' The Circle style has one symbol per length and no fitted top. A side zipper closure
            ' later picks CircleSideZipperKnee or CircleSideZipper to match the length.
            Case Is = "Circle"
                'S1112 - Circle Skirt
                Select Case iLength
                    Case 2
                        strSymbolName = "CircleSkirtKnee"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3
                        strSymbolName = "CircleSkirtLong"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

            Case Is = "Yoked"

                ' Every Yoked variant starts with the fitted top and a short straight hem, and
                ' then LYoke picks the lower portion. An LYoke value outside 1 to 7 leaves only
                ' these two symbols.
                strSymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                strSymbolName = "StraightShortHem"                          'draw a short hem then
                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                ' LYoke 1 and 3 branch again on the numeric sweep, while 2 and 4 through 7 each
                ' place one lower symbol per length.
                Select Case udtStyle.LYoke
                    Case 1                              'yes
                        Select Case udtStyle.HemlineSweep                         ' CASES FOR FRONT LOWER BODICE
                            Case 1                      ' STRAIGHT

                                ' Same straight pattern as the basic styles: knee alone, or long
                                ' plus knee.
                                Select Case iLength

                                    Case 2                                                       'KNEE LENGTH
                                        strSymbolName = "StraightKnee"                          'SHORT LENGTH
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case 3
                                        strSymbolName = "StraightLong"                          'LONG LENGTH
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        strSymbolName = "StraightKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)


                                End Select

                            ' Flared yoked knee is FlaredKnee alone; long adds FlaredLong after
                            ' it.
                            Case 2                      'Flared

                                Select Case iLength
                                    Case 2                                                                 'Knee length
                                        strSymbolName = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case 3
                                        strSymbolName = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        strSymbolName = "FlaredLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End Select

                            Case 3                      'TAPERED DRAWING

                                Select Case iLength

                                    Case 2                                                       'KNEE LENGTH
                                        strSymbolName = "TaperedKnee"                          'SHORT LENGTH
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    ' Tapered yoked long uses TaperedKnee plus TaperedLong,
                                    ' whereas the basic, Pleated and Gored tapered bodies pair
                                    ' StraightKnee with TaperedLong.
                                    Case 3
                                        strSymbolName = "TaperedKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        strSymbolName = "TaperedLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)


                                End Select

                        End Select

                    ' Gathered yoke places one self-contained lower symbol per length, with no
                    ' sweep dispatch.
                    Case 2                          'Yes gathered yoke
                        Select Case iLength
                            Case 2                          'Knee
                                strSymbolName = "GatheredYokeKnee"                  'draw only shorttened knee length gathered lower bodice portion
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3                          'Long length
                                strSymbolName = "GatheredYokeLong"                  'Draw longer length gathered lower bodice piece
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    ' LYoke 3 repeats the sweep bodies of case 1 and adds princess seam lines.
                    ' Center princess symbols are added unless the hem treatment text is "Godets",
                    ' and side princess symbols are added when NumGores is 2.
                    Case 3                          ' not draw straight short front as well as baded front portion to fix to back yoke portion
                        Select Case udtStyle.HemlineSweep                         ' CASES FOR FRONT LOWER BODICE
                            Case 1                      ' STRAIGHT
                                Select Case iLength
                                    Case 2
                                        'KNEE LENGTH
                                        strSymbolName = "StraightKnee"                          'SHORT LENGTH
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case 3
                                        strSymbolName = "StraightLong"                          'LONG LENGTH
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        strSymbolName = "StraightKnee"                          'SHORT LENGTH
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End Select

                                ' A "Godets" hem treatment text skips the center princess lines
                                ' here. For Yoked styles with LYoke 1 or 3, the hem-shape step
                                ' below is skipped for Godets as well.
                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            strSymbolName = "PrincessKnee"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        Case 3
                                            strSymbolName = "PrincessKnee"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                            strSymbolName = "PrincessLong"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                                    End Select
                                End If

                                'start draw side princess seams if exists
                                Select Case udtStyle.NumGores
                                    ' Only a gore count of exactly 2 adds the side princess lines;
                                    ' any other count adds none. Long places the knee piece and
                                    ' then the long piece.
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                strSymbolName = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                            Case 3
                                                strSymbolName = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                strSymbolName = "SidePrincessLong"
                                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        End Select

                                End Select

                            ' The flared variant uses the drop flared princess symbols, one per
                            ' length, and never adds side princess lines.
                            Case 2                      'Flared

                                Select Case iLength
                                    Case 2
                                        strSymbolName = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case 3
                                        strSymbolName = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        strSymbolName = "FlaredLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End Select

                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            strSymbolName = "DropFlaredPrincessKnee"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        Case 3
                                            strSymbolName = "DropFlaredPrincessLong"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                                    End Select
                                End If

                            ' Tapered variant: body, then center princess lines unless Godets,
                            ' then side princess lines for NumGores 2, the same sequence as
                            ' straight.
                            Case 3                      'TAPERED DRAWING


                                Select Case iLength
                                    Case 2
                                        strSymbolName = "TaperedKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case 3
                                        strSymbolName = "TaperedKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        strSymbolName = "TaperedLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End Select

                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            strSymbolName = "PrincessKnee"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        Case 3
                                            strSymbolName = "PrincessKnee"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                            strSymbolName = "PrincessLong"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                                    End Select
                                End If

                                ' Same side princess rule as the straight variant: only NumGores 2
                                ' adds them, and they do not depend on the Godets check.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                strSymbolName = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                            Case 3
                                                strSymbolName = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                strSymbolName = "SidePrincessLong"
                                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        End Select

                                End Select

                        End Select


                    ' LYoke 4 to 7 each place one lower-body symbol per length and add no princess
                    ' or pleat overlay of their own.
                    Case 4

                        Select Case iLength
                            Case 2                                     'Knee
                                strSymbolName = "DropPleatedKnee"                  'draw only shorttened knee length gathered lower bodice portion
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3                                     'Long length
                                strSymbolName = "DropPleatedLong"                  'Draw longer length gathered lower bodice piece
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    Case 5
                        Select Case iLength
                            Case 2
                                strSymbolName = "DropHandkerchiefKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                            Case 3
                                strSymbolName = "DropHandkerchiefLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                        End Select

                    Case 6                                                       'draw only Front Drape and not back as back is full front of a skirt
                        Select Case iLength
                            Case 2                                             'Knee
                                strSymbolName = "SideDrapeFront"                'draw only shorttened knee length gathered lower bodice portion
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "SideDrapeFrontLong"                'Draw longer length gathered lower bodice piece
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    ' Case 3 is long and Case Else takes every other code, so the knee circle yoke
                    ' is the default.
                    Case 7
                        Select Case iLength
                            Case 3
                                strSymbolName = "CircleYokeLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                            Case Else
                                strSymbolName = "CircleYokeKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                        End Select
                End Select

                ' S1115 five diff manufacturers
            Case Is = "Knife Pleats"
                ' Knife Pleats and Slinky take their waist symbols from a dedicated branch in the
                ' closure section, not from the general waistline switch.
                strSymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                Select Case iLength
                    Case 2                                                     'KNEE LENGTH
                        strSymbolName = "KnifePleatsKnee"                          'SHORT LENGTH
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3
                        strSymbolName = "KnifePleatsLong"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

                'S1116 five diff manufacturers - Slinky Skirt
            Case Is = "Slinky"
                ' Slinky uses the fitted top plus one slinky symbol per length.
                strSymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                Select Case iLength
                    Case 2                                                     'KNEE LENGTH
                        strSymbolName = "SlinkyKnee"                          'SHORT LENGTH
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)


                    Case 3
                        strSymbolName = "SlinkyLong"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

                'S1117 seven diff manufacturers - Inset Hem Skirt
            Case Is = "Inset Hem"
                ' Inset Hem draws the straight body, then InsetPleats chooses the lower detail. A
                ' value of 1 adds inset pleat symbols, 2 adds princess seams, and any other value
                ' adds nothing.
                strSymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                Select Case iLength
                    Case 2                                                     'KNEE LENGTH
                        strSymbolName = "StraightKnee"                          'SHORT LENGTH
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3
                        strSymbolName = "StraightLong"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        strSymbolName = "StraightKnee"                          'SHORT LENGTH
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

                Select Case udtStyle.InsetPleats                  'draw Lower Portion Inset Pleats
                    ' Inset pleats use one symbol per length.
                    Case 1                                               'if no option for Princess seam
                        Select Case iLength
                            Case 2
                                strSymbolName = "InsetPleatsKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "InsetPleatsLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select
                    Case 2                                    'if  princess front seams chosen
                        ' PrincessShort is placed at either length, then the knee and long
                        ' princess pieces follow, as in the other princess branches.
                        strSymbolName = "PrincessShort"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Select Case iLength
                            Case 2
                                strSymbolName = "PrincessKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "PrincessKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "PrincessLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select
                End Select

                'S1118- Handkerchief Hemline 5 each upper lower

            Case Is = "Handkerchief"
                ' Handkerchief, Paper Bag, Asymmetrical, Eight Panel, Swirl and Side Button all
                ' follow one pattern: one symbol for knee, one for long, and no fitted top.
                Select Case iLength
                    Case 2
                        strSymbolName = "HandkerchiefKnee"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3
                        strSymbolName = "HandkerchiefLong"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

                'S1119-Tiered Skirt each tier skirt (3,4,5)
            Case Is = "Tiered"


                ' The Tiered style ignores iLength: the tier count alone picks the symbol.
                ' NumTiers 1, 2 and 3 give three, four and five tiers, and other counts draw no
                ' body.
                Select Case udtStyle.NumTiers
                    Case 1
                        strSymbolName = "ThreeTieredSkirt"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 2
                        strSymbolName = "FourTieredSkirt"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3
                        strSymbolName = "FiveTieredSkirt"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

                'S1120 - Paper Bag Skirt 2 each
            Case Is = "Paper Bag"
                ' Paper Bag also gets its own closure symbols in the closure section, and it does
                ' not reach the general waistline switch.
                Select Case iLength
                    Case 2
                        strSymbolName = "PaperBagKnee"                          'draw only shorttened knee length gathered lower bodice portion
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3
                        strSymbolName = "PaperBagLong"                          'Draw longer length gathered paper bag length for lower bodice piece
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

            Case Is = "Asymmetrical"
                'S1121 - 3 Asymmetrical Skirt 

                Select Case iLength

                    Case 2
                        ''  drawing chosen length of asymmetrical skirt
                        strSymbolName = "AsymmetricalKnee"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3
                        strSymbolName = "AsymmetricalLong"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

            Case Is = "Eight Panel"
                Select Case iLength
                    Case 2
                        strSymbolName = "PanelKnee"                          'draw only shorttened knee length gathered lower bodice portion
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3
                        strSymbolName = "PanelLong"                          'Draw longer length gathered paper bag length for lower bodice piece
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

            ' Swirl and Eight Panel get no side zipper symbol when LClosure is 5.
            Case Is = "Swirl"
                Select Case iLength
                    Case 2
                        strSymbolName = "SwirlSkirtKnee"                          'draw only shorttened knee length swirl(circle) skirt bodice portion
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3
                        strSymbolName = "SwirlSkirtLong"                          'Draw longer length swirl(circular) lower bodice piece
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                End Select

            Case Is = "Sarong"
                'select thse symbols of Royal sarong sketch which is already arranged with which hemline 
                strSymbolName = "SarongSkirtFront"
                ' Sarong is a single symbol whatever the length, sweep or tiers. The closure
                ' section places nothing for it, and because it is not in that section's Case Else
                ' it gets no general waistline symbol either.
                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

            Case Is = "Chevron"
                ' Chevron is keyed on both length and tier count; for example, long with NumTiers
                ' 3 gives Chevron5TierLong. A NumTiers outside 1 to 3 draws nothing for that
                ' length.
                Select Case iLength
                    Case 2
                        Select Case udtStyle.NumTiers
                            Case 1
                                strSymbolName = "Chevron3TierKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)


                            Case 2
                                strSymbolName = "Chevron4TierKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "Chevron5TierKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    Case 3
                        Select Case udtStyle.NumTiers
                            Case 1
                                strSymbolName = "Chevron3TierLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 2
                                strSymbolName = "Chevron4TierLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "Chevron5TierLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                End Select

                'S1126 - Side Button skirts
            Case Is = "Side Button"
                ' Side Button uses one symbol per length. Its closure and waist come from the
                ' general closure and waistline switches.
                Select Case iLength
                    Case 2
                        strSymbolName = "SideButtonKnee"                          'draw only shorttened knee length side button skirt
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3
                        strSymbolName = "SideButtonLong"                          'Draw longer length side button skirt
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)


                End Select

        End Select
        'END OF STYLE SWITCH DRAWINGS

        'start draw front main box pleat sketch
        If udtStyle.CFBoxPleat = True Then
            ' The center-front box pleat overlay does not depend on the style, so it is added to
            ' whatever body was drawn. Long places BoxPleatLong and knee places BoxPleatKnee.
            Select Case iLength
                Case 3
                    strSymbolName = "BoxPleatLong"
                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                Case 2

                    strSymbolName = "BoxPleatKnee"
                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                Case 1
                    strSymbolName = "BoxPleatShort"
                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
            End Select

        End If

        'start draw front kick pleat sketch
        If udtStyle.FKickPleat = True Then
            ' The front kick pleat follows the same length rule and does not depend on the box
            ' pleat flag, so both can be placed together.
            Select Case iLength
                Case 3
                    strSymbolName = "KickPleatLong"
                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                Case 2
                    strSymbolName = "KickPleatKnee"
                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                Case 1
                    strSymbolName = "KickPleatShort"
                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
            End Select

        End If

        'start draw front box pleat sketch
        If udtStyle.SideBoxPleat = True Then
            'based on hemline length , start drawing a side box pleat + length hem depth dart or princess seam

            Select Case iLength

                ' For the side box pleat, the length symbol is placed first. Gored styles then add
                ' the princess pleat and, when NumGores is 2, the panel pleat at the same length.
                ' Other styles get the side pleat symbol only.
                Case 3
                    strSymbolName = "SidePleatLong"
                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Select Case udtStyle.StyleName
                        Case Is = "Gored"
                            strSymbolName = "SidePleatPrincessLong"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Select Case udtStyle.NumGores
                                Case 2
                                    strSymbolName = "SidePleatPanelLong"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End Select

                    End Select

                ' Knee follows the same three-step rule as long, using the knee variants.
                Case 2
                    strSymbolName = "SidePleatKnee"
                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Select Case udtStyle.StyleName
                        Case Is = "Gored"
                            strSymbolName = "SidePleatPrincessKnee"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Select Case udtStyle.NumGores
                                Case 2
                                    strSymbolName = "SidePleatPanelKnee"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End Select

                    End Select

                Case 1
                    strSymbolName = "SidePleatShort"
                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Select Case udtStyle.StyleName
                        Case Is = "Gored"
                            strSymbolName = "SidePleatPrincessShort"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Select Case udtStyle.NumGores
                                Case 2
                                    strSymbolName = "SidePleatPanelShort"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End Select

                    End Select

            End Select

        End If


        ' Waist shaping section: darts or princess seam lines are added for a few basic styles
        ' only. Every other style name passes through with nothing added here.
        Select Case udtStyle.StyleName
            Case Is = "S1100-C", "S1103-C", "S1107-C"
                ' Darts are drawn only when LWaist is not 9 and the sweep code is not 2; either
                ' condition alone blocks them. NumFWaistDarts 1 to 4 maps directly to WaistDart1
                ' to WaistDart4, so 3 places WaistDart3. Any other count places none.
                If udtStyle.LWaist <> 9 And udtStyle.HemlineSweep <> 2 Then
                    Select Case udtStyle.NumFWaistDarts         'front waist shape darts
                        Case 1
                            strSymbolName = "WaistDart1"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                        Case 2
                            strSymbolName = "WaistDart2"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                        Case 3
                            strSymbolName = "WaistDart3"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                        Case 4
                            strSymbolName = "WaistDart4"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                    End Select
                End If

            Case Is = "S1102-C"          'for Circlr Skirt if option deleted style pattern to initial default waist dart sketch
                ' S1102-C always gets the single default waist dart, whatever the sweep, waist or
                ' dart count.
                strSymbolName = "WaistDart1"
                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

            Case Is = "S1104-C", "S1105-C"
                ' S1104-C and S1105-C get princess seams instead of darts. Straight and tapered
                ' sweeps share one branch and flared has its own; any other sweep code adds
                ' nothing.
                Select Case udtStyle.HemlineSweep                         ' CASES FOR FRONT LOWER BODICE
                    Case 1, 3           'strait and tapered
                        ' PrincessShort is placed even when the hem treatment text is "Godets";
                        ' only the knee and long continuations depend on that text.
                        strSymbolName = "PrincessShort"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            Select Case iLength
                                Case 2
                                    strSymbolName = "PrincessKnee"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 3
                                    strSymbolName = "PrincessKnee"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    strSymbolName = "PrincessLong"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                            End Select
                        End If

                        'start draw side princess seams if exists

                        Select Case udtStyle.NumGores

                            ' With NumGores 2 the short side princess piece is always added, plus
                            ' knee and long continuations by length. Unlike the center lines,
                            ' these ignore the Godets check.
                            Case 2
                                strSymbolName = "SidePrincessShort"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Select Case iLength
                                    Case 2
                                        strSymbolName = "SidePrincessKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case 3
                                        strSymbolName = "SidePrincessKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        strSymbolName = "SidePrincessLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                                End Select

                        End Select

                    Case 2                      'Flared
                        ' For flared, a "Godets" text suppresses every princess symbol, including
                        ' the panel lines, because the whole block sits inside this check.
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            Select Case iLength
                                Case 1
                                    strSymbolName = "PrincessShort"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 2
                                    strSymbolName = "FlaredPrincessKnee"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 3
                                    strSymbolName = "FlaredPrincessLong"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End Select

                            Select Case udtStyle.NumGores
                                ' FlaredPrincessPanelKnee is placed at both lengths, and long adds
                                ' FlaredPrincessPanelLong after it, matching the knee-plus-long
                                ' layering of the bodies.
                                Case 2
                                    strSymbolName = "FlaredPrincessPanelKnee"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Select Case iLength
                                        Case 3
                                            strSymbolName = "FlaredPrincessPanelLong"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    End Select

                            End Select
                        End If

                End Select

        End Select

        'CHOICE FOR LEFT FRONT CLOSURE OPTION
        ' S1110, S1111, S1112 etc closure options available
        Select Case udtStyle.StyleName
            ' Closure section. Paper Bag, Sarong, Knife Pleats and Slinky have their own cases,
            ' and every other style falls into Case Else. Case Else is also the only place the
            ' general waistline symbols are drawn, so these four styles never get them.
            Case Is = "Paper Bag"
                ' Paper Bag closure. LClosure 1 draws the paper bag single extension and the
                ' sheath extension, plus a long extension at long length. LClosure 3 draws the
                ' zipper version with the knee zip extension, plus its long piece at long length.
                ' LClosure 5 draws a plain side zipper. Other values add nothing.
                Select Case udtStyle.LClosure
                    Case 1          'if sngle extension choice
                        strSymbolName = "PaperBagSng"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        strSymbolName = "SngSheathExtension"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Select Case iLength
                            Case 3
                                strSymbolName = "SngLongExtension"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    Case 3              ' if zipper choice
                        strSymbolName = "PaperBagZip"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        strSymbolName = "SkirtZipExtensionKnee"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Select Case iLength
                            Case 3
                                strSymbolName = "SkirtZipExtensionLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                        End Select

                    Case 5
                        strSymbolName = "SideZipper"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                End Select


            ' Matching Sarong here keeps it out of Case Else, so this method gives it neither
            ' closure nor waistline symbols.
            Case Is = "Sarong"
                'empty, so the default drawing picture of sarong skirt closure to open on the right side will be drawn by default
                'not required to be seemed from the closure drawing in the respective tab
                '''''''''' END OF PAPER AND SARONG SELECT
            Case Is = "Knife Pleats", "Slinky"                  ' For both these styles same default closure(Zipper and facing decided) is drawn
                ' Knife Pleats and Slinky take their waist from the waist code alone. Codes 1, 6
                ' and 8 always add ZipperWaist, with a button waistband first when LClosure is 3.
                ' Codes 2 and 9 add the facing and 12 adds the curved band. Codes 3, 4, 5 and 7,
                ' and any unlisted code, add nothing.
                Select Case udtStyle.LWaist

                    Case 1, 6, 8                     'no waistband
                        If udtStyle.LClosure = 3 Then                  'Zipper closure
                            strSymbolName = "SngButtonWaistband"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                        End If
                        strSymbolName = "ZipperWaist"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 2, 9                     'Facing Waistband
                        strSymbolName = "FacingWaist"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 12
                        strSymbolName = "CurvedWaistband"                  'Single Waistband-Zipper
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                    Case 3 'Elastic Waistband with tunnely casing from the top not drawn as a default

                    Case 4 'Drawstring Waistband not drawn as a default

                    Case 5 'waistband-zipper not drawn as a default

                    Case 7 'Elastic Waistband with casing drawn from top, not drawn as default for this style of knife pleats

                End Select

            Case Else
                ' General closure switch for all remaining styles. LClosure 1 draws single
                ' extension symbols, 2 wrap symbols, 3 a zipper extension, 9 and 10 a fly front,
                ' and 5 a side zipper. Any other code adds no closure but still reaches the
                ' waistline switch below.
                Select Case udtStyle.LClosure

                    Case 1                          'center front extension
                        ' Jeans and Hip Hugger style names get hip-level variants of the closure
                        ' symbols throughout this section; all other names get the standard ones.
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            strSymbolName = "HipSngExtension"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            'start drawing only one low possible waistbands for single extension
                            '( only those waistband options with no fasteners are possible for single extension

                            Select Case udtStyle.LWaist

                                ' Waist codes 1, 4, 6, 8 and 11 add the hip button waistband. For
                                ' hip styles, code 5 adds nothing here.
                                Case 1, 4, 6, 8, 11           'Only these waist options are possible when skirt drawn with center front extension
                                    strSymbolName = "HipSngButtonWaistband"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 5

                            End Select
                        Else
                            strSymbolName = "SngExtension"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            ' For standard styles the same five waist codes add the single button
                            ' waistband, and code 5 adds HighWaistButton instead.
                            Select Case udtStyle.LWaist

                                Case 1, 4, 6, 8, 11           'Only these waist options are possible when skirt drawn with center front extension
                                    strSymbolName = "SngButtonWaistband"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 5
                                    strSymbolName = "HighWaistButton"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End Select
                        End If

                        ' After the extension and band, the sheath extension is added at both
                        ' lengths, and long also adds the long extension, giving two pieces at
                        ' long length.
                        Select Case iLength
                            Case 2
                                strSymbolName = "SngSheathExtension"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3
                                strSymbolName = "SngSheathExtension"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "SngLongExtension"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    ' Wrap closure. Straight and round-front wraps first get a hip-level wrap
                    ' extension. The waist code may then add a wrap button waistband. Finally, the
                    ' wrap shape text picks the sweep symbol for the chosen length.
                    Case 2



                        'draw select closure fasteners style & extensions to the bodice according to chosen waist & closure Style & options
                        'SING BREASTED or DJB(close left or right ) Koreshiki

                        'S1120, S1121, S1122, S1123, S1124, S1125, S1126
                        'draw single extension upto the waistline if optioned, else a
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            'draw or showing drawing left closure option for "S1120 JEANS STYLE
                            If udtStyleText.SkirtWrapShape = "Straight" Or udtStyleText.SkirtWrapShape = "Round Front" Then
                                '' draw left wrap extension upto the hipline

                                strSymbolName = "HipWrapExtension"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End If

                            ' Only waist codes 1, 4, 6, 8 and 11 add a wrap button waistband.
                            ' Codes 5, 7 and others add none here, though the waistline switch
                            ' later still draws their waist.
                            Select Case udtStyle.LWaist
                                'start drawing only one low possible waistbands for single extension
                                '( only those waistband options with no fasteners are possible for single extension

                                Case 1, 4, 6, 8, 11           'Only these waist options are possible when skirt drawn with center front extension with Hip Hugger Jeans option
                                    strSymbolName = "HipWrapButtonWaistband"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 5


                                Case 7


                            End Select

                        Else
                            'draw or showing drawing left closure option for "S1120 JEANS STYLE
                            If udtStyleText.SkirtWrapShape = "Straight" Or udtStyleText.SkirtWrapShape = "Round Front" Then
                                '' draw left wrap extension upto the hipline

                                strSymbolName = "WrapExtension"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End If

                            Select Case udtStyle.LWaist
                                'start drawing only one low possible waistbands for single extension
                                '( only those waistband options with no fasteners are possible for single extension

                                Case 1, 4, 6, 8, 11               'Only these waist options are possible when skirt drawn with center front extension for other than Hip Hugger & Jeans options
                                    strSymbolName = "WrapButtonWaistband"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 5


                                Case 7


                            End Select

                        End If

                        'start showing drawing closure upto the center front or wrap sweep selection
                        'checking If the user has choosen a to sweep beyond CF
                        Select Case udtStyleText.SkirtWrapShape

                            ' Wrap sweep by shape text, where each shape uses Case 3 for long and
                            ' Case Else for knee. Straight is the only shape that places a knee
                            ' piece and a long piece together at long length; the others place one
                            ' symbol. An unlisted shape text adds no sweep.
                            Case Is = "Straight"

                                Select Case iLength
                                    Case 3
                                        strSymbolName = "WrapExtensionKnee"            ' showing a closure sweep for chosen Length of wrap skirt
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        strSymbolName = "WrapExtensionLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case Else
                                        strSymbolName = "WrapExtensionKnee"            ' showing a closure sweep for chosen Length of wrap skirt
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End Select

                            Case Is = "Diagonal"
                                Select Case iLength
                                    Case 3
                                        strSymbolName = "DiagonalLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case Else
                                        strSymbolName = "DiagonalKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End Select

                            Case Is = "Round Front"
                                Select Case iLength
                                    Case 3
                                        strSymbolName = "RoundedLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case Else
                                        strSymbolName = "RoundedKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End Select

                            Case Is = "Curved"
                                Select Case iLength
                                    Case 3
                                        strSymbolName = "CurvedLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case Else
                                        strSymbolName = "CurvedKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End Select

                            Case Is = "Petal"

                                ' Petal wraps depend on the style: Yoked uses the yoke petal
                                ' symbols and all other styles use the plain petal symbols. Both
                                ' choose by the text sweep, so a text other than "Straight",
                                ' "Flared" or "Tapered" adds nothing.
                                Select Case udtStyle.StyleName
                                    Case Is = "Yoked"

                                        Select Case udtStyleText.HemlineSweep                         ' CASES FOR FRONT LOWER BODICE

                                            Case Is = "Straight"
                                                Select Case iLength
                                                    Case 3
                                                        strSymbolName = "StraightYokePetalLong"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                    Case Else
                                                        strSymbolName = "StraightYokePetalKnee"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                End Select

                                            Case Is = "Flared"
                                                Select Case iLength
                                                    Case 3
                                                        strSymbolName = "FlaredYokePetalLong"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                    Case Else
                                                        strSymbolName = "FlaredYokePetalKnee"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                End Select

                                            Case Is = "Tapered"
                                                Select Case iLength
                                                    Case 3
                                                        strSymbolName = "TaperedYokePetalLong"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                    Case Else
                                                        strSymbolName = "TaperedYokePetalKnee"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                End Select

                                        End Select

                                    Case Else

                                        Select Case udtStyleText.HemlineSweep
                                            Case Is = "Straight"
                                                Select Case iLength
                                                    Case 3
                                                        strSymbolName = "StraightPetalLong"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                    Case Else
                                                        strSymbolName = "StraightPetalKnee"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                End Select

                                            Case Is = "Flared"
                                                Select Case iLength
                                                    Case 3
                                                        strSymbolName = "FlaredPetalLong"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                    Case Else
                                                        strSymbolName = "FlaredPetalKnee"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                End Select

                                            Case Is = "Tapered"
                                                Select Case iLength
                                                    Case 3
                                                        strSymbolName = "TaperedPetalLong"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                    Case Else
                                                        strSymbolName = "TaperedPetalKnee"
                                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                                End Select
                                        End Select
                                End Select

                            ' Scalloped wraps place one symbol per length, with Case Else taking
                            ' the knee code.
                            Case Is = "Scalloped"
                                Select Case iLength
                                    Case 3
                                        strSymbolName = "ScallopedLong"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    Case Else
                                        strSymbolName = "ScallopedKnee"
                                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                End Select

                        End Select

                    ' Fly front closures (9 and 10 share this branch). The zip extension and fly
                    ' front are placed first. Waist codes 1, 4, 6, 8 and 11 then add a single
                    ' button waistband, and code 5 a high waist zipper. Last come the knee zip
                    ' extension and, at long length, its long piece.
                    Case 9, 10
                        'draw face closure option if single breasted or DBFC
                        'LEFT FRONT DBFC first drawing on extended front with fly or top entry zipper
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            strSymbolName = "HipSkirtZipExtension"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            strSymbolName = "HipHuggerFlyFront"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Select Case udtStyle.LWaist
                                'start drawing only one low possible waistbands for single extension
                                '( only those waistband options with no fasteners are possible for single extension

                                Case 1, 4, 6, 8, 11                                'Only these waist options possible when skirt drawn with fly front zip   for 1200 HIPHUGGER Style type
                                    strSymbolName = "HipSngButtonWaistband"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 5

                                    strSymbolName = "HighWaistZipper"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End Select

                        Else

                            strSymbolName = "SkirtZipExtension"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            strSymbolName = "FlyFront"                           'draw a zipper fly front as an option
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Select Case udtStyle.LWaist
                                'start drawing only one low possible waistbands for single extension
                                '( only those waistband options with no fasteners are possible for single extension

                                Case 1, 4, 6, 8, 11                        'Only these waist options drawn when skirt drawn with fly front zip  for 1200 HIPHUGGER Style type
                                    strSymbolName = "SngButtonWaistband"   'as the above waist shapes possible for a single closure zip extension
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 5

                                    strSymbolName = "HighWaistZipper"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End Select

                        End If

                        ' Knee places the knee zip extension; long places it and then the long zip
                        ' extension, so the long sketch is again knee plus long.
                        Select Case iLength
                            'length for double breasted option is restricted to only knee and long (what is the short in Tunic length?
                            Case 2                     'for mini, above knee  
                                strSymbolName = "SkirtZipExtensionKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3                     'for long length
                                strSymbolName = "SkirtZipExtensionKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "SkirtZipExtensionLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    ' Zipper closure without a fly front: the same sequence as the fly front
                    ' branch minus the fly symbol, including the waist code mapping and the length
                    ' pieces.
                    Case 3
                        'zipper extension without fly front
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            strSymbolName = "HipSkirtZipExtension"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Select Case udtStyle.LWaist

                                Case 1, 4, 6, 8, 11
                                    strSymbolName = "HipSngButtonWaistband"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 5

                                    strSymbolName = "HighWaistZipper"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End Select

                        Else

                            strSymbolName = "SkirtZipExtension"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Select Case udtStyle.LWaist

                                Case 1, 4, 6, 8, 11
                                    strSymbolName = "SngButtonWaistband"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                Case 5

                                    strSymbolName = "HighWaistZipper"
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End Select

                        End If

                        Select Case iLength
                            Case 2                     'for mini, above knee  
                                strSymbolName = "SkirtZipExtensionKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Case 3                     'for long length
                                strSymbolName = "SkirtZipExtensionKnee"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "SkirtZipExtensionLong"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End Select

                    ' Side zipper closure. Hip styles always get the hip side zipper. Other styles
                    ' pick by name: the circle styles by length, gathered by sweep code 1 or 2,
                    ' Swirl and Eight Panel get none, and everything else gets the plain side
                    ' zipper.
                    Case 5

                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then

                            'for jeans option no drawing only HIP HUGGER SIDE ZIPPER must be drawn
                            strSymbolName = "HipHuggerSideZipper"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Else

                            Select Case udtStyle.StyleName
                                ' S1108-C places the knee circle side zipper at both lengths.
                                Case Is = "S1108-C"
                                    strSymbolName = "CircleSideZipperKnee"      'draw circle skirt side zipper closure
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)


                                Case Is = "Gathered"

                                    ' Only sweep codes 1 and 2 draw a gathered side zipper; any
                                    ' other code leaves this style without one.
                                    Select Case udtStyle.HemlineSweep

                                        Case 1
                                            strSymbolName = "GatheredSideZipper"     'Draw only regular gathered skirt front closure
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        Case 2                                       'draw flared gathered side closure 
                                            strSymbolName = "FlGatheredSideZipper"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    End Select

                                ' Circle picks the side zipper by length: the knee variant for 2
                                ' and CircleSideZipper for 3.
                                Case Is = "Circle"
                                    Select Case iLength
                                        Case 2
                                            strSymbolName = "CircleSideZipperKnee"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                        Case 3
                                            strSymbolName = "CircleSideZipper"
                                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                    End Select

                                Case Is = "Swirl", "Eight Panel"
                                    'no closure as the solution bodice pattern to be closed at back

                                Case Else
                                    'for other all types of style
                                    strSymbolName = "SideZipper"                  'draw a zipper side as an option
                                    PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End Select

                        End If

                End Select

                'DRAWING CHOICES FOR LEFT & FRONT WAISTLINES
                Select Case udtStyle.LWaist

                    ' Waistline switch, reached only through the closure Case Else. Codes 1, 4, 6
                    ' and 8 draw the zipper waist line, and 11 is handled separately with the
                    ' facing. Code 10 and unlisted codes draw no waistline symbol.
                    Case 1, 4, 6, 8                     'no waistband
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            strSymbolName = "HipHuggerWaist"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Else
                            strSymbolName = "ZipperWaist"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End If

                    ' Code 2 adds only the facing, hip or standard by style name.
                    Case 2                     'Facing Waistband
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            strSymbolName = "HipHuggerFacingWaist"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Else
                            strSymbolName = "FacingWaist"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End If

                    ' Elastic codes 3 and 7: standard styles get the elastic band plus the
                    ' gathers, while hip styles get only the hip elastic waist.
                    Case 3, 7 'draw Elastic Waistband with casing drawn from the top
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            strSymbolName = "HipHuggerElasticWaist"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Else
                            strSymbolName = "ElasticWaist"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            strSymbolName = "ElasticGathers"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End If


                    ' Code 5 draws the facing and high waist for every style name, hip or not, and
                    ' adds HighWaistButton when LClosure is 1.
                    Case 5                     'waistband-zipper
                        strSymbolName = "FacingWaist"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        strSymbolName = "HighWaist"
                        PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        If udtStyle.LClosure = 1 Then      'for single extension closure for Hypothetical (high Waist)
                            strSymbolName = "HighWaistButton"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)
                        End If

                    ' For yoked waist code 9, LClosure 3 selects the fly-front yoked waist symbol
                    ' and any other closure selects the plain yoked waist. Both add the matching
                    ' facing first.
                    Case 9                     'Yoked waist & For Jeans & Hip Hugger styles
                        If udtStyle.LClosure = 3 Then
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strSymbolName = "HipHuggerFacingWaist"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "HipYokedWaistFlyFront"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Else
                                strSymbolName = "FacingWaist"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "YokedWaistFlyFront"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End If


                        Else                            'for closures other than the fly front zipper
                            If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                strSymbolName = "HipHuggerFacingWaist"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "HipHuggerYokedWaist"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            Else
                                strSymbolName = "FacingWaist"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                                strSymbolName = "YokedWaist"
                                PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                            End If

                        End If

                    ' The curved band for code 12 is the only waist symbol here with a hip variant
                    ' and no facing.
                    Case 12
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            strSymbolName = "HipHuggerCurvedWaistband"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Else
                            strSymbolName = "CurvedWaistband"                  'Single Waistband-Zipper
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End If

                    Case 11                    ' Jean style styles
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            strSymbolName = "HipHuggerFacingWaist"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        Else
                            strSymbolName = "FacingWaist"
                            PlaceDrawingSymbolBP(strSymbolName, pntNewPoint)

                        End If

                End Select
        End Select

        'CODE FOR DRAWING FRONT DETAILS E.G. HEM TREATMENTS WHETHER SKIRT HAS HEM TREATMENT OR NOT
        Select Case udtStyle.StyleName

            ' Hem shape step. Only the basic styles, S1109-C, Pleated with a sweep other than 2,
            ' and Yoked with LYoke 1 or 3 call GetHemShapeDrawing, and each skips it when the hem
            ' treatment text is "Godets".
            Case Is = "S1100-C", "S1101-C", "S1102-C", "S1103-C", "S1104-C", "S1105-C", "S1109-C"

                If udtStyleText.HemlineTreatment <> "Godets" Then Call GetHemShapeDrawing()

            Case Is = "Pleated"
                If udtStyle.HemlineSweep <> 2 Then                       'not pleated skirt for Flared bottom
                    If udtStyleText.HemlineTreatment <> "Godets" Then Call GetHemShapeDrawing()

                End If


            Case Is = "Yoked"       'For gathered yoke skirts when drawing gathered or regular lwoer skirt portion
                Select Case udtStyle.LYoke
                    ' LYoke 1 and 3 are the variants that drew sweep-based bodies above; the other
                    ' yoke variants get no hem-shape call.
                    Case 1, 3       'Yes regular selected or pleated skirt
                        If udtStyleText.HemlineTreatment <> "Godets" Then Call GetHemShapeDrawing()

                End Select
        End Select

        ' Runs for every style. A numeric hem treatment code above zero calls GetHemlineTreatment,
        ' separately from the text field tested above, so a style skipped by the Godets checks can
        ' still reach it.
        If udtStyle.HemlineTreatment > 0 Then Call GetHemlineTreatment()

        ' Pocket symbols are drawn for every style, after all body, closure, waist and hem layers.
        Call GetPantsPocketDrawing()
        ' The DeSelectAll result is stored in the shared bReturnVal and not examined here.
        ' Deselecting before the surface is shown means nothing placed above stays selected on
        ' display.
        bReturnVal = gsDrawFrontCAD.DeSelectAll()

        ' Shown only after every front layer is placed, undoing the hide at the start.
        gsDrawFrontCAD.Visible = True

        'draw back
        'show the final drawing in visible white screen
        gsDrawFrontCAD.ZoomAllTool()
        ' The back sketch is built last, after the front is visible and zoomed. It is a separate
        ' routine, and this method places no back symbols itself.
        GetCSkirtBackDrawing()

    End Sub

End Module
