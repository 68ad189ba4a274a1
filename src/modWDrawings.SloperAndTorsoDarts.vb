' Builds the front pattern drawing by placing named drawing symbols at the shared point dpP0
' through PlaceDrawingSymbolBP. Each symbol name is chosen from fields of udtStyle and written to
' the shared SymbolName just before each placement. GetSloperDrawing clears the front CAD control
' and hides it while it places a base sloper and its dart symbols for the current style. It then
' shows and zooms the control and passes control to GetSloperBackDrawing.
' GetFrontTorsoDartsDrawing never clears anything; it adds upper and lower dart or pleat symbols
' to whatever the front drawing already holds, so its symbols land on top of an existing draft.
Option Strict Off
Option Explicit On

Imports CADEngine.NET

Partial Module modWDrawings

    ''' <summary>
    ''' Rebuilds the front sloper from scratch for udtStyle.StyleName and then always builds the
    ''' back drawing. Symbols are placed in order: the base sloper first, then its darts.
    ''' </summary>
    Friend Sub GetSloperDrawing()

        ' Clearing and zooming go through oFrontCAD, while hiding, deselecting and showing go
        ' through gsDrawFrontCAD, both assigned from the same control variable.
        Dim oFrontCAD As CADControl = gsDrawFrontCAD
        ' The control stays hidden until all symbols are placed, so only the finished drawing is
        ' displayed.
        gsDrawFrontCAD.Visible = False
        ' Without this clear, each call would stack a new sloper and darts on top of the previous
        ' style's drawing.
        oFrontCAD.ClearDrawing()

        ' StyleName is matched as an exact string. A name not listed here, or one listed with an
        ' empty branch, places nothing, but the control is still shown and zoomed and the back
        ' drawing is still built.
        Select Case udtStyle.StyleName
            Case "T1100-W"
                SymbolName = "SheathSloper"
                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Basic torso draft
                ' Torso darts are cumulative. A count of 2 places SheathWaistDart1 and
                ' SheathWaistDart2, and 3 places all three. Any other count, including 0 or 4,
                ' leaves only the sloper.
                Select Case udtStyle.NumFTorsoDarts
                    Case 1
                        SymbolName = "SheathWaistDart1"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SheathWaistDart1"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SheathWaistDart2"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SheathWaistDart1"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SheathWaistDart2"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SheathWaistDart3"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "S1100-W"
                SymbolName = "SkirtSloper"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Unlike the torso branch, a single symbol is placed whose number equals the dart
                ' count. For example, 3 places only WaistDart3 and not WaistDart1 or WaistDart2.
                ' Counts outside 1 to 4 place no dart symbol.
                Select Case udtStyle.NumFWaistDarts
                    Case 1
                        SymbolName = "WaistDart1"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "WaistDart2"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "WaistDart3"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "WaistDart4"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "P1100-W"
                SymbolName = "PantSloper"
                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Basic Pant draft
                ' Same lookup as the skirt branch: one WaistDart symbol numbered by
                ' NumFWaistDarts, on top of PantSloper.
                Select Case udtStyle.NumFWaistDarts
                    Case 1
                        SymbolName = "WaistDart1"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "WaistDart2"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "WaistDart3"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "WaistDart4"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Places the same base sloper as T1100-W but no dart symbols, whatever the dart counts
            ' are.
            Case "T1101-W"
                SymbolName = "SheathSloper"
                PlaceDrawingSymbolBP(SymbolName, dpP0) 'Basic torso draft

            ' These styles match but place nothing, so for them the front drawing is left empty
            ' before it is shown and zoomed.
            Case "P1101-W"

            Case "S1101-W"

            Case "Fitting Leotard"

            Case "Fitting Bra"

            Case "Fitting Jumpsuit"

        End Select

        ' Deselection happens while the control is still hidden, just before it is made visible
        ' again.
        gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True

        ' ZoomAllTool runs only after the control is visible again. For an empty style it runs on
        ' an empty drawing.
        oFrontCAD.ZoomAllTool()
        ' Clears only this local variable. gsDrawFrontCAD still refers to the control.
        oFrontCAD = Nothing

        ' The back drawing is built only after the front one is finished. It runs for every style,
        ' including those that placed nothing above.
        GetSloperBackDrawing()

    End Sub

    ''' <summary>
    ''' Adds front dart symbols on top of an existing draft. bUpperDarts selects the torso darts
    ''' counted by NumFTorsoDarts, and bLowerDarts selects the waist darts counted by
    ''' NumFWaistDarts. If both are False, nothing is placed. Each section fills the right side
    ''' first, then the left.
    ''' </summary>
    Friend Sub GetFrontTorsoDartsDrawing(bUpperDarts As Boolean, bLowerDarts As Boolean)
        Dim DartsPleats As String = "Dart"
        ' Every symbol name in this method embeds this word. With FWaistPleats set, the second
        ' right upper symbol becomes UpperWaistPleat2R instead of UpperWaistDart2R.
        If udtStyle.FWaistPleats Then DartsPleats = "Pleat"

        ' Counts of 1 to 4 are handled. Any other NumFTorsoDarts value places no upper symbols on
        ' either side, except through the ULength case further down.
        If bUpperDarts Then
            'current right upper darts
            Select Case udtStyle.NumFTorsoDarts
                Case 1
                    ' FDarts values 8, 9, 10, 12 and 13 suppress only the first dart. For example,
                    ' three torso darts with FDarts 9 on a non-wrap style place UpperWaistDart2R
                    ' and UpperWaistDart3R but not UpperWaistDart1R.
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            ' Wrap Dress uses the "Short" family of right-side symbols instead of
                            ' the "UpperWaist" family, with the same numbering.
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & DartsPleats & "1ShortR"
                            Else
                                SymbolName = "UpperWaist" & DartsPleats & "1R"
                            End If
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & DartsPleats & "1ShortR"
                            Else
                                SymbolName = "UpperWaist" & DartsPleats & "1R"
                            End If
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' With two darts, FDarts 13 also drops the second one, leaving the right upper
                    ' side empty. Counts 3 and 4 have no such check, so there 13 drops only the
                    ' first dart.
                    If udtStyle.FDarts <> 13 Then
                        If udtStyle.StyleName = "Wrap Dress" Then
                            SymbolName = "Upper" & DartsPleats & "2ShortR"
                        Else
                            SymbolName = "UpperWaist" & DartsPleats & "2R"
                        End If
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case 3
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & DartsPleats & "1ShortR"
                            Else
                                SymbolName = "UpperWaist" & DartsPleats & "1R"
                            End If
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' Darts 2 and 3 are placed for every FDarts value. Only dart 1 is subject to
                    ' the suppression list above.
                    If udtStyle.StyleName = "Wrap Dress" Then
                        SymbolName = "Upper" & DartsPleats & "2ShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & DartsPleats & "3ShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "UpperWaist" & DartsPleats & "2R"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & DartsPleats & "3R"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case 4
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & DartsPleats & "1ShortR"
                            Else
                                SymbolName = "UpperWaist" & DartsPleats & "1R"
                            End If
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' With four darts, darts 2 to 4 are always placed, and the Wrap Dress names
                    ' again use the Short suffix.
                    If udtStyle.StyleName = "Wrap Dress" Then
                        SymbolName = "Upper" & DartsPleats & "2ShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & DartsPleats & "3ShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & DartsPleats & "4ShortR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "UpperWaist" & DartsPleats & "2R"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & DartsPleats & "3R"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & DartsPleats & "4R"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select

            'current left upper darts at waist
            Select Case udtStyle.NumFTorsoDarts
                Case 1
                    ' The left side follows the same suppression rules as the right, with one
                    ' exception in this branch for a single torso dart.
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                            ' With one torso dart and a suppressing FDarts value, the left side
                            ' still gets UpperWaist…1L when ULength is 3. It uses the non-wrap
                            ' name even for Wrap Dress. The right side has no matching exception,
                            ' so the result is one-sided.
                            If udtStyle.ULength = 3 Then
                                SymbolName = "UpperWaist" & DartsPleats & "1L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                ' On the left, Wrap Dress uses the "Wrap"-numbered symbols rather
                                ' than the "Short…R" names used on the right.
                                SymbolName = "Upper" & DartsPleats & "Wrap1"
                            Else
                                SymbolName = "UpperWaist" & DartsPleats & "1L"
                            End If
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & DartsPleats & "Wrap1"
                            Else
                                SymbolName = "UpperWaist" & DartsPleats & "1L"
                            End If
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' As on the right, FDarts 13 removes the second left dart only when there are
                    ' exactly two darts.
                    If udtStyle.FDarts <> 13 Then
                        If udtStyle.StyleName = "Wrap Dress" Then
                            SymbolName = "Upper" & DartsPleats & "Wrap2"
                        Else
                            SymbolName = "UpperWaist" & DartsPleats & "2L"
                        End If
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case 3
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & DartsPleats & "Wrap1"
                            Else
                                SymbolName = "UpperWaist" & DartsPleats & "1L"
                            End If
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' For three darts, Wrap2 and Wrap3, or UpperWaist…2L and 3L, are placed
                    ' regardless of FDarts.
                    If udtStyle.StyleName = "Wrap Dress" Then
                        SymbolName = "Upper" & DartsPleats & "Wrap2"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & DartsPleats & "Wrap3"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "UpperWaist" & DartsPleats & "2L"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & DartsPleats & "3L"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case 4
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            If udtStyle.StyleName = "Wrap Dress" Then
                                SymbolName = "Upper" & DartsPleats & "Wrap1"
                            Else
                                SymbolName = "UpperWaist" & DartsPleats & "1L"
                            End If
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    ' For four darts, darts 2 to 4 on the left are always placed. Only dart 1
                    ' depends on FDarts.
                    If udtStyle.StyleName = "Wrap Dress" Then
                        SymbolName = "Upper" & DartsPleats & "Wrap2"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & DartsPleats & "Wrap3"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Upper" & DartsPleats & "Wrap4"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "UpperWaist" & DartsPleats & "2L"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & DartsPleats & "3L"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaist" & DartsPleats & "4L"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select

        End If

        ' Lower darts are counted by NumFWaistDarts, independently of the torso count, so a style
        ' can have different numbers of upper and lower darts.
        If bLowerDarts Then

            'current right lower darts at waist
            Select Case udtStyle.NumFWaistDarts
                Case 1
                    ' Only the single-dart case uses the full suppression list. For 2 to 4 waist
                    ' darts, only FDarts 13 suppresses, and it removes the whole side. For
                    ' example, FDarts 9 with two waist darts still places Waist…1R and Waist…2R.
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            ' Right lower symbols have no Wrap Dress variant. A wrap dress gets
                            ' the same Waist…R names as other styles.
                            SymbolName = "Waist" & DartsPleats & "1R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else
                            ' Unlike the upper darts, here the whole group is placed or skipped
                            ' together. There is no separate rule for the first dart.
                            SymbolName = "Waist" & DartsPleats & "1R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & DartsPleats & "2R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 3
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else
                            SymbolName = "Waist" & DartsPleats & "1R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & DartsPleats & "2R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & DartsPleats & "3R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 4
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else
                            SymbolName = "Waist" & DartsPleats & "1R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & DartsPleats & "2R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & DartsPleats & "3R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & DartsPleats & "4R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select

            'current left lower darts at waist
            Select Case udtStyle.NumFWaistDarts
                ' The left lower side mirrors the right, with the same FDarts rules and the same
                ' "L" numbering.
                Case 1
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            ' Wrap Dress gets no left lower darts at all, so for that style the
                            ' lower darts appear only on the right.
                            If udtStyle.StyleName <> "Wrap Dress" Then
                                SymbolName = "Waist" & DartsPleats & "1L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Case 2
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else
                            ' For two or more waist darts on a non-wrap style, the left symbols
                            ' are placed as a group, matching the right side.
                            If udtStyle.StyleName <> "Wrap Dress" Then
                                SymbolName = "Waist" & DartsPleats & "1L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & DartsPleats & "2L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Case 3
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else
                            If udtStyle.StyleName <> "Wrap Dress" Then
                                SymbolName = "Waist" & DartsPleats & "1L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & DartsPleats & "2L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & DartsPleats & "3L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Case 4
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else
                            ' With four waist darts and any FDarts other than 13, a non-wrap style
                            ' ends up with eight lower symbols: four on the right and four on the
                            ' left.
                            If udtStyle.StyleName <> "Wrap Dress" Then
                                SymbolName = "Waist" & DartsPleats & "1L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & DartsPleats & "2L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & DartsPleats & "3L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & DartsPleats & "4L"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
            End Select

        End If

    End Sub

End Module
