' Builds the front technical sketch of a dress on the front CAD view, then hands off to the back
' sketch. It first sorts the finished length into a band and stores it in the shared iLength. It
' then clears and hides the view and stacks named symbols onto it through PlaceDrawingSymbolBP,
' choosing each symbol from codes in udtStyle, udtStyleText and udtSetting, and calls the other
' Get…Drawing routines for darts, skirt, sleeves, hem, yoke and pockets. The order of the blocks
' is the order the parts are laid onto the view, and the view is shown and zoomed only after all
' of them are placed.
Option Explicit On

Imports CADEngine.NET
Imports cyneRia.modGlobals
Imports cyneRia.modFunctionCalls
Imports cyneRia.modStructures
Imports cyneRia.modMeasurements

Partial Module modCDrawings

    ''' <summary>
    ''' Takes no arguments and returns nothing: every input comes from the shared style and setting
    ''' records, and every result is a change to gsDrawFrontCAD, iLength and bReturnVal, followed by
    ''' the back drawing.
    ''' </summary>
    Public Sub GetCDressDrawing()

        ' Holds the name of the next symbol to place; it is reassigned before every
        ' PlaceDrawingSymbolBP call.
        Dim sSymbol As String
        ' Never assigned in this routine, so every symbol call receives the same default-valued
        ' point.
        Dim udtPoint2d As Point2d

        'Set Length Variable for Sundress Length
        If udtSetting.FinLength > gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' The threshold is the midpoint between KneeDepth and gdSideseam. With gdSideseam 40
            ' and KneeDepth 24 it is 40 - (16 / 2) = 32, so a FinLength of 35 gives band 3.
            iLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' Reached when FinLength lies from KneeDepth up to and including the midpoint. With
            ' the numbers above, 28 or exactly 32 gives band 2. iLength is only written here, not
            ' read.
            iLength = 2
        Else
            ' Anything shorter than KneeDepth, for example 20 with KneeDepth 24, falls to band 1.
            iLength = 1
        End If

        'Front
        With gsDrawFrontCAD
            ' The view stays hidden from here until every part has been placed, and is shown again
            ' just before the zoom at the end.
            gsDrawFrontCAD.Visible = False
            ' Clearing first means a repeated call redraws from scratch instead of layering new
            ' symbols over the previous style.
            .ClearDrawing()

            ' Armhole/upper-sleeve block. SleeveStyle 27 places nothing here, and 31 or 7 force
            ' the Classic symbol whatever the neckline or armhole type.
            If udtStyle.SleeveStyle = 27 Then
            ElseIf udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 Then
                sSymbol = "Classic"
                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
            Else
                ' The listed D11xx-C styles get no armhole symbol from this block; some of them,
                ' D1105-C and D1107-C, place their own Kimono and Dolman shapes in the style block
                ' below.
                Select Case udtStyle.StyleName
                    Case "D1101-C", "D1102-C", "D1103-C", "D1105-C", "D1107-C", "D1108-C", "D1109-C"
                    Case Else
                        Select Case udtStyle.FNeckline
                            ' Neckline 23 always draws both arm halves.
                            Case 23
                                sSymbol = "ClassicUpperArm"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                sSymbol = "ClassicLowerArm"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            ' Neckline 22 draws the lower arm always but the upper arm only when a
                            ' sleeve style is set, so sleeve code 0 leaves the upper arm off.
                            Case 22
                                If udtStyle.SleeveStyle > 0 Then
                                    sSymbol = "ClassicUpperArm"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                End If
                                sSymbol = "ClassicLowerArm"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            Case Else
                                ' Otherwise the armhole type decides. Types 2 and 3 share the
                                ' Casual symbol, and any type outside 1 to 5 places nothing.
                                Select Case udtStyle.ArmholeType
                                    Case 1
                                        sSymbol = "Classic"
                                        Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                    Case 2
                                        sSymbol = "Casual"
                                        Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                    Case 3
                                        sSymbol = "Casual"
                                        Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                    Case 4
                                        ' A Jumper with armhole type 4 gets no Sleeveless symbol.
                                        If udtStyle.StyleName = "Jumper" Then
                                        Else
                                            sSymbol = "Sleeveless"
                                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                        End If
                                    Case 5
                                        sSymbol = "StraightArm"
                                        Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                End Select
                        End Select
                End Select
            End If

            ' Style-specific body outline. Styles not listed here, including Sundress and Jumper,
            ' add nothing in this block.
            Select Case udtStyle.StyleName
                Case "D1100-C"
                    ' WaistFit 3 swaps the fitted upper side for a straight side seam. The same
                    ' test appears for D1106-C and in the waistline choices below.
                    Select Case udtStyle.WaistFit
                        Case 3
                            sSymbol = "StraightSideseam"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        Case Else
                            sSymbol = "FittedUpperSide"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    End Select
                    ' Darts are drawn after the side symbol. If FDarts is 11, the blouson block
                    ' below calls GetDressFrontDartsDrawing again, so one pass can make this call
                    ' more than once.
                    Call GetDressFrontDartsDrawing()
                Case "D1101-C"
                    ' Closure codes 1, 2, 3 and 7 map to their own tie-top symbol; every other
                    ' code, including 0, falls to the back-tied symbol.
                    Select Case udtStyle.UClosure
                        Case 1
                            sSymbol = "SngTieTop"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        Case 2
                            sSymbol = "DblTieTop"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        Case 3
                            sSymbol = "ZipTieTop"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        Case 7
                            sSymbol = "HidTieTop"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        Case Else
                            sSymbol = "BackTieTop"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    End Select
                    Call GetSideShapeDrawing()
                Case "D1102-C"
                    sSymbol = "D1102"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    Call GetSideShapeDrawing()
                Case "D1103-C"
                    sSymbol = "StraplessStraightFront"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "FittedUpperSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    ' Unlike D1101-C, only closures 1 to 3 have a strapless symbol here; other
                    ' closure codes add nothing.
                    Select Case udtStyle.UClosure
                        Case 1
                            sSymbol = "SngStraplessStraight"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        Case 2
                            sSymbol = "DblStraplessStraight"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        Case 3
                            sSymbol = "ZipStraplessStraight"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    End Select
                    ' Front darts are added only when ULength is 0; the waistline block below
                    ' handles lengths 1 to 4.
                    If udtStyle.ULength = 0 Then
                        Call GetFrontDartsDrawing()
                    End If
                Case "D1104-C"
                    sSymbol = "FittedUpperSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    Call GetDressFrontDartsDrawing()
                Case "D1105-C"
                    sSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "Kimono"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "Dolman"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "KimonoFittedUpperSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                Case "D1106-C"
                    Select Case udtStyle.WaistFit
                        Case 3
                            sSymbol = "StraightSideseam"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        Case Else
                            sSymbol = "FittedUpperSide"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    End Select
                    Call GetDressFrontDartsDrawing()
                    ' D1106-C gets its hem shape here, and the general hem block below skips
                    ' D1106-C, so its hem shape is placed at most once.
                    If udtStyleText.HemlineTreatment = "Godets" Then
                    Else
                        Call GetHemShapeDrawing()
                    End If
                Case "D1107-C"
                    sSymbol = "Kimono"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "Dolman"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "KimonoFittedUpperSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "ShirtCasing"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                Case "D1108-C"
                    sSymbol = "D1108Front"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                Case "D1109-C"
                    sSymbol = "D1109Front"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "FittedUpperSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    sSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                Case "D1110-C"
                    sSymbol = "FittedUpperSide"
                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
            End Select

            ' FDarts 11 is the blouson case. It picks the blouson symbol by ULength, with 2 and 3
            ' sharing the empire version, then draws the darts. Later blocks test FDarts = 11 to
            ' avoid drawing a second waist seam.
            If udtStyle.FDarts = 11 Then
                Select Case udtStyle.ULength
                    Case 1
                        sSymbol = "Blouson"
                        Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    Case 2
                        sSymbol = "EmpireBlouson"
                        Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    Case 3
                        sSymbol = "EmpireBlouson"
                        Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    Case 4
                        sSymbol = "DropBlouson"
                        Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                End Select
                Call GetDressFrontDartsDrawing()
            End If

            ' Waistline by ULength. A ULength of 0 or any value above 4 places no waist symbol
            ' here.
            Select Case udtStyle.ULength
                Case 1
                    ' For length 1 every FDarts value from 0 to 15 except 11 gives the same
                    ' waistline choice. 11 is left to the blouson symbol, and values outside 0 to
                    ' 15 place nothing.
                    Select Case udtStyle.FDarts
                        Case 0
                            Select Case udtStyle.WaistFit
                                Case 3
                                    sSymbol = "StraightWaistline"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                Case Else
                                    sSymbol = "Waistline"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            End Select
                        Case 11
                        Case 8, 9, 10, 12, 13, 14, 15
                            Select Case udtStyle.WaistFit
                                Case 3
                                    sSymbol = "StraightWaistline"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                Case Else
                                    sSymbol = "Waistline"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            End Select
                        Case 1, 2, 3, 4, 5, 6, 7
                            Select Case udtStyle.WaistFit
                                Case 3
                                    sSymbol = "StraightWaistline"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                Case Else
                                    sSymbol = "Waistline"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            End Select
                    End Select
                Case 2
                    ' For length 2 the empire seam and midriff are skipped under a blouson, but
                    ' the waistline below is placed in either case.
                    If udtStyle.FDarts = 11 Then
                    Else
                        sSymbol = "EmpireWaist"
                        Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        ' Matched against the exact text values; any other midriff text adds no
                        ' midriff symbol.
                        Select Case udtStyleText.MidriffStyle
                            Case "Gathered"
                                sSymbol = "MidriffGathers"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            Case "Pleated"
                                sSymbol = "MidriffPleats"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            Case "Cummerbund"
                                sSymbol = "MidriffCummerbund"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        End Select
                    End If
                    Select Case udtStyle.WaistFit
                        Case 3
                            sSymbol = "StraightWaistline"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        Case Else
                            sSymbol = "Waistline"
                            Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                    End Select
                Case 3
                    Select Case udtStyle.FDarts
                        Case 1, 2, 3, 4, 5, 6, 7
                            ' A single torso dart adds the empire bodice dart. That happens only
                            ' for FDarts 1 to 7; the Case Else branch below places only the waist
                            ' shape.
                            If udtStyle.NumFTorsoDarts = 1 Then
                                sSymbol = "EmpireBodiceDart"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            End If
                            ' FWaistStyle 1, 2 and 3 select a straight, upward-pointed or
                            ' downward-pointed empire seam; other values add none.
                            Select Case udtStyle.FWaistStyle
                                Case 1
                                    sSymbol = "EmpireWaist"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                Case 2
                                    sSymbol = "EmpirePointedUp"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                Case 3
                                    sSymbol = "EmpirePointedDown"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            End Select
                        Case 11
                            ' Blouson at length 3 draws darts again instead of an empire seam.
                            Call GetDressFrontDartsDrawing()
                        Case Else
                            Select Case udtStyle.FWaistStyle
                                Case 1
                                    sSymbol = "EmpireWaist"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                Case 2
                                    sSymbol = "EmpirePointedUp"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                                Case 3
                                    sSymbol = "EmpirePointedDown"
                                    Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            End Select
                    End Select
                Case 4
                    ' Length 4 draws the dropped-waist shape by FWaistStyle unless the blouson
                    ' symbol already covers it.
                    If udtStyle.FDarts = 11 Then
                    Else
                        Select Case udtStyle.FWaistStyle
                            Case 1
                                sSymbol = "StraightShortHem"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            Case 2
                                sSymbol = "DropPointedUp"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            Case 3
                                sSymbol = "DropPointedDown"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        End Select
                    End If
            End Select

            ' Sundress neckline. The closure codes follow the same 1, 2, 3, 7 and else mapping as
            ' D1101-C, and only necklines 3 and 22 have symbols, so any other neckline draws none
            ' for a Sundress.
            If udtStyle.StyleName = "Sundress" Then
                Select Case udtStyle.UClosure
                    Case 1
                        Select Case udtStyle.FNeckline
                            Case 3
                                sSymbol = "SundressSngVNeck"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            Case 22
                                sSymbol = "SundressSngSqNeck"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        End Select
                    Case 2
                        Select Case udtStyle.FNeckline
                            Case 3
                                sSymbol = "SundressDblVNeck"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            Case 22
                                sSymbol = "SundressDblSqNeck"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        End Select
                    Case 3
                        Select Case udtStyle.FNeckline
                            Case 3
                                sSymbol = "SundressZipVNeck"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            Case 22
                                sSymbol = "SundressZipSqNeck"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        End Select
                    Case 7
                        Select Case udtStyle.FNeckline
                            Case 3
                                sSymbol = "SundressHidVNeck"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            Case 22
                                sSymbol = "SundressHidSqNeck"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        End Select
                    Case Else
                        Select Case udtStyle.FNeckline
                            Case 3
                                sSymbol = "SundressBackVNeck"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                            Case 22
                                sSymbol = "SundressBackSqNeck"
                                Call PlaceDrawingSymbolBP(sSymbol, udtPoint2d)
                        End Select
                End Select
            Else
                ' Outside Sundress, only these six styles get the general neckline drawing; the
                ' others rely on their own front symbols.
                Select Case udtStyle.StyleName
                    Case "D1100-C", "D1104-C", "D1106-C", "D1108-C", "D1109-C", "D1110-C"
                        Call GetNecklineDrawing()
                End Select
            End If

            ' Skirt. D1108-C gets no skirt drawing at all.
            Select Case udtStyle.StyleName
                Case "D1108-C"
                Case Else
                    Select Case udtStyle.ULength
                        ' Lengths 1 and 2 use the waist-length skirt. Lengths 0, 3 and 4 use the
                        ' dress skirt except for D1101-C and D1102-C, and any other length draws
                        ' no skirt.
                        Case 1, 2
                            Call GetDressWaistLengthSkirtDrawing()
                        Case 0, 3, 4
                            Select Case udtStyle.StyleName
                                Case "D1101-C", "D1102-C"
                                Case Else
                                    Call GetDressSkirtDrawing()
                            End Select
                    End Select
            End Select

            ' The outer test already excludes 0, so only codes 1 and 38 are filtered out by the
            ' inner Case.
            If udtStyle.SleeveStyle > 0 Then
                Select Case udtStyle.SleeveStyle
                    Case 0, 1, 38
                    Case Else
                        Select Case udtStyle.StyleName
                            ' D1108-C and D1109-C never get sleeves drawn. A One Shoulder style
                            ' gets only the right sleeve, and every other style gets the full
                            ' sleeve drawing.
                            Case "D1108-C", "D1109-C"

                            Case "One Shoulder"
                                Call GetSleeveRightDrawing()
                            Case Else
                                Call GetSleeveDrawing()
                        End Select
                End Select
            End If

            ' D1108-C and D1110-C never get a hem shape, and D1106-C gets it in the style block
            ' above. For the rest, Godets replace it.
            Select Case udtStyle.StyleName
                Case "D1106-C", "D1108-C", "D1110-C"
                Case Else
                    ' The text form of the hemline treatment is checked here; the numeric
                    ' HemlineTreatment on udtStyle is tested separately below.
                    If udtStyleText.HemlineTreatment = "Godets" Then
                    Else
                        Call GetHemShapeDrawing()
                    End If
            End Select

            ' The yoke is drawn only for a positive yoke code, after the body, skirt, sleeves and
            ' hem have been placed.
            If udtStyle.UYoke > 0 Then
                Call GetYokeDrawing()
            End If

            ' A positive numeric treatment code adds the hemline treatment. This runs
            ' independently of the Godets text check above, so Godets can both suppress the hem
            ' shape and add a treatment.
            If udtStyle.HemlineTreatment > 0 Then Call GetHemlineTreatment()
            ' Both pocket routines are always called; this routine puts no condition on them.
            Call GetUpperPocketDrawing()
            Call GetLowerPocketDrawing()

            ' The selection is cleared before the view is shown. The result lands in the shared
            ' bReturnVal and is not checked in this routine.
            bReturnVal = .DeSelectAll()
            gsDrawFrontCAD.Visible = True
            ' Zooming after making the view visible fits the whole finished front sketch in the
            ' window.
            .ZoomAllTool()
        End With

        ' The back drawing starts only after the front view is complete and visible, so one call
        ' to this routine produces both sketches.
        Call GetCDressBackDrawing()

    End Sub


End Module
