' Chooses which back-drawing symbols to place for a leotard by reading the leg style, back darts,
' upper length and lower darts from the shared udtStyle. It then passes each chosen symbol name to
' modFunctionCalls.PlaceBackDrawingSymbolBP. The four cut styles, Normal, HighHip, HighCut and
' ThighCut, follow the same decision tree and differ only in their base symbol and its
' Princess-prefixed partner. LittleBoy places one fixed symbol. All the work happens in one
' procedure, so udtStyle must already hold the garment's settings when it is called.
Imports System.Math
Imports cyneRia.modFunctionCalls
Imports cyneRia.modStructures

Partial Module modPMVBackDrawings

#Region "Main Module"
    ''' <summary>
    ''' Each call places between zero and three symbols. The maximum of three is reached only when
    ''' BDarts is 0, ULength is 3 and LDarts is 1.
    ''' </summary>
    Friend Sub GetLeotardLegStyleBackDrawing()
        Dim StrSymbolName As String

        ' The same Space variable is handed to every placement call, and nothing in this procedure
        ' assigns it.
        Dim Space As modStructures.Point2d


        ' A LeotardLegStyle value other than the five listed below matches no case and draws
        ' nothing.
        Select Case udtStyle.LeotardLegStyle
            Case modStructures.enumLeotardLegStyle.Normal
                ' Only BDarts values 0 and 1 are handled; any other value places no symbol for the
                ' four cut styles.
                Select Case udtStyle.BDarts
                    ' With no back darts, the base cut is always placed, and EmpirePrincess and
                    ' the princess cut are then added independently. For example, Normal with
                    ' ULength 3 and LDarts 1 yields HipCut, EmpirePrincess and PrincessHipCut.
                    ' ULength 2 with LDarts 1 yields HipCut and PrincessHipCut.
                    Case 0
                        StrSymbolName = "HipCut"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        ' Both tests must hold, so EmpirePrincess appears here only for upper
                        ' length 3 with lower darts. In this branch it is placed before the
                        ' princess cut.
                        If udtStyle.ULength = 3 And udtStyle.LDarts = 1 Then
                            StrSymbolName = "EmpirePrincess"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End If
                        If udtStyle.LDarts = 1 Then
                            StrSymbolName = "PrincessHipCut"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End If
                    ' With back darts, the base and princess cuts become alternatives rather than
                    ' additions. The plain HipCut is never placed together with PrincessHipCut or
                    ' EmpirePrincess, so at most two symbols result.
                    Case 1
                        Select Case udtStyle.ULength
                            ' For ULength 1 or 3, LDarts 1 gives PrincessHipCut followed by
                            ' EmpirePrincess, and any other LDarts falls back to plain HipCut.
                            ' Unlike the no-dart branch, ULength 1 also earns EmpirePrincess here.
                            Case 1, 3
                                If udtStyle.LDarts = 1 Then

                                    StrSymbolName = "PrincessHipCut"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                    StrSymbolName = "EmpirePrincess"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                Else

                                    StrSymbolName = "HipCut"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                End If
                            ' Any other ULength, such as 2, places PrincessHipCut alone whatever
                            ' LDarts holds.
                            Case Else

                                StrSymbolName = "PrincessHipCut"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End Select
                End Select
            ' Follows the same tree as Normal, with HighHipCut and PrincessHighHipCut as the base
            ' and princess symbols.
            Case modStructures.enumLeotardLegStyle.HighHip
                Select Case udtStyle.BDarts
                    Case 0
                        StrSymbolName = "HighHipCut"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        If udtStyle.ULength = 3 And udtStyle.LDarts = 1 Then
                            StrSymbolName = "EmpirePrincess"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End If
                        If udtStyle.LDarts = 1 Then
                            StrSymbolName = "PrincessHighHipCut"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End If
                    Case 1
                        Select Case udtStyle.ULength
                            Case 1, 3
                                If udtStyle.LDarts = 1 Then

                                    StrSymbolName = "PrincessHighHipCut"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                    StrSymbolName = "EmpirePrincess"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                Else

                                    StrSymbolName = "HighHipCut"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                End If
                            Case Else

                                StrSymbolName = "PrincessHighHipCut"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End Select
                End Select
            ' Follows the same tree as Normal, with HighCut and PrincessHighCut as the base and
            ' princess symbols.
            Case modStructures.enumLeotardLegStyle.HighCut
                Select Case udtStyle.BDarts
                    Case 0
                        StrSymbolName = "HighCut"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        If udtStyle.ULength = 3 And udtStyle.LDarts = 1 Then
                            StrSymbolName = "EmpirePrincess"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End If
                        If udtStyle.LDarts = 1 Then
                            StrSymbolName = "PrincessHighCut"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End If
                    Case 1
                        Select Case udtStyle.ULength
                            Case 1, 3
                                If udtStyle.LDarts = 1 Then

                                    StrSymbolName = "PrincessHighCut"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                    StrSymbolName = "EmpirePrincess"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                Else

                                    StrSymbolName = "HighCut"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                End If
                            Case Else

                                StrSymbolName = "PrincessHighCut"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End Select
                End Select
            ' Follows the same tree as Normal, with ThighCut and PrincessThighCut as the base and
            ' princess symbols.
            Case modStructures.enumLeotardLegStyle.ThighCut
                Select Case udtStyle.BDarts
                    Case 0
                        StrSymbolName = "ThighCut"
                        Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        If udtStyle.ULength = 3 And udtStyle.LDarts = 1 Then
                            StrSymbolName = "EmpirePrincess"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End If
                        If udtStyle.LDarts = 1 Then
                            StrSymbolName = "PrincessThighCut"
                            Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End If
                    Case 1
                        Select Case udtStyle.ULength
                            Case 1, 3
                                If udtStyle.LDarts = 1 Then

                                    StrSymbolName = "PrincessThighCut"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                    StrSymbolName = "EmpirePrincess"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                Else

                                    StrSymbolName = "ThighCut"
                                    Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                                End If
                            Case Else

                                StrSymbolName = "PrincessThighCut"
                                Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

                        End Select
                End Select
            ' LittleBoy ignores BDarts, ULength and LDarts and always places exactly one symbol.
            Case modStructures.enumLeotardLegStyle.LittleBoy

                StrSymbolName = "LittleBoy"
                Call modFunctionCalls.PlaceBackDrawingSymbolBP(StrSymbolName, Space)

        End Select

    End Sub

#End Region

End Module
