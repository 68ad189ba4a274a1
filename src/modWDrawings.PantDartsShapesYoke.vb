' Chooses and places the predefined drawing symbols for pant front darts and pleats, side shapes,
' hems and yokes. Each of the four routines reads shared style state (udtStyle, udtStyleText and
' the module-level iLength). It turns a combination of those values into one or more string keys
' and passes each key, with a local DrawingOffset, to PlaceDrawingSymbolBP. The routines return
' nothing, and their only effect is the symbols placed, in call order. A combination that matches
' no case places nothing rather than raising an error. The side shape and hem routines both read
' HemShape, so a Fish Tail hem changes what both of them place.
Imports cyneRia.modStructures

Partial Module modWDrawings
    ''' <summary>
    ''' Picks the front waist shaping symbol. The P1107-W style, read from udtStyleText.LStyle, is
    ''' handled first and only by its dart count (1 to 3). Every other style goes by
    ''' udtStyle.LDarts: 3 gives box pleats, 1 gives single darts, and 2 gives pleats plus a
    ''' leg-length symbol. Dart counts outside the listed cases place nothing.
    ''' </summary>
    Friend Sub GetPantFrontDarts()
        Dim LKey As String
        ' DrawingOffset is never assigned in this routine, so every PlaceDrawingSymbolBP call here
        ' passes it in its initial state.
        Dim DrawingOffset As Point2d  'This is the offset from the side seam to the drawing origin

        ' LStyle is compared as exact text, so a style name that differs in case or spacing falls
        ' to Case Else.
        Select Case udtStyleText.LStyle
            Case "P1107-W"
                ' Dart counts map one-to-one onto SkortDart1 to SkortDart3; for example,
                ' NumFWaistDarts = 2 places only SkortDart2.
                Select Case udtStyle.NumFWaistDarts
                    Case 1
                        LKey = "SkortDart1"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    Case 2
                        LKey = "SkortDart2"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    Case 3
                        LKey = "SkortDart3"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                End Select

            Case Else
                ' LDarts picks the kind of waist shaping, and values other than 1, 2 and 3 place
                ' nothing.
                Select Case udtStyle.LDarts
                    Case 3
                        LKey = "BoxPleats"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    Case 1
                        ' These three style names use the hip-waist symbol family; the test reads
                        ' udtStyle.StyleName, not the LStyle text checked above.
                        If (udtStyle.StyleName = "P1105-W" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans") Then
                            ' The hip family stops at three darts, so a count of 4 here places
                            ' nothing, while the standard family below accepts 4.
                            Select Case udtStyle.NumFWaistDarts
                                Case 1
                                    LKey = "HipWaistDart1"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                Case 2
                                    LKey = "HipWaistDart2"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                Case 3
                                    LKey = "HipWaistDart3"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                            End Select
                        Else
                            ' Standard waist darts; for example, NumFWaistDarts = 4 places
                            ' WaistDart4.
                            Select Case udtStyle.NumFWaistDarts
                                Case 1
                                    LKey = "WaistDart1"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                Case 2
                                    LKey = "WaistDart2"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                Case 3
                                    LKey = "WaistDart3"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                Case 4
                                    LKey = "WaistDart4"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                            End Select
                        End If
                    ' Pleated fronts can place two symbols: the pleat symbol first, then a
                    ' leg-length symbol, so the leg drawing is layered after the pleats.
                    Case 2
                        If (udtStyle.StyleName = "P1105-W" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans") Then
                            LKey = "HipWaistPleats"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        Else
                            LKey = "Pleats"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        End If
                        ' When ULength is 2, no leg-length symbol is placed and only the pleat
                        ' symbol remains.
                        If udtStyle.ULength <> 2 Then
                            ' iLength 1 to 4 each map to a fixed leg key; only 5 looks further at
                            ' PantLegStyle to choose the leg outline, and any other iLength adds
                            ' nothing.
                            Select Case iLength
                                Case 1
                                    LKey = "TrousersShorts"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                Case 2
                                    LKey = "TrousersBermuda"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                Case 3
                                    LKey = "TrousersKnee"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                Case 4
                                    LKey = "TrousersCapri"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                Case 5
                                    ' PantLegStyle 2 and 4 both resolve to the Trousers key and so
                                    ' draw the same, while 1, 3 and 5 each have their own shape.
                                    ' For example, iLength = 5 with PantLegStyle = 3 places
                                    ' Pleats, then TrousersFlared.
                                    Select Case udtStyle.PantLegStyle
                                        Case 2
                                            LKey = "Trousers"
                                            PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                        Case 1
                                            LKey = "TrousersSlim"
                                            PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                        Case 3
                                            LKey = "TrousersFlared"
                                            PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                        Case 5
                                            LKey = "TrousersBootCut"
                                            PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                        Case 4
                                            LKey = "Trousers"
                                            PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                    End Select

                            End Select
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Builds the side outline from upper and lower pieces plus knee and long extensions.
    ''' udtStyleText.WaistFit selects the fitted or unfitted family, and any other fit text places
    ''' nothing. Within a family, HemlineSweep 1, 2 and 3 (straight, flared, tapered) choose the
    ''' lower pieces, and iLength 2 or 3 adds extensions.
    ''' </summary>
    Friend Sub GetSideShapeDrawing()
        Dim LKey As String
        ' DrawingOffset is never assigned here, so every call passes it in its initial state.
        Dim DrawingOffset As Point2d  'This is the offset from the Origin to the drawing origin

        ' WaistFit is matched as text; Fitted and Semi-Fitted share one branch and draw
        ' identically.
        Select Case udtStyleText.WaistFit
            Case "Fitted", "Semi-Fitted"
                ' SleeveStyle 22 and 23 use the kimono upper side; one upper piece is placed for
                ' every fitted case before the hemline sweep is examined.
                Select Case udtStyle.SleeveStyle
                    Case 22, 23
                        LKey = "KimonoFittedUpperSide"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    Case Else
                        LKey = "FittedUpperSide"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                End Select

                ' A HemlineSweep outside 1 to 3 leaves only the upper side drawn.
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        LKey = "FittedLowerSide"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        ' iLength 3 builds up a knee extension and then a long one, iLength 2
                        ' stops at the knee, and any other value draws just the lower side.
                        Select Case iLength
                            Case 3
                                LKey = "StraightKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                ' A Fish Tail hem omits the long straight extension. With iLength
                                ' = 3 this places only the upper side, FittedLowerSide and
                                ' StraightKnee; GetHemShapeDrawing places FishtailFront for the
                                ' same hem shape.
                                If udtStyleText.HemShape <> "Fish Tail" Then
                                    LKey = "StraightLong"
                                    PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                End If
                            Case 2
                                LKey = "StraightKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        End Select

                    Case 2 'Flared
                        ' Flared keeps the fitted lower side only when knee or long extensions
                        ' follow; shorter lengths use FlaredLowerSide instead. For example,
                        ' iLength = 3 places FittedLowerSide, FlaredLong, then FlaredKnee, putting
                        ' the long piece before the knee piece, unlike the straight case.
                        Select Case iLength
                            Case 3
                                LKey = "FittedLowerSide"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                LKey = "FlaredLong"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                LKey = "FlaredKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                            Case 2
                                LKey = "FittedLowerSide"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                LKey = "FlaredKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                            Case Else
                                LKey = "FlaredLowerSide"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        End Select
                    Case 3 'Tapered
                        LKey = "FittedLowerSide"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        ' Tapered long lengths reuse the straight knee piece and add TaperedLong,
                        ' while knee length uses TaperedKnee alone.
                        Select Case iLength
                            Case 3
                                LKey = "StraightKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                LKey = "TaperedLong"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                            Case 2
                                LKey = "TaperedKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        End Select

                End Select

            ' Unfitted shapes have no separate upper-side step; each sweep branch places its first
            ' piece itself.
            Case "Unfitted"
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        ' SleeveStyle 22 and 23 select the kimono form of the straight short side.
                        Select Case udtStyle.SleeveStyle
                            Case 22, 23
                                LKey = "KimonoStSideStShort"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                            Case Else
                                LKey = "StraightSideStraightShort"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        End Select
                        ' Unlike the fitted straight case, the long straight extension here is
                        ' placed whatever the HemShape is.
                        Select Case iLength
                            Case 3
                                LKey = "StraightKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                LKey = "StraightLong"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                            Case 2
                                LKey = "StraightKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        End Select

                    Case 2 'Flared
                        ' Flared long and knee lengths each place a single combined key and ignore
                        ' SleeveStyle; only the short length has a kimono variant.
                        Select Case iLength
                            Case 3
                                LKey = "StraightSideFlaredLong"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)

                            Case 2
                                LKey = "StraightSideFlaredKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)

                            Case Else
                                Select Case udtStyle.SleeveStyle
                                    Case 22, 23
                                        LKey = "KimonoStSideFlaredShort"
                                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                    Case Else
                                        LKey = "StraightSideFlaredShort"
                                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                End Select
                        End Select

                    ' The tapered sweep starts from the straight short piece without any kimono
                    ' check, then adds the same extensions as the fitted tapered case.
                    Case 3 'Tapered
                        LKey = "StraightSideStraightShort"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        Select Case iLength
                            Case 3
                                LKey = "StraightKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                                LKey = "TaperedLong"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                            Case 2
                                LKey = "TaperedKnee"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                        End Select

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Places at most one hem symbol per call. Named hem shapes from udtStyleText.HemShape take
    ''' priority, and any other text falls to Case Else, where HemlineSweep decides. In most
    ''' branches iLength 3 gives the Long form, 2 gives the Knee form and any other value gives the
    ''' short form.
    ''' </summary>
    Friend Sub GetHemShapeDrawing()

        Dim LKey As String
        ' DrawingOffset is never assigned here, so every call passes it in its initial state.
        Dim DrawingOffset As Point2d  'This is the offset from the side seam to the drawing origin

        Select Case udtStyleText.HemShape
            Case "Curved"
                Select Case iLength
                    Case 3
                        LKey = "CurvedHemLong"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)

                    Case 2
                        LKey = "CurvedHemKnee"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    Case Else
                        LKey = "CurvedHem"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)

                End Select

            Case "V-Front"
                Select Case iLength
                    Case 3
                        LKey = "VFrontHemLong"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)

                    Case 2
                        LKey = "VFrontHemKnee"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)

                    Case Else
                        LKey = "VFrontHem"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                End Select

            ' V-Center maps to the VSideHem keys, while V-Side below maps to the SideVHem keys;
            ' the two families differ only in word order.
            Case "V-Center"
                ' FDarts 8, 9 and 12 select the Princess variants, and the same test is repeated
                ' for V-Side. For example, FDarts = 9 with iLength = 2 places
                ' VSideHemPrincessKnee.
                If (udtStyle.FDarts = 8 Or udtStyle.FDarts = 9 Or udtStyle.FDarts = 12) Then
                    Select Case iLength
                        Case 3
                            LKey = "VSideHemPrincessLong"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        Case 2
                            LKey = "VSideHemPrincessKnee"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        Case Else
                            LKey = "VSideHemPrincess"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                    End Select
                Else
                    Select Case iLength
                        Case 3
                            LKey = "VSideHemLong"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        Case 2
                            LKey = "VSideHemKnee"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        Case Else
                            LKey = "VSideHem"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                    End Select
                End If

            Case "V-Side"
                If (udtStyle.FDarts = 8 Or udtStyle.FDarts = 9 Or udtStyle.FDarts = 12) Then
                    Select Case iLength
                        Case 3
                            LKey = "SideVHemPrincessLong"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        Case 2
                            LKey = "SideVHemPrincessKnee"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        Case Else
                            LKey = "SideVHemPrincess"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                    End Select
                Else
                    Select Case iLength
                        Case 3
                            LKey = "SideVHemLong"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        Case 2
                            LKey = "SideVHemKnee"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        Case Else
                            LKey = "SideVHem"
                            PlaceDrawingSymbolBP(LKey, DrawingOffset)

                    End Select
                End If

            ' Fish Tail ignores length and sweep and places one fixed front symbol, matching
            ' GetSideShapeDrawing dropping the long straight extension for this hem.
            Case "Fish Tail"
                LKey = "FishtailFront"
                PlaceDrawingSymbolBP(LKey, DrawingOffset)

            Case Else
                ' HemlineSweep values outside 1 to 3 place no hem at all.
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        Select Case iLength
                            Case 3
                                LKey = "StraightLongHem"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)
                            Case 2
                                LKey = "StraightKneeHem"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)

                            Case Else
                                LKey = "StraightShortHem"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        End Select

                    Case 2 'Flared
                        Select Case iLength
                            Case 3
                                LKey = "FlaredLongHem"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)

                            Case 2
                                LKey = "FlaredKneeHem"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)

                            Case Else
                                LKey = "FlaredShortHem"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        End Select

                    ' Short tapered hems reuse StraightShortHem, so iLength = 1 with a tapered
                    ' sweep draws the same hem as a straight one.
                    Case 3 'Tapered
                        Select Case iLength
                            Case 3
                                LKey = "TaperedLongHem"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)

                            Case 2
                                LKey = "TaperedKneeHem"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)

                            Case Else
                                LKey = "StraightShortHem"
                                PlaceDrawingSymbolBP(LKey, DrawingOffset)

                        End Select

                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Chooses the yoke symbol from udtStyle.UYoke (1 to 4) within two ArmholeType families: 1 uses
    ''' the standard keys and 4 uses the Sleeveless keys. Other armhole types or yoke values place
    ''' nothing.
    ''' </summary>
    Friend Sub GetYokeDrawing()
        Dim LKey As String
        ' DrawingOffset is never assigned here, so every call passes it in its initial state.
        Dim DrawingOffset As Point2d  'This is the offset from the Origin to the drawing origin

        Select Case udtStyle.ArmholeType
            Case 1
                Select Case udtStyle.UYoke
                    Case 1
                        LKey = "StraightYoke"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    Case 2
                        LKey = "PointedYoke"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    Case 3
                        LKey = "CurvedYoke"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    Case 4
                        LKey = "WesternYoke"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                End Select
            Case 4
                Select Case udtStyle.UYoke
                    Case 1
                        LKey = "SleevelessStraightYoke"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    Case 2
                        LKey = "SleevelessPointedYoke"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    Case 3
                        LKey = "SleevelessCurvedYoke"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                    ' WesternYoke has no sleeveless form, so UYoke = 4 places the same key for
                    ' both armhole types.
                    Case 4
                        LKey = "WesternYoke"
                        PlaceDrawingSymbolBP(LKey, DrawingOffset)
                End Select
        End Select

    End Sub


End Module
