' Places the front-dart drawing symbols for a peplum style: it reads the style settings in
' udtStyle and places each chosen symbol at point dpP0 through PlaceDrawingSymbolBP.
' GetPeplumFrontDarts runs two selections one after the other. The first picks the dart or
' princess line from FDarts. The second picks waist pleats or torso darts from FWaistPleats and
' NumFTorsoDarts. SymbolName is set before each placement, and one call can place up to three
' symbols.
Partial Module modWDrawings

#Region "Module Variables"

#End Region

    '08.11.09 
    Friend Sub GetPeplumFrontDarts()
        ' First selection: FDarts values not listed here (3, 10, 11 or anything else) place no
        ' dart symbol, but the waist selection below still runs.
        Select Case udtStyle.FDarts
            Case 1 'side dart
                SymbolName = "SideDart"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2 'french dart
                ' A French dart depends on WaistFit: 1 gives the shaped dart and 2 the straight
                ' one. Any other WaistFit places nothing for this case.
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "FrenchDart"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FrenchDartStraight"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 4 'Shoulder Dart
                SymbolName = "ShoulderDart"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 5 'Armscye Dart
                SymbolName = "ArmscyeDart"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 6 'Neck Dart
                ' Necklines 24 and 25 replace the neck dart with a pleated or shirred neck. Exit
                ' Select leaves the FDarts selection so the plain NecklineDart below is not placed
                ' as well.
                If udtStyle.FNeckline = 24 Then
                    SymbolName = "PleatedNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Exit Select
                ElseIf udtStyle.FNeckline = 25 Then
                    SymbolName = "ShirredNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Exit Select
                End If
                SymbolName = "NecklineDart"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 7 'Center Dart
                SymbolName = "CenterDart"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 8 'Shoulder Princess
                ' A belted front or a ULength of 3 both switch to the Mid variant. BeltedFront is
                ' tested first, so ULength only matters when the front is not belted. Cases 9 and
                ' 12 follow the same pattern.
                If udtStyle.BeltedFront = True Then
                    SymbolName = "MidShoulderPrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                ElseIf udtStyle.ULength = 3 Then
                    SymbolName = "MidShoulderPrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "ShoulderPrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case 9 'Armscye Princess
                If udtStyle.BeltedFront = True Then
                    SymbolName = "MidArmscyePrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                ElseIf udtStyle.ULength = 3 Then
                    SymbolName = "MidArmscyePrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "ArmscyePrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case 12 'Neckline Princess
                If udtStyle.BeltedFront = True Then
                    SymbolName = "MidNecklinePrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                ElseIf udtStyle.ULength = 3 Then
                    SymbolName = "MidNecklinePrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "NecklinePrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case 13 'Both Princess
                ' The both-princess style places two symbols, the line and then the panel. Unlike
                ' the single princess cases, ULength is not checked here, so only a belted front
                ' gives the Mid pair.
                If udtStyle.BeltedFront = True Then
                    SymbolName = "MidShoulderPrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "MidPrincessPanel"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "ShoulderPrincess"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PrincessPanel"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
        End Select

        ' Second selection, run whatever the first one placed. NumFTorsoDarts from 1 to 4 picks
        ' the symbol, and any other count places nothing.
        Select Case udtStyle.FWaistPleats
            Case True
                Select Case udtStyle.NumFTorsoDarts
                    Case 1
                        ' A single waist pleat uses the midriff symbol on a belted front and the
                        ' upper-waist symbol otherwise. Counts 2 to 4 have no belted variant.
                        If udtStyle.BeltedFront = True Then
                            SymbolName = "MidriffWaistPleats"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "UpperWaistPleats1"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 2
                        SymbolName = "UpperWaistPleats2"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "UpperWaistPleats3"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "UpperWaistPleats4"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case False
                Select Case udtStyle.NumFTorsoDarts
                    Case 1
                        ' A single waist dart is placed only for the plain dart styles 1, 2 and 4
                        ' to 7. The princess styles 8, 9, 12 and 13, and unmatched values, get no
                        ' waist dart whether belted or not.
                        If udtStyle.BeltedFront = True Then
                            Select Case udtStyle.FDarts
                                Case 1, 2, 4, 5, 6, 7
                                    SymbolName = "MidriffWaistDarts"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    'do nuthin
                            End Select
                        Else
                            Select Case udtStyle.FDarts
                                Case 1, 2, 4, 5, 6, 7
                                    SymbolName = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    'do nuthin
                            End Select
                        End If
                    Case 2
                        ' For two to four darts, only the both-princess style 13 suppresses the
                        ' dart. For example, FDarts 8, unbelted with ULength 1 and NumFTorsoDarts
                        ' 2, places ShoulderPrincess and then UpperWaistDart2.
                        If udtStyle.FDarts <> 13 Then
                            SymbolName = "UpperWaistDart2"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 3
                        If udtStyle.FDarts <> 13 Then
                            SymbolName = "UpperWaistDart3"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 4
                        If udtStyle.FDarts <> 13 Then
                            SymbolName = "UpperWaistDart4"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
        End Select

    End Sub

End Module
