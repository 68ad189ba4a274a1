' Places the back bodice dart or pleat symbols on the back drawing by building a symbol name for
' each one and passing it to PlaceBackDrawingSymbolBP at the reference point dpP0. Upper torso
' darts follow udtStyle.NumBTorsoDarts and lower waist darts follow udtStyle.NumBWaistDarts. The
' two caller flags choose which of these groups is drawn. Each group places every right-side
' symbol, suffixed "R", before its mirrored left-side symbol, suffixed "L". udtStyle.BDarts
' suppresses some of these darts, and a "Wrap Dress" style switches the upper darts to a separate
' "Short" symbol family. The shared SymbolName is overwritten before every placement, so after the
' call it holds the last name placed.
Partial Module modWDrawingsBack

#Region "Back Bodice Front & Back Vert Darts"

    '---------------------------------------------------------------------
    '   GetBackTorsoDartsDrawing
    '
    '   Place Style Waist Darts.
    '
    '   Parameters:
    '           bUpperDarts - True = Place Upper Darts
    '           bLowerDarts - True = Place Lower Darts
    '
    '************************************************************************
    Friend Sub GetBackTorsoDartsDrawing(ByVal bUpperDarts As Boolean, ByVal bLowerDarts As Boolean)

        ' strType is the middle word of every symbol name in both groups. It is "Dart" unless
        ' BWaistPleats is set. For example, the first right upper dart of a non-wrap style becomes
        ' "UpperWaistPleat1R" instead of "UpperWaistDart1R".
        Dim strType As String = "Dart"
        If udtStyle.BWaistPleats Then strType = "Pleat"

        '------------------------
        '   Place Upper Darts
        '------------------------
        If bUpperDarts = True Then

            ' NumBTorsoDarts sets how many upper symbols go on each side, from 1 to 4. Any other
            ' value, including 0, matches no case, so no upper symbols are placed on this side.
            Select Case udtStyle.NumBTorsoDarts
                Case 1
                    ' The empty Case arm is what drops dart 1 when BDarts is 5 through 8. For any
                    ' other BDarts value, for example 3, dart 1 is placed.
                    Select Case udtStyle.BDarts
                        Case 5 To 8
                        Case Else
                            ' A style named "Wrap Dress" uses the "Upper...Short" symbol names.
                            ' Every other style uses the "UpperWaist..." names, so the two
                            ' families must list the same dart numbers.
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & strType & "1ShortR"
                                ' Every call in this routine passes the same point, dpP0. Only the
                                ' symbol name distinguishes one dart from another.
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "UpperWaist" & strType & "1R"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Case 2
                    Select Case udtStyle.BDarts
                        Case 5 To 8
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & strType & "1ShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "UpperWaist" & strType & "1R"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                    ' With two torso darts, dart 2 is skipped only when BDarts is exactly 8.
                    ' Traced: BDarts 8 places nothing, BDarts 6 places only dart 2, and BDarts 2
                    ' places darts 1 and 2.
                    If udtStyle.BDarts <> 8 Then
                        If udtStyle.StyleName = "Wrap Dress" Then
                            SymbolName = "Upper" & strType & "2ShortR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "UpperWaist" & strType & "2R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    End If
                Case 3
                    Select Case udtStyle.BDarts
                        Case 5 To 8
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & strType & "1ShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "UpperWaist" & strType & "1R"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                    ' With three torso darts, darts 2 and 3 are placed for every BDarts value. For
                    ' example, with BDarts 8 and a non-wrap style, only UpperWaistDart2R and
                    ' UpperWaistDart3R are placed on this side.
                    If udtStyle.StyleName = "Wrap Dress" Then
                        SymbolName = "Upper" & strType & "2ShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & strType & "3ShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "UpperWaist" & strType & "2R"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & strType & "3R"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case 4
                    Select Case udtStyle.BDarts
                        Case 5 To 8
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & strType & "1ShortR"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "UpperWaist" & strType & "1R"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                    ' With four torso darts, darts 2 to 4 are likewise placed for every BDarts
                    ' value. Only dart 1 depends on BDarts here.
                    If udtStyle.StyleName = "Wrap Dress" Then
                        SymbolName = "Upper" & strType & "2ShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & strType & "3ShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & strType & "4ShortR"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "UpperWaist" & strType & "2R"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & strType & "3R"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & strType & "4R"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select

            ' Left Sided
            Select Case udtStyle.NumBTorsoDarts

                ' This left-side pass repeats the right-side conditions exactly, with "L"
                ' replacing "R". Any change to the right-side rules must be copied here, or the
                ' two halves of the back will not match.
                Case 1
                    ' As on the right, BDarts 5 through 8 leaves out the first left upper dart.
                    Select Case udtStyle.BDarts
                        Case 5 To 8
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & strType & "1ShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "UpperWaist" & strType & "1L"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Case 2
                    Select Case udtStyle.BDarts
                        Case 5 To 8
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & strType & "1ShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "UpperWaist" & strType & "1L"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                    ' As on the right, the second left dart is left out only when BDarts is 8.
                    If udtStyle.BDarts <> 8 Then
                        If udtStyle.StyleName = "Wrap Dress" Then
                            SymbolName = "Upper" & strType & "2ShortL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "UpperWaist" & strType & "2L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    End If
                Case 3
                    Select Case udtStyle.BDarts
                        Case 5 To 8
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & strType & "1ShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "UpperWaist" & strType & "1L"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                    ' Darts 2 and 3 on the left are placed whatever BDarts holds, mirroring the
                    ' right.
                    If udtStyle.StyleName = "Wrap Dress" Then
                        SymbolName = "Upper" & strType & "2ShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & strType & "3ShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "UpperWaist" & strType & "2L"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & strType & "3L"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case 4
                    Select Case udtStyle.BDarts
                        Case 5 To 8
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & strType & "1ShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "UpperWaist" & strType & "1L"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                    ' Darts 2 to 4 on the left are placed whatever BDarts holds, mirroring the
                    ' right.
                    If udtStyle.StyleName = "Wrap Dress" Then
                        SymbolName = "Upper" & strType & "2ShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & strType & "3ShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & strType & "4ShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "UpperWaist" & strType & "2L"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & strType & "3L"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & strType & "4L"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select
        End If

        '------------------------
        '   Place Lower Darts
        '------------------------
        If bLowerDarts = True Then

            ' The lower group counts from NumBWaistDarts, which is independent of NumBTorsoDarts.
            ' Its names start with "Waist" and have no "Wrap Dress" variant. Values outside 1 to 4
            ' place nothing.
            Select Case udtStyle.NumBWaistDarts
                Case 1
                    ' A single waist dart is left out when BDarts is 5 through 8, the same range
                    ' that removes upper dart 1.
                    Select Case udtStyle.BDarts
                        Case 5 To 8
                        Case Else
                            SymbolName = "Waist" & strType & "1R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2
                    Select Case udtStyle.BDarts
                        ' For two or more waist darts, only BDarts 8 matters, and it removes the
                        ' whole row rather than just dart 1. For example, NumBWaistDarts 2 with
                        ' BDarts 6 places Waist Dart 1R and 2R, while BDarts 8 places none.
                        Case 8
                        Case Else
                            SymbolName = "Waist" & strType & "1R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "2R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 3
                    Select Case udtStyle.BDarts
                        ' Three waist darts follow the same rule: BDarts 8 places none, and any
                        ' other value places all three on this side.
                        Case 8
                        Case Else
                            SymbolName = "Waist" & strType & "1R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "2R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "3R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 4
                    Select Case udtStyle.BDarts
                        ' Four waist darts follow the same rule: BDarts 8 places none, and any
                        ' other value places darts 1 to 4 in order.
                        Case 8
                        Case Else
                            SymbolName = "Waist" & strType & "1R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "2R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "3R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "4R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select

            ' Left Sided
            Select Case udtStyle.NumBWaistDarts
                ' This left-side pass mirrors the right-side waist rules with "L" names. Keep it
                ' in step with the right-side pass.
                Case 1
                    Select Case udtStyle.BDarts
                        ' As on the right, a single left waist dart is left out for BDarts 5
                        ' through 8.
                        Case 5 To 8
                        Case Else
                            SymbolName = "Waist" & strType & "1L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2
                    Select Case udtStyle.BDarts
                        ' As on the right, BDarts 8 suppresses all left waist darts when there are
                        ' two.
                        Case 8
                        Case Else
                            SymbolName = "Waist" & strType & "1L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "2L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 3
                    Select Case udtStyle.BDarts
                        ' As on the right, BDarts 8 suppresses all three left waist darts.
                        Case 8
                        Case Else
                            SymbolName = "Waist" & strType & "1L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "2L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "3L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 4
                    Select Case udtStyle.BDarts
                        ' As on the right, BDarts 8 suppresses all four left waist darts.
                        ' Otherwise they are placed as 1L to 4L.
                        Case 8
                        Case Else
                            SymbolName = "Waist" & strType & "1L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "2L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "3L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & strType & "4L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
        End If
    End Sub

#End Region

End Module
