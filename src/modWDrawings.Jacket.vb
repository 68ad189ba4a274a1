' Builds the jacket's front drawing in gsDrawFrontCAD from udtStyle and udtSetting, then hands
' over to GetJacketBackDrawing for the back view. GetJacketDrawing first sorts the finished length
' into a band stored in iLength, and most later blocks read that band to choose the short, knee or
' long variant of each piece. Drawing then runs in a fixed order on a hidden, cleared canvas:
' armhole, style-specific body pieces, pleats, darts, side and hem shape, neckline, hemline
' treatment, sleeves and upper pocket. Most pieces are named symbols placed through
' PlaceDrawingSymbolBP; the rest come from the module's other Get...Drawing routines, which read
' the same style state.
Imports CADEngine.NET
Imports DevExpress.Drawing
Imports DevExpress.Utils
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.XtraMessageBox

Partial Module modWDrawings

#Region "Jacket"
    ''' <summary>
    ''' Reads udtStyle, udtSetting and gdSideseam, writes iLength, and leaves the front canvas
    ''' redrawn, visible and zoomed before the back drawing starts. Several styles draw their own
    ''' sleeves or neckline inside the style switch, so the later shared steps exclude them by name;
    ''' adding such a style means updating those exclusions too.
    ''' </summary>
    Friend Sub GetJacketDrawing()

        Dim p2d As Point2d
        ' bo is only compared with udtStyle.FYoke for the Asymmetrical style.
        Dim bo = True
        Dim s As String

        'find length
        If udtSetting.FinLength > (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)) Then
            ' Band 3 (long) is any finished length past the midpoint between knee depth and the
            ' side seam; the tests run top-down, so the first match wins. Example: gdSideseam 40
            ' and KneeDepth 24 give a midpoint of 40 - (40 - 24) / 2 = 32, so FinLength 33 gives
            ' 3.
            iLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)) Then
            ' Band 2 (knee) covers KneeDepth up to and including the midpoint; with the numbers
            ' above, 24 through 32 give 2.
            iLength = 2
        Else
            ' Anything shorter than knee depth, e.g. FinLength 20, falls to band 1 (short), so
            ' iLength is always 1, 2 or 3 after this block.
            iLength = 1
        End If

        With gsDrawFrontCAD
            ' The canvas stays hidden while it is cleared and rebuilt, and is only shown again at
            ' the end of the With block once every piece is placed.
            gsDrawFrontCAD.Visible = False

            ' Clearing first means nothing from a previous style survives; every piece below is
            ' added fresh.
            .ClearDrawing()

            'armhole type
            If udtStyle.SleeveStyle <> 27 Then
                ' No armhole symbol is placed when SleeveStyle is 27 or for J1106-W, which instead
                ' gets the Kimono and Dolman symbols in the style switch below.
                Select Case udtStyle.StyleName
                    Case "J1106-W"
                    Case Else
                        ' Sleeve styles 31 and 7 force the Classic armhole whatever ArmholeType
                        ' holds.
                        If udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 Then
                            s = "Classic"
                            PlaceDrawingSymbolBP(s, p2d)
                        Else
                            ' ArmholeType 2 and 3 both map to the Casual symbol; values outside 1
                            ' to 5 place no armhole at all.
                            Select Case udtStyle.ArmholeType
                                Case 1 'classic armhole
                                    s = "Classic"
                                    PlaceDrawingSymbolBP(s, p2d)
                                Case 2 'casual armhole
                                    s = "Casual"
                                    PlaceDrawingSymbolBP(s, p2d)
                                Case 3 'casual armhole 2
                                    s = "Casual"
                                    PlaceDrawingSymbolBP(s, p2d)
                                Case 4 'sleeveless
                                    s = "Sleeveless"
                                    PlaceDrawingSymbolBP(s, p2d)
                                Case 5 'straight
                                    s = "StraightArm"
                                    PlaceDrawingSymbolBP(s, p2d)
                            End Select
                        End If
                End Select
            End If

            ' Each style adds its own body pieces here; styles with no case, and J1101-W, J1102-W,
            ' J1103-W and Classic, add nothing in this switch and rely on the shared darts, side
            ' shape and neckline steps below.
            Select Case udtStyle.StyleName
                Case "J1100-W"
                    ' The peplum style passes the length band straight to GetPeplumDrawing instead
                    ' of picking symbols here, and J1100-W is singled out again for darts, side
                    ' shape and neckline further down.
                    GetPeplumDrawing(iLength)
                Case "J1101-W",
                 "J1102-W",
                 "J1103-W",
                 "Classic"
                'skip
                Case "Box",
                     "J1105-W"

                    s = "CropTop"
                    PlaceDrawingSymbolBP(s, p2d)
                Case "Yoked Swing"
                    ' Each length band places a flared side line plus the matching flared hem,
                    ' e.g. band 2 gives StraightSideFlaredKnee and FlaredKneeHem.
                    Select Case iLength
                        Case 1
                            s = "StraightSideFlaredShort"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "FlaredShortHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 2
                            s = "StraightSideFlaredKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "FlaredKneeHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 3

                            s = "StraightSideFlaredLong"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "FlaredLongHem"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select
                Case "Cape"

                    ' The Cape base symbol is placed for every length; the band only selects the
                    ' matching extension and flared hem.
                    s = "Cape"
                    PlaceDrawingSymbolBP(s, p2d)

                    Select Case iLength
                        Case 3
                            s = "CapeLong"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "FlaredLongHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 2
                            s = "CapeKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "FlaredKneeHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        ' Case Else catches band 1, so the short cape is also the fallback for any
                        ' other band value.
                        Case Else
                            s = "CapeShort"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "FlaredShortHem"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select
                Case "Cropped"

                    s = "CropTop"
                    PlaceDrawingSymbolBP(s, p2d)

                Case "Panel Jacket"
                    s = "StraightSideseam"
                    PlaceDrawingSymbolBP(s, p2d)

                    ' The princess panel and its short section are placed for every length; longer
                    ' bands add the knee and long sections on top, together with straight side
                    ' extensions down to the matching hem.
                    s = "PrincessPanel"
                    PlaceDrawingSymbolBP(s, p2d)
                    s = "PrincessPanelShort"
                    PlaceDrawingSymbolBP(s, p2d)

                    Select Case iLength
                        Case 3

                            s = "PrincessPanelLong"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "PrincessPanelKnee"
                            PlaceDrawingSymbolBP(s, p2d)

                            s = "StraightKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightLong"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightLongHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 2

                            s = "StraightKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "PrincessPanelKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightKneeHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 1

                            ' In band 1 only the short hem is added, since the short panel section
                            ' is already placed above.
                            s = "StraightShortHem"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select

                Case "Jeans"
                    s = "JeansJacket"
                    PlaceDrawingSymbolBP(s, p2d)
                    ' The base JeansJacket symbol is always placed; UClosure 1, 2 or 3 adds a
                    ' single-breasted, double-breasted or zip front, and any other value leaves
                    ' only the base.
                    Select Case udtStyle.UClosure
                        Case 1
                            s = "JeansJacketSng"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 2
                            s = "JeansJacketDbl"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 3
                            s = "JeansJacketZip"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select

                Case "Bolero"

                    s = "Bolero"
                    PlaceDrawingSymbolBP(s, p2d)

                Case "Dolman",
                     "J1106-W"

                    ' Dolman and J1106-W layer the Dolman symbol over the Kimono body.
                    s = "Kimono"
                    PlaceDrawingSymbolBP(s, p2d)
                    s = "Dolman"
                    PlaceDrawingSymbolBP(s, p2d)

                Case "Raglan"
                    ' FNeckline selects the raglan neckline variant; any value not listed,
                    ' including 0, gets RaglanJewelNeck. Warm Up below repeats this same mapping,
                    ' so a new neckline code has to be added in both places.
                    Select Case udtStyle.FNeckline
                        Case 3, 29 '3=vneck raglan or 29=vneck raglan w/ insert
                            s = "RaglanVNeck"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 2
                            s = "RaglanScoopNeck"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 16

                            s = "RaglanCurvedVeeNeck"
                            PlaceDrawingSymbolBP(s, p2d)

                        Case 5
                            s = "RaglanSweetheartNeck"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 6
                            s = "RaglanSquareNeck"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 11
                            s = "RaglanLapelNeck"
                            PlaceDrawingSymbolBP(s, p2d)

                        Case Else
                            s = "RaglanJewelNeck"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select

                Case "Kimono"
                    s = "Kimono"
                    PlaceDrawingSymbolBP(s, p2d)

                Case "Shrug"
                    ' UClosure 1 and 2 give single and double closures; any other value gets the
                    ' plain Shrug.
                    Select Case udtStyle.UClosure
                        Case 1
                            s = "SngShrug"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 2
                            s = "DblShrug"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case Else
                            s = "Shrug"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select


                Case "Trench Coat", "J1104-W"

                    ' Trench coats have only two lengths: band 1 is drawn the same as band 2, with
                    ' the knee body and knee hem.
                    Select Case iLength
                        Case 3

                            s = "TrenchCoatLong"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case Else

                            s = "TrenchCoatKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select

                    Select Case iLength
                        Case 3

                            s = "FlaredLongHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case Else

                            s = "FlaredKneeHem"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select

                    ' The sleeve strap is drawn only when there is a sleeve, it has no cuff and
                    ' the sleeve style is not 30; And here evaluates every operand, which is
                    ' harmless since all three are plain field reads.
                    If udtStyle.SleeveStyle > 0 And udtStyle.SleeveCuff = 0 And udtStyle.SleeveStyle <> 30 Then
                        s = "SleeveStrap"
                        PlaceDrawingSymbolBP(s, p2d)
                    End If

                Case "Hoodie"

                    s = "Hoodie"
                    PlaceDrawingSymbolBP(s, p2d)

                    ' The straight body is built from the side seam plus stacked extensions per
                    ' band, e.g. band 3 stacks StraightKnee, StraightLong and StraightLongHem;
                    ' Warm Up and Hooded Wrap below use the same stacking.
                    s = "StraightSideseam"
                    PlaceDrawingSymbolBP(s, p2d)
                    Select Case iLength
                        Case 3

                            s = "StraightKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightLong"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightLongHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 2

                            s = "StraightKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightKneeHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case Else

                            s = "StraightShortHem"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select

                    ' The Hoodie sleeves are drawn here; the tail below skips them for the Hoodie.
                    GetSleeveDrawing()

                Case "Warm Up"
                    Select Case udtStyle.FNeckline
                        Case 3, 29 '3=vneck raglan or 29=vneck raglan w/ insert
                            s = "RaglanVNeck"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 2
                            s = "RaglanScoopNeck"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 16

                            s = "RaglanCurvedVeeNeck"
                            PlaceDrawingSymbolBP(s, p2d)

                        Case 5
                            s = "RaglanSweetheartNeck"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 6
                            s = "RaglanSquareNeck"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 11
                            s = "RaglanLapelNeck"
                            PlaceDrawingSymbolBP(s, p2d)

                        Case Else
                            s = "RaglanJewelNeck"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select

                    ' CasingStyle 0 gives a straight side seam and 1 gives fitted upper and lower
                    ' sides with a shirt casing; any other value places no side line here.
                    Select Case udtStyle.CasingStyle 'casing style
                        Case 0 'straight
                            s = "StraightSideseam"
                            PlaceDrawingSymbolBP(s, p2d)

                        Case 1 'shirt casing
                            s = "FittedUpperSide"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "FittedLowerSide"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "ShirtCasing"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select

                    Select Case iLength
                        Case 3

                            s = "StraightKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightLong"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightLongHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case 2

                            s = "StraightKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightKneeHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case Else

                            s = "StraightShortHem"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select

                    ' Warm Up draws its neckline and sleeves here; the tail below skips both.
                    Call GetNecklineDrawing()
                    Call GetSleeveDrawing()

                Case "Asymmetrical"

                    ' Only a yoked asymmetrical style adds a symbol here; otherwise this style
                    ' relies entirely on the shared steps below, apart from the neckline, which it
                    ' skips.
                    If udtStyle.FYoke = bo Then
                        s = "Yoked"
                        PlaceDrawingSymbolBP(s, p2d)
                    End If

                Case "Hooded Wrap"

                    ' Band 1 is drawn like band 2, with the knee-length robe and knee hem.
                    Select Case iLength
                        Case 3
                            s = "HoodedRobeLong"
                            PlaceDrawingSymbolBP(s, p2d)

                            s = "StraightKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightLong"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightLongHem"
                            PlaceDrawingSymbolBP(s, p2d)
                        Case Else
                            s = "HoodedRobeKnee"
                            PlaceDrawingSymbolBP(s, p2d)

                            s = "StraightKnee"
                            PlaceDrawingSymbolBP(s, p2d)
                            s = "StraightKneeHem"
                            PlaceDrawingSymbolBP(s, p2d)
                    End Select

                    ' The tail below skips the Hooded Wrap's sleeves, drawn here.
                    If udtStyle.SleeveStyle > 0 Then GetSleeveDrawing()

                Case "Poncho"


                    ' PonchoKnee is placed for every length, and band 3 extends it with
                    ' StraightLong.
                    s = "PonchoKnee"
                    PlaceDrawingSymbolBP(s, p2d)

                    Select Case iLength
                        Case 3
                            s = "StraightLong"
                            PlaceDrawingSymbolBP(s, p2d)
                            ' UClosure 11 suppresses the straight hem in both bands; the same
                            ' closure value also skips GetHemShapeDrawing further down.
                            If udtStyle.UClosure <> 11 Then
                                s = "StraightLongHem"
                                PlaceDrawingSymbolBP(s, p2d)
                            End If
                        Case Else
                            If udtStyle.UClosure <> 11 Then
                                s = "StraightKneeHem"
                                PlaceDrawingSymbolBP(s, p2d)
                            End If
                    End Select

                Case "Capelet"

                    s = "Capelet"
                    PlaceDrawingSymbolBP(s, p2d)

            End Select

            ' Kick pleats and side box pleats do not depend on the style and follow the length
            ' band; since iLength is always 1 to 3, one variant is placed whenever the flag is
            ' set.
            If udtStyle.FKickPleat = True Then
                Select Case iLength
                    Case 3
                        s = "KickPleatLong"
                        PlaceDrawingSymbolBP(s, p2d)
                    Case 2
                        s = "KickPleatKnee"
                        PlaceDrawingSymbolBP(s, p2d)
                    Case 1
                        s = "KickPleatShort"
                        PlaceDrawingSymbolBP(s, p2d)
                End Select
            End If

            If udtStyle.SideBoxPleat = True Then
                Select Case iLength
                    Case 3
                        s = "SidePleatLong"
                        PlaceDrawingSymbolBP(s, p2d)
                        ' FDarts 8, 9, 12 and 13 add the princess pleat; 13 also matches the next
                        ' switch, so it gets both the princess and the panel pleat.
                        Select Case udtStyle.FDarts
                            Case 8 To 9, 12 To 13
                                s = "SidePleatPrincessLong"
                                PlaceDrawingSymbolBP(s, p2d)
                        End Select
                        Select Case udtStyle.FDarts
                            Case 13
                                s = "SidePleatPanelLong"
                                PlaceDrawingSymbolBP(s, p2d)
                        End Select

                    Case 2
                        s = "SidePleatKnee"
                        PlaceDrawingSymbolBP(s, p2d)
                        Select Case udtStyle.FDarts
                            Case 8 To 9, 12 To 13
                                s = "SidePleatPrincessKnee"
                                PlaceDrawingSymbolBP(s, p2d)
                        End Select

                        Select Case udtStyle.FDarts
                            Case 13
                                s = "SidePleatPanelKnee"
                                PlaceDrawingSymbolBP(s, p2d)
                        End Select
                    Case 1
                        s = "SidePleatShort"
                        PlaceDrawingSymbolBP(s, p2d)

                        Select Case udtStyle.FDarts
                            Case 8 To 9, 12 To 13
                                s = "SidePleatPrincessShort"
                                PlaceDrawingSymbolBP(s, p2d)
                        End Select
                        Select Case udtStyle.FDarts
                            Case 13
                                s = "SidePleatPanelShort"
                                PlaceDrawingSymbolBP(s, p2d)
                        End Select

                End Select
            End If


            'darts drawing
            Select Case udtStyle.StyleName
                Case "J1100-W"
                    ' The peplum style uses its own front darts; every other style, including
                    ' those with no case in the style switch, goes through GetFrontDartsDrawing.
                    GetPeplumFrontDarts()
                Case Else
                    GetFrontDartsDrawing()
            End Select


            'side shape
            If udtStyle.StyleName <> "J1100-W" Then
                ' FDarts 11 takes priority over the style: any non-peplum jacket with that dart
                ' setting gets a flared side and hem per band, the same symbols Yoked Swing places
                ' above.
                Select Case udtStyle.FDarts
                    Case 11
                        Select Case iLength
                            Case 1
                                s = "StraightSideFlaredShort"
                                PlaceDrawingSymbolBP(s, p2d)

                                s = "FlaredShortHem"
                                PlaceDrawingSymbolBP(s, p2d)

                            Case 2
                                s = "StraightSideFlaredKnee"
                                PlaceDrawingSymbolBP(s, p2d)

                                s = "FlaredKneeHem"
                                PlaceDrawingSymbolBP(s, p2d)
                            Case 3

                                s = "StraightSideFlaredLong"
                                PlaceDrawingSymbolBP(s, p2d)
                                s = "FlaredLongHem"
                                PlaceDrawingSymbolBP(s, p2d)
                        End Select
                    Case Else
                        ' For other dart settings, only the listed styles get the computed side
                        ' shape; Weskit, Oversized and J1107-W have no case in the style switch
                        ' and are drawn only by the shared steps.
                        Select Case udtStyle.StyleName
                            Case "J1101-W",
                            "J1102-W",
                            "J1103-W",
                            "J1106-W",
                            "J1107-W",
                            "Weskit",
                            "Oversized",
                            "Dolman",
                            "Raglan",
                            "Kimono"
                                GetSideShapeDrawing()

                                ' The hem shape is drawn only when HemlineTreatment is not 6 and
                                ' UClosure is not 11; either value alone skips it.
                                If udtStyle.HemlineTreatment <> 6 Then
                                    If udtStyle.UClosure <> 11 Then
                                        GetHemShapeDrawing()
                                    End If
                                End If
                        End Select
                End Select
            End If

            ' The peplum style always gets the one-button lapel symbol in place of any computed
            ' neckline.
            If udtStyle.StyleName = "J1100-W" Then
                s = "OneButtonLapel"
                PlaceDrawingSymbolBP(s, p2d)
            Else

                'neckline
                Select Case udtStyle.StyleName
                    ' Listed styles get no computed neckline; Warm Up already drew its own above.
                    ' "Overalapped Shrug" must match the stored style name exactly to be skipped.
                    Case "Bolero",
                        "Shrug",
                        "Overalapped Shrug",
                        "Hoodie",
                        "Asymmetrical",
                        "Hooded Wrap",
                        "Warm Up"
                        'skip
                    Case Else
                        GetNecklineDrawing()
                End Select
            End If

            ' HemlineTreatment 0 means no treatment; any positive value triggers
            ' GetHemlineTreatment.
            If udtStyle.HemlineTreatment > 0 Then
                GetHemlineTreatment()
            End If

            ' Hooded Wrap, Hoodie and Warm Up are excluded because they already called
            ' GetSleeveDrawing in the style switch; Hoodie and Warm Up do so even when SleeveStyle
            ' is 0.
            If udtStyle.SleeveStyle > 0 And udtStyle.StyleName <> "Hooded Wrap" And udtStyle.StyleName <> "Hoodie" And udtStyle.StyleName <> "Warm Up" Then
                GetSleeveDrawing()
            End If

            ' The upper pocket step runs for every style, after all body pieces and sleeves.
            GetUpperPocketDrawing()

            ' Selection is cleared before the canvas becomes visible again, and ZoomAllTool then
            ' zooms to the whole finished front drawing.
            gsDrawFrontCAD.DeSelectAll()
            gsDrawFrontCAD.Visible = True
            .ZoomAllTool()
        End With

        ' The back view is built only after the front is complete and shown; the call sits outside
        ' the With block, so it is not bound to gsDrawFrontCAD here.
        GetJacketBackDrawing()

    End Sub
#End Region

End Module
