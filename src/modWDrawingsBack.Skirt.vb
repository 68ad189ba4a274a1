' Builds the back view of a skirt pattern on the shared gsDrawBackCAD drawing by placing named
' symbols through PlaceBackDrawingSymbolBP. It reads the module-level udtSetting, udtStyle and
' udtStyleText records and gdSideseam, and first turns the finished length into the shared iLength
' value that the later branches use to choose knee or long pieces. The drawing is hidden and
' cleared, then built in a fixed order: body pieces by style, optional box, kick and side pleats,
' waist darts or princess seams, closures and waist finish, then helper calls for hem shape,
' hemline treatment and pockets. It is shown and zoomed only after all of these have been placed.
Partial Module modWDrawingsBack
    ''' <summary>
    ''' Takes no arguments and returns nothing; it works entirely from the module's shared style and
    ''' setting values and writes into gsDrawBackCAD. Every symbol goes through
    ''' PlaceBackDrawingSymbolBP with a name chosen by nested Select Case blocks, so the finished
    ''' back drawing is the union of every branch that matches. Several sections can add to the same
    ''' area, and a style name or value that a Select does not list simply adds nothing there.
    ''' Calling it again rebuilds the drawing from scratch.
    ''' </summary>
    Friend Sub GetSkirtBackDrawing()

        ' Never assigned in this routine, so every PlaceBackDrawingSymbolBP call below receives
        ' the same default-valued point.
        Dim ptOrigin As Point2d

        ' Holds only the name of the next symbol to place; it is overwritten before each call, so
        ' no earlier value carries into a later branch.
        Dim SymbolName As String

        'check to see if there is a valid hem length
        If udtSetting.FinLength > gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' The threshold is the midpoint between knee depth and side seam, because gdSideseam -
            ' (gdSideseam - KneeDepth) / 2 equals (gdSideseam + KneeDepth) / 2. With a side seam
            ' of 40 and a knee depth of 24 it is 32: a finished length of 35 gives 3, while
            ' exactly 32 is not greater and falls through to the next test.
            iLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' A finished length from the knee depth up to and including the midpoint gives 2; with
            ' the numbers above, 28 lands here.
            iLength = 2
        Else
            ' Lengths shorter than the knee depth also get 2 (20 with a knee depth of 24 ends
            ' here), so after this block iLength holds only 2 or 3 and short skirts use the knee
            ' symbols. iLength is not declared in this routine, so the value is kept in shared
            ' module state.
            iLength = 2
        End If
        ' The drawing stays hidden from here until the last lines, so every placement and every
        ' helper drawing below happens while it is not shown.
        gsDrawBackCAD.Visible = False

        ' Each call starts from an empty drawing, so symbols from an earlier style or length do
        ' not remain under the new ones.
        gsDrawBackCAD.ClearDrawing()

        'select drafting method for specified pattern
        Select Case udtStyle.StyleName
            ' Styles S1100-W to S1106-W share one body: the lower-side symbol, then knee and long
            ' pieces chosen by HemlineSweep and iLength. Sweep 1 uses the Straight set, 2 the
            ' Flared set and 3 the Tapered set. A sweep value other than 1, 2 or 3 leaves the body
            ' without hem pieces, though later sections still add darts, closures and the hem
            ' shape.
            Case "S1100-W", "S1101-W", "S1102-W", "S1103-W", "S1104-W", "S1105-W", "S1106-W"
                Select Case udtStyle.HemlineSweep
                    Case 1

                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                        ' Under sweep 1 the knee symbol is placed for both lengths; length 3 adds
                        ' the long extension on top of the knee piece rather than replacing it.
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                ' For length 3 the long straight piece is left out when HemShape
                                ' is exactly "Fish Tail", so that case keeps only the knee symbol
                                ' from this block.
                                If Not udtStyleText.HemShape = "Fish Tail" Then

                                    SymbolName = "StraightLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End If
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case 2
                        ' The flared sweep depends on LDarts: values 0, 1, 3 and 4 share the lower
                        ' side and the plain flared pieces, 2 uses a single flared-pleated piece
                        ' with no lower-side symbol, and any other value places nothing here.
                        Select Case udtStyle.LDarts
                            Case 0, 1, 3, 4

                                If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                                    SymbolName = "HipHuggerHipCurve"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                Else
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End If
                                ' Length 3 stacks the flared knee and flared long pieces.
                                Select Case iLength
                                    Case 3
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    ' Every length other than 3, including 2, pairs the flared
                                    ' knee with the separate knee hem piece, because this branch
                                    ' is a Case Else rather than a Case 2.
                                    Case Else
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "FlaredKneeHem"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select
                            ' LDarts 2 draws one piece per length, Knee or Long, instead of
                            ' layering a knee piece under a long one.
                            Case 2
                                Select Case iLength
                                    Case 2
                                        SymbolName = "FlaredPleatedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Case 3
                                        SymbolName = "FlaredPleatedLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select
                        End Select
                    Case 3
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                        ' For the tapered sweep, length 2 uses the tapered knee piece alone, while
                        ' length 3 combines the straight knee piece with the tapered long piece;
                        ' the Yoked style below uses TaperedKnee plus TaperedLong for the same
                        ' case.
                        Select Case iLength
                            Case 2
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                End Select

                If udtStyle.StyleName = "Asymmetrical" Then
                    SymbolName = "YokedWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End If
                If udtStyle.StyleName = "Jeans" Then
                    SymbolName = "JeansYoke"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End If

            ' S1107-W always gets the lower side, then one tiered symbol picked by the flounce
            ' text and NumTiers. The tier number is offset by two in the names: NumTiers 1 maps to
            ' the Three symbol, 2 to Four and 3 to Five. For example "Pleated" with NumTiers 2
            ' places FourTieredPleated; a flounce text not equal to one of the six listed strings,
            ' or a tier count outside 1 to 3, leaves only the lower side.
            Case "S1107-W"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                Select Case udtStyleText.SkirtFlounce
                    Case "Circular"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredFlounced"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 2
                                SymbolName = "FourTieredFlounced"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "FiveTieredFlounced"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case "Gathered"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredGathered"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 2
                                SymbolName = "FourTieredGathered"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "FiveTieredGathered"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case "Pleated"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredPleated"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 2
                                SymbolName = "FourTieredPleated"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "FiveTieredPleated"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case "Handkerchief"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 2
                                SymbolName = "FourTieredHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "FiveTieredHandkerchief"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case "Petal"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredPetal"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 2
                                SymbolName = "FourTieredPetal"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "FiveTieredPetal"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case "Points"
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "ThreeTieredPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 2
                                SymbolName = "FourTieredPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "FiveTieredPPoints"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                End Select

            ' S1108-W uses one self-contained body symbol with no separate lower-side piece; any
            ' length other than 3 takes the shorter version through Case Else.
            Case "S1108-W"
                Select Case iLength
                    Case 3
                        SymbolName = "S1108BackLong"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case Else
                        SymbolName = "S1108Back"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            ' The peplum back drawing is produced first by its own routine, called with argument
            ' 1, and the straight knee and long pieces are placed after it.
            Case "S1109-W"
                GetPeplumBackDrawing(1)
                Select Case iLength
                    Case 2
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 3
                        SymbolName = "StraightLong"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            ' S1110-W picks a single gathered body symbol per sweep and length with no lower-side
            ' symbol; sweep 3, or any other sweep value, draws no body here.
            Case "S1110-W"
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightGatheredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "StraightGatheredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 2
                                SymbolName = "FlaredGatheredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "FlaredGatheredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                End Select

            ' Pleated follows the straight, flared and tapered pattern of the numbered styles with
            ' two differences: sweeps 1 and 3 add the Pleats symbol after the hem pieces, and
            ' sweep 2 uses FittedLowerSide plus one flared-pleated piece with no Pleats overlay.
            Case "Pleated"
                Select Case udtStyle.HemlineSweep
                    Case 1
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                        ' Placed for every length under sweep 1, after the straight knee and long
                        ' pieces.
                        SymbolName = "Pleats"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 2
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Select Case iLength
                            Case 2
                                SymbolName = "FlaredPleatedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "FlaredPleatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case 3
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                        Select Case iLength
                            Case 2
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                        SymbolName = "Pleats"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            ' Gored repeats the straight and tapered sweeps of the numbered styles, including
            ' StraightKnee under TaperedLong for tapered length 3.
            Case "Gored"
                Select Case udtStyle.HemlineSweep
                    Case 1
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case 2
                        ' Under sweep 2 the lower-side symbol is placed only when LDarts is 1;
                        ' every other LDarts value gets the flared pieces without it.
                        Select Case udtStyle.LDarts
                            Case 1

                                If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                                    SymbolName = "HipHuggerHipCurve"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                Else
                                    SymbolName = "FittedLowerSide"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End If
                        End Select
                        ' This length selection sits outside the LDarts Select, so the flared
                        ' knee, and for length 3 the flared long piece, are placed for every
                        ' LDarts value.
                        Select Case iLength
                            Case 2
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                SymbolName = "FlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select


                    Case 3
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerHipCurve"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                        Select Case iLength
                            Case 2
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                End Select

            ' Circle draws a single knee or long body symbol with no separate lower-side piece.
            Case "Circle"
                Select Case iLength
                    Case 2
                        SymbolName = "CircleSkirtKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 3
                        SymbolName = "CircleSkirtLong"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            ' Yoked always places the lower side and the short straight hem first, then adds
            ' pieces by LYoke from 1 to 7; any other LYoke value keeps just those two symbols.
            Case "Yoked"
                If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                    SymbolName = "HipHuggerHipCurve"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                Else
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End If
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                Select Case udtStyle.LYoke
                    Case 1
                        ' LYoke 1 uses the plain sweep pieces. Unlike the numbered styles, tapered
                        ' length 3 here layers TaperedKnee under TaperedLong.
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                Select Case iLength
                                    Case 2
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Case 3
                                        SymbolName = "StraightLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select
                            Case 2
                                Select Case iLength
                                    Case 2
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Case 3
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select
                            Case 3
                                Select Case iLength
                                    Case 2
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Case 3
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "TaperedLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select
                        End Select
                    ' LYoke 2 replaces the sweep pieces with one gathered yoke body per length,
                    ' and HemlineSweep is not read.
                    Case 2
                        Select Case iLength
                            Case 2
                                SymbolName = "GatheredYokeKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "GatheredYokeLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    ' LYoke 3 adds princess seam symbols over the sweep pieces. The princess
                    ' pieces are placed only when HemlineTreatment is not 6, and the side princess
                    ' pieces only when NumGores is 2.
                    Case 3
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                Select Case iLength
                                    Case 2
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Case 3
                                        SymbolName = "StraightLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "StraightKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select
                                ' The same HemlineTreatment <> 6 test guards the princess pieces
                                ' of the S1104-W and S1105-W styles further down and the hem shape
                                ' call near the end.
                                If udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        Case 3
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                            SymbolName = "PrincessLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    End Select
                                End If
                                ' Only NumGores 2 is handled and there is no Case Else, so other
                                ' counts get only the Princess pieces. This Yoked branch places no
                                ' SidePrincessShort piece, unlike the S1104-W and S1105-W branch
                                ' below.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                            Case 3
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                                SymbolName = "SidePrincessLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        End Select
                                End Select
                            ' For the flared sweep the princess pieces are the dropped flared
                            ' versions, one symbol per length, and NumGores is not consulted.
                            Case 2
                                Select Case iLength
                                    Case 2
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Case 3
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select

                                If udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "DropFlaredPrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        Case 3
                                            SymbolName = "DropFlaredPrincessLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    End Select
                                End If
                            ' The tapered sweep repeats the sweep 1 princess and side princess
                            ' logic on top of the tapered knee and long pieces.
                            Case 3
                                Select Case iLength
                                    Case 2
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Case 3
                                        SymbolName = "TaperedKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "TaperedLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select
                                If udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        Case 3
                                            SymbolName = "PrincessKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                            SymbolName = "PrincessLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    End Select
                                End If
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                            Case 3
                                                SymbolName = "SidePrincessKnee"
                                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                                SymbolName = "SidePrincessLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        End Select
                                End Select
                        End Select
                    ' LYoke 4, 5 and 6 each place a single dropped or draped body symbol per
                    ' length over the lower side and short hem; lengths other than 2 and 3 add
                    ' nothing.
                    Case 4
                        Select Case iLength
                            Case 2
                                SymbolName = "DropPleatedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "DropPleatedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case 5
                        Select Case iLength
                            Case 2
                                SymbolName = "DropHandkerchiefKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "DropHandkerchiefLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case 6
                        Select Case iLength
                            Case 2
                                SymbolName = "SideDrapeBack"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "SideDrapeBackLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    ' LYoke 7 uses Case Else, so any length other than 3 takes the knee version.
                    Case 7
                        Select Case iLength
                            Case 3
                                SymbolName = "CircleYokeLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case Else
                                SymbolName = "CircleYokeKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                End Select

            ' Knife Pleats and Slinky share the lower side, then one knee or long body symbol;
            ' Case Is = compares the same way as a plain Case value.
            Case Is = "Knife Pleats"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)

                Select Case iLength
                    Case 2
                        SymbolName = "KnifePleatsKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 3
                        SymbolName = "KnifePleatsLong"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            Case Is = "Slinky"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                Select Case iLength
                    Case 2
                        SymbolName = "SlinkyKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 3
                        SymbolName = "SlinkyLong"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            ' Inset Hem first draws the straight body, then overlays pleat pieces chosen by
            ' InsetPleats.
            Case "Inset Hem"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                Select Case iLength
                    Case 2
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 3
                        SymbolName = "StraightLong"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select
                ' An InsetPleats value other than 1 or 2 leaves the straight body without any
                ' pleat pieces.
                Select Case udtStyle.InsetPleats
                    Case 1 'inset pleats
                        Select Case iLength
                            Case 2
                                SymbolName = "InsetPleatsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "InsetPleatsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    ' Side pleats also bring the princess seam: the short piece always, then the
                    ' knee piece, with the long piece added for length 3. Unlike the Yoked
                    ' branches, this placement has no HemlineTreatment test.
                    Case 2 'side pleats
                        Select Case iLength
                            Case 2
                                SymbolName = "SidePleatsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "SidePleatsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)

                        Select Case iLength
                            Case 2
                                SymbolName = "PrincessKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "PrincessKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                SymbolName = "PrincessLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                End Select

            ' Handkerchief, Paper Bag and Eight Panel each draw one body symbol per length, with
            ' no lower-side piece.
            Case "Handkerchief"
                Select Case iLength
                    Case 2
                        SymbolName = "HandkerchiefKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 3
                        SymbolName = "HandkerchiefLong"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            ' Tiered ignores iLength: the symbol depends only on NumTiers, with the same offset of
            ' two as S1107-W (1 gives ThreeTieredSkirt); a count outside 1 to 3 draws no body.
            Case "Tiered"
                Select Case udtStyle.NumTiers
                    Case 1
                        SymbolName = "ThreeTieredSkirt"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 2
                        SymbolName = "FourTieredSkirt"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 3
                        SymbolName = "FiveTieredSkirt"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            Case "Paper Bag"
                Select Case iLength
                    Case 2
                        SymbolName = "PaperBagBackKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 3
                        SymbolName = "PaperBagBackLong"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            Case "Eight Panel"
                Select Case iLength
                    Case 2
                        SymbolName = "PanelKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 3
                        SymbolName = "PanelLong"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            ' Sarong uses one symbol for every length, sweep and tier count.
            Case "Sarong"
                SymbolName = "SarongSkirtBack"
                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)

            ' Chevron picks by length first and tier count second, giving six symbols; for example
            ' length 3 with NumTiers 1 places Chevron3TierLong.
            Case "Chevron"
                Select Case iLength
                    Case 2
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "Chevron3TierKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 2
                                SymbolName = "Chevron4TierKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "Chevron5TierKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case 3
                        Select Case udtStyle.NumTiers
                            Case 1
                                SymbolName = "Chevron3TierLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 2
                                SymbolName = "Chevron4TierLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "Chevron5TierLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                End Select

        End Select

        ' The optional pleats below run for every style, including names the body Select did not
        ' match, and are added on top of the body. Each picks its Long, Knee or Short symbol by
        ' iLength.
        If udtStyle.CbBoxPleat = True Then
            Select Case iLength
                Case 3
                    SymbolName = "BoxPleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                Case 2
                    SymbolName = "BoxPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                Case 1
                    SymbolName = "BoxPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
            End Select
        End If

        'back kick pleat
        If udtStyle.BKickPleat = True Then
            ' The kick pleat uses the same length mapping and is independent of the box pleat, so
            ' both can be drawn together. The same BKickPleat flag is read again in the side
            ' zipper branch to add a back zip extension.
            Select Case iLength
                Case 3
                    SymbolName = "KickPleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                Case 2
                    SymbolName = "KickPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                Case 1
                    SymbolName = "KickPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
            End Select
        End If

        'side pleat
        If udtStyle.SideBoxPleat = True Then
            ' Each length places the side pleat itself; only for Gored it adds the princess-line
            ' pleat piece, and when NumGores is also 2 the panel pleat piece too.
            Select Case iLength
                Case 3
                    SymbolName = "SidePleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Select Case udtStyle.StyleName
                        Case "Gored"
                            SymbolName = "SidePleatPrincessLong"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanelLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            End Select
                    End Select
                Case 2
                    SymbolName = "SidePleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Select Case udtStyle.StyleName
                        Case "Gored"
                            SymbolName = "SidePleatPrincessKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            End Select
                    End Select
                Case 1
                    SymbolName = "SidePleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Select Case udtStyle.StyleName
                        Case "Gored"
                            SymbolName = "SidePleatPrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanelShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            End Select
                    End Select
            End Select
        End If


        'a waist dart
        Select Case udtStyle.StyleName
            ' Back waist darts are limited to S1100-W, S1103-W and S1107-W, and are skipped when
            ' LWaist is 9 or the sweep is 2. NumBWaistDarts 1 to 4 selects WaistDart1 to
            ' WaistDart4 by number; 0 or any other count places none.
            Case "S1100-W", "S1103-W", "S1107-W"
                If udtStyle.LWaist <> 9 And udtStyle.HemlineSweep <> 2 Then
                    Select Case udtStyle.NumBWaistDarts
                        Case 1
                            SymbolName = "WaistDart1"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Case 2
                            SymbolName = "WaistDart2"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Case 3
                            SymbolName = "WaistDart3"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Case 4
                            SymbolName = "WaistDart4"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    End Select
                End If
            ' S1102-W always gets one dart, whatever NumBWaistDarts, LWaist or the sweep hold.
            Case "S1102-W"
                SymbolName = "WaistDart1"
                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)

            ' S1104-W and S1105-W get princess seams instead of darts. Sweeps 1 and 3 always place
            ' the short princess piece, then the knee and long pieces unless HemlineTreatment is
            ' 6.
            Case "S1104-W", "S1105-W"
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        SymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        If udtStyle.HemlineTreatment <> 6 Then
                            Select Case iLength
                                Case 2
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                Case 3
                                    SymbolName = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    SymbolName = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            End Select
                        End If
                        ' NumGores 2 and 4 place the same side princess symbols and any other
                        ' count adds none. The short side piece is always placed here, followed by
                        ' the knee piece and, for length 3, the long piece.
                        Select Case udtStyle.NumGores
                            Case 2
                                SymbolName = "SidePrincessShort"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                Select Case iLength
                                    Case 2
                                        SymbolName = "SidePrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Case 3
                                        SymbolName = "SidePrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "SidePrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select
                            Case 4
                                SymbolName = "SidePrincessShort"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                Select Case iLength
                                    Case 2
                                        SymbolName = "SidePrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Case 3
                                        SymbolName = "SidePrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "SidePrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select
                        End Select
                    ' For the flared sweep the whole princess block is skipped when
                    ' HemlineTreatment is 6. Otherwise one flared princess piece is placed by
                    ' length, and NumGores 2 adds the knee panel piece for every length plus the
                    ' long panel piece for length 3.
                    Case 2
                        If udtStyle.HemlineTreatment <> 6 Then
                            Select Case iLength
                                Case 1
                                    SymbolName = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                Case 2
                                    SymbolName = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                Case 3
                                    SymbolName = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            End Select
                            Select Case udtStyle.NumGores
                                Case 2
                                    SymbolName = "FlaredPrincessPanelKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Select Case iLength
                                        Case 3
                                            SymbolName = "FlaredPrincessPanelLong"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    End Select
                            End Select
                        End If
                End Select
        End Select


        ' This Select places closures and waist finishes. Chevron, Paper Bag, Sarong and the Knife
        ' Pleats group each handle their own, and every other style, including names with no body
        ' symbol above, goes through Case Else with the generic closure and waist logic.
        Select Case udtStyle.StyleName
            Case "Chevron"
                ' Chevron uses the facing waist only for LWaist 2; every other value, including 0,
                ' gets ZipperWaist.
                Select Case udtStyle.LWaist
                    Case 2
                        SymbolName = "FacingWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case Else
                        SymbolName = "ZipperWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select
                ' LClosure 1 draws a back zip sized to the current length, 5 the side zipper, and
                ' any other closure adds nothing.
                Select Case udtStyle.LClosure
                    Case 1
                        Select Case iLength
                            Case 2
                                SymbolName = "ChevronBackZipKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 3
                                SymbolName = "ChevronBackZipLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case 5
                        SymbolName = "BackSideZipper"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            Case "Paper Bag"
                ' Paper Bag places no waist symbol in this section. With LClosure 1 the knee zip
                ' extension is placed for every length and the long piece is added for length 3.
                Select Case udtStyle.LClosure
                    Case 1
                        SymbolName = "PaperBagZip"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        SymbolName = "SkirtZipExtensionKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Select Case iLength
                            Case 3
                                SymbolName = "SkirtZipExtensionLong"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case 5
                        SymbolName = "BackSideZipper"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                End Select

            ' The empty Case keeps Sarong out of Case Else, so Sarong gets no closure or waist
            ' symbols at all.
            Case "Sarong"


            ' Knife Pleats, Slinky, Swirl and Eight Panel are matched here before Case Else.
            ' LWaist 1, 6 and 8 take ZipperWaist and then a closure-specific piece; 7 is listed
            ' below as an empty case, unlike the 6 To 8 ranges used in Case Else.
            Case Is = "Knife Pleats", "Slinky", "Swirl", "Eight Panel"
                Select Case udtStyle.LWaist
                    Case 1, 6, 8
                        SymbolName = "ZipperWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Select Case udtStyle.LClosure
                            Case 1
                                SymbolName = "SngButtonWaistband"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Case 5
                                SymbolName = "BackSideZipper"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                SymbolName = "SideZipperButton"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End Select
                    Case 2, 9
                        'facing zipper waistband
                        SymbolName = "FacingWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    ' LWaist 12 gets the zipper waist without any closure piece.
                    Case 12
                        'Deep yoke
                        SymbolName = "ZipperWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    ' Waist values 3, 4, 5 and 7 are matched but place nothing, the same outcome
                    ' as an unlisted value.
                    Case 3
                    Case 4
                    Case 5
                    Case 7
                End Select

            ' Case Else first places closure pieces by LClosure, then the back waist treatment by
            ' LWaist, so both are drawn for every style that reaches it.
            Case Else
                Select Case udtStyle.LClosure
                    Case 1
                        ' Jeans and Hip Hugger take hip-level versions of the zip extension and
                        ' button waistband; these names reach this test only through Case Else,
                        ' since no other branch of this Select lists them.
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipSkirtZipExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            SymbolName = "HipSngButtonWaistband"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            ' S1107-W gets the short back zip with a button waistband and, through
                            ' the test further down, no knee or long extension.
                            If udtStyle.StyleName = "S1107-W" Then
                                SymbolName = "ShortBackZipper"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                SymbolName = "SngButtonWaistband"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Else
                                ' Is this pattern  style A
                                SymbolName = "SkirtZipExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                ' After the zip extension the waist piece depends on LWaist: 2, 9
                                ' and 11 add nothing here, 5 adds the high-waist zip, and every
                                ' other value, including 0, adds the single button waistband.
                                Select Case udtStyle.LWaist
                                    Case 2, 9, 11 'not this pattern style A - otherwise add single button waist block
                                    Case 5
                                        SymbolName = "HighWaistZipper"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    Case Else
                                        SymbolName = "SngButtonWaistband"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End Select
                            End If
                        End If
                        ' The zip continues down for every style except Tiered and S1107-W, Jeans
                        ' and Hip Hugger included. Length 3 layers the knee and long extension
                        ' pieces.
                        If (udtStyle.StyleName <> "Tiered") And (udtStyle.StyleName <> "S1107-W") Then
                            Select Case iLength
                                Case 2
                                    SymbolName = "SkirtZipExtensionKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                Case 3
                                    SymbolName = "SkirtZipExtensionKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    SymbolName = "SkirtZipExtensionLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            End Select
                        End If
                    Case 5
                        ' Side zipper closure. Jeans and Hip Hugger take the hip version, with a
                        ' button only for LWaist 1 or 6 to 8 inclusive.
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerBackSideZipper"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            Select Case udtStyle.LWaist
                                Case 1, 6 To 8
                                    SymbolName = "HipHuggerSideZipperButton"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            End Select
                        Else
                            Select Case udtStyle.StyleName
                                ' S1108-W uses the circle knee side zipper for every length.
                                Case "S1108-W"
                                    SymbolName = "BackCircleSideZipperKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                ' Gathered selects by sweep; sweep 3 or any other value gets no
                                ' side zipper piece.
                                Case "Gathered"
                                    Select Case udtStyle.HemlineSweep
                                        Case 1
                                            SymbolName = "BackGatheredSideZipper"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        Case 2
                                            SymbolName = "BackFlGatheredSideZipper"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    End Select
                                ' Circle uses the knee piece for length 2 and BackCircleSideZipper
                                ' for length 3.
                                Case "Circle"
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "BackCircleSideZipperKnee"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        Case 3
                                            SymbolName = "BackCircleSideZipper"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    End Select
                                Case "Swirl", "Eight Panel"
                                    Select Case udtStyle.LWaist
                                        Case 1, 6 To 8
                                            SymbolName = "SideZipperButton"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    End Select
                                Case Else
                                    ' Every remaining style gets the general side zipper.
                                    SymbolName = "BackSideZipper"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    ' With a back kick pleat a back zip extension is also drawn:
                                    ' the top and knee pieces for every length and the long piece
                                    ' for length 3.
                                    If udtStyle.BKickPleat = True Then
                                        SymbolName = "SkirtZipExtension"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        SymbolName = "SkirtZipExtensionKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        Select Case iLength
                                            Case 3
                                                SymbolName = "SkirtZipExtensionLong"
                                                PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                        End Select
                                    End If
                                    ' The side zipper button appears only with LWaist 1 or 6 to 8,
                                    ' the same values that get the button waistband symbols just
                                    ' below.
                                    Select Case udtStyle.LWaist
                                        Case 1, 6 To 8
                                            SymbolName = "SideZipperButton"
                                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    End Select
                            End Select
                        End If
                End Select
                'back waist treatment
                Select Case udtStyle.LWaist
                    ' Back waist treatment by LWaist, reached only through Case Else. Values 1 and
                    ' 6 to 8 get the single button waistband, and Jeans and Hip Hugger switch to
                    ' their hip versions throughout. LWaist 10, 0 or any other unlisted value
                    ' places no waist symbol.
                    Case 1, 6 To 8
                        'single button waistband
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            SymbolName = "ZipperWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                    Case 2
                        'facing zipper waistband
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerFacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            SymbolName = "FacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                    Case 3, 4
                        'elastic waist
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerElasticWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            ' The elastic waist outside Jeans and Hip Hugger also gets a gathers
                            ' symbol; the hip version places only one symbol.
                            SymbolName = "ElasticWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                            SymbolName = "ElasticGathers"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                    ' LWaist 5 layers the facing and the high waist, with no hip variant.
                    Case 5
                        SymbolName = "FacingWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        SymbolName = "HighWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                    Case 9
                        ' LWaist 9 depends on the closure: LClosure 3 gets the facing alone, and
                        ' every other closure gets the facing plus the yoked waist.
                        Select Case udtStyle.LClosure
                            Case 3
                                If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                                    SymbolName = "HipHuggerFacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                Else
                                    SymbolName = "FacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End If
                            Case Else
                                If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                                    SymbolName = "HipHuggerFacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    SymbolName = "HipHuggerYokedWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                Else
                                    SymbolName = "FacingWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                    SymbolName = "YokedWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                                End If
                        End Select
                    ' LWaist 12 places the same waistband symbols as values 1 and 6 to 8.
                    Case 12
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            SymbolName = "ZipperWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                    ' LWaist 11 gets only the facing; under LClosure 1 it also skipped the button
                    ' waistband earlier in Case Else.
                    Case 11
                        'Deep Yoke
                        If (udtStyle.StyleName = "Jeans") Or (udtStyle.StyleName = "Hip Hugger") Then
                            SymbolName = "HipHuggerFacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        Else
                            SymbolName = "FacingWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, ptOrigin)
                        End If
                End Select
        End Select

        'back hemline treatment
        Select Case udtStyle.StyleName
            ' The hem shape drawing runs for S1100-W to S1106-W and S1109-W, not for S1107-W,
            ' S1108-W or S1110-W, and is skipped whenever HemlineTreatment is 6.
            Case "S1100-W", "S1101-W", "S1102-W", "S1103-W", "S1104-W", "S1105-W", "S1106-W", "S1109-W"
                If udtStyle.HemlineTreatment <> 6 Then GetHemShapeBackDrawing()
            Case Is = "Pleated"
                ' Pleated gets the hem shape unless the sweep is 2 or HemlineTreatment is 6.
                If udtStyle.HemlineSweep <> 2 Then
                    If udtStyle.HemlineTreatment <> 6 Then GetHemShapeBackDrawing()
                End If
            Case Is = "Yoked"
                ' Yoked gets it only for LYoke 1 and 3, the two yoke values that draw the plain
                ' sweep pieces; every other yoke value gets no hem shape call.
                Select Case udtStyle.LYoke
                    Case 1, 3
                        If udtStyle.HemlineTreatment <> 6 Then GetHemShapeBackDrawing()
                    Case Else
                End Select
        End Select

        ' The hemline treatment drawing runs for any positive HemlineTreatment and any style,
        ' including 6, which above only held back some princess pieces and the hem shape; 0 or a
        ' negative value skips it.
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatmentBackDrawing()

        ' Pocket drawing is called for every style, after all body, closure and hem pieces.
        GetPantsPocketBackDrawing()

        ' Placed symbols are deselected before the drawing is shown again.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        ' Zoom is the last step, applied after the drawing is complete and visible.
        gsDrawBackCAD.ZoomAllTool()

    End Sub



End Module
