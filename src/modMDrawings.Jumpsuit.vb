' Builds the front view of a jumpsuit-type garment on the gsDrawFrontCAD canvas by stacking named
' drawing symbols at the point dpP0. The symbols are chosen from the udtStyle, udtStyleText and
' udtSetting records. GetMJumpsuitDrawing hides and clears the canvas, then lays down layers in a
' fixed order: armhole base, style body, darts, yoke, neckline, pants, sleeve and pockets. It then
' shows and zooms the canvas and moves on to the back view. GetJumpsuitPantsDrawing is called from
' inside that sequence to add the leg and hem layers, and it then draws the pants back view
' itself. A code that no Select Case matches adds no symbol, so an unknown value leaves a layer
' out instead of raising an error.
Partial Module modMDrawings

    ''' <summary>
    ''' Entry point for the front view. It reads the style fields and places one symbol per matching
    ''' branch on the same canvas, so later layers draw on top of earlier ones. Every call ends with
    ''' GetMJumpsuitBackDrawing, so the back view is always rebuilt after the front.
    ''' </summary>
    Friend Sub GetMJumpsuitDrawing()

        'front
        Dim Start As Boolean = True
        ' The canvas stays hidden while many symbols are placed and is shown again only after the
        ' With block ends.
        gsDrawFrontCAD.Visible = False

        Select Case udtSetting.FinLength
            Case Is > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2
            Case udtSetting.KneeDepth To gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2

        End Select

        With gsDrawFrontCAD

            ' Clearing first stops symbols from a previous garment from staying under the new
            ' layers.
            .ClearDrawing()

            'determine default armscye/sleevehead depth and display the appropriate symbol
            If udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 Then 'raglan or dolman
                SymbolName = "Classic"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Else
                ' Armhole types 3 and 5 share the StraightArm symbol. Any value outside 1 to 5
                ' places no armhole base at all.
                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolName = "Classic"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "Casual"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "StraightArm"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "Sleeveless"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 5
                        SymbolName = "StraightArm"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If

            ' The style-specific body layer. Four branches (the T-style group, Casual, Oversized
            ' and Raglan) share one rule: Casing True adds upper side, lower side and casing
            ' symbols, and Casing False adds only the straight sideseam.
            Select Case udtStyle.StyleName
                Case "T1101-M", "T1102-M", "T1104-M"  'place a folded edge neckband
                    Select Case udtStyle.Casing
                        Case True 'fitted
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case False
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case "Casual"
                    Select Case udtStyle.Casing
                        Case True 'fitted
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case False
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "Oversized"
                    Select Case udtStyle.Casing
                        Case True 'fitted
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case False
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Raglan first picks a neckline variant from FNeckline and then applies the same
                ' casing rule as the styles above.
                Case "Raglan" 'adjust neckline according to style and taking into account any existing necklines

                    Select Case udtStyle.FNeckline
                        Case 1
                            'check for jewel neck; shoulder length is already adjusted;
                            'only shoulder length is changed (jewel neck extends from the center front to the armscye)
                            SymbolName = "RaglanJewelNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            'check for v neck
                            SymbolName = "RaglanVNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            'check for scoop neck
                            SymbolName = "RaglanScoopNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 16
                            'check for curved vee
                            SymbolName = "RaglanCurvedVeeNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 6
                            'check for square neck
                            SymbolName = "RaglanSquareNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 11
                            'check for lapel neck
                            SymbolName = "RaglanLapelNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' FNeckline 4 and 5, and any unlisted code, add no raglan neckline symbol.
                        ' The general neckline step later in this method still runs for Raglan.
                        Case 4
                        Case 5
                    End Select
                    'adjust neckband
                    Select Case udtStyle.Casing
                        Case True 'fitted
                            SymbolName = "FittedUpperSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "FittedLowerSide"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case False
                            SymbolName = "StraightSideseam"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Dolman draws the Kimono symbol first and then the Dolman symbol on top, plus the
                ' lower side. The casing symbol is added only when Casing is True, and False adds
                ' nothing, with no straight sideseam.
                Case "Dolman"
                    SymbolName = "Kimono"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "Dolman"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyle.Casing
                        Case True 'fitted
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case False
                    End Select

                ' Same as Dolman but without the Dolman overlay.
                Case "Kimono"

                    SymbolName = "Kimono"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyle.Casing
                        Case True 'fitted
                            SymbolName = "ShirtCasing"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case False
                    End Select

                ' M1101-M places its own body symbol with the lower side and crotch. It is later
                ' excluded from GetNecklineDrawing, so these three symbols and the pants layers
                ' are all it gets.
                Case "M1101-M"
                    SymbolName = "M1101-M"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "PantCrotch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Leotard draws its own legs, neckline and optional sleeve here. The calls after
                ' the yoke step check the style name so that these parts are not drawn twice and
                ' no pants layer is added.
                Case "Leotard"
                    SymbolName = "FittedUpperSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    GetLeotardLegStyleDrawing()
                    GetNecklineDrawing() 'done
                    If udtStyle.SleeveStyle > 0 Then GetSleeveDrawing()

                ' Bodysuit places its own leg symbols here. It also passes through
                ' GetJumpsuitPantsDrawing later, so both sets of leg symbols end up on the canvas.
                Case "Bodysuit"
                    SymbolName = "FittedUpperSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' Only hemline code 1 adds the stirrup symbol; other codes add nothing here.
                    Select Case udtStyle.PantsHemline
                        Case 1 'stirrups
                            SymbolName = "SlimStirrups"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    ' For a flared leg (PantLegStyle 3), only lengths 4 and 5 have a symbol, so
                    ' lengths 1 to 3 draw no leg length. Every other leg style uses the plain
                    ' length symbols 1 to 5.
                    Select Case udtStyle.PantLegStyle
                        Case 3 'flared
                            Select Case udtSetting.PantsFinLength
                                Case 4 'sheer capri
                                    SymbolName = "FlaredCapri"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 5
                                    SymbolName = "SlackFlaredLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            Select Case udtSetting.PantsFinLength
                                Case 1
                                    SymbolName = "Shorts"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "Bermuda"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "Knee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SlimCapri"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 5 'slack
                                    SymbolName = "SlackSlimLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select

            'add princess seams if applicable
            Select Case udtStyle.StyleName
                ' Darts and princess seams are added only for Dolman and Kimono; all other styles
                ' skip this block entirely.
                Case "Dolman", "Kimono"
                    Select Case udtStyle.FDarts
                        ' FDarts 0 means torso darts instead of a princess line. One dart gives
                        ' the upper/waist pair 1, and two darts give both pairs. For example,
                        ' NumFTorsoDarts 2 places four symbols, and any other count places none.
                        Case 0
                            Select Case udtStyle.NumFTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "WaistDart1"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "UpperWaistDart2"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "WaistDart2"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 1
                            'shoulder princess
                            SymbolName = "ShoulderPrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            'armscye princess
                            SymbolName = "ArmscyePrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            'neckline princess
                            SymbolName = "NecklinePrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            'center front princess
                            SymbolName = "CenterPrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select

            ' The yoke applies to every style. UYoke 1 to 4 picks the shape, and 0 or any other
            ' value draws no yoke.
            Select Case udtStyle.UYoke
                Case 1
                    SymbolName = "StraightYoke"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "PointedYoke"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    SymbolName = "CurvedYoke"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 4
                    SymbolName = "WesternYoke"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select

            ' Leotard already called GetNecklineDrawing and GetSleeveDrawing in its own branch, so
            ' Leotard skips both here.
            If udtStyle.StyleName <> "M1101-M" AndAlso udtStyle.StyleName <> "Leotard" Then GetNecklineDrawing()
            ' Bodysuit gets the jumpsuit neckline in addition to the general neckline drawn on the
            ' line above.
            If udtStyle.StyleName = "Bodysuit" Then GetJumpsuitNecklineDrawing()
            ' GetJumpsuitPantsDrawing makes the canvas visible and also draws the pants back view
            ' before it returns. The sleeve and pocket layers below are therefore placed on a
            ' visible canvas.
            If udtStyle.StyleName <> "Leotard" Then GetJumpsuitPantsDrawing()
            ' The sleeve is drawn only for a non-zero SleeveStyle.
            If udtStyle.SleeveStyle > 0 AndAlso udtStyle.StyleName <> "Leotard" Then GetSleeveDrawing()

            ' The upper pocket is drawn whenever its text is anything other than "No Pocket".
            Select Case udtStyleText.UPocket
                Case Is <> "No Pocket"
                    GetUpperPocketDrawing() 'done
            End Select

            ' The lower pocket depends on the upper pocket text. Any upper pocket forces the lower
            ' pocket drawing too. With "No Pocket" it is drawn only when the numeric LPocket is
            ' above 0. For example, UPocket "No Pocket" with LPocket 0 draws neither pocket, while
            ' any other UPocket text with LPocket 0 draws both.
            Select Case udtStyleText.UPocket
                Case "No Pocket"
                    If udtStyle.LPocket > 0 Then GetLowerPocketDrawing() 'done
                Case Else
                    GetLowerPocketDrawing() 'done
            End Select

            ' Clearing the selection leaves no placed symbol highlighted. The result is kept in
            ' bReturnVal.
            bReturnVal = .DeSelectAll 'deselect everything
            .ZoomAllTool()

        End With

        ' Zooming again after the canvas is shown fits the view to the finished front drawing.
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' The back view is built only after the front is complete.
        GetMJumpsuitBackDrawing()

    End Sub

    ''' <summary>
    ''' Adds the leg, hem and pocket layers to the front canvas for the current pant length and leg
    ''' style, then builds the pants back view. SymbolName and dpP0 are declared locally, so the
    ''' names used here are separate from those used by the caller.
    ''' </summary>
    Friend Sub GetJumpsuitPantsDrawing()

        gsDrawFrontCAD.Visible = False
        Dim SymbolName As String
        'when the crotchcut < 3, the base template will include the pants
        Dim PantLenOption As Integer = udtStyle.PantLenOption
        Dim dpP0 As Point2d

        With gsDrawFrontCAD

            ' A front princess seam (FDarts 1 to 4) uses the princess pant base and a length
            ' symbol. For length 5 it always uses TrousersStraight, whatever PantLegStyle holds.
            Select Case udtStyle.FDarts
                Case 1 To 4
                    SymbolName = "PrincessPant"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case PantLenOption
                        Case 1
                            SymbolName = "TrousersShorts"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "TrousersBermuda"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "TrousersKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "TrousersCapri"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 5
                            SymbolName = "TrousersStraight"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case Else
                    ' Without princess seams, only CrotchCut 2 places a trousers symbol here.
                    ' Other crotch cuts add none at this step.
                    Select Case udtStyle.CrotchCut 'can be changed later using the splineline but should character could be used later
                        Case 2
                            Select Case PantLenOption
                                Case 1 'shorts
                                    SymbolName = "TrousersShorts"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2 'bermuda
                                    SymbolName = "TrousersBermuda"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'knee
                                    SymbolName = "TrousersKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'capri
                                    SymbolName = "TrousersCapri"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' Only the long length varies by leg style. For example,
                                ' PantLegStyle 3 gives TrousersFlared, and an unlisted leg style
                                ' gives no trousers symbol.
                                Case 5 'long
                                    Select Case udtStyle.PantLegStyle
                                        Case 2 'straight
                                            SymbolName = "Trousers"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 1 'slim
                                            SymbolName = "TrousersSlim"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3 'flared
                                            SymbolName = "TrousersFlared"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4 'stright
                                            SymbolName = "TrousersStraight"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5 'bootcut
                                            SymbolName = "TrousersBootCut"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select
            End Select

            'add this for stirrups style
            If udtStyle.PantsHemline <> 3 Then
                Select Case PantLenOption
                    Case 1

                        SymbolName = "Shorts"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2 'bermudas
                        SymbolName = "Bermuda"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 'knee
                        SymbolName = "Knee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Capri and long lengths pick the overlay by leg style 1 to 5, and an unlisted
                    ' style adds nothing. For example, no princess seam, CrotchCut 2, length 5,
                    ' leg style 3 and hemline 1 places TrousersFlared and then SlackFlaredLong.
                    Case 4 'capri
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                SymbolName = "Capri"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 1
                                SymbolName = "SlimCapri"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FlaredCapri"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "BootCutCapri"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "StraightCapri"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 5 'long
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                SymbolName = "SlackTaperedLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 1
                                SymbolName = "SlackSlimLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SlackFlaredLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "SlackStraightLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "BootCutLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            End If

            ' The hemline drawing runs for every call, including hemline code 3, which skipped the
            ' overlay above.
            GetPantsHemlineDrawing()
            ' This checks the text form of the lower pocket in udtStyleText, not the numeric
            ' LPocket that the front drawing tests.
            If udtStyleText.LPocket <> "No Pocket" Then GetPantsPocketDrawing()
            bReturnVal = .DeSelectAll
            .ZoomAllTool()

        End With

        ' The canvas is shown and fitted here, before control returns to the front drawing.
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()

        ' The pants back view is drawn after the front pants layers are finished.
        GetMJumpsuitPantsBackDrawing()

    End Sub

End Module
