' Builds the back view of a skirt on the gsDrawBackCAD canvas from the current style settings, by
' handing a series of named symbols to PlaceBackDrawingSymbolBP, each with the same point dpP0.
' GetCSkirtBackDrawing first turns the finished length into the shared length band iLength, then
' hides and clears the canvas. It then places symbols in fixed stages: the body by style name,
' optional box, kick and side pleats, waist darts and princess seams, waist and closure details,
' and the hem shape. It reads numeric codes and flags from udtStyle, text choices from
' udtStyleText, and measurements from udtSetting and gdSideseam, so all of these must be filled
' before the call. It ends by passing hemline treatment and pockets to other routines, then shows
' and zooms the canvas. Option Strict Off allows implicit conversions and late binding, while
' Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraNavBar
Imports System
Imports Microsoft.VisualBasic

Partial Module modCDrawingsBack
    ''' <summary>
    ''' Draws the whole back view in one pass and returns nothing: every result is a side effect on
    ''' gsDrawBackCAD and on the shared variables iLength and SymbolName. Each stage reads the
    ''' iLength value set at the top, so that block must stay ahead of every placement. SymbolName
    ''' is overwritten just before each PlaceBackDrawingSymbolBP call and always passed with dpP0,
    ''' so symbols are anchored alike and differ only by name. Style values that match no Case
    ''' simply add nothing at that stage; no error is raised.
    ''' </summary>
    Public Sub GetCSkirtBackDrawing()
        '########
        'This Procedure Generates the Skirt Back Drawing. 
        '########
        If (udtSetting.FinLength > (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2))) Then
            ' The threshold is the midpoint between KneeDepth and the side seam: gdSideseam minus
            ' half the gap between them. For example, with gdSideseam 40 and KneeDepth 24 the
            ' threshold is 40 - (16 / 2) = 32, so a FinLength of 35 sets iLength to 3, which
            ' selects the "Long" symbols below.
            iLength = 3
        ElseIf ((udtSetting.FinLength >= udtSetting.KneeDepth) And (udtSetting.FinLength <= (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)))) Then
            ' Covers a FinLength from KneeDepth up to and including the midpoint; with the numbers
            ' above, any length from 24 to 32 lands here and gives the knee band 2.
            iLength = 2
        Else
            ' Lengths shorter than KneeDepth also give 2, so after this block iLength is 2 for any
            ' FinLength at or below the midpoint (a FinLength of 20 in the example gives 2) and 3
            ' only above it.
            iLength = 2
        End If
        'clear DrawingArea
        gsDrawBackCAD.Visible = False
        ' Runs before the first placement; every symbol placed later in this method comes after
        ' this call, so the order of hide, clear and then place must be kept.
        gsDrawBackCAD.ClearDrawing()
        '########
        'Draw Current Style
        Select Case udtStyle.StyleName
            ' Skirts coded S1100-C to S1106-C share one body built from HemlineSweep: 1 places
            ' "Straight" symbols, 2 "Flared" ones and 3 "Tapered" ones. Any other sweep value
            ' places no body symbol here, though the later pleat, dart, waist and hem stages still
            ' run.
            Case "S1100-C", "S1101-C", "S1102-C", "S1103-C", "S1104-C", "S1105-C", "S1106-C"
                ' HemlineSweep 1 places a lower-side symbol and then the straight pieces for the
                ' current length band.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' With iLength 3 the long piece is placed together with the knee piece
                        ' rather than instead of it, so a long skirt is drawn as knee symbol plus
                        ' long symbol.
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                ' When the hem shape text is "Fish Tail", StraightLong is left out
                                ' and only StraightKnee is placed, even for the long band;
                                ' GetHemShapeBackDrawing is still called near the end for these
                                ' styles unless the hemline treatment is "Godets".
                                If udtStyleText.HemShape <> "Fish Tail" Then
                                    SymbolName = "StraightLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        ' For the flared sweep the LDarts code picks the build: codes 0, 1, 3 and
                        ' 4 place a lower-side symbol plus flared pieces, code 2 places a single
                        ' pleated flared symbol, and any other code places no body symbol.
                        Select Case udtStyle.LDarts
                            Case 0, 1, 3, 4
                                If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                    SymbolName = "HipHuggerHipCurve"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                ' Here any length band other than 3 gives FlaredKnee plus
                                ' FlaredKneeHem, while band 3 gives FlaredKnee plus FlaredLong; so
                                ' the knee piece is always placed and only the closing piece
                                ' changes.
                                Select Case iLength
                                    Case 3
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "FlaredKneeHem"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' LDarts 2 places just one combined pleated symbol per band and no
                            ' lower-side symbol; a band other than 2 or 3 places nothing.
                            Case 2
                                Select Case iLength
                                    Case 2
                                        SymbolName = "FlaredPleatedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FlaredPleatedLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' HemlineSweep 3 is the tapered build: the knee band uses TaperedKnee, while
                    ' the long band pairs StraightKnee with TaperedLong.
                    Case 3
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        Select Case iLength
                            Case 2
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                ' These checks run after the sweep build, for every sweep value, so their symbols
                ' sit on top of whatever body was placed.
                If udtStyle.StyleName = "Asymmetrical" Then
                    SymbolName = "YokedWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                If udtStyle.StyleName = "Jeans" Then
                    SymbolName = "JeansYoke"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            ' S1107-C places the lower side first, then picks one tiered symbol from the flounce
            ' text and NumTiers. Tier codes 1, 2 and 3 map to the "Three", "Four" and "Five"
            ' symbol names; for example "Gathered" with NumTiers 2 places FourTieredGathered. An
            ' unknown flounce text or tier code leaves only FittedLowerSide.
            Case "S1107-C"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The flounce type is matched as text on udtStyleText, not as a numeric code, so
                ' the strings must match exactly, including case.
                Select Case udtStyleText.SkirtFlounce
                    Case "Circular"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredFlounced"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FourTieredFlounced"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FiveTieredFlounced"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Gathered"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredGathered"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FourTieredGathered"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FiveTieredGathered"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Pleated"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredPleated"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FourTieredPleated"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FiveTieredPleated"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Handkerchief"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FourTieredHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FiveTieredHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Petal"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredPetal"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FourTieredPetal"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FiveTieredPetal"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Points"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FourTieredPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FiveTieredPPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' S1108-C is drawn as one whole symbol; band 3 picks the long version and any other
            ' band picks the shorter default.
            Case "S1108-C"
                Select Case iLength
                    Case 3
                        SymbolName = "S1108BackLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "S1108Back"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "S1109-C"
                ' The peplum part comes from GetPeplumBackDrawing, called with 1 before the
                ' straight skirt pieces are added, so those pieces follow it in placement order.
                GetPeplumBackDrawing(1)
                Select Case iLength
                    Case 2
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "StraightLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "S1110-C"
                ' S1110-C has no lower-side symbol and only handles sweeps 1 and 2, each with one
                ' gathered symbol per band; sweep 3 or any other value places no body here.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightGatheredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightGatheredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 2
                                SymbolName = "FlaredGatheredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FlaredGatheredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Pleated follows the same straight, flared and tapered pattern as the S11xx group.
            ' Sweeps 1 and 3 also place the Pleats symbol after the silhouette; sweep 2 instead
            ' uses a single pleated flared symbol over FittedLowerSide.
            Case "Pleated"
                Select Case udtStyle.HemlineSweep
                    Case 1
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        SymbolName = "Pleats"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Sweep 2 always uses FittedLowerSide, with no name check, and adds no
                    ' separate Pleats symbol; this sweep is also left out of the hem shape stage
                    ' near the end.
                    Case 2
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 2
                                SymbolName = "FlaredPleatedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FlaredPleatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' For the long band the tapered build again pairs StraightKnee with
                    ' TaperedLong, then places Pleats as for sweep 1.
                    Case 3
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        Select Case iLength
                            Case 2
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        SymbolName = "Pleats"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Gored uses the same three sweep builds with no extra pleat symbol; the side pleat
            ' stage later adds gore seams for this style when SideBoxPleat is set.
            Case "Gored"
                Select Case udtStyle.HemlineSweep
                    Case 1
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        ' For the flared sweep the lower-side symbol is placed only when LDarts is
                        ' 1, but the flared knee and long pieces below are placed for any LDarts
                        ' value.
                        Select Case udtStyle.LDarts
                            Case 1
                                If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                    SymbolName = "HipHuggerHipCurve"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                        Select Case iLength
                            Case 2
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        Select Case iLength
                            Case 2
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Circle is one symbol per length band, with no separate lower-side symbol.
            Case "Circle"
                Select Case iLength
                    Case 2
                        SymbolName = "CircleSkirtKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CircleSkirtLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Yoked always places a lower-side symbol and StraightShortHem first, then adds pieces
            ' chosen by the LYoke code from 1 to 7; any other code leaves just those two.
            Case "Yoked"
                If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                    SymbolName = "HipHuggerHipCurve"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' LYoke picks the variant: 1 and 3 rebuild the sweep silhouettes (3 adds princess
                ' seams), 2 is gathered, 4 pleated, 5 handkerchief, 6 side drape and 7 circle.
                ' Only codes 1 and 3 get a hem shape at the end.
                Select Case udtStyle.LYoke
                    ' Unlike the S11xx group, the tapered long build here pairs TaperedKnee, not
                    ' StraightKnee, with TaperedLong.
                    Case 1
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                Select Case iLength
                                    Case 2
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "StraightLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2
                                Select Case iLength
                                    Case 2
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3
                                Select Case iLength
                                    Case 2
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "TaperedLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' A gathered yoke uses one combined symbol per band and ignores HemlineSweep.
                    Case 2
                        Select Case iLength
                            Case 2
                                SymbolName = "GatheredYokeKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "GatheredYokeLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' LYoke 3 adds seam lines on top of the sweep build. The princess seams are
                    ' left out when the hemline treatment text is "Godets", and a NumGores of 2
                    ' adds side princess seams whatever the treatment.
                    Case 3
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                Select Case iLength
                                    Case 2
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "StraightLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' The Godets test compares the text in udtStyleText, while the
                                ' final stage tests the numeric HemlineTreatment in udtStyle, so
                                ' both records must agree for the drawing to be consistent.
                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "PrincessLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                                ' Only NumGores 2 adds the side princess pair; any other gore
                                ' count adds no side seams here.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "SidePrincessLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                            ' The flared yoke variant uses drop flared princess seams, one symbol
                            ' per band, and has no NumGores step.
                            Case 2
                                Select Case iLength
                                    Case 2
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "DropFlaredPrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "DropFlaredPrincessLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                            ' The tapered yoke variant repeats the sweep 1 seam logic: princess
                            ' seams unless Godets, and side princess seams for NumGores 2.
                            Case 3
                                Select Case iLength
                                    Case 2
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "TaperedLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "PrincessLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "SidePrincessLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select
                    ' LYoke 4 to 6 each give one symbol per band, knee or long; a band other than
                    ' 2 or 3 places nothing.
                    Case 4
                        Select Case iLength
                            Case 2
                                SymbolName = "DropPleatedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "DropPleatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 5
                        Select Case iLength
                            Case 2
                                SymbolName = "DropHandkerchiefKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "DropHandkerchiefLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 6
                        Select Case iLength
                            Case 2
                                SymbolName = "SideDrapeBack"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SideDrapeBackLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' For LYoke 7, any band other than 3 falls back to the knee symbol, so a
                    ' circle yoke always places something.
                    Case 7
                        Select Case iLength
                            Case 3
                                SymbolName = "CircleYokeLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CircleYokeKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Both styles share FittedLowerSide, then the name check picks the pleat or slinky
            ' pieces for the band.
            Case "Knife Pleats", "Slinky"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.StyleName = "Knife Pleats" Then
                    Select Case iLength
                        Case 2
                            SymbolName = "KnifePleatsKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "KnifePleatsLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ElseIf udtStyle.StyleName = "Slinky" Then
                    Select Case iLength
                        Case 2
                            SymbolName = "SlinkyKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "SlinkyLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            ' Inset Hem places the straight body first and then adds pleat pieces by InsetPleats:
            ' 1 adds inset pleats only, 2 adds side pleats plus a full set of princess seams, and
            ' other values add nothing.
            Case "Inset Hem"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    Case 2
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "StraightLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.InsetPleats
                    Case 1 'Inset Pleats
                        Select Case iLength
                            Case 2
                                SymbolName = "InsetPleatsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "InsetPleatsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2 'Side Pleats   
                        Select Case iLength
                            Case 2
                                SymbolName = "SidePleatsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SidePleatsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' PrincessShort is placed for every band, and the knee and long princess
                        ' pieces are added on top of it, matching how long builds elsewhere stack
                        ' knee and long symbols.
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 2
                                SymbolName = "PrincessKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PrincessKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Handkerchief, Paper Bag and Eight Panel each map the length band to one knee or long
            ' symbol, and place nothing for other bands.
            Case "Handkerchief"
                Select Case iLength
                    Case 2
                        SymbolName = "HandkerchiefKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "HandkerchiefLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Tiered ignores the length band; NumTiers codes 1, 2 and 3 map to three, four and
            ' five tiers. For example, NumTiers 3 places FiveTieredSkirt.
            Case "Tiered"
                Select Case udtStyle.NumTiers
                    Case 1
                        SymbolName = "ThreeTieredSkirt"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FourTieredSkirt"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "FiveTieredSkirt"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Paper Bag"
                Select Case iLength
                    Case 2
                        SymbolName = "PaperBagBackKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PaperBagBackLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Eight Panel"
                Select Case iLength
                    Case 2
                        SymbolName = "PanelKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PanelLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Sarong is one fixed symbol for every length, and it gets nothing in the waist and
            ' closure stage either.
            Case "Sarong"
                SymbolName = "SarongSkirtBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Chevron picks by band first and then by NumTiers: for example band 3 with NumTiers 1
            ' gives Chevron3TierLong, and a tier code outside 1 to 3 places nothing.
            Case "Chevron"
                Select Case iLength
                    Case 2
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "Chevron3TierKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "Chevron4TierKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "Chevron5TierKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "Chevron3TierLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "Chevron4TierLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "Chevron5TierLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select

        ' The pleat flags are checked for every style, after the body stage, so these symbols are
        ' added on top of any body. The band picks the long, knee or short version.
        If udtStyle.CbBoxPleat = True Then
            Select Case iLength
                Case 3
                    SymbolName = "BoxPleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "BoxPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    SymbolName = "BoxPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' The kick pleat flag also changes the side zipper build further down, where it adds zip
        ' extension pieces.
        If udtStyle.BKickPleat = True Then
            Select Case iLength
                Case 3
                    SymbolName = "KickPleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "KickPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    SymbolName = "KickPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' Side pleats place one symbol for the band; for Gored they also add a matching princess
        ' seam, and NumGores 2 adds a panel seam too.
        If udtStyle.SideBoxPleat = True Then
            Select Case iLength
                Case 3
                    SymbolName = "SidePleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.StyleName
                        Case "Gored"
                            SymbolName = "SidePleatPrincessLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanelLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                Case 2
                    SymbolName = "SidePleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.StyleName
                        Case "Gored"
                            SymbolName = "SidePleatPrincessKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                Case 1
                    SymbolName = "SidePleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.StyleName
                        Case "Gored"
                            SymbolName = "SidePleatPrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanelShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select
        End If

        ' Adds darts or princess seams for some S11xx styles; all other styles skip this stage.
        Select Case udtStyle.StyleName
            Case "S1100-C", "S1103-C", "S1107-C"
                ' Darts are drawn only when the waist code is not 9 and the sweep is not flared.
                ' For example LWaist 9 with sweep 1, or any waist with sweep 2, gives no darts;
                ' otherwise NumBWaistDarts from 1 to 4 picks the symbol and other counts place
                ' none.
                If udtStyle.LWaist <> 9 And udtStyle.HemlineSweep <> 2 Then
                    Select Case udtStyle.NumBWaistDarts
                        Case 1
                            SymbolName = "WaistDart1"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "WaistDart2"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "WaistDart3"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "WaistDart4"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            ' S1102-C always gets one dart, without the waist or sweep checks used above.
            Case "S1102-C"
                SymbolName = "WaistDart1"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' S1104-C and S1105-C draw seams instead of darts. Sweeps 1 and 3 build PrincessShort,
            ' plus knee or long pieces unless Godets, while sweep 2 uses flared princess seams,
            ' all of which are skipped under Godets.
            Case "S1104-C", "S1105-C"
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            Select Case iLength
                                Case 2
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                        ' NumGores 2 and 4 place the same side princess set; any other gore count
                        ' adds none.
                        Select Case udtStyle.NumGores
                            Case 2
                                SymbolName = "SidePrincessShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case iLength
                                    Case 2
                                        SymbolName = "SidePrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "SidePrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "SidePrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 4
                                SymbolName = "SidePrincessShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case iLength
                                    Case 2
                                        SymbolName = "SidePrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "SidePrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "SidePrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' For the flared sweep the whole princess build, including the panel seams,
                    ' sits inside the Godets check, so a Godets treatment leaves this style with
                    ' no seams.
                    Case 2
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            Select Case iLength
                                Case 1
                                    SymbolName = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            ' The panel knee seam is placed for NumGores 2 at any band, and the
                            ' long band adds the long panel piece after it.
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "FlaredPrincessPanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Select Case iLength
                                        Case 3
                                            SymbolName = "FlaredPrincessPanelLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                End Select
        End Select

        ' Adds waist and closure details. Chevron, Paper Bag, Sarong and the Knife Pleats group
        ' have their own rules, and every other style falls to Case Else, which places the closure
        ' first and then the waistline.
        Select Case udtStyle.StyleName
            Case "Chevron"
                ' Chevron uses a facing for waist code 2 and a zipper waist for every other code.
                Select Case udtStyle.LWaist
                    Case 2
                        SymbolName = "FacingWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ZipperWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' LClosure 4 adds a back zipper sized to the band, and 5 adds a side zipper; other
                ' closure codes add nothing.
                Select Case udtStyle.LClosure
                    Case 4
                        Select Case iLength
                            Case 2
                                SymbolName = "ChevronBackZipKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ChevronBackZipLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 5
                        SymbolName = "BackSideZipper"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Paper Bag places no waistline symbol here. A back zipper always gets the knee
            ' extension, plus the long extension for band 3.
            Case "Paper Bag"
                Select Case udtStyle.LClosure
                    Case 4
                        SymbolName = "PaperBagZip"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SkirtZipExtensionKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 3
                                SymbolName = "SkirtZipExtensionLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 5
                        SymbolName = "BackSideZipper"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Sarong deliberately matches here so that it skips the Case Else waist and closure
            ' build below.
            Case "Sarong"

            ' These styles take their waistline from LWaist and look at the closure only for
            ' zipper waist codes 1, 6 and 8.
            Case "Knife Pleats", "Slinky", "Swirl", "Eight Panel"
                Select Case udtStyle.LWaist
                    Case 1, 6, 8
                        SymbolName = "ZipperWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.LClosure
                            Case 4   'Back Zipper
                                SymbolName = "SngButtonWaistband"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5   'Side Zipper
                                SymbolName = "BackSideZipper"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "SideZipperButton"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2, 9
                        SymbolName = "FacingWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 12
                        SymbolName = "ZipperWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Waist codes 3, 4, 5 and 7, and any code not listed, place no waist symbol
                    ' for these styles.
                    Case 3, 4, 5, 7
                End Select
            ' Every style not matched above comes here, including Jeans and Hip Hugger, which use
            ' hip-height versions of the closure and waist symbols.
            Case Else
                Select Case udtStyle.LClosure
                    Case 4   'Zipper
                        ' LClosure 4 is the back zipper. Jeans and Hip Hugger get the hip zip
                        ' extension and waistband, S1107-C gets a short zipper, and all others get
                        ' the standard extension plus a waist piece chosen by LWaist.
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipSkirtZipExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "HipSngButtonWaistband"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            If udtStyle.StyleName = "S1107-C" Then
                                SymbolName = "ShortBackZipper"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "SngButtonWaistband"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "SkirtZipExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Waist codes 2, 9 and 11 add no waist piece at the zipper, code 5
                                ' adds a high waist zipper, and every other code adds the single
                                ' button waistband.
                                Select Case udtStyle.LWaist
                                    Case 2, 9, 11
                                    Case 5
                                        SymbolName = "HighWaistZipper"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SngButtonWaistband"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                        End If
                        ' The knee and long zip extensions are added after the branches above, so
                        ' they also apply to Jeans and Hip Hugger; only Tiered and S1107-C are
                        ' left out.
                        If udtStyle.StyleName <> "Tiered" And udtStyle.StyleName <> "S1107-C" Then
                            Select Case iLength
                                Case 2
                                    SymbolName = "SkirtZipExtensionKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "SkirtZipExtensionKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "SkirtZipExtensionLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    ' LClosure 5 is the side zipper. Its symbol depends on the style, and a button
                    ' is added only for zipper waist codes 1, 6, 7 and 8.
                    Case 5
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerBackSideZipper"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.LWaist
                                Case 1, 6, 7, 8
                                    SymbolName = "HipHuggerSideZipperButton"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            ' S1108-C reuses the circle skirt knee zipper for every band, while
                            ' Circle switches between the knee and full versions by band.
                            Select Case udtStyle.StyleName
                                Case "S1108-C"
                                    SymbolName = "BackCircleSideZipperKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case "Gathered"
                                    Select Case udtStyle.HemlineSweep
                                        Case 1
                                            SymbolName = "BackGatheredSideZipper"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 2
                                            SymbolName = "BackFlGatheredSideZipper"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case "Circle"
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "BackCircleSideZipperKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "BackCircleSideZipper"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case "Swirl", "Eight Panel"
                                    Select Case udtStyle.LWaist
                                        Case 1, 6, 7, 8                           'Zipper
                                            SymbolName = "SideZipperButton"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case Else
                                    SymbolName = "BackSideZipper"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' A kick pleat needs the back zip extension even with a side
                                    ' zipper, so the same knee and long extension pieces used for
                                    ' the back zipper are added here.
                                    If udtStyle.BKickPleat = True Then
                                        SymbolName = "SkirtZipExtension"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "SkirtZipExtensionKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "SkirtZipExtensionKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "SkirtZipExtensionLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    End If
                                    Select Case udtStyle.LWaist
                                        Case 1, 6, 7, 8
                                            SymbolName = "SideZipperButton"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                End Select
                ' After the closure, LWaist picks the waistline, with hip versions for Jeans and
                ' Hip Hugger. Codes 1, 6, 7, 8 and 12 give a zipper waist, codes 2 and 11 a
                ' facing, codes 3 and 4 elastic, code 5 a facing plus high waist, and code 9 a
                ' facing with an optional yoke.
                Select Case udtStyle.LWaist
                    Case 1, 6, 7, 8
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "ZipperWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 2
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerFacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    ' The non-hip elastic waist also places ElasticGathers, while the hip version
                    ' places a single symbol.
                    Case 3, 4
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerElasticWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "ElasticWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ElasticGathers"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    ' Waist code 5 has no hip variant: Jeans and Hip Hugger get the same facing
                    ' and high waist symbols as other styles.
                    Case 5
                        SymbolName = "FacingWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HighWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Waist code 9 adds the yoke line unless LClosure is 3; for example LClosure 4
                    ' gives FacingWaist plus YokedWaist, while LClosure 3 gives only the facing.
                    Case 9
                        Select Case udtStyle.LClosure
                            Case 3
                                If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                    SymbolName = "HipHuggerFacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Else
                                If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                                    SymbolName = "HipHuggerFacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "HipHuggerYokedWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "FacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "YokedWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                    Case 12
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "ZipperWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 11
                        If udtStyle.StyleName = "Jeans" Or udtStyle.StyleName = "Hip Hugger" Then
                            SymbolName = "HipHuggerFacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "FacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
        End Select

        ' The hem shape is added last among the body pieces, so GetHemShapeBackDrawing sees
        ' everything placed so far. It runs only for the listed styles and never with a "Godets"
        ' hemline treatment.
        Select Case udtStyle.StyleName
            Case "S1100-C", "S1101-C", "S1102-C", "S1103-C", "S1104-C", "S1105-C", "S1106-C", "S1109-C"
                If udtStyleText.HemlineTreatment <> "Godets" Then Call GetHemShapeBackDrawing()
            Case "Pleated"
                ' Pleated skips the hem shape for the flared sweep, which matches its single
                ' combined pleated symbol above.
                If udtStyle.HemlineSweep <> 2 Then
                    If udtStyleText.HemlineTreatment <> "Godets" Then Call GetHemShapeBackDrawing()
                End If
            Case "Yoked"
                ' Only yoke codes 1 and 3, which rebuild the sweep silhouettes, get a hem shape.
                Select Case udtStyle.LYoke
                    Case 1, 3
                        If udtStyleText.HemlineTreatment <> "Godets" Then Call GetHemShapeBackDrawing()
                End Select
        End Select

        ' The numeric HemlineTreatment code, not the text, decides this call; a code of 0 or below
        ' skips the hemline treatment symbols.
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatmentBackDrawing()
        ' Pockets are handled for every style, with no condition here; the routine is shared with
        ' the pants drawings.
        GetPantsPocketBackDrawing()
        ' Runs only after every symbol is placed, then the canvas is shown again and zoomed out so
        ' the whole drawing fits.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        ' The zoom comes after Visible is set back to True, so it fits the full drawing once all
        ' symbols are on the canvas.
        gsDrawBackCAD.ZoomAllTool()
    End Sub

End Module
