' Builds the front sketch of a dress on the shared front CAD control by placing named drawing
' symbols chosen from the current style settings, then goes on to the back sketch. It first
' buckets the finished length against the knee and side-seam depths. It then clears the hidden
' front canvas and runs a fixed sequence of choices: armhole or sleeve cap, per-style body pieces,
' blouson, waistline, neckline, skirt, sleeves, hem, yoke, hem treatment and pockets. Every choice
' reads the module-wide udtStyle and udtStyleText records, so those must be filled before the
' call. The canvas stays hidden until all pieces are placed and is only then shown and zoomed to
' fit.
Option Strict Off
Option Explicit On

Imports CADEngine.NET

Partial Module modWDrawings
    ''' <summary>
    ''' Each step adds to the front drawing on its own, and a code that matches no case in a step
    ''' simply adds nothing for that step, so an unexpected value gives a partial sketch.
    ''' </summary>
    Friend Sub GetDressDrawing()
        Dim sSymbol As String
        Dim udtPoint As Point2d

        With modStructures.udtSetting
            ' Sets the shared iLength bucket from the finished length. The upper threshold is the
            ' midpoint between KneeDepth and gdSideseam: with gdSideseam 40 and KneeDepth 24 it is
            ' 40 - 16/2 = 32, so FinLength 35 gives 3, 28 or exactly 32 gives 2, and 20 gives 1.
            If .FinLength > gdSideseam - (gdSideseam - .KneeDepth) / 2# Then

                iLength = 3
            ' Both bounds are inclusive, so a length equal to KneeDepth lands in bucket 2, not 1.
            ElseIf .FinLength >= .KneeDepth And .FinLength <= gdSideseam - (gdSideseam - .KneeDepth) / 2# Then

                iLength = 2
            Else

                iLength = 1
            End If
        End With

        With gsDrawFrontCAD
            ' Hiding before ClearDrawing keeps the cleared and half-built sketch off screen; it is
            ' shown again only after the pockets are placed.
            gsDrawFrontCAD.Visible = False
            ' Clearing first means each call rebuilds the whole front, so no symbol from an
            ' earlier style remains.
            .ClearDrawing()

            ' Picks the armhole or sleeve-cap outline. SleeveStyle 27 adds nothing here, 31 and 7
            ' use Classic whatever the style or neckline, and every other value falls through to
            ' the style and neckline checks.
            Select Case udtStyle.SleeveStyle
                Case 27

                Case 31, 7

                    sSymbol = "Classic"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                Case Else

                    Select Case udtStyle.StyleName
                        ' These styles get no armhole symbol at this step; their body symbols come
                        ' from the style-name step below.
                        Case "D1101-W", "D1102-W", "D1103-W", "D1105-W", "D1107-W", "D1108-W", "D1109-W"

                        Case Else

                            ' Necklines 23 and 22 use split upper and lower arm symbols instead of
                            ' going by armhole type.
                            Select Case udtStyle.FNeckline
                                Case 23

                                    sSymbol = "ClassicUpperArm"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                                    sSymbol = "ClassicLowerArm"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                Case 22
                                    ' For neckline 22 the lower arm is always placed, but the
                                    ' upper arm only when a sleeve style is set, so a SleeveStyle
                                    ' of 0 or less gives the lower arm alone.
                                    If udtStyle.SleeveStyle > 0 Then

                                        sSymbol = "ClassicUpperArm"
                                        PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                    End If

                                    sSymbol = "ClassicLowerArm"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                Case Else
                                    ' ArmholeType 2 and 3 both use Casual; a value outside 1 to 5
                                    ' places no armhole symbol.
                                    Select Case udtStyle.ArmholeType
                                        Case 1

                                            sSymbol = "Classic"
                                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                        Case 2

                                            sSymbol = "Casual"
                                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                        Case 3

                                            sSymbol = "Casual"
                                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                        Case 4

                                            ' Sleeveless is skipped for the Jumper style, which
                                            ' then has no armhole symbol at all.
                                            If udtStyle.StyleName <> "Jumper" Then
                                                sSymbol = "Sleeveless"
                                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                            End If
                                        Case 5

                                            sSymbol = "StraightArm"
                                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                    End Select
                            End Select
                    End Select
            End Select

            ' Adds the body pieces particular to each numbered dress style; any style name not
            ' listed here, such as Sundress, adds nothing at this step.
            Select Case udtStyle.StyleName
                Case "D1100-W"

                    ' WaistFit 3 selects the straight side seam; every other fit, including 0,
                    ' uses the fitted upper side.
                    Select Case udtStyle.WaistFit
                        Case 3

                            sSymbol = "StraightSideseam"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case Else

                            sSymbol = "FittedUpperSide"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                    End Select

                    ' If FDarts is also 11, the blouson step below calls this same routine again
                    ' for D1100-W.
                    GetDressFrontDartsDrawing()

                Case "D1101-W"

                    ' The upper closure code picks the tie-top variant; any code other than 1, 2,
                    ' 3 or 7 falls back to the back tie top.
                    Select Case udtStyle.UClosure
                        Case 1

                            sSymbol = "SngTieTop"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case 2

                            sSymbol = "DblTieTop"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case 3

                            sSymbol = "ZipTieTop"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case 7

                            sSymbol = "HidTieTop"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case Else

                            sSymbol = "BackTieTop"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                    End Select

                    sSymbol = "StraightSideseam"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                Case "D1102-W"

                    sSymbol = "D1102"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "StraightSideseam"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                Case "D1103-W"

                    ' D1103-W places a strapless front and both fitted sides, then a
                    ' closure-specific strapless symbol.
                    sSymbol = "StraplessStraightFront"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "FittedUpperSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    ' Unlike D1101-W there is no fallback, so a closure code outside 1 to 3 places
                    ' no strapless closure symbol.
                    Select Case udtStyle.UClosure
                        Case 1

                            sSymbol = "SngStraplessStraight"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case 2

                            sSymbol = "DblStraplessStraight"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case 3

                            sSymbol = "ZipStraplessStraight"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                    End Select

                    ' Uses GetFrontDartsDrawing rather than the dress variant, and only when
                    ' ULength is 0, the one value for which the waistline step below places
                    ' nothing.
                    If udtStyle.ULength = 0 Then
                        GetFrontDartsDrawing()
                    End If

                Case "D1104-W"

                    sSymbol = "FittedUpperSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    GetDressFrontDartsDrawing()

                Case "D1105-W"

                    sSymbol = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    ' D1105-W and D1107-W share the Kimono, Dolman and kimono upper-side set;
                    ' D1107-W places FittedLowerSide after that set rather than before it and adds
                    ' a casing.
                    sSymbol = "Kimono"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "Dolman"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "KimonoFittedUpperSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                Case "D1106-W"

                    sSymbol = "FittedUpperSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    GetDressFrontDartsDrawing()

                    ' The hem shape step further down skips D1106-W, so for D1106-W the hem
                    ' shape is drawn only here.
                    If udtStyle.HemlineTreatment <> 6 Then
                        GetHemShapeDrawing()
                    End If

                Case "D1107-W"

                    sSymbol = "Kimono"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "Dolman"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "KimonoFittedUpperSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "ShirtCasing"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                Case "D1108-W"

                    ' D1108-W uses a single front symbol, and later steps also skip its neckline
                    ' routine, skirt, sleeves and hem shape.
                    sSymbol = "D1108Front"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                Case "D1109-W"

                    ' D1109-W likewise skips the neckline routine and sleeves later, but still
                    ' gets a skirt and hem shape.
                    sSymbol = "D1109Front"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "FittedUpperSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

                    sSymbol = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbol, udtPoint)

            End Select

            ' FDarts 11 marks a blouson bodice: ULength picks the blouson symbol (2 and 3 both
            ' give EmpireBlouson, and other values give none), and the front darts are drawn in
            ' every case.
            Select Case udtStyle.FDarts
                Case 11

                    Select Case udtStyle.ULength
                        Case 1

                            sSymbol = "Blouson"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case 2

                            sSymbol = "EmpireBlouson"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case 3

                            sSymbol = "EmpireBlouson"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case 4

                            sSymbol = "DropBlouson"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                    End Select

                    ' For ULength 3 the waistline step below runs this routine a second time,
                    ' because its FDarts 11 branch also draws the front darts.
                    GetDressFrontDartsDrawing()
            End Select

            ' Places the waist or seam line for the bodice length; ULength 0 and values above 4
            ' place nothing here.
            Select Case udtStyle.ULength
                Case 1

                    ' Every FDarts group here picks the same straight or fitted waistline. FDarts
                    ' 11 places nothing because its blouson symbol is already placed, and an
                    ' FDarts outside 0 to 15 gives no waistline.
                    Select Case udtStyle.FDarts
                        Case 0

                            Select Case udtStyle.WaistFit
                                Case 3

                                    sSymbol = "StraightWaistline"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                Case Else

                                    sSymbol = "Waistline"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            End Select
                        Case 1 To 7

                            Select Case udtStyle.WaistFit
                                Case 3

                                    sSymbol = "StraightWaistline"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                Case Else

                                    sSymbol = "Waistline"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            End Select
                        Case 11

                        Case 8 To 10, 12 To 15

                            Select Case udtStyle.WaistFit
                                Case 3

                                    sSymbol = "StraightWaistline"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                Case Else

                                    sSymbol = "Waistline"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            End Select
                    End Select
                Case 2

                    ' For a blouson the empire seam and midriff are left out, but the waistline
                    ' below is still placed.
                    If udtStyle.FDarts <> 11 Then
                        sSymbol = "EmpireWaist"
                        PlaceDrawingSymbolBP(sSymbol, udtPoint)

                        ' Matched on the text form of the midriff style; any text other than these
                        ' three adds no midriff symbol.
                        Select Case udtStyleText.MidriffStyle
                            Case "Gathered"

                                sSymbol = "MidriffGathers"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            Case "Pleated"

                                sSymbol = "MidriffPleats"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            Case "Cummerbund"

                                sSymbol = "MidriffCummerbund"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        End Select
                    End If

                    Select Case udtStyle.WaistFit
                        Case 3

                            sSymbol = "StraightWaistline"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        Case Else

                            sSymbol = "Waistline"
                            PlaceDrawingSymbolBP(sSymbol, udtPoint)
                    End Select
                Case 3

                    ' Dart codes 1 to 7 add an empire bodice dart only when there is exactly one
                    ' front torso dart, then make the same empire-seam choice as the Case Else
                    ' branch.
                    Select Case udtStyle.FDarts
                        Case 1 To 7

                            If udtStyle.NumFTorsoDarts = 1 Then
                                sSymbol = "EmpireBodiceDart"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            End If

                            ' FWaistStyle 1 to 3 pick a level, upward-pointed or downward-pointed
                            ' empire seam; other values place no seam.
                            Select Case udtStyle.FWaistStyle
                                Case 1

                                    sSymbol = "EmpireWaist"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                Case 2

                                    sSymbol = "EmpirePointedUp"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                Case 3

                                    sSymbol = "EmpirePointedDown"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            End Select
                        ' For a blouson at this length the darts routine runs again and no empire
                        ' seam is placed.
                        Case 11

                            GetDressFrontDartsDrawing()
                        Case Else

                            Select Case udtStyle.FWaistStyle
                                Case 1

                                    sSymbol = "EmpireWaist"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                Case 2

                                    sSymbol = "EmpirePointedUp"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                                Case 3

                                    sSymbol = "EmpirePointedDown"
                                    PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            End Select
                    End Select
                Case 4

                    ' A dropped length places a drop-waist shape chosen by FWaistStyle, except for
                    ' a blouson, which already has DropBlouson.
                    If udtStyle.FDarts <> 11 Then

                        Select Case udtStyle.FWaistStyle
                            Case 1

                                sSymbol = "StraightShortHem"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            Case 2

                                sSymbol = "DropPointedUp"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            Case 3

                                sSymbol = "DropPointedDown"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        End Select
                    End If
            End Select

            ' Sundress necklines depend on closure and neckline together. The closure picks the
            ' Sng, Dbl, Zip, Hid or Back form, and FNeckline 3 or 22 picks V or square. Any other
            ' neckline adds nothing, and GetNecklineDrawing is never called for a Sundress.
            If udtStyle.StyleName = "Sundress" Then

                Select Case udtStyle.UClosure
                    Case 1

                        Select Case udtStyle.FNeckline
                            Case 3

                                sSymbol = "SundressSngVNeck"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            Case 22

                                sSymbol = "SundressSngSqNeck"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        End Select
                    Case 2

                        Select Case udtStyle.FNeckline
                            Case 3

                                sSymbol = "SundressDblVNeck"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            Case 22

                                sSymbol = "SundressDblSqNeck"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        End Select
                    Case 3

                        Select Case udtStyle.FNeckline
                            Case 3

                                sSymbol = "SundressZipVNeck"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            Case 22

                                sSymbol = "SundressZipSqNeck"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        End Select
                    Case 7

                        Select Case udtStyle.FNeckline
                            Case 3

                                sSymbol = "SundressHidVNeck"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            Case 22

                                sSymbol = "SundressHidSqNeck"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        End Select
                    Case Else

                        Select Case udtStyle.FNeckline
                            Case 3

                                sSymbol = "SundressBackVNeck"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                            Case 22

                                sSymbol = "SundressBackSqNeck"
                                PlaceDrawingSymbolBP(sSymbol, udtPoint)
                        End Select


                End Select
            Else

                Select Case udtStyle.StyleName
                    ' These styles skip GetNecklineDrawing, and both collar branches are empty, so
                    ' CollarStyle has no effect here. The list names T1107-W, so D1107-W reaches
                    ' Case Else and its neckline is drawn.
                    Case "D1101-W", "D1102-W", "D1103-W", "T1107-W", "D1108-W", "D1109-W", "Strapped", "Off Shoulder", "Asian"

                        If udtStyle.CollarStyle > 0 Then

                        Else

                        End If
                    Case Else

                        GetNecklineDrawing()
                End Select
            End If

            If udtStyle.StyleName = "D1108-W" Then

            Else

                ' ULength 1 and 2 use the waist-length skirt, 0, 3 and 4 the full skirt, and any
                ' other value draws no skirt.
                Select Case udtStyle.ULength
                    Case 1, 2

                        GetDressWaistLengthSkirtDrawing()
                    Case 0, 3, 4

                        GetDressSkirtDrawing()
                End Select
            End If

            ' SleeveStyle 0 never reaches the inner choice, so only 1 and 38 are excluded there;
            ' negative values draw no sleeves either.
            If udtStyle.SleeveStyle > 0 Then

                Select Case udtStyle.SleeveStyle
                    Case 0, 1, 38

                    Case Else

                        Select Case udtStyle.StyleName
                            Case "D1108-W", "D1109-W"

                            ' One Shoulder gets only the right sleeve.
                            Case "One Shoulder"

                                GetSleeveRightDrawing()
                            Case Else

                                GetSleeveDrawing()
                        End Select
                End Select
            End If

            If udtStyle.StyleName = "D1108-W" Or udtStyle.StyleName = "D1106-W" Then

            Else

                ' The hem shape is skipped for D1108-W, for D1106-W (drawn in its style block) and
                ' for hemline treatment 6. The treatment step below still runs for any positive
                ' treatment, including 6.
                If udtStyle.HemlineTreatment <> 6 Then
                    GetHemShapeDrawing()
                End If
            End If

            If udtStyle.UYoke > 0 Then
                GetYokeDrawing()
            End If

            If udtStyle.HemlineTreatment > 0 Then
                GetHemlineTreatment()
            End If

            ' Both pocket routines are called with no condition, after every other front piece.
            GetUpperPocketDrawing()
            GetLowerPocketDrawing()

            ' Selection is cleared before the control is shown, and the zoom comes last so the fit
            ' takes in every placed piece.
            gsDrawFrontCAD.DeSelectAll()
            gsDrawFrontCAD.Visible = True
            .ZoomAllTool()
        End With

        ' The back sketch runs after the With block closes, once the front is complete and
        ' visible.
        GetDressBackDrawing()
    End Sub

End Module
