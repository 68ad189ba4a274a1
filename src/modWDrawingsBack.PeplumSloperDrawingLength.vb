' Chooses which named drawing symbols to place on the back drawing, gsDrawBackCAD, from the style
' fields in udtStyle and udtStyleText. Every placement sets the shared SymbolName and then passes
' it to PlaceBackDrawingSymbolBP with the same anchor, dpP0. GetSloperBackDrawing clears the
' drawing first, builds a sloper and re-shows and zooms it. GetPeplumBackDrawing clears nothing,
' so its symbols add to whatever the drawing already holds. GetDrawingLength turns the finished
' length into the code 3 (long), 2 (knee) or 1 (short), the same scale that GetPeplumBackDrawing
' reads from iLength.
Partial Module modWDrawingsBack

    'create the back peplum drawing
    Friend Sub GetPeplumBackDrawing(ByVal iLength As Integer)

        'peplum waistline
        If udtStyle.BeltedBack = True Then
            ' An FDarts value of 11 chooses the blouson symbols in both the belted and the regular
            ' waistline branches. Any other value takes the empire or waistline path.
            If udtStyle.FDarts = 11 Then
                'blouson midriff and waistband  symbols
                SymbolName = "EmpireBlouson"
                ' All symbols go in at the single anchor dpP0, so every piece shares one origin.
                ' SymbolName is reassigned before each call because the placement routine reads
                ' whatever name was set last.
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                'waistline symbol
                SymbolName = "Waistline"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Else
                'empire waistband symbol
                SymbolName = "EmpireWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                'waistband symbol
                SymbolName = "Waistline"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                'fitted upper side 
                SymbolName = "FittedUpperSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Only these three exact strings add a midriff symbol. An empty MidriffStyle, or
                ' any other value, leaves the belted back with just the empire waist, waistline
                ' and fitted upper side symbols.
                Select Case udtStyleText.MidriffStyle
                    Case Is = "Gathered"
                        SymbolName = "MidriffGathers"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Pleated"
                        SymbolName = "MidriffPleats"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = "Cummerbund"
                        SymbolName = "MidriffCummerbund"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If
        Else
            'regular waistband
            If udtStyle.FDarts = 11 Then
                'blouson symbol
                SymbolName = "Blouson"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Else
                Select Case udtStyle.StyleName
                    ' Style S1109-W matches here with no statements, so on a regular waistline
                    ' that isn't blouson it gets neither a waist symbol nor FittedUpperSide.
                    Case Is = "S1109-W"
                    Case Else
                        ' When ULength is 3, EmpireWaist replaces Waistline. FittedUpperSide is
                        ' placed after the If, so every style except S1109-W gets it on either
                        ' path.
                        If udtStyle.ULength = 3 Then
                            SymbolName = "EmpireWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            'waistband symbol
                            SymbolName = "Waistline"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                        'fitted upper side
                        SymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If
        End If

        'draw the cb box pleat
        If udtStyle.CbBoxPleat = True Then
            ' The box pleat symbol follows the same belted/regular split as the waistline above,
            ' so a belted back gets the waistband version of the pleat.
            If udtStyle.BeltedBack = True Then
                SymbolName = "PeplumWaistbandBoxPleat"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Else
                SymbolName = "JewelBoxPleatWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End If
        End If

        'peplum flare
        Select Case udtStyleText.PeplumStyle
            ' For Straight, FittedLowerSide is placed before the length switch, so it appears for
            ' every iLength. The switch then stacks symbols: 3 adds knee, long and long hem; 2
            ' adds knee and knee hem; 1 adds only the short hem. Any value outside 1–3 leaves only
            ' FittedLowerSide.
            Case Is = "Straight"
                'fitted lower side
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    Case Is = 3
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightLongHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightKneeHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 1
                        SymbolName = "StraightShortHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Gathered places no fitted lower side, and each length maps to exactly one symbol. An
            ' iLength outside 1–3 draws no flare at all.
            Case Is = "Gathered"
                Select Case iLength
                    Case Is = 3
                        SymbolName = "StraightGatheredLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        'gathered knee
                        SymbolName = "StraightGatheredKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 1
                        'gathered short
                        SymbolName = "GatheredSkirtShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Flounce uses the circle skirt symbols, one for each length code, with no fitted side
            ' symbol.
            Case Is = "Flounce"
                Select Case iLength
                    Case Is = 3
                        'circle skirt long
                        SymbolName = "CircleSkirtLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        'circle skirt knee
                        SymbolName = "CircleSkirtKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 1
                        'circle skirt short
                        SymbolName = "CircleSkirtShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Graduated follows the same one-symbol-per-length pattern, so iLength outside 1–3
            ' again adds nothing.
            Case Is = "Graduated"
                Select Case iLength
                    Case Is = 3
                        'graduated peplum long
                        SymbolName = "GraduatedPeplumLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        'graduated peplum knee
                        SymbolName = "GraduatedPeplumKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 1
                        'graduated peplum short
                        SymbolName = "GraduatedPeplumShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Split ignores iLength and always places the same single symbol.
            Case Is = "Split"
                SymbolName = "SplitPeplumBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Here FittedLowerSide is repeated inside each length branch instead of sitting before
            ' the switch. So, unlike Straight and Petal, an out-of-range iLength gets no fitted
            ' side symbol either.
            Case Is = "Pleats"
                Select Case iLength
                    Case Is = 3
                        'fitted lower side
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        'knife pleats long 
                        SymbolName = "KnifePleatsLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        'fitted lower side
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        'knife pleats knee
                        SymbolName = "KnifePleatsKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 1
                        'fitted lower side
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        'knife pleats peplum
                        SymbolName = "KnifePleatsPeplum"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Petal places the same symbol sequence as Straight, including the three-symbol stack
            ' for length 3.
            Case Is = "Petal"
                'fitted lower side
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    Case Is = 3
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightLongHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightKneeHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 1
                        SymbolName = "StraightShortHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Handkerchief places two symbols regardless of iLength.
            Case Is = "Handkerchief"
                'fitted lower side
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                'handkerchief peplum
                SymbolName = "HandkerchiefPeplum"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Waistband ignores iLength. A PeplumStyle that matches no case, including an empty
            ' one, adds no flare symbols.
            Case Is = "Waistband"
                SymbolName = "PeplumWaistband"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

    End Sub

    'create the back sloper drawing
    Friend Sub GetSloperBackDrawing()

        ' The drawing stays hidden from here until after DeSelectAll. It is cleared before
        ' anything is placed, so symbols from an earlier drawing never mix with the new sloper.
        gsDrawBackCAD.Visible = False
        'purge the drawing
        gsDrawBackCAD.ClearDrawing()

        'draw the design lines based on the style/garment type and variations
        Select Case udtStyle.StyleName
            ' The sheath back takes its base symbol, then waist darts, then one bust dart, each
            ' chosen independently.
            Case Is = "T1100-W"
                'sheath sloper back
                SymbolName = "SheathSloperBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                'draw the waistline darts based on the number of back torso darts
                Select Case udtStyle.NumBTorsoDarts
                    ' Sheath waist darts are cumulative: 2 places SheathWaistDart1 and then
                    ' SheathWaistDart2. A count other than 1 or 2 places none.
                    Case Is = 1
                        SymbolName = "SheathWaistDart1"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        'draw the 2 waistline darts
                        SymbolName = "SheathWaistDart1"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "SheathWaistDart2"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

                'draw the bust dart(s) based on the total number of back darts and the style/garment type 
                Select Case udtStyle.BDarts
                    ' BDarts picks exactly one bust dart location, from 1 (shoulder) to 4
                    ' (center). Any other value places no bust dart.
                    Case Is = 1
                        'shoulder dart
                        SymbolName = "BShoulderDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        'neck dart
                        SymbolName = "BNeckDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        'armscye dart
                        SymbolName = "BArmscyeDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        'center dart
                        SymbolName = "BCenterDarts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Is = "S1100-W"
                'skirt sloper
                SymbolName = "SkirtSloper"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                'sloper back dart
                SymbolName = "SkirtSloperBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Unlike the sheath, the skirt places one symbol whose name carries the dart
                ' count, so 3 places only WaistDart3. A count outside 1–4 places no dart.
                Select Case udtStyle.NumBWaistDarts
                    Case Is = 1
                        SymbolName = "WaistDart1"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "WaistDart2"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "WaistDart3"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        'based on the number of darts, draw the back waist darts
                        SymbolName = "WaistDart4"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The pant sloper reuses the skirt's WaistDart1–4 symbol names with the same
            ' one-symbol-per-count rule.
            Case Is = "P1100-W"
                'sloper pant
                SymbolName = "PantSloper"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantSloperBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.NumBWaistDarts
                    Case Is = 1
                        SymbolName = "WaistDart1"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "WaistDart2"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 3
                        SymbolName = "WaistDart3"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 4
                        'based on the number of darts, draw the back waist darts
                        SymbolName = "WaistDart4"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' These styles and the three fitting styles below match but place nothing. The drawing
            ' is left cleared yet is still shown and zoomed.
            Case Is = "T1101-W"
            Case Is = "P1101-W"
            Case Is = "S1101-W"
            Case Is = "Fitting Leotard"
            Case Is = "Fitting Bra"
            Case Is = "Fitting Jumpsuit"
        End Select

        ' Deselecting comes before the drawing is made visible, and ZoomAllTool runs last, so the
        ' view fits every symbol placed above.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    ''' <summary>
    ''' Returns 3, 2 or 1 (long, knee, short) by comparing udtSetting.FinLength with KneeDepth and,
    ''' for most types, gdSideseam. Types 3 and 8 never return 1. Types 2 and 5 always return 1.
    ''' </summary>
    Friend Function GetDrawingLength() As Integer
        '=======================Determine Garment Length====================
        'determines the garment length by the szie being created at the default settings
        If giGarmentType = 3 Or giGarmentType = 8 Then
            'thigh or mini skirt
            If udtSetting.FinLength > udtSetting.KneeDepth + 5 Then
                'thigh/mini length garment
                Return 3
            Else
                'knee length
                Return 2
            End If
        Else
            ' Types 4 and 7 use the same rule as the final Else. Their separate test only keeps
            ' them out of the fixed short result that types 2 and 5 receive.
            If giGarmentType = 4 OrElse giGarmentType = 7 Then
                ' The threshold equals the midpoint (gdSideseam + KneeDepth) / 2. For example,
                ' with gdSideseam 40 and KneeDepth 24 it is 40 − 8 = 32: a FinLength of 35 returns
                ' 3, 32 or 28 returns 2, and 20 returns 1. A FinLength exactly on the midpoint
                ' counts as knee.
                If udtSetting.FinLength > (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)) Then
                    ' long length
                    Return 3
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)) Then
                    'between the mid between the knee depth and the sideseam 
                    'knee length
                    Return 2
                Else
                    'short length
                    Return 1
                End If
            ElseIf giGarmentType = 2 OrElse giGarmentType = 5 Then
                'short length pants
                Return 1
            Else
                ' Every garment type not handled above falls here and uses the same midpoint rule.
                ' So with gdSideseam 40 and KneeDepth 24, a FinLength of 24 returns 2 and 23.5
                ' returns 1.
                If udtSetting.FinLength > (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)) Then
                    ' long length
                    Return 3
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)) Then
                    'between the mid between the knee depth and the sideseam 
                    'knee length
                    Return 2
                Else
                    'short length
                    Return 1
                End If
            End If
        End If
    End Function


End Module
