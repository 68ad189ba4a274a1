' Chooses which named drawing symbols make up the lower-body drawing of a dress with a
' waist-length skirt, and passes each name to PlaceDrawingSymbolBP together with one shared
' Point2d. The choice depends only on module-level state that is read here but set elsewhere:
' udtStyle (style name, hemline sweep, darts, yoke, gores, tiers, hemline treatment, inset pleats,
' kick pleat), udtStyleText (waist fit and flounce text), udtSetting.SsDrop and iLength. The work
' happens in three steps. A first Select on the style name places the main skirt symbols. A second
' Select, marked Backs, adds back princess or flared pieces for D1103-W only. A final kick-pleat
' check then runs for every style. Within each branch, symbols are placed in a fixed order, and
' nothing here clears symbols placed earlier.
Partial Module modWDrawings
#Region "WESTERN Lower body drawings"

#Region "WDress Waist Length Skirt Drawing"
    ''' <summary>
    ''' Reads the current style state and places zero or more symbols. It assigns no module state
    ''' itself, so the caller must fill udtStyle, udtStyleText, udtSetting and iLength before
    ''' calling it. Throughout, iLength follows the inline comments: 1 is short, 2 is knee and 3 is
    ''' long. Short usually adds no hem symbol. Any other iLength value matches none of the length
    ''' Selects, so only length-independent symbols are placed.
    ''' </summary>
    Friend Sub GetDressWaistLengthSkirtDrawing()
        ' Holds only the name for the next PlaceDrawingSymbolBP call. It is reassigned immediately
        ' before every call and keeps no meaning from one call to the next.
        Dim strSymbol As String
        ' Created once and never reassigned or modified in this method, so every symbol in every
        ' branch is passed this same point. The code gives no per-symbol offset.
        Dim pt As New Point2d
        ' A style name that matches none of these Cases draws nothing from this block. The
        ' kick-pleat check at the end of the method still runs for it.
        Select Case udtStyle.StyleName
            ' These three style names share one branch. Per the inline comments, HemlineSweep 1 is
            ' straight, 2 is flared and 3 is tapered; any other sweep value places nothing here.
            Case "Classic", "S1102-W", "D1100-W"
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight skirt
                        ' The fitted side line is placed before any hem symbol, for every length.
                        ' A short straight skirt therefore gets only this line, or nothing at all
                        ' when WaistFit is not exactly "Fitted".
                        If udtStyleText.WaistFit = "Fitted" Then
                            strSymbol = "FittedLowerSide"
                            PlaceDrawingSymbolBP(strSymbol, pt)
                        End If
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            ' Long stacks two symbols, the long straight piece and then the knee
                            ' straight piece. Example: Fitted with iLength 3 places
                            ' FittedLowerSide, StraightLong, StraightKnee, in that order.
                            Case 3 'Long
                                strSymbol = "StraightLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                                strSymbol = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case 2 'Flared skirt
                        ' An LDarts value of 2 (pleats) uses a single combined flared-pleated
                        ' symbol per length. This path never places the fitted side line, and a
                        ' short length places nothing.
                        Select Case udtStyle.LDarts
                            Case 2 ' Pleats
                                Select Case iLength
                                    Case 2 'Knee
                                        strSymbol = "FlaredPleatedKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    Case 3 'Long
                                        strSymbol = "FlaredPleatedLong"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                End Select
                            Case Else
                                ' Unlike the straight and tapered branches, the fitted side line
                                ' is skipped for short length, which uses FlaredLowerSide instead.
                                ' Example: Fitted with iLength 1 places only FlaredLowerSide,
                                ' while Fitted with iLength 2 places FittedLowerSide, FlaredKnee
                                ' and FlaredKneeHem.
                                If udtStyleText.WaistFit = "Fitted" And iLength <> 1 Then
                                    strSymbol = "FittedLowerSide"
                                    PlaceDrawingSymbolBP(strSymbol, pt)
                                End If
                                Select Case iLength
                                    Case 1 ' Short
                                        strSymbol = "FlaredLowerSide"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    ' Knee ends with a separate FlaredKneeHem symbol. Long instead
                                    ' adds FlaredLong after FlaredKnee, with no separate hem
                                    ' symbol in this branch.
                                    Case 2 ' Knee
                                        strSymbol = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                        strSymbol = "FlaredKneeHem"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    Case 3 ' Long
                                        strSymbol = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                        strSymbol = "FlaredLong"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                End Select
                        End Select
                    ' The tapered branch uses the same fitted-side rule as the straight skirt:
                    ' placed for every length when WaistFit is "Fitted".
                    Case 3 ' Tapered at hem
                        If udtStyleText.WaistFit = "Fitted" Then
                            strSymbol = "FittedLowerSide"
                            PlaceDrawingSymbolBP(strSymbol, pt)
                        End If
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "TaperedKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            ' Tapered long pairs StraightKnee with TaperedLong, rather than
                            ' TaperedKnee as the Yoked branches further down do.
                            Case 3 'Long
                                strSymbol = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                                strSymbol = "TaperedLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                End Select
            ' D1103-W repeats the Classic front, with one difference: flared skirts here ignore
            ' LDarts and always apply the fitted-side check, short length included. This style
            ' also gets extra back symbols in the Backs block below.
            Case "D1103-W"
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight skirt
                        If udtStyleText.WaistFit = "Fitted" Then
                            strSymbol = "FittedLowerSide"
                            PlaceDrawingSymbolBP(strSymbol, pt)
                        End If
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "StraightLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                                strSymbol = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case 2 'Flared skirt
                        ' A Fitted flared D1103-W skirt gets FittedLowerSide even at short length,
                        ' where nothing else is placed in this branch.
                        If udtStyleText.WaistFit = "Fitted" Then
                            strSymbol = "FittedLowerSide"
                            PlaceDrawingSymbolBP(strSymbol, pt)
                        End If
                        Select Case iLength
                            Case 2 ' Knee
                                strSymbol = "FlaredKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            ' This front branch has no FlaredKneeHem or FlaredLongHem. Those hem
                            ' symbols come from the D1103-W flared Backs block, and only when
                            ' HemlineTreatment is not 6.
                            Case 3 ' Long
                                strSymbol = "FlaredKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                                strSymbol = "FlaredLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case 3 ' Tapered at hem
                        ' The tapered case follows the same fitted-side rule and the same knee and
                        ' long stacking as the Classic tapered branch.
                        If udtStyleText.WaistFit = "Fitted" Then
                            strSymbol = "FittedLowerSide"
                            PlaceDrawingSymbolBP(strSymbol, pt)
                        End If
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "TaperedKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                                strSymbol = "TaperedLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                End Select

            ' Pleated straight and tapered skirts add a separate Pleats symbol after their hem
            ' pieces. Pleated flared skirts use combined FlaredPleated symbols instead and get no
            ' separate Pleats symbol.
            Case "Pleated"
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        ' A positive SsDrop swaps in the hip-hugger curve and suppresses the
                        ' fitted side line regardless of WaistFit. At zero or below, the usual
                        ' Fitted check applies. Example: SsDrop 2 with Fitted places
                        ' HipHuggerHipCurve but not FittedLowerSide.
                        If udtSetting.SsDrop > 0 Then
                            strSymbol = "HipHuggerHipCurve"
                            PlaceDrawingSymbolBP(strSymbol, pt)
                        Else
                            If udtStyleText.WaistFit = "Fitted" Then
                                strSymbol = "FittedLowerSide"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            End If
                        End If
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "StraightLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                                strSymbol = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                        ' Placed after the hem pieces and for every length, so a short straight
                        ' pleated skirt still gets FittedLowerSide or HipHuggerHipCurve plus
                        ' Pleats.
                        strSymbol = "Pleats"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                    Case 2 ' Flared out skirt
                        ' The flared pleated case ignores SsDrop and checks only WaistFit before
                        ' choosing a combined flared-pleated symbol.
                        If udtStyleText.WaistFit = "Fitted" Then
                            strSymbol = "FittedLowerSide"
                            PlaceDrawingSymbolBP(strSymbol, pt)
                        End If
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "FlaredPleatedKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "FlaredPleatedLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case 3 ' Tapered at hem
                        ' Uses the same SsDrop rule as the straight pleated case: a positive drop
                        ' replaces the fitted side line with the hip-hugger curve.
                        If udtSetting.SsDrop > 0 Then
                            strSymbol = "HipHuggerHipCurve"
                            PlaceDrawingSymbolBP(strSymbol, pt)
                        Else
                            If udtStyleText.WaistFit = "Fitted" Then
                                strSymbol = "FittedLowerSide"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            End If
                        End If
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "TaperedKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "StraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                                strSymbol = "TaperedLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                        ' As with the straight case, Pleats is placed last and for every length.
                        strSymbol = "Pleats"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                End Select
            ' Only sweeps 1 and 2 are handled, so a gathered skirt with sweep 3 draws nothing
            ' here. Gathered skirts never get the fitted side line, and short length places
            ' nothing.
            Case "Gathered"
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight gathered
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "StraightGatheredKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "StraightGatheredLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "FlaredGatheredKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "FlaredGatheredLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                End Select
            ' Circle skirts are chosen by WaistFit text, not by sweep. Only the exact values
            ' "Fitted" and "Straight" draw anything, and short length draws nothing under either.
            Case "Circle"
                Select Case udtStyleText.WaistFit
                    Case "Fitted"
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "CircleSkirtKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'long
                                strSymbol = "CircleSkirtLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case "Straight"
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "CircleStraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'long
                                strSymbol = "CircleStraightLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                End Select
            ' Yoked skirts first place the optional fitted side line and, always,
            ' StraightShortHem, for every yoke type and length. LYoke then picks the remaining
            ' symbols; a value outside 1 to 7 leaves only those first symbols.
            Case "Yoked"
                If udtStyleText.WaistFit = "Fitted" Then
                    strSymbol = "FittedLowerSide"
                    PlaceDrawingSymbolBP(strSymbol, pt)
                End If
                ' Placed unconditionally, so a short length or an unmatched LYoke still gets this
                ' one hem symbol.
                strSymbol = "StraightShortHem"
                PlaceDrawingSymbolBP(strSymbol, pt)
                Select Case udtStyle.LYoke
                    Case 1 'Straight yoke
                        ' The straight yoke uses the hem symbols of the chosen sweep without any
                        ' princess lines; a sweep outside 1 to 3 adds nothing.
                        Select Case udtStyle.HemlineSweep
                            Case 1 ' Straight yoked with straight skirt
                                Select Case iLength
                                    Case 2 'Knee
                                        strSymbol = "StraightKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    Case 3 'Long
                                        strSymbol = "StraightLong"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                        strSymbol = "StraightKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                End Select
                            Case 2 'Flared out skirt
                                Select Case iLength
                                    Case 2 'Knee
                                        strSymbol = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    Case 3 'Long
                                        strSymbol = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                        strSymbol = "FlaredLong"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                End Select
                            Case 3 ' Tapered hem
                                Select Case iLength
                                    Case 2 'Knee
                                        strSymbol = "TaperedKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    ' Here tapered long stacks TaperedKnee with TaperedLong,
                                    ' whereas the Classic and D1103-W tapered branches pair
                                    ' StraightKnee with TaperedLong.
                                    Case 3 'Long
                                        strSymbol = "TaperedKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                        strSymbol = "TaperedLong"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                End Select
                        End Select
                    ' The gathered yoke ignores HemlineSweep and places a single combined symbol
                    ' per length.
                    Case 2 ' Gathered yoke
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "GatheredYokeKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "GatheredYokeLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    ' Princess yokes place the hem pieces first, then the princess lines unless
                    ' HemlineTreatment is 6, then side princess lines when NumGores is 2. The
                    ' flared sweep never checks NumGores.
                    Case 3 'Princess
                        Select Case udtStyle.HemlineSweep
                            Case 1 ' Straight princess with straight skirt
                                Select Case iLength
                                    Case 2 'Knee
                                        strSymbol = "StraightKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    Case 3 'Long
                                        strSymbol = "StraightLong"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                        strSymbol = "StraightKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                End Select
                                ' HemlineTreatment 6 drops only the PrincessKnee and PrincessLong
                                ' symbols. The hem pieces above and the side princess lines below
                                ' are still placed.
                                If udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case 2 'Knee
                                            strSymbol = "PrincessKnee"
                                            PlaceDrawingSymbolBP(strSymbol, pt)
                                        Case 3 'Long
                                            strSymbol = "PrincessKnee"
                                            PlaceDrawingSymbolBP(strSymbol, pt)
                                            strSymbol = "PrincessLong"
                                            PlaceDrawingSymbolBP(strSymbol, pt)
                                    End Select
                                End If
                                ' Only NumGores 2 adds side princess lines, and short length adds
                                ' none even at 2. Example: NumGores 2 with iLength 3 adds
                                ' SidePrincessKnee, then SidePrincessLong.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2 'Knee
                                                strSymbol = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(strSymbol, pt)
                                            Case 3 'Long
                                                strSymbol = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(strSymbol, pt)
                                                strSymbol = "SidePrincessLong"
                                                PlaceDrawingSymbolBP(strSymbol, pt)
                                        End Select
                                End Select
                            ' Flared princess applies the same HemlineTreatment rule but uses the
                            ' DropFlaredPrincess symbols, one per length, and places no side lines
                            ' for any gore count.
                            Case 2 ' Flared out principles skirt
                                Select Case iLength
                                    Case 2 'Knee
                                        strSymbol = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    Case 3 'Long
                                        strSymbol = "FlaredKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                        strSymbol = "FlaredLong"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                End Select
                                If udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case 2 'Knee
                                            strSymbol = "DropFlaredPrincessKnee"
                                            PlaceDrawingSymbolBP(strSymbol, pt)
                                        Case 3 'Long
                                            strSymbol = "DropFlaredPrincessLong"
                                            PlaceDrawingSymbolBP(strSymbol, pt)
                                    End Select
                                End If
                            ' Tapered princess matches the straight princess path except for its
                            ' hem pieces: TaperedKnee, plus TaperedLong for long.
                            Case 3 ' Tapered hem
                                Select Case iLength
                                    Case 2 'Knee
                                        strSymbol = "TaperedKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    Case 3 'Long
                                        strSymbol = "TaperedKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                        strSymbol = "TaperedLong"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                End Select
                                If udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case 2 'Knee
                                            strSymbol = "PrincessKnee"
                                            PlaceDrawingSymbolBP(strSymbol, pt)
                                        Case 3 'Long
                                            strSymbol = "PrincessKnee"
                                            PlaceDrawingSymbolBP(strSymbol, pt)
                                            strSymbol = "PrincessLong"
                                            PlaceDrawingSymbolBP(strSymbol, pt)
                                    End Select
                                End If
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2 'Knee
                                                strSymbol = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(strSymbol, pt)
                                            Case 3 'Long
                                                strSymbol = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(strSymbol, pt)
                                                strSymbol = "SidePrincessLong"
                                                PlaceDrawingSymbolBP(strSymbol, pt)
                                        End Select
                                End Select
                        End Select
                    ' Drop yoke types 4 to 6 ignore HemlineSweep and place one combined symbol per
                    ' knee or long length; short length places nothing beyond the two common
                    ' symbols above.
                    Case 4 'Drop Yoke
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "DropPleatedKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "DropPleatedLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case 5 'Drop Yoke with hankerchief panel
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "DropHandkerchiefKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "DropHandkerchiefLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    ' The side-drape knee symbol is SideDrapeFront and the long one is
                    ' SideDrapeFrontLong; both names are used exactly as they stand.
                    Case 6 'Drop Yoke with side drape
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "SideDrapeFront"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "SideDrapeFrontLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case 7 ' Circle yoke
                        Select Case iLength
                            Case 3 'Long
                                strSymbol = "CircleYokeLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            ' Case Else catches every value except 3. Short, knee and any
                            ' unexpected iLength therefore all get the knee circle yoke, making
                            ' this the only LYoke branch that places a symbol for short length.
                            Case Else 'Knee
                                strSymbol = "CircleYokeKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                End Select
            ' Knife pleats apply the usual fitted-side check and then place one combined pleat
            ' symbol for knee or long.
            Case "Knife Pleats"
                If udtStyleText.WaistFit = "Fitted" Then
                    strSymbol = "FittedLowerSide"
                    PlaceDrawingSymbolBP(strSymbol, pt)
                End If
                Select Case iLength
                    Case 2 'Knee
                        strSymbol = "KnifePleatsKnee"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                    Case 3 'Long
                        strSymbol = "KnifePleatsLong"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                End Select
            ' Slinky places the fitted side line without checking WaistFit, then one symbol for
            ' knee or long.
            Case "Slinky"
                ' Slinky is fitted
                strSymbol = "FittedLowerSide"
                PlaceDrawingSymbolBP(strSymbol, pt)
                Select Case iLength
                    Case 2 'Knee
                        strSymbol = "SlinkyKnee"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                    Case 3 'Long
                        strSymbol = "SlinkyLong"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                End Select
            ' Inset Hem always places the fitted side line and the straight hem pieces. It adds
            ' inset pleat symbols only when InsetPleats is 1; any other value leaves just the
            ' straight pieces.
            Case "Inset Hem"
                strSymbol = "FittedLowerSide"
                PlaceDrawingSymbolBP(strSymbol, pt)
                Select Case iLength
                    Case 2 'Knee
                        strSymbol = "StraightKnee"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                    Case 3 'Long
                        strSymbol = "StraightLong"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                        strSymbol = "StraightKnee"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                End Select
                Select Case udtStyle.InsetPleats
                    Case 1 'Straight inset
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "InsetPleatsKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "InsetPleatsLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                End Select
            ' Handkerchief is chosen by WaistFit text like Circle and Eight Panel. Any value other
            ' than "Fitted" or "Straight", or a short length, places nothing.
            Case "Handkerchief"
                Select Case udtStyleText.WaistFit
                    Case "Fitted"
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "HandkerchiefKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "HandkerchiefLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case "Straight"
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "HandkerchiefStraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "HandkerchiefStraightLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                End Select
            ' Tiered ignores iLength entirely. Per the inline comments, NumTiers values 1, 2 and 3
            ' stand for three, four and five tiers, so the stored value is two less than the tier
            ' count. Example: NumTiers 2 places FourTieredSkirt for short, knee and long alike.
            Case "Tiered"
                Select Case udtStyle.NumTiers
                    Case 1 '3 tiered
                        strSymbol = "ThreeTieredSkirt"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                    Case 2 '4 tiered
                        strSymbol = "FourTieredSkirt"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                    Case 3 '5 tiered
                        strSymbol = "FiveTieredSkirt"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                End Select
            ' Chevron checks length first and tier count second, with the same NumTiers mapping as
            ' Tiered. Unlike Tiered, a short length places nothing.
            Case "Chevron"
                Select Case iLength
                    Case 2 'Knee
                        Select Case udtStyle.NumTiers
                            Case 1 '3 tiers
                                strSymbol = "Chevron3TierKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 2 '4 tiers
                                strSymbol = "Chevron4TierKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 '5 tiers
                                strSymbol = "Chevron5TierKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case 3 'Long
                        Select Case udtStyle.NumTiers
                            Case 1 '3 tiers
                                strSymbol = "Chevron3TierLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 2 '4 tiers
                                strSymbol = "Chevron4TierLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 '5 tiers
                                strSymbol = "Chevron5TierLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                End Select
            ' Asymmetrical depends only on length, with one symbol for knee or long and none for
            ' short.
            Case "Asymmetrical"
                Select Case iLength
                    Case 2 'Knee
                        strSymbol = "AsymmetricalKnee"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                    Case 3 'Long
                        strSymbol = "AsymmetricalLong"
                        PlaceDrawingSymbolBP(strSymbol, pt)
                End Select
            ' Flounced always places the fitted side line, then picks a symbol family from the
            ' SkirtFlounce text and a tier count from NumTiers. Length is never consulted, and an
            ' unmatched flounce text or tier value adds nothing further.
            Case "Flounced"
                strSymbol = "FittedLowerSide"
                PlaceDrawingSymbolBP(strSymbol, pt)
                Select Case udtStyleText.SkirtFlounce
                    Case "Circular"
                        Select Case udtStyle.NumTiers
                            Case 1 '3 tiered
                                strSymbol = "ThreeTieredFlounced"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 2 '4 tiered
                                strSymbol = "FourTieredFlounced"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 '5 tiered
                                strSymbol = "FiveTieredFlounced"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case "Gathered"
                        Select Case udtStyle.NumTiers
                            Case 1 '3 tiered
                                strSymbol = "ThreeTieredGathered"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 2 '4 tiered
                                strSymbol = "FourTieredGathered"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 '5 tiered
                                strSymbol = "FiveTieredGathered"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case "Pleated"
                        Select Case udtStyle.NumTiers
                            Case 1 '3 tiered
                                strSymbol = "ThreeTieredPleated"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 2 '4 tiered
                                strSymbol = "FourTieredPleated"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 '5 tiered
                                strSymbol = "FiveTieredPleated"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case "Handkerchief"
                        Select Case udtStyle.NumTiers
                            Case 1 '3 tiered
                                strSymbol = "ThreeTieredHandkerchief"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 2 '4 tiered
                                strSymbol = "FourTieredHandkerchief"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 '5 tiered
                                strSymbol = "FiveTieredHandkerchief"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case "Petal"
                        Select Case udtStyle.NumTiers
                            Case 1 '3 tiered
                                strSymbol = "ThreeTieredPetal"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 2 '4 tiered
                                strSymbol = "FourTieredPetal"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 '5 tiered
                                strSymbol = "FiveTieredPetal"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case "Points"
                        Select Case udtStyle.NumTiers
                            Case 1 '3 tiered
                                strSymbol = "ThreeTieredPoints"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 2 '4 tiered
                                strSymbol = "FourTieredPoints"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 '5 tiered
                                strSymbol = "FiveTieredPPoints"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                End Select
            ' Eight Panel follows the same WaistFit-then-length pattern as Circle and
            ' Handkerchief.
            Case "Eight Panel"
                Select Case udtStyleText.WaistFit
                    Case "Fitted"
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "PanelKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "PanelLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                    Case "Straight"
                        Select Case iLength
                            Case 2 'Knee
                                strSymbol = "PanelStraightKnee"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                            Case 3 'Long
                                strSymbol = "PanelStraightLong"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                        End Select
                End Select
        End Select

        'Backs
        Select Case udtStyle.StyleName
            ' Only D1103-W gets back symbols; every other style skips this block. Sweeps 1 and 3
            ' share the princess back lines, sweep 2 places flared back pieces, and any other
            ' sweep adds nothing.
            Case "D1103-W"
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        'Straight
                        'PtB dart
                        strSymbol = "PrincessShort"
                        ' Placed for every length, so a short straight or tapered D1103-W back
                        ' always gets at least this line.
                        PlaceDrawingSymbolBP(strSymbol, pt)
                        ' HemlineTreatment 6 keeps PrincessShort but drops the knee and long
                        ' princess lines. Short length adds nothing beyond PrincessShort here.
                        If udtStyle.HemlineTreatment <> 6 Then
                            Select Case iLength
                                Case 2 'Knee
                                    strSymbol = "PrincessKnee"
                                    PlaceDrawingSymbolBP(strSymbol, pt)
                                Case 3 'Long
                                    strSymbol = "PrincessKnee"
                                    PlaceDrawingSymbolBP(strSymbol, pt)
                                    strSymbol = "PrincessLong"
                                    PlaceDrawingSymbolBP(strSymbol, pt)
                            End Select
                        End If
                        ' With two gores, SidePrincessShort is placed for every length, followed
                        ' by the knee and long extensions. Example: NumGores 2 with iLength 3 adds
                        ' SidePrincessShort, SidePrincessKnee, SidePrincessLong.
                        Select Case udtStyle.NumGores
                            Case 2
                                strSymbol = "SidePrincessShort"
                                PlaceDrawingSymbolBP(strSymbol, pt)
                                Select Case iLength
                                    Case 2 'Knee
                                        strSymbol = "SidePrincessKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    Case 3 'Long
                                        strSymbol = "SidePrincessKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                        strSymbol = "SidePrincessLong"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                End Select
                        End Select
                    Case 2
                        'Flared
                        If udtStyle.HemlineTreatment <> 6 Then
                            ' The whole flared back block is skipped when HemlineTreatment is 6.
                            ' Otherwise FlaredKnee is placed for every length, short included.
                            strSymbol = "FlaredKnee"
                            PlaceDrawingSymbolBP(strSymbol, pt)
                            Select Case iLength
                                Case 2 'Knee
                                    strSymbol = "FlaredKneeHem"
                                    PlaceDrawingSymbolBP(strSymbol, pt)
                                Case 3 'Long
                                    ' Long adds FlaredLong and its own FlaredLongHem, whereas the
                                    ' D1103-W flared front branch ends at FlaredLong.
                                    strSymbol = "FlaredLong"
                                    PlaceDrawingSymbolBP(strSymbol, pt)
                                    strSymbol = "FlaredLongHem"
                                    PlaceDrawingSymbolBP(strSymbol, pt)
                            End Select
                            If udtStyle.HemlineTreatment <> 6 Then
                                ' Short uses the plain PrincessShort line. Knee and long use the
                                ' flared princess symbols, placed knee first and then long.
                                Select Case iLength
                                    Case 1 'short
                                        strSymbol = "PrincessShort"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    Case 2 'Knee
                                        strSymbol = "FlaredPrincessKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                    Case 3 'Long
                                        strSymbol = "FlaredPrincessKnee"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                        strSymbol = "FlaredPrincessLong"
                                        PlaceDrawingSymbolBP(strSymbol, pt)
                                End Select
                            End If
                            Select Case udtStyle.NumGores
                                Case 2
                                    ' With two gores, the knee panel is placed for every length,
                                    ' and long adds the long panel after it.
                                    strSymbol = "FlaredPrincessPanelKnee"
                                    PlaceDrawingSymbolBP(strSymbol, pt)
                                    Select Case iLength
                                        Case 3 'Long
                                            strSymbol = "FlaredPrincessPanelLong"
                                            PlaceDrawingSymbolBP(strSymbol, pt)
                                    End Select
                            End Select

                        End If
                End Select
        End Select
        ' Runs after both style blocks for every style, unlisted ones included, so any kick pleat
        ' is the last symbol placed. Exactly one of the three symbols is placed per call, and an
        ' iLength outside 1 to 3 places none.
        If udtStyle.FKickPleat = True Then
            Select Case iLength
                Case 3      ' Long
                    strSymbol = "KickPleatLong"
                    PlaceDrawingSymbolBP(strSymbol, pt)
                Case 2      ' Knee
                    strSymbol = "KickPleatKnee"
                    PlaceDrawingSymbolBP(strSymbol, pt)
                Case 1      ' Short
                    strSymbol = "KickPleatShort"
                    PlaceDrawingSymbolBP(strSymbol, pt)
            End Select
        End If
    End Sub
#End Region

#End Region

End Module
