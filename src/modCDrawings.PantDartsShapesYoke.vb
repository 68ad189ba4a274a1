' Chooses named drawing symbols for a garment sketch from numeric style codes and passes each name
' to PlaceDrawingSymbolBP, one call per symbol. The four Private Subs take no arguments and return
' nothing. They read module-level state (udtStyle, udtStyleText and iLength) through nested Select
' Case blocks, so that state must be filled before any of them runs. Several branches place two or
' three symbols in sequence: a base shape first, then a knee piece, then a long piece. A code that
' matches no Case places nothing and raises no error, so an unsupported combination leaves that
' part of the drawing empty.
Partial Module modCDrawings
    ''' <summary>
    ''' Places the front waist shaping for pants: darts, pleats or box pleats, and for pleated
    ''' styles also a leg outline chosen by iLength and the leg style. The top-level style check
    ''' reads udtStyleText.LStyle, but the hip-waist checks further down read udtStyle.StyleName, so
    ''' both fields matter for which names are chosen.
    ''' </summary>
    Private Sub GetPantFrontDarts()
        Dim strAttributeS As String
        ' Passed to every PlaceDrawingSymbolBP call in this method without being assigned here, so
        ' all symbols from this method receive the same point value.
        Dim pDrawingInsertionPoint As Point2d

        Select Case udtStyleText.LStyle


            ' P1107-C is matched before LDarts is looked at, so it gets only skort darts (1 to 3)
            ' and never pleats or a leg outline. Any other dart count for this style places
            ' nothing.
            Case "P1107-C"

                Select Case udtStyle.NumFWaistDarts
                    Case 1
                        strAttributeS = "SkortDart1"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case 2
                        strAttributeS = "SkortDart2"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case 3
                        strAttributeS = "SkortDart3"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                End Select
            Case Else
                ' LDarts picks the waist treatment. A value of 3 gives box pleats only, 1 gives
                ' darts, and 2 gives pleats plus a leg outline. Any other value places nothing.
                Select Case udtStyle.LDarts
                    Case 3
                        strAttributeS = "BoxPleats"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case 1
                        ' The three named styles get the hip-waist dart set, which covers only 1
                        ' to 3 darts, so NumFWaistDarts = 4 places nothing on this path. A fourth
                        ' dart is drawn only in the plain waist branch below.
                        If udtStyle.StyleName = "P1105-C" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                            Select Case udtStyle.NumFWaistDarts
                                Case 1
                                    strAttributeS = "HipWaistDart1"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                Case 2
                                    strAttributeS = "HipWaistDart2"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                Case 3
                                    strAttributeS = "HipWaistDart3"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            End Select
                        Else
                            ' Plain waist darts accept 1 to 4. A count of 0 or anything above 4
                            ' leaves the waist without a dart symbol.
                            Select Case udtStyle.NumFWaistDarts
                                Case 1
                                    strAttributeS = "WaistDart1"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                Case 2
                                    strAttributeS = "WaistDart2"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                Case 3
                                    strAttributeS = "WaistDart3"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                Case 4
                                    strAttributeS = "WaistDart4"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            End Select
                        End If
                    Case 2
                        ' This is the same three-style test as the dart branch, so a style that
                        ' gets hip-waist darts also gets hip-waist pleats.
                        If udtStyle.StyleName = "P1105-C" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                            strAttributeS = "HipWaistPleats"
                            Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        Else
                            strAttributeS = "Pleats"
                            Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End If
                        ' ULength = 2 falls through the empty Then branch, so pleats are drawn
                        ' without any leg outline. Every other ULength value chooses the outline
                        ' from iLength.
                        If udtStyle.ULength = 2 Then
                        Else
                            ' iLength 1 to 4 maps directly to a cropped-length symbol. Only 5
                            ' looks further at PantLegStyle, and values outside 1 to 5 add no
                            ' outline.
                            Select Case iLength
                                Case 1
                                    strAttributeS = "TrousersShorts"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                Case 2
                                    strAttributeS = "TrousersBermuda"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                Case 3
                                    strAttributeS = "TrousersKnee"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                Case 4
                                    strAttributeS = "TrousersCapri"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                Case 5
                                    ' Straight (2) and code 4 both draw the plain Trousers
                                    ' outline. PantLegStyle values not listed here, such as 0,
                                    ' draw no outline at all.
                                    Select Case udtStyle.PantLegStyle
                                        Case 2 'Straight
                                            strAttributeS = "Trousers"
                                            Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                        Case 1 'Tapered
                                            strAttributeS = "TrousersSlim"
                                            Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                        Case 3 'Flared
                                            strAttributeS = "TrousersFlared"
                                            Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                        Case 5 'Boot Cut
                                            strAttributeS = "TrousersBootCut"
                                            Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                        Case 4 'Not defined
                                            strAttributeS = "Trousers"
                                            Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                    End Select
                            End Select
                        End If
                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Builds the side silhouette from WaistFit, HemlineSweep and iLength. WaistFit 1 or 2 uses
    ''' fitted pieces and 3 uses straight-side pieces; any other WaistFit places nothing. For
    ''' example, WaistFit 1 with a non-kimono sleeve, sweep 1, iLength 3 and HemShape not 8 places
    ''' FittedUpperSide, FittedLowerSide, StraightKnee and StraightLong, in that order.
    ''' </summary>
    Private Sub GetSideShapeDrawing()
        Dim strAttributeS As String
        Dim pDrawingInsertionPoint As Point2d
        Select Case udtStyle.WaistFit
            Case 1, 2
                ' Sleeve styles 22 and 23 swap in the kimono upper side. Because of the Case Else,
                ' every fitted garment gets exactly one upper-side symbol before the lower part.
                Select Case udtStyle.SleeveStyle
                    Case 22, 23
                        strAttributeS = "KimonoFittedUpperSide"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case Else
                        strAttributeS = "FittedUpperSide"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                End Select
                ' Only HemlineSweep 1, 2 and 3 are handled. Any other sweep leaves only the upper
                ' side drawn.
                Select Case udtStyle.HemlineSweep
                    Case 1
                        strAttributeS = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        Select Case iLength
                            Case 3
                                strAttributeS = "StraightKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                ' HemShape 8 is the code that GetHemShapeDrawing turns into
                                ' FishtailFront. Here it skips the straight long extension, so
                                ' only the knee piece is added.
                                If udtStyle.HemShape = 8 Then
                                Else
                                    strAttributeS = "StraightLong"
                                    Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                End If
                            Case 2
                                strAttributeS = "StraightKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                    Case 2
                        ' Flared sweep chooses its lower piece by length. Knee and long garments
                        ' start from FittedLowerSide and add flared extensions, while any iLength
                        ' other than 2 or 3 uses the single FlaredLowerSide symbol instead.
                        Select Case iLength
                            Case 3
                                strAttributeS = "FittedLowerSide"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                ' For iLength 3 the long flare is placed before the knee flare,
                                ' the reverse of the order used by the straight and tapered
                                ' branches.
                                strAttributeS = "FlaredLong"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                strAttributeS = "FlaredKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "FittedLowerSide"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                strAttributeS = "FlaredKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case Else
                                strAttributeS = "FlaredLowerSide"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                    Case 3
                        strAttributeS = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        ' For tapered sweep, a long garment pairs a straight knee with a tapered
                        ' long piece, while a knee-length one uses TaperedKnee. Short lengths add
                        ' nothing under FittedLowerSide.
                        Select Case iLength
                            Case 3
                                strAttributeS = "StraightKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                strAttributeS = "TaperedLong"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "TaperedKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                End Select
            ' Straight-side bodies (WaistFit 3) combine side and hem into one symbol name, such as
            ' StraightSideFlaredShort, instead of separate upper and lower pieces.
            Case 3
                Select Case udtStyle.HemlineSweep
                    Case 1
                        ' The kimono test comes before the length pieces, so a long straight-sweep
                        ' kimono places KimonoStSideStShort, then StraightKnee, then StraightLong.
                        Select Case udtStyle.SleeveStyle
                            Case 22, 23
                                strAttributeS = "KimonoStSideStShort"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case Else
                                strAttributeS = "StraightSideStraightShort"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                        Select Case iLength
                            Case 3
                                strAttributeS = "StraightKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                strAttributeS = "StraightLong"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "StraightKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                    Case 2
                        ' For flared sweep, only the short case checks the sleeve. Long and knee
                        ' lengths place a single combined symbol, with no kimono variant and no
                        ' separate base.
                        Select Case iLength
                            Case 3
                                strAttributeS = "StraightSideFlaredLong"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "StraightSideFlaredKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case Else
                                Select Case udtStyle.SleeveStyle
                                    Case 22, 23
                                        strAttributeS = "KimonoStSideFlaredShort"
                                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                    Case Else
                                        strAttributeS = "StraightSideFlaredShort"
                                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                End Select
                        End Select
                    Case 3
                        ' Tapered sweep uses the non-kimono base whatever SleeveStyle is, then
                        ' adds length pieces the same way as the fitted tapered branch.
                        strAttributeS = "StraightSideStraightShort"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        Select Case iLength
                            Case 3
                                strAttributeS = "StraightKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                                strAttributeS = "TaperedLong"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "TaperedKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Places the hem-line symbol. Special hem shapes 2, 3, 4, 5 and 8 are checked first, and every
    ''' other HemShape falls to the Case Else and is drawn from HemlineSweep. Inside shapes 2 to 5,
    ''' iLength 3 gives the Long name, 2 gives the Knee name and anything else gives the short base
    ''' name, so each of those shapes places exactly one symbol.
    ''' </summary>
    Private Sub GetHemShapeDrawing()
        Dim strAttributeS As String
        Dim pDrawingInsertionPoint As Point2d
        Select Case udtStyle.HemShape
            Case 2
                Select Case iLength
                    Case 3
                        strAttributeS = "CurvedHemLong"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case 2
                        strAttributeS = "CurvedHemKnee"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case Else
                        strAttributeS = "CurvedHem"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                End Select
            Case 3
                Select Case iLength
                    Case 3
                        strAttributeS = "VFrontHemLong"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case 2
                        strAttributeS = "VFrontHemKnee"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case Else
                        strAttributeS = "VFrontHem"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                End Select
            Case 4
                ' Front dart codes 8, 9 and 12 switch to the princess variant of the V side hem;
                ' every other FDarts value uses the plain one.
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        Select Case iLength
                            Case 3
                                strAttributeS = "VSideHemPrincessLong"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "VSideHemPrincessKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case Else
                                strAttributeS = "VSideHemPrincess"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                    Case Else
                        Select Case iLength
                            Case 3
                                strAttributeS = "VSideHemLong"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "VSideHemKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case Else
                                strAttributeS = "VSideHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                End Select
            Case 5
                ' Applies the same princess test as shape 4, this time to the SideVHem names.
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        Select Case iLength
                            Case 3
                                strAttributeS = "SideVHemPrincessLong"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "SideVHemPrincessKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case Else
                                strAttributeS = "SideVHemPrincess"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                    Case Else
                        Select Case iLength
                            Case 3
                                strAttributeS = "SideVHemLong"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "SideVHemKnee"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case Else
                                strAttributeS = "SideVHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                End Select
            ' Fishtail ignores iLength and places the same single front symbol for every length.
            Case 8
                strAttributeS = "FishtailFront"
                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
            Case Else
                ' HemlineSweep values other than 1, 2 or 3 draw no hem here. For example, HemShape
                ' 1 with sweep 2 and iLength 1 misses every special shape and lands on
                ' FlaredShortHem.
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        Select Case iLength
                            Case 3
                                strAttributeS = "StraightLongHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "StraightKneeHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case Else
                                strAttributeS = "StraightShortHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                    Case 2 'Flared
                        Select Case iLength
                            Case 3
                                strAttributeS = "FlaredLongHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "FlaredKneeHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case Else
                                strAttributeS = "FlaredShortHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                    Case 3 'Tapered
                        Select Case iLength
                            Case 3
                                strAttributeS = "TaperedLongHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            Case 2
                                strAttributeS = "TaperedKneeHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                            ' A short tapered hem is drawn with the same StraightShortHem symbol
                            ' as a short straight hem.
                            Case Else
                                strAttributeS = "StraightShortHem"
                                Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                        End Select
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Places a yoke symbol chosen by ArmholeType and UYoke. Only armhole types 1 and 4 are
    ''' handled, and type 4 uses the Sleeveless names. Any other armhole type, or a UYoke outside 1
    ''' to 4, places no yoke.
    ''' </summary>
    Private Sub GetYokeDrawing()
        Dim strAttributeS As String
        Dim pDrawingInsertionPoint As Point2d
        Select Case udtStyle.ArmholeType
            Case 1
                Select Case udtStyle.UYoke
                    Case 1 'Straight
                        strAttributeS = "StraightYoke"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case 2 'Pointed
                        strAttributeS = "PointedYoke"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case 3 'Curved
                        strAttributeS = "CurvedYoke"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case 4 'Western
                        strAttributeS = "WesternYoke"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                End Select
            Case 4
                Select Case udtStyle.UYoke
                    Case 1 'Straight
                        strAttributeS = "SleevelessStraightYoke"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case 2 'Pointed
                        strAttributeS = "SleevelessPointedYoke"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    Case 3 'Curved
                        strAttributeS = "SleevelessCurvedYoke"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                    ' The Western yoke places the same WesternYoke symbol for both armhole types,
                    ' unlike the other three yoke shapes.
                    Case 4 'Western
                        strAttributeS = "WesternYoke"
                        Call PlaceDrawingSymbolBP(strAttributeS, pDrawingInsertionPoint)
                End Select
        End Select
    End Sub
End Module
