' Chooses which named skirt drawing symbols to place for a dress from the current style settings,
' and hands each name in turn to PlaceDrawingSymbolBP. The one procedure first branches on
' udtStyle.ULength (0, 3 or 4), then on the style name, the hemline sweep and the length code
' iLength. After that it adds side box pleat and kick pleat symbols, which do not depend on that
' first branch. It reads udtStyle, udtStyleText and iLength, so they must be filled in before it
' runs, and it assigns none of them itself. Within any one path, symbols are placed in the order
' the calls appear.
Option Explicit On
Imports DevExpress.DXperience.Demos
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrintingLinks
Imports System.Drawing.Printing
Imports PLUSFontEmbed

Partial Module modCDrawings

    ''' <summary>
    ''' Takes no arguments and returns nothing; its only effect is the sequence of
    ''' PlaceDrawingSymbolBP calls. In most branches iLength 2 selects symbols whose names end in
    ''' Knee, and iLength 3 selects either a Long symbol or a Knee-plus-Long pair. iLength 1 places
    ''' nothing except in the few blocks that test for it: flared D1103-C at ULength 3, Wrap, side
    ''' pleats and kick pleats.
    ''' </summary>
    Private Sub GetDressSkirtDrawing()
        ' Reused for every placement. Each value is assigned immediately before the call that
        ' consumes it, so no name carries over from one call to the next.
        Dim strSym As String
        ' The same ptZ2 variable is passed to every PlaceDrawingSymbolBP call below; this
        ' procedure never assigns it itself.
        Dim ptZ2 As Point2d

        ' Only ULength values 0, 3 and 4 draw a skirt body. Any other value skips this whole
        ' select, but the side pleat and kick pleat blocks at the end still run.
        Select Case udtStyle.ULength
            Case 0
                ' At ULength 0 only HemlineSweep 2 gives flared symbols. Every other sweep value,
                ' including 1, 3 and anything unexpected, falls to Case Else and uses the straight
                ' symbols.
                Select Case udtStyle.HemlineSweep
                    Case 2
                        ' For example, sweep 2 with iLength 3 makes two calls: FlaredKnee, then
                        ' FlaredLong. iLength 1, or any value other than 2 or 3, places nothing
                        ' here.
                        Select Case iLength
                            Case 2
                                ' Knee length adds a second symbol, FlaredKneeHem, which no other
                                ' branch in this procedure places.
                                strSym = "FlaredKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                strSym = "FlaredKneeHem"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "FlaredKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                strSym = "FlaredLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                    Case Else
                        Select Case iLength
                            Case 2
                                strSym = "StraightKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            ' Long straight skirts always get both symbols, with StraightLong
                            ' placed before StraightKnee, the reverse of the flared order just
                            ' above.
                            Case 3
                                strSym = "StraightLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                strSym = "StraightKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                End Select
            ' ULength 3 matches StyleName against the literal texts below. A name that is not
            ' listed, such as Classic or Straight Gored, places nothing in this block.
            Case 3
                Select Case udtStyle.StyleName
                    ' Two names share this path. WaistFit 1 and a front torso dart count are
                    ' checked before the hem, so up to four symbols result. For example, WaistFit
                    ' 1, one dart, sweep 2 and iLength 3 give FittedLowerSide, EmpireSkirtDart,
                    ' FlaredKnee, FlaredLong.
                    Case "D1106-C", "Pleated"
                        Select Case udtStyle.WaistFit
                            Case 1
                                strSym = "FittedLowerSide"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                        ' Only a count of exactly 1 adds the dart; 0, 2 or any other count adds
                        ' nothing.
                        If udtStyle.NumFTorsoDarts = 1 Then
                            strSym = "EmpireSkirtDart"
                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End If
                        ' Sweep 1, 2 and 3 map to the straight, flared and tapered hem symbols.
                        ' Unlike ULength 0, any other sweep value here adds no hem symbol at all.
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                Select Case iLength
                                    Case 2
                                        strSym = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "StraightLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case 2
                                Select Case iLength
                                    Case 2
                                        strSym = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "FlaredLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case 3
                                Select Case iLength
                                    Case 2
                                        strSym = "TaperedKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    ' A long tapered skirt pairs StraightKnee with TaperedLong;
                                    ' TaperedKnee is used only for the knee-length case.
                                    Case 3
                                        strSym = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "TaperedLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                        End Select
                    ' Gathered styles use a single combined symbol for each length. HemlineSweep,
                    ' WaistFit and dart counts are not consulted.
                    Case "D1110-C", "Gathered"
                        Select Case iLength
                            Case 2
                                strSym = "EmpireGatheredKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "EmpireGatheredLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                    ' D1103-C always gets FittedLowerSide, without testing WaistFit. The first
                    ' HemlineSweep select then draws princess seam symbols, and the second one
                    ' draws the hem outline on top of them.
                    Case "D1103-C"
                        strSym = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        Select Case udtStyle.StyleName
                            Case "D1103-C"
                            Case Else
                                If udtStyle.NumFTorsoDarts = 1 Or udtStyle.NumFTorsoDarts = 2 Then
                                    strSym = "EmpireSkirtDart"
                                    Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End If
                        End Select
                        ' Sweeps 1 and 3 always place PrincessShort. They extend the seam to knee
                        ' or long length only when the hemline treatment is not Godets.
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                strSym = "PrincessShort"
                                PlaceDrawingSymbolBP(strSym, ptZ2)
                                ' Not binds more loosely than =, so this is Not (HemlineTreatment
                                ' = "Godets"); any other treatment text draws the longer princess
                                ' seams.
                                If Not udtStyleText.HemlineTreatment = "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            strSym = "PrincessKnee"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        Case 3
                                            strSym = "PrincessKnee"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                            strSym = "PrincessLong"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    End Select
                                End If
                            ' With a flared sweep, every seam symbol sits inside the Godets test,
                            ' so Godets with iLength 1 draws no seam here. Knee and long lengths
                            ' use a single flared princess symbol instead of PrincessShort plus
                            ' extensions.
                            Case 2
                                If Not udtStyleText.HemlineTreatment = "Godets" Then
                                    Select Case iLength
                                        Case 1
                                            strSym = "PrincessShort"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        Case 2
                                            strSym = "FlaredPrincessKnee"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        Case 3
                                            strSym = "FlaredPrincessLong"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    End Select
                                End If
                        End Select
                        ' Worked case: sweep 1 with iLength 3 and a treatment other than Godets
                        ' places FittedLowerSide, PrincessShort, PrincessKnee, PrincessLong,
                        ' StraightLong, StraightKnee, which is six calls. With Godets,
                        ' PrincessKnee and PrincessLong drop out, leaving four.
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                Select Case iLength
                                    Case 2
                                        strSym = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "StraightLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case 2
                                Select Case iLength
                                    Case 2
                                        strSym = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    ' In this branch FlaredLong is placed before FlaredKnee, the
                                    ' reverse of the order used for Pleated at this ULength.
                                    Case 3
                                        strSym = "FlaredLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case 3
                                Select Case iLength
                                    Case 2
                                        strSym = "TaperedKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "TaperedLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                        End Select
                    ' Circle, Knife Pleats and Handkerchief each map iLength 2 or 3 to one Empire
                    ' symbol and ignore sweep and waist settings; iLength 1 draws nothing.
                    Case "Circle"
                        Select Case iLength
                            Case 2
                                strSym = "EmpireCircleKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "EmpireCircleLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                    Case "Knife Pleats"
                        Select Case iLength
                            Case 2
                                strSym = "EmpireKnifePleatsKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "EmpireKnifePleatsLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                    Case "Handkerchief"
                        Select Case iLength
                            Case 2
                                strSym = "EmpireHandkerchiefKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "EmpireHandkerchiefLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                    ' Flounced never reads iLength. It draws both fitted side lines, then at most
                    ' one tiered symbol chosen by the flounce type text and the tier count.
                    Case "Flounced"
                        strSym = "FittedUpperSide"
                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        strSym = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        ' SkirtFlounce is matched against six literal texts. Unmatched text adds
                        ' no tier symbol, leaving only the two side lines.
                        Select Case udtStyleText.SkirtFlounce
                            Case "Circular"
                                ' The tier count sits two below the word in the symbol name: 1
                                ' selects a Three symbol, 2 a Four and 3 a Five. 0 or any count
                                ' above 3 adds nothing.
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        strSym = "ThreeTieredFlounced"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 2
                                        strSym = "FourTieredFlounced"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "FiveTieredFlounced"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case "Gathered"
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        strSym = "ThreeTieredGathered"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 2
                                        strSym = "FourTieredGathered"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "FiveTieredGathered"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case "Pleated"
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        strSym = "ThreeTieredPleated"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 2
                                        strSym = "FourTieredPleated"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "FiveTieredPleated"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case "Handkerchief"
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        strSym = "ThreeTieredHandkerchief"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 2
                                        strSym = "FourTieredHandkerchief"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "FiveTieredHandkerchief"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case "Petal"
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        strSym = "ThreeTieredPetal"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 2
                                        strSym = "FourTieredPetal"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "FiveTieredPetal"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case "Points"
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        strSym = "ThreeTieredPoints"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 2
                                        strSym = "FourTieredPoints"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "FiveTieredPPoints"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                        End Select
                    ' Eight Panel places the upper side line and the panel body before a
                    ' length-specific panel hem, so iLength 1 leaves just the first two symbols.
                    Case "Eight Panel"
                        strSym = "FittedUpperSide"
                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        strSym = "EmpireEightPanel"
                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        Select Case iLength
                            Case 2
                                strSym = "PanelKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "PanelLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                End Select
            ' This waist check runs before the StyleName select, so it applies to every style at
            ' ULength 4, even names the select does not list. Not covers the whole comparison:
            ' FittedLowerSide is placed when WaistFit is 1 and FDarts is anything but 11.
            Case 4
                Select Case udtStyle.WaistFit
                    Case 1
                        If Not udtStyle.FDarts = 11 Then
                            strSym = "FittedLowerSide"
                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End If
                End Select
                ' Some style names also appear at ULength 3 but map to different symbols here; for
                ' example, Gathered gives the GatheredYoke symbols. Classic, Draped and Wrap are
                ' handled only at this ULength.
                Select Case udtStyle.StyleName
                    Case "Classic"
                        ' This uses the same straight, flared and tapered table as the Pleated
                        ' branch at ULength 3, with the same knee and long ordering.
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                Select Case iLength
                                    Case 2
                                        strSym = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "StraightLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case 2
                                Select Case iLength
                                    Case 2
                                        strSym = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "FlaredLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case 3
                                Select Case iLength
                                    Case 2
                                        strSym = "TaperedKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "TaperedLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                        End Select
                    Case "Gathered"
                        Select Case iLength
                            Case 2
                                strSym = "GatheredYokeKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "GatheredYokeLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                    ' At ULength 4, PrincessShort is placed for D1103-C before any sweep or Godets
                    ' test, so every sweep value gets it. FittedLowerSide depends on the waist
                    ' check above rather than always being placed.
                    Case "D1103-C"
                        strSym = "PrincessShort"
                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                ' Re-testing the sweep lets 1 and 3 share the princess and gore
                                ' steps that follow, while each still gets its own hem outline.
                                Select Case udtStyle.HemlineSweep
                                    Case 1
                                        Select Case iLength
                                            Case 2
                                                strSym = "StraightKnee"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                            Case 3
                                                strSym = "StraightLong"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                                strSym = "StraightKnee"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        End Select
                                    Case 3
                                        Select Case iLength
                                            Case 2
                                                strSym = "TaperedKnee"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                            Case 3
                                                strSym = "StraightKnee"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                                strSym = "TaperedLong"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        End Select
                                End Select
                                If Not udtStyleText.HemlineTreatment = "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            strSym = "PrincessKnee"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        Case 3
                                            strSym = "PrincessKnee"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                            strSym = "PrincessLong"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    End Select
                                End If
                                ' Only NumGores 2 adds side princess seams. Worked case: sweep 3,
                                ' iLength 3, a treatment other than Godets and two gores give
                                ' PrincessShort, StraightKnee, TaperedLong, PrincessKnee,
                                ' PrincessLong, SidePrincessKnee, SidePrincessLong, after any
                                ' waist symbol.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                strSym = "SidePrincessKnee"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                            Case 3
                                                strSym = "SidePrincessKnee"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                                strSym = "SidePrincessLong"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        End Select
                                End Select
                            ' A flared sweep replaces the princess and gore symbols with
                            ' drop-flared forms, one symbol for each length instead of a
                            ' knee-plus-long pair. iLength 1 adds nothing beyond PrincessShort.
                            Case 2
                                Select Case iLength
                                    Case 2
                                        strSym = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case 3
                                        strSym = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "FlaredLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                                If Not udtStyleText.HemlineTreatment = "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            strSym = "DropFlaredPrincessKnee"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        Case 3
                                            strSym = "DropFlaredPrincessLong"
                                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    End Select
                                End If
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                strSym = "DropFlaredPrinPanelKnee"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                            Case 3
                                                strSym = "DropFlaredPrinPanelLong"
                                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        End Select
                                End Select
                        End Select
                    ' Knife Pleats, Circle, Handkerchief and Draped each choose one symbol for
                    ' iLength 2 or 3 and place nothing for any other value.
                    Case "Knife Pleats"
                        Select Case iLength
                            Case 2
                                strSym = "DropPleatedKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "DropPleatedLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                    Case "Circle"
                        Select Case iLength
                            Case 2
                                strSym = "CircleYokeKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "CircleYokeLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                    Case "Handkerchief"
                        Select Case iLength
                            Case 2
                                strSym = "DropHandkerchiefKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "DropHandkerchiefLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                    Case "Draped"
                        Select Case iLength
                            Case 2
                                strSym = "SideDrapeFront"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "SideDrapeFrontLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                    ' Wrap first draws a straight hem by length and then an edge shape from
                    ' SkirtWrapShape. Unmatched shape text leaves only the hem.
                    Case "Wrap"
                        Select Case iLength
                            Case 2
                                strSym = "StraightKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Case 3
                                strSym = "StraightLong"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                strSym = "StraightKnee"
                                Call PlaceDrawingSymbolBP(strSym, ptZ2)
                        End Select
                        Select Case udtStyleText.SkirtWrapShape
                            Case "Straight"
                                ' Only iLength 3 counts as long here. Case Else catches 1, 2 and
                                ' any other value, so a wrap at iLength 1 gets WrapExtensionKnee
                                ' even though no straight hem was placed above.
                                Select Case iLength
                                    Case 3
                                        strSym = "WrapExtensionKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                        strSym = "WrapExtensionLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case Else
                                        strSym = "WrapExtensionKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case "Diagonal"
                                ' Diagonal and Round Front each place a single symbol: the Long
                                ' form for iLength 3 and the Knee form for everything else.
                                Select Case iLength
                                    Case 3
                                        strSym = "DiagonalDropLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case Else
                                        strSym = "DiagonalDropKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                            Case "Round Front"
                                Select Case iLength
                                    Case 3
                                        strSym = "RoundedLong"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                    Case Else
                                        strSym = "RoundedKnee"
                                        Call PlaceDrawingSymbolBP(strSym, ptZ2)
                                End Select
                        End Select
                End Select
        End Select
        If udtStyle.CFBoxPleat Then
            Select Case udtStyle.ULength
                Case 4
                Case 3
            End Select
        End If
        ' Side box pleats are added after the ULength select and apart from it, so they are placed
        ' even when ULength matched no case. The extra princess and panel pleat symbols require
        ' StyleName Straight Gored, a name none of the ULength branches lists.
        If udtStyle.SideBoxPleat Then
            ' Unlike most of the procedure, iLength 1 here places a Short symbol; values outside 1
            ' to 3 place nothing.
            Select Case iLength
                Case 3
                    strSym = "SidePleatLong"
                    Call PlaceDrawingSymbolBP(strSym, ptZ2)
                    Select Case udtStyle.StyleName
                        Case "Straight Gored"
                            strSym = "SidePleatPrincessLong"
                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            ' Worked case: Straight Gored with NumGores 2 at iLength 3 places
                            ' SidePleatLong, SidePleatPrincessLong and SidePleatPanelLong, in that
                            ' order. Any other gore count stops after the princess symbol.
                            Select Case udtStyle.NumGores
                                Case 2
                                    strSym = "SidePleatPanelLong"
                                    Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            End Select
                    End Select
                Case 2
                    strSym = "SidePleatKnee"
                    Call PlaceDrawingSymbolBP(strSym, ptZ2)
                    Select Case udtStyle.StyleName
                        Case "Straight Gored"
                            strSym = "SidePleatPrincessKnee"
                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Select Case udtStyle.NumGores
                                Case 2
                                    strSym = "SidePleatPanelKnee"
                                    Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            End Select
                    End Select
                Case 1
                    strSym = "SidePleatShort"
                    Call PlaceDrawingSymbolBP(strSym, ptZ2)
                    Select Case udtStyle.StyleName
                        Case "Straight Gored"
                            strSym = "SidePleatPrincessShort"
                            Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            Select Case udtStyle.NumGores
                                Case 2
                                    strSym = "SidePleatPanelShort"
                                    Call PlaceDrawingSymbolBP(strSym, ptZ2)
                            End Select
                    End Select
            End Select
        End If
        ' The kick pleat adds exactly one symbol for iLength 1, 2 or 3. It does not depend on
        ' ULength, style or side pleats, so it can be drawn together with any of them.
        If udtStyle.FKickPleat Then
            Select Case iLength
                Case 3
                    strSym = "KickPleatLong"
                    Call PlaceDrawingSymbolBP(strSym, ptZ2)
                Case 2
                    strSym = "KickPleatKnee"
                    Call PlaceDrawingSymbolBP(strSym, ptZ2)
                Case 1
                    strSym = "KickPleatShort"
                    Call PlaceDrawingSymbolBP(strSym, ptZ2)
            End Select
        End If

    End Sub

End Module
