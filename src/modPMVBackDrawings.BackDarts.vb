' Chooses which named back-view drawing symbols to place for the current garment style, and places
' each one in a fixed order by passing its name to PlaceBackDrawingSymbolBP. The choice reads the
' shared values udtSetting, udtStyle, udtStyleText and gdSideseam, and none of them is changed
' here. A length category is worked out first from the finished length. Then udtStyle.BDarts
' selects a block that adds neckline, shoulder, armhole or panel symbols by bodice length and
' armhole type, and after that the hem symbols by hemline sweep and length category.
Imports cyneRia.modFunctionCalls
Imports cyneRia.modGlobals
Imports cyneRia.modStructures

Partial Module modPMVBackDrawings
    ''' <summary>
    ''' Its only effect is the sequence of PlaceBackDrawingSymbolBP calls, so the same style values
    ''' always give the same symbols in the same order. A BDarts value other than 5, 6, 7 or 8
    ''' places at most the EmpirePrincess symbol.
    ''' </summary>
    Friend Sub OLDGetBackDartsDrawing()

        Dim SymbolName As String
        Dim SymbolPt As Point2d
        ' Length category: 3 is beyond the midpoint between knee depth and side seam, 2 is between
        ' the knee depth and that midpoint, and 0 or 1 is shorter than the knee depth. The hem
        ' selections below match only 1, 2 and 3, so category 0 never adds a length-based hem
        ' symbol.
        Dim intLengthType As Integer

        ' The bound is the midpoint between KneeDepth and gdSideseam. With gdSideseam 40 and
        ' KneeDepth 22 it is 40 - 18/2 = 31, so a FinLength of 35 gives 3, 25 gives 2, and 18
        ' falls through to the final branch.
        If udtSetting.FinLength > (gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2) Then

            intLengthType = 3

        ElseIf (udtSetting.FinLength >= udtSetting.KneeDepth) And (udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2) Then

            ' Both ends of the range are inclusive, so a FinLength equal to KneeDepth or equal to
            ' the midpoint is category 2.
            intLengthType = 2
        Else
            ' Below the knee depth a Sports Top gets category 0 and every other style gets 1. The
            ' two differ only under hemline sweep 2, where category 1 places PrincessShort.
            If udtStyle.StyleName = "Sports Top" Then
                intLengthType = 0
            Else
                intLengthType = 1
            End If
        End If

        ' A gored skirt on a bodice with ULength 3 places EmpirePrincess first, before anything
        ' the dart block adds.
        If (udtStyle.ULength = 3) And (udtStyleText.LStyle = "Gored") Then
            SymbolName = "EmpirePrincess"
            PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

        End If

        ' Within each dart case the upper-body symbols are placed before the hem symbols.
        Select Case udtStyle.BDarts

            ' For BDarts 5 the upper symbol depends only on ULength: 2 and 3 use the mid-length
            ' shoulder symbol, and every other value uses the full one.
            Case 5
                Select Case udtStyle.ULength
                    Case 2, 3

                        SymbolName = "MidShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                    Case Else

                        ' A Bandeau leotard style gets no shoulder symbol here. ULength 2 or 3
                        ' still places the mid symbol whatever the leotard style is.
                        If (udtStyleText.LeotardStyle <> "Bandeau") Then
                            SymbolName = "ShoulderPrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                        End If
                End Select

                ' Unlike cases 6 to 8, hem symbols in this case need ULength 0, and a gored skirt
                ' alone does not qualify.
                If (udtStyle.ULength = 0) Then
                    Select Case udtStyle.HemlineSweep
                        Case 1, 3
                            ' PrincessShort is skipped for a Leotard style, but the knee and long
                            ' symbols below still depend only on the hemline treatment and the
                            ' length category.
                            If (udtStyle.StyleName <> "Leotard") Then
                                SymbolName = "PrincessShort"
                                PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            End If

                            ' HemlineTreatment 6 suppresses every length-based symbol. Otherwise,
                            ' with sweep 1 or 3, category 1 adds nothing further, 2 adds the knee
                            ' symbol, and 3 adds the knee symbol then the long one.
                            If (udtStyle.HemlineTreatment <> 6) Then
                                Select Case intLengthType
                                    Case 2
                                        SymbolName = "PrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                    Case 3
                                        SymbolName = "PrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                        SymbolName = "PrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                End Select
                            End If
                        ' With sweep 2, category 1 falls back to the plain PrincessShort, while 2
                        ' and 3 each place a single flared symbol. This case adds no FlaredKnee or
                        ' FlaredLong, unlike cases 6 to 8.
                        Case 2

                            If (udtStyle.HemlineTreatment <> 6) Then
                                Select Case intLengthType
                                    Case 1
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                    Case 2
                                        SymbolName = "FlaredPrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                                    Case 3
                                        SymbolName = "FlaredPrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                End Select
                            End If
                    End Select
                End If
            ' For BDarts 6 the armhole symbol is chosen by ArmholeType, with a Mid variant when
            ' ULength is 2 or 3. An ArmholeType other than 0, 1, 2 or 4 places no armhole symbol.
            Case 6
                Select Case udtStyle.ULength
                    Case 2, 3
                        Select Case udtStyle.ArmholeType
                            Case 1

                                SymbolName = "MidArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                            Case 2
                                SymbolName = "MidCasualArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            Case 4
                                SymbolName = "MidSleevelessArmPrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            ' ArmholeType 0 uses the regular armscye symbol for a Spaghetti Strap
                            ' leotard style and the jumper symbol for every other style.
                            Case 0
                                If (udtStyleText.LeotardStyle = "Spaghetti Strap") Then
                                    SymbolName = "MidArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                Else
                                    SymbolName = "MidJumperArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                End If

                        End Select

                    Case Else
                        Select Case udtStyle.ArmholeType
                            Case 1

                                SymbolName = "ArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                            Case 2
                                SymbolName = "CasualArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            Case 4
                                SymbolName = "SleevelessArmscyePrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            Case 0
                                If (udtStyleText.LeotardStyle = "Spaghetti Strap") Then
                                    SymbolName = "ArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                Else
                                    SymbolName = "JumperArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                End If

                        End Select
                End Select
                ' Hem symbols follow when ULength is 0 or the skirt is gored. VB's Or evaluates
                ' both sides, which has no side effect here because both sides are plain
                ' comparisons.
                If ((udtStyle.ULength = 0) Or (udtStyleText.LStyle = "Gored")) Then
                    Select Case udtStyle.HemlineSweep
                        Case 1, 3
                            If (udtStyle.StyleName <> "Leotard") Then
                                SymbolName = "PrincessShort"
                                PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            End If

                            If udtStyle.HemlineTreatment <> 6 Then
                                Select Case intLengthType
                                    Case 2
                                        SymbolName = "PrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                    Case 3
                                        SymbolName = "PrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                        SymbolName = "PrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                End Select
                            End If

                        ' For sweep 2, category 2 places FlaredKnee then FlaredPrincessKnee, and
                        ' category 3 places FlaredKnee, FlaredLong and FlaredPrincessLong, so a
                        ' longer garment also gets the shorter flared levels.
                        Case 2
                            If udtStyle.HemlineTreatment <> 6 Then
                                Select Case intLengthType
                                    Case 1
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                    Case 2
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                        SymbolName = "FlaredPrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                                    Case 3
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                        SymbolName = "FlaredPrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                End Select
                            End If
                    End Select
                End If
            ' BDarts 7 places a neckline symbol, the Mid variant for ULength 2 or 3, and does not
            ' depend on armhole type.
            Case 7
                Select Case udtStyle.ULength
                    Case 2, 3

                        SymbolName = "MidNecklinePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                    Case Else


                        SymbolName = "NecklinePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)
                End Select

                ' Repeats case 6's hem selection symbol for symbol, so editing one of them leaves
                ' the two different unless both are changed.
                If ((udtStyle.ULength = 0) Or (udtStyleText.LStyle = "Gored")) Then
                    Select Case udtStyle.HemlineSweep

                        Case 1, 3
                            If (udtStyle.StyleName <> "Leotard") Then
                                SymbolName = "PrincessShort"
                                PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            End If

                            If udtStyle.HemlineTreatment <> 6 Then
                                Select Case intLengthType
                                    Case 2
                                        SymbolName = "PrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                    Case 3
                                        SymbolName = "PrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                        SymbolName = "PrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)
                                End Select
                            End If
                        Case 2
                            If udtStyle.HemlineTreatment <> 6 Then
                                Select Case intLengthType
                                    Case 1
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                    Case 2
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                                        SymbolName = "FlaredPrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                                    Case 3
                                        SymbolName = "FlaredKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                        SymbolName = "FlaredLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                                        SymbolName = "FlaredPrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                End Select
                            End If

                    End Select

                End If

            ' BDarts 8 places a princess panel symbol chosen by ArmholeType and then a shoulder
            ' symbol. Unlike case 6, ArmholeType 0 always uses the jumper variant and does not
            ' check the leotard style.
            Case 8
                ' A gored skirt takes the full-length panel and ShoulderPrincess whatever ULength
                ' is.
                If (udtStyleText.LStyle = "Gored") Then
                    Select Case udtStyle.ArmholeType
                        Case 1
                            SymbolName = "PrincessPanel"
                            PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                        Case 2
                            SymbolName = "CasualPrincessPanel"
                            PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                        Case 4
                            SymbolName = "SleevelessPrincessPanel"
                            PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                        Case 0

                            SymbolName = "JumperPrincessPanel"
                            PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                    End Select

                    SymbolName = "ShoulderPrincess"
                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                Else
                    ' Without a gored skirt, ULength 2 or 3 selects the Mid panel and
                    ' MidShoulderPrincess, and every other value selects the full ones.
                    Select Case udtStyle.ULength

                        Case 2, 3
                            Select Case udtStyle.ArmholeType
                                Case 1

                                    SymbolName = "MidPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                Case 2
                                    SymbolName = "MidCasualPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                Case 4
                                    SymbolName = "MidSleevelessPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                Case 0


                                    SymbolName = "MidJumperPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            End Select

                            ' The shoulder symbol is placed even when ArmholeType matched none of
                            ' the cases above.
                            SymbolName = "MidShoulderPrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                        Case Else
                            Select Case udtStyle.ArmholeType
                                Case 1

                                    SymbolName = "PrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                Case 2
                                    SymbolName = "CasualPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                Case 4
                                    SymbolName = "SleevelessPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                Case 0


                                    SymbolName = "JumperPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            End Select

                            SymbolName = "ShoulderPrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                    End Select

                End If

                ' Panel hem symbols are added alongside the plain princess ones, and each plain
                ' symbol is placed before its panel counterpart.
                If ((udtStyle.ULength = 0) Or (udtStyleText.LStyle = "Gored")) Then
                    Select Case udtStyle.HemlineSweep

                        ' With sweep 1 or 3 both short symbols are placed for every style,
                        ' including Leotard, and whatever the hemline treatment is.
                        Case 1, 3
                            SymbolName = "PrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            SymbolName = "PrincessPanelShort"
                            PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                            If udtStyle.HemlineTreatment <> 6 Then
                                Select Case intLengthType
                                    Case 2
                                        SymbolName = "PrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                    Case 3
                                        SymbolName = "PrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                        SymbolName = "PrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                                End Select

                                ' Repeats the category test for the panel seams: category 2 adds
                                ' PrincessPanelKnee, and 3 adds PrincessPanelKnee then
                                ' PrincessPanelLong.
                                Select Case intLengthType
                                    Case 2
                                        SymbolName = "PrincessPanelKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                    Case 3
                                        SymbolName = "PrincessPanelKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                        SymbolName = "PrincessPanelLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                End Select
                            End If
                        ' These flared knee and long symbols are placed before and outside the
                        ' HemlineTreatment test, so treatment 6 still gets them. Category 1 adds
                        ' nothing at this step.
                        Case 2
                            Select Case intLengthType
                                Case 2
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                Case 3
                                    SymbolName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                    SymbolName = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                            End Select

                            ' When the treatment is not 6, category 1 gets PrincessShort only,
                            ' with no panel short symbol, while 2 and 3 pair each flared princess
                            ' symbol with its panel version.
                            If udtStyle.HemlineTreatment <> 6 Then
                                Select Case intLengthType
                                    Case 1
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                    Case 2
                                        SymbolName = "FlaredPrincessKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                                        SymbolName = "FlaredPrincessPanelKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                                    Case 3
                                        SymbolName = "FlaredPrincessLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)


                                        SymbolName = "FlaredPrincessPanelLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, SymbolPt)

                                End Select
                            End If

                    End Select
                End If
        End Select

    End Sub
End Module
