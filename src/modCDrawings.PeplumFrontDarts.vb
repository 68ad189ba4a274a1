' Picks and places the front dart and waist-section drawing symbols for a peplum bodice front from
' the settings in the shared udtStyle record. The first stage chooses a dart or seam symbol from
' FDarts, refined by WaistFit, FNeckline, BeltedFront or ULength. The second stage chooses a waist
' pleat or waist dart symbol from FWaistPleats and NumFTorsoDarts. Each choice is written to the
' module-level SymbolName and then passed with the shared anchor dpP0 to PlaceDrawingSymbolBP, so
' one call can place zero, one, two or three symbols.
Partial Module modCDrawings

    ''' <summary>
    ''' Takes no arguments and reads only udtStyle, so its fields must be set before the call. The
    ''' two stages run one after the other and do not depend on each other, except that the
    ''' unpleated waist branch checks FDarts again. For example, FDarts = 13, BeltedFront = True,
    ''' FWaistPleats = False and NumFTorsoDarts = 1 places MidShoulderPrincess and MidPrincessPanel,
    ''' then nothing, because 13 is not in the single-dart list.
    ''' </summary>
    Private Sub GetPeplumFrontDarts()
        With udtStyle
            ' FDarts values 3, 10 and 11, and any value not listed here, match no case, so the
            ' first stage places nothing and only the waist section is drawn.
            Select Case .FDarts
                    '/// SELECT FRONT DARTS STYLE

                Case Is = 1
                    '/// SIDE DARTS
                    SymbolName = "SideDart"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' A WaistFit other than 1 or 2 places no dart symbol for this style.
                Case Is = 2
                    '/// WAIST DARTS
                    If .WaistFit = 1 Then
                        '/// CONTOUR FRENCH
                        SymbolName = "FrenchDart"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ElseIf .WaistFit = 2 Then
                        '/// INWARD FRENCH
                        SymbolName = "FrenchDartStraight"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    End If

                Case Is = 4
                    '/// SHOULDER DARTS
                    SymbolName = "ShoulderDart"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 5
                    '/// ARMSCYE DARTS
                    SymbolName = "ArmscyeDart"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 6
                    ' Neckline styles 24 and 25 replace the neckline dart with a pleated or
                    ' shirred neck symbol, and every other neckline falls back to the plain
                    ' neckline dart.
                    If .FNeckline = 24 Then
                        SymbolName = "PleatedNeck"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ElseIf .FNeckline = 25 Then
                        SymbolName = "ShirredNeck"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Else
                        '/// NECKLINE DARTS
                        SymbolName = "NecklineDart"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If

                Case Is = 7
                    '/// CENTER DARTS
                    SymbolName = "CenterDart"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' A belted front or a ULength of 3 gives the mid variant, and any other length
                ' gives the full seam. Cases 9 and 12 follow the same rule for the armscye and
                ' neckline princess seams.
                Case Is = 8
                    If .BeltedFront = True Then
                        '/// MIDSHOULDER PRINCESS
                        SymbolName = "MidShoulderPrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Else
                        Select Case .ULength
                            Case Is = 3
                                '/// MIDSHOULDER PRINCESS
                                SymbolName = "MidShoulderPrincess"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                '/// SHOULDER PRINCESS
                                SymbolName = "ShoulderPrincess"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If

                Case Is = 9
                    If .BeltedFront = True Then
                        '/// MIDARMSCYE PRINCESS
                        SymbolName = "MidArmscyePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        Select Case .ULength
                            Case Is = 3
                                '/// MIDARMSCYE PRINCESS
                                SymbolName = "MidArmscyePrincess"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                '/// ARMSCYE PRINCESS
                                SymbolName = "ArmscyePrincess"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If

                Case Is = 12
                    If .BeltedFront = True Then
                        '/// MIDNECKLINE PRINCESS
                        SymbolName = "MidNecklinePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Else
                        Select Case .ULength
                            Case Is = 3
                                '/// MIDNECKLINE PRINCESS
                                SymbolName = "MidNecklinePrincess"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                '/// NECKLINE PRINCESS
                                SymbolName = "NecklinePrincess"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If

                ' Two symbols are placed in turn. SymbolName is overwritten between them, so each
                ' call must come before the next assignment.
                Case Is = 13
                    '/// SHOULDER PRINCESS & PRINCESS PANEL
                    If .BeltedFront = True Then
                        'MIDSHOULDER PRINCESS
                        SymbolName = "MidShoulderPrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' MIDDLE PRINCESS PANEL
                        SymbolName = "MidPrincessPanel"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        'SHOULDER PRINCESS  
                        SymbolName = "ShoulderPrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' PRINCESS PANEL
                        SymbolName = "PrincessPanel"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select
            '/// SELECT FRONT BODICE WAIST SECTION STYLE
            If .FWaistPleats = True Then

                ' With pleats, FDarts is not checked at all, so princess styles also get pleats. A
                ' NumFTorsoDarts outside 1 to 4 places no waist symbol.
                Select Case .NumFTorsoDarts
                    Case Is = 1
                        ' Only the single-pleat case changes for a belted front. Counts 2 to 4
                        ' always use the upper pleat symbols.
                        If .BeltedFront = True Then
                            SymbolName = "MidriffWaistPleats"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            'UPPER WAIST PLEATS
                            SymbolName = "UpperWaistPleats1"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    Case Is = 2
                        'UPPER WAIST PLEATS
                        SymbolName = "UpperWaistPleats2"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Is = 3
                        'UPPER WAIST PLEATS
                        SymbolName = "UpperWaistPleats3"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Is = 4
                        'UPPER WAIST PLEATS
                        SymbolName = "UpperWaistPleats4"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select
                'UNPLEATED WAIST SECTION

            Else
                ' Unpleated waist section. Dart counts outside 1 to 4 place nothing here either.
                Select Case .NumFTorsoDarts
                    Case Is = 1
                        If .BeltedFront = True Then
                            Select Case .FDarts
                                ' A single waist dart is drawn only with the dart styles. The
                                ' princess styles 8, 9, 12 and 13 get none, so FDarts = 9 with one
                                ' dart places only the armscye princess symbol.
                                Case Is = 1, 2, 4, 5, 6, 7
                                    'MIDRIFF WAIST DART
                                    SymbolName = "MidriffWaistDarts"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' Leaving Case Else empty makes the princess styles place no
                                ' midriff dart.
                                Case Else
                            End Select
                        Else
                            'UPPER PATTERN WAIST DARTS
                            Select Case .FDarts
                                Case Is = 1, 2, 4, 5, 6, 7
                                    SymbolName = "UpperWaistDart1"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' Leaving Case Else empty makes the princess styles place no upper
                                ' waist dart.
                                Case Else
                            End Select
                        End If

                    ' For two to four darts, only style 13 is left out, so a princess style such
                    ' as FDarts = 8 with NumFTorsoDarts = 2 places both a princess seam and
                    ' UpperWaistDart2. BeltedFront is not checked for these counts.
                    Case Is = 2
                        'UPPER PATTERN WAIST DARTS
                        If .FDarts <> 13 Then
                            SymbolName = "UpperWaistDart2"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    ' Same rule as the two-dart case: every style except 13 gets the three-dart
                    ' symbol.
                    Case Is = 3
                        'UPPER PATTERN WAIST DARTS
                        If .FDarts <> 13 Then
                            SymbolName = "UpperWaistDart3"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    ' Same rule again: every style except 13 gets the four-dart symbol.
                    Case Is = 4
                        'UPPER PATTERN WAIST DARTS
                        If .FDarts <> 13 Then
                            SymbolName = "UpperWaistDart4"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select
            End If
        End With
    End Sub

End Module
