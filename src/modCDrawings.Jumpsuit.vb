' Builds the front sketch of a jumpsuit on the gsDrawFrontCAD canvas by picking named drawing
' symbols from the shared udtStyle record and handing each one to PlaceDrawingSymbolBP. It then
' moves on to the back view. Control runs through a fixed series of separate selection blocks: arm
' and armhole outlines, style-specific bodice pieces, darts or blouson shaping, waist seams, and
' neckline with closure. After those, helpers draw the pants, yoke, sleeves and pockets. Every
' block reads udtStyle, and the midriff choice also reads udtStyleText, so one style can collect
' symbols from several blocks. The canvas is hidden and cleared first, and it is shown and zoomed
' only after the last front symbol is placed.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports FocusedTextBox

Partial Module modCDrawings

    ''' <summary>
    ''' Takes no arguments. All input comes from the module-level udtStyle and udtStyleText records.
    ''' The results are the symbols added to gsDrawFrontCAD, the value left in bReturnVal, and the
    ''' back drawing started at the end.
    ''' </summary>
    Public Sub GetCJumpsuitDrawing()

        ' One insertion point object serves every placement in this routine. Its coordinates are
        ' never changed after creation, so every PlaceDrawingSymbolBP call gets the same position.
        Dim pInsertPt As Point2d
        Dim bFitted As Boolean
        Dim sSymbolName As String

        pInsertPt = New Point2d
        ' bFitted only supplies the True value that FYoke is compared with in the Yoked case
        ' below.
        bFitted = True

        ' The canvas stays hidden while it is cleared and refilled, and it is made visible again
        ' only once the front is complete.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()

        ' Sleeve style 27 skips this whole arm and armhole block, so no outline symbol is placed
        ' for it here.
        If udtStyle.SleeveStyle <> 27 Then
            ' Sleeve codes 31 and 7 go straight to the Classic outline, whatever the style name,
            ' neckline or armhole.
            If udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 Then
                sSymbolName = "Classic"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
            Else
                Select Case udtStyle.StyleName
                    ' These styles get no outline from this block. Strapped, D1103-C, One Shoulder
                    ' and Asian draw their own pieces in the style-name Select further down. Off
                    ' Shoulder and Victorian have no case there either, so neither block places
                    ' anything for them.
                    Case "Strapped", "D1103-C", "One Shoulder", "Off Shoulder", "Asian", "Victorian"
                    Case Else
                        Select Case udtStyle.FNeckline
                            ' Neckline 23 always draws both arm halves. Neckline 22 adds the upper
                            ' half only when a sleeve style is set, and always adds the lower
                            ' half.
                            Case 23
                                sSymbolName = "ClassicUpperArm"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                                sSymbolName = "ClassicLowerArm"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            Case 22
                                If udtStyle.SleeveStyle > 0 Then
                                    sSymbolName = "ClassicUpperArm"
                                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                                End If
                                sSymbolName = "ClassicLowerArm"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            Case Else
                                ' Armhole types 2 and 3 share the Casual outline. A value outside
                                ' 1 to 5 places no outline at all.
                                Select Case udtStyle.ArmholeType
                                    Case 1
                                        sSymbolName = "Classic"
                                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                                    Case 2
                                        sSymbolName = "Casual"
                                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                                    Case 3
                                        sSymbolName = "Casual"
                                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                                    Case 4
                                        ' Jumper with armhole type 4 gets no Sleeveless outline;
                                        ' its Jumper symbol is placed in the style-name block
                                        ' instead.
                                        If udtStyle.StyleName <> "Jumper" Then
                                            sSymbolName = "Sleeveless"
                                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                                        End If
                                    Case 5
                                        sSymbolName = "StraightArm"
                                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                                End Select
                        End Select
                    End Select
            End If
        End If

        ' This second selection is keyed only by style name and runs whatever the first block did.
        ' For example, Strapped was skipped above but gets ClassicLowerArm here. Style names with
        ' no case add nothing.
        Select Case udtStyle.StyleName
            Case "Yoked"
                ' With Option Strict Off, FYoke is compared directly with the Boolean True. The
                ' Yoked symbol appears only when that comparison holds; a Yoked style without it
                ' gets nothing from this block.
                If udtStyle.FYoke = bFitted Then
                    sSymbolName = "Yoked"
                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End If
            Case "Halter"
                ' Halter reuses the Jumper symbol rather than a symbol of its own.
                sSymbolName = "Jumper"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
            Case "Raglan"
                Select Case udtStyle.FNeckline
                    ' Necklines 3 and 29 share the V-neck symbol. Any neckline not listed falls to
                    ' the jewel neck, so a Raglan style always gets exactly one neck symbol here.
                    Case 3, 29
                        sSymbolName = "RaglanVNeck"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 2
                        sSymbolName = "RaglanScoopNeck"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 16
                        sSymbolName = "RaglanCurvedVeeNeck"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 5
                        sSymbolName = "RaglanSweetheartNeck"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 6
                        sSymbolName = "RaglanSquareNeck"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 11
                        sSymbolName = "RaglanLapelNeck"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case Else
                        sSymbolName = "RaglanJewelNeck"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End Select
            Case "Dolman"
                ' Dolman places Kimono first and then Dolman, so both symbols end up on the
                ' canvas.
                sSymbolName = "Kimono"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                sSymbolName = "Dolman"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
            Case "Kimono"
                sSymbolName = "Kimono"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
            Case "Overalls"
                sSymbolName = "Overalls"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
            Case "Coveralls"
                sSymbolName = "StraightSideseam"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
            Case "Jumper"
                sSymbolName = "Jumper"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
            Case "Oversized"
                sSymbolName = "StraightSideseam"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
            Case "D1101-C"
                ' Closures 1, 2, 3 and 7 each have their own tie-top symbol. Any other value,
                ' including 0, gets BackTieTop.
                Select Case udtStyle.UClosure
                    Case 1
                        sSymbolName = "SngTieTop"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 2
                        sSymbolName = "DblTieTop"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 3
                        sSymbolName = "ZipTieTop"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 7
                        sSymbolName = "HidTieTop"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case Else
                        sSymbolName = "BackTieTop"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End Select
                ' The neckline-extension helper runs after the top symbol. D1103-C ends with the
                ' same call.
                GetNecklineExtensionDrawing()
            Case "Strapped"
                sSymbolName = "ClassicLowerArm"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)

                ' A strap style outside 1 to 3 leaves only the lower-arm outline placed above.
                Select Case udtStyle.StrapStyle
                    Case 1
                        sSymbolName = "WideStraps"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 2
                        sSymbolName = "WideTieStraps"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 3
                        sSymbolName = "GatheredWideStraps"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End Select


            Case "D1103-C"
                ' Styleline picks the strapless bodice shape. A value other than 1 to 3 places no
                ' bodice symbol, but the extension helper below still runs.
                Select Case udtStyle.Styleline
                    Case 1
                        sSymbolName = "StraplessStraightFront"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        ' For the straight front, closures outside 1, 2, 3 and 7 place no closure
                        ' symbol.
                        Select Case udtStyle.UClosure
                            Case 1
                                sSymbolName = "SngStraplessStraight"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            Case 2
                                sSymbolName = "DblStraplessStraight"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            Case 3
                                sSymbolName = "ZipStraplessStraight"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            Case 7
                                sSymbolName = "HidStraplessStraight"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        End Select
                    Case 2
                        sSymbolName = "StraplessVFront"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        Select Case udtStyle.UClosure
                            ' Closures 4 to 6 get a centre seam, plus a drop-waist line when
                            ' ULength is 4. Closures 1, 2, 3 and 7 get a closure symbol in the
                            ' Select that follows. The two sets do not overlap, so a V front gets
                            ' seam symbols or a closure symbol, never both.
                            Case 4, 5, 6
                                sSymbolName = "StraplessVFrontSeam"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        End Select
                        If udtStyle.ULength = 4 Then
                            Select Case udtStyle.UClosure
                                Case 4, 5, 6
                                    sSymbolName = "StraplessVFrontDropWaist"
                                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            End Select
                        End If
                        Select Case udtStyle.UClosure
                            Case 1
                                sSymbolName = "SngStraplessVFront"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            Case 2
                                sSymbolName = "DblStraplessVFront"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            Case 3
                                sSymbolName = "ZipStraplessVFront"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            Case 7
                                sSymbolName = "HidStraplessVFront"
                                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        End Select
                    Case 3
                        sSymbolName = "StraplessBraTop"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End Select
                GetNecklineExtensionDrawing()
            Case "One Shoulder"
                sSymbolName = "OneShoulder"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
            Case "Asian"
                sSymbolName = "ClassicShoulder"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                ' Asian was excluded from the first block, so its arm halves are drawn here, with
                ' the same skip for sleeve style 27.
                Select Case udtStyle.SleeveStyle
                    Case 27
                    Case Else
                        sSymbolName = "ClassicUpperArm"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        sSymbolName = "ClassicLowerArm"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End Select
                ' CollarStyle 0 draws the jewel neck. Any other collar value draws the Asian neck.
                Select Case udtStyle.CollarStyle
                    Case 0
                        sSymbolName = "AsianJewelNeck"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case Else
                        sSymbolName = "Asian"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End Select
            Case "Straight Arm"
                sSymbolName = "StraightSideseam"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
        End Select

        ' FDarts 11 replaces all dart and side shaping with one blouson symbol chosen by ULength.
        ' ULength 2 and 3 share EmpireBlouson, and other lengths place nothing. The waist block
        ' below also tests for 11 so it does not draw over the blouson.
        If udtStyle.FDarts = 11 Then
            Select Case udtStyle.ULength
                Case 1
                    sSymbolName = "Blouson"
                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                Case 2
                    sSymbolName = "EmpireBlouson"
                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                Case 3
                    sSymbolName = "EmpireBlouson"
                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                Case 4
                    sSymbolName = "DropBlouson"
                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
            End Select
        Else
            Select Case udtStyle.StyleName
                ' Styles outside this list, such as Yoked, Strapped or Coveralls, get no darts and
                ' no side shaping when FDarts is not 11.
                Case "Classic", "Sleeveless", "Tee Shirt", "Halter", "Sundress", "Raglan", "Dolman", "Kimono", "Jumper", "D1101-C", "D1103-C"
                    Select Case udtStyle.ULength
                        ' At ULength 3 only Classic gets front darts, and every listed style gets
                        ' the plain fitted side line.
                        Case 3
                            Select Case udtStyle.StyleName
                                Case "Classic"
                                    GetDressFrontDartsDrawing()
                            End Select
                            sSymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        Case Else
                            GetDressFrontDartsDrawing()
                            ' Sleeve styles 22 and 23 switch the side line to the kimono variant.
                            ' All others use the plain fitted side.
                            Select Case udtStyle.SleeveStyle
                                Case 22, 23
                                    sSymbolName = "KimonoFittedUpperSide"
                                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                                Case Else
                                    sSymbolName = "FittedUpperSide"
                                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            End Select
                    End Select
            End Select
        End If

        ' Waist seams by ULength. Values other than 1, 2 and 3, including 4, add nothing in this
        ' block.
        Select Case udtStyle.ULength
            Case 1
                ' For example, ULength 1 with FDarts 11 gets the Blouson symbol from the block
                ' above and no Waistline here. FDarts 0 to 10, 12 and 13 all get Waistline, and a
                ' value above 13 gets none.
                Select Case udtStyle.FDarts
                    Case 0
                        sSymbolName = "Waistline"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 11
                    Case 8, 9, 10, 12, 13
                        sSymbolName = "Waistline"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 1, 2, 3, 4, 5, 6, 7
                        sSymbolName = "Waistline"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End Select
            Case 2
                ' ULength 2 always gets the Waistline. EmpireWaist is left out only for FDarts 11,
                ' because EmpireBlouson was already placed for that case.
                If udtStyle.FDarts <> 11 Then
                    sSymbolName = "EmpireWaist"
                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End If
                sSymbolName = "Waistline"
                PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                ' The midriff choice compares the text field in udtStyleText against three exact
                ' strings. Any other text adds no midriff symbol.
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        sSymbolName = "MidriffGathers"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case "Pleated"
                        sSymbolName = "MidriffPleats"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case "Cummerbund"
                        sSymbolName = "MidriffCummerbund"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End Select
            Case 3
                Select Case udtStyle.FDarts
                    Case 1, 2, 3, 4, 5, 6, 7
                        ' The empire bodice and skirt dart symbols appear only when exactly one
                        ' front torso dart is set. The EmpireWaist seam is placed either way.
                        If udtStyle.NumFTorsoDarts = 1 Then
                            sSymbolName = "EmpireBodiceDart"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                            sSymbolName = "EmpireSkirtDart"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        End If
                        sSymbolName = "EmpireWaist"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Case 11 'blouson, EmpireBlouson already placed above
                    Case Else
                        sSymbolName = "EmpireWaist"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                End Select
        End Select

        ' Sundress skips the general neckline path and draws its own closure-specific neck.
        If udtStyle.StyleName = "Sundress" Then
            Select Case udtStyle.UClosure
                ' Each listed closure pairs a neck variant for neckline 3 or 22 with its own
                ' extension symbol. Any other neckline gets only the extension.
                Case 1
                    Select Case udtStyle.FNeckline
                        Case 3
                            sSymbolName = "SundressSngVNeck"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        Case 22
                            sSymbolName = "SundressSngSqNeck"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    End Select
                    sSymbolName = "SngExtension"
                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                Case 2
                    Select Case udtStyle.FNeckline
                        Case 3
                            sSymbolName = "SundressDblVNeck"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        Case 22
                            sSymbolName = "SundressDblSqNeck"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    End Select
                    sSymbolName = "DblExtension"
                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                Case 3
                    Select Case udtStyle.FNeckline
                        Case 3
                            sSymbolName = "SundressZipVNeck"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        Case 22
                            sSymbolName = "SundressZipSqNeck"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    End Select
                    sSymbolName = "ZipperExtension"
                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                Case 7
                    Select Case udtStyle.FNeckline
                        Case 3
                            sSymbolName = "SundressHidVNeck"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        Case 22
                            sSymbolName = "SundressHidSqNeck"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    End Select
                    sSymbolName = "HidExtension"
                    PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                ' Closures not listed get a back-closure neck for necklines 3 and 22, but no
                ' extension symbol.
                Case Else
                    Select Case udtStyle.FNeckline
                        Case 3
                            sSymbolName = "SundressBackVNeck"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        Case 22
                            sSymbolName = "SundressBackSqNeck"
                            PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    End Select
            End Select
        Else
            Select Case udtStyle.UStyle
                ' These UStyle codes get no neckline or closure symbol at all from this routine.
                Case 10, 17, 19, 21, 23, 24
                Case Else
                    ' Neckline 13 overrides the closure choice. It places the surplice neck and
                    ' extension, and adds the double crotch extension.
                    If udtStyle.FNeckline = 13 Then
                        sSymbolName = "SurpliceNeck"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        sSymbolName = "SurpliceExtension"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                        sSymbolName = "DblCrotchExtension"
                        PlaceDrawingSymbolBP(sSymbolName, pInsertPt)
                    Else
                        Select Case udtStyle.UClosure
                            ' Closures 1, 2, 3 and 7 go to the general neckline helper. Every
                            ' other closure value uses the jumpsuit-specific one.
                            Case 1, 2, 3, 7
                                GetNecklineDrawing()
                            Case Else
                                GetJumpsuitNecklineDrawing()
                        End Select
                    End If
            End Select
        End If

        ' The pants are drawn only after all bodice and neckline symbols are on the canvas.
        GetCJumpsuitPantsDrawing()

        ' The yoke helper runs only for a positive UYoke; zero or a negative value skips it.
        If udtStyle.UYoke > 0 Then
            GetYokeDrawing()
        End If

        ' Sleeves are drawn only for a positive SleeveStyle. One Shoulder calls the right-sleeve
        ' helper, and every other style calls the general sleeve helper.
        If udtStyle.SleeveStyle > 0 Then
            Select Case udtStyle.StyleName
                Case "One Shoulder"
                    GetSleeveRightDrawing()
                Case Else
                    GetSleeveDrawing()
            End Select
        End If

        ' Both pocket helpers are called every time, with no style test in this routine.
        GetUpperPocketDrawing()
        GetLowerPocketDrawing()

        ' Clears any selection left by the placements. The result goes into the module-level
        ' bReturnVal and is not checked here.
        bReturnVal = gsDrawFrontCAD.DeSelectAll()

        ' Shown first and then zoomed to fit all the content.
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' The back view starts only after the front is complete and visible, so one call to this
        ' routine produces both views.
        GetCJumpsuitBackDrawing()

    End Sub

End Module
