' Builds the back view of a jacket by clearing the back CAD drawing and placing named symbols
' chosen from the current style and measurement settings. A length band from 1 to 3 is worked out
' first from FinLength, KneeDepth and gdSideseam, and most later choices branch on that band
' together with the style name and numeric style fields. Single symbols go through
' PlaceBackDrawingSymbolBP by name, while whole feature groups such as darts, side and hem
' shaping, necklines, hemline treatment and sleeves are handed to other Get...BackDrawing
' routines. The steps run in a fixed order: clear while hidden, armhole, body by style, side
' pleats, darts, bottom shaping, kick pleat and centre back, then hemline treatment and sleeves
' before the drawing is shown again.
Imports cyneRia.modGlobals
Imports cyneRia.modStructures

Partial Module modWDrawingsBack

    ''' <summary>
    ''' Takes no parameters; it reads udtSetting, udtStyle and udtStyleText, writes iLength, and
    ''' leaves its result as the symbols placed on gsDrawBackCAD by this code and by the routines it
    ''' calls.
    ''' </summary>
    Friend Sub GetJacketBackDrawing()

        ' aName holds the symbol name for the next placement call and is reassigned before every
        ' call.
        Dim aName As String
        ' dBP is passed to every PlaceBackDrawingSymbolBP call; no line of this method assigns it.
        Dim dBP As Point2d
        ' The cut-off is the midpoint of KneeDepth and gdSideseam, because gdSideseam minus half
        ' their difference equals their average. With gdSideseam 24 and KneeDepth 20 the midpoint
        ' is 22: FinLength 23 gives band 3, 22 or 21 gives band 2 (the upper bound is inclusive),
        ' and 19 gives band 1. iLength is not declared here, so the band stays in that outer
        ' variable after this method returns.
        If udtSetting.FinLength > gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            iLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            iLength = 2
        Else : iLength = 1
        End If
        ' The drawing stays hidden while it is cleared and refilled, and is made visible again
        ' only after all placements at the end.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()
        ' armhole on Jackets and Minidresses
        If udtStyle.SleeveStyle <> 27 Then

            Select Case udtStyle.StyleName
                Case "J1106-W" '' SPECIAL CASE
                    ' handled below in body toward bottom of armhole
                Case Else
                    ' SleeveStyle 31 or 7 forces the Classic armhole, whatever ArmholeType holds.
                    If udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 Then
                        aName = "Classic"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Else
                        ' ArmholeType 2 and 3 share the Casual symbol. A value outside 1 to 5
                        ' places no armhole symbol.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                aName = "Classic"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 2
                                aName = "Casual"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 3
                                aName = "Casual"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 4
                                aName = "Sleeveless"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 5
                                aName = "StraightArm"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                        End Select
                    End If

            End Select

        End If
        ' Main body selection by style name. Names not listed here, such as Asymmetrical, get no
        ' body symbol, and Swing and Oversized also place nothing in this block. Those styles rely
        ' on the shared steps that follow.
        Select Case udtStyle.StyleName
            ' Box and J1105-W share the CropTop symbol with Cropped further down.
            Case "Box", "J1105-W"
                aName = "CropTop"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
            Case "Swing"
            Case "Yoked Swing"
                ' Yoked Swing pairs a flared side with the matching flared hem for each band.
                Select Case iLength
                    Case 1
                        aName = "StraightSideFlaredShort"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "FlaredShortHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 2
                        aName = "StraightSideFlaredKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "FlaredKneeHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 3
                        aName = "StraightSideFlaredLong"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "FlaredLongHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
                ' yoke if applicable
                aName = "BackSwingYoke"
                ' The yoke is placed for every Yoked Swing, whatever the band, after the
                ' band-specific side and hem.
                Call PlaceBackDrawingSymbolBP(aName, dBP)
            Case "Cape"
                ' Case Else sends band 1, and any value outside 2 and 3, to the short cape and
                ' short hem.
                Select Case iLength
                    Case 3
                        aName = "CapeLong"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "FlaredLongHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 2
                        aName = "CapeKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "FlaredKneeHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case Else
                        aName = "CapeShort"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "FlaredShortHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
            Case "Oversized"
            Case "Cropped"
                aName = "CropTop"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
            Case "Panel"
                ' Panel always places the straight side seam, the princess panel and its short
                ' piece. Longer bands add pieces on top, so band 3 places PrincessPanelKnee as
                ' well as PrincessPanelLong.
                aName = "StraightSideseam"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
                aName = "PrincessPanel"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
                aName = "PrincessPanelShort"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
                Select Case iLength
                    Case 3
                        aName = "PrincessPanelLong"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "PrincessPanelKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightLong"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightLongHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 2
                        aName = "StraightKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "PrincessPanelKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightKneeHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 1
                        aName = "StraightShortHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
            Case "Jeans"
                aName = "JeansJacketBack"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
            Case "Bolero"
                aName = "Bolero"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
            Case "J1100-W"
                ' The J1100-W upper body depends on BeltedBack and FDarts. FDarts 11 uses blouson
                ' shapes; otherwise a waistline with a fitted upper side is used. Belted versions
                ' switch to the empire variants and still add Waistline.
                If udtStyle.BeltedBack = True Then
                    If udtStyle.FDarts = 11 Then
                        aName = "EmpireBlouson"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "Waistline"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Else
                        aName = "EmpireWaist"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "Waistline"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "FittedUpperSide"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        ' The midriff symbol comes from the text form of the style. Any text other
                        ' than these three adds no midriff symbol.
                        Select Case udtStyleText.MidriffStyle
                            Case "Gathered"
                                aName = "MidriffGathers"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case "Pleated"
                                aName = "MidriffPleats"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case "Cummerbund"
                                aName = "MidriffCummerbund"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                        End Select
                    End If
                Else
                    If udtStyle.FDarts = 11 Then
                        aName = "Blouson"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Else
                        aName = "Waistline"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "FittedUpperSide"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    End If
                End If
                ' back box pleat
                If udtStyle.CbBoxPleat = True Then
                    ' The centre back box pleat does not depend on the belted or blouson choice
                    ' above.
                    aName = "JewelBoxPleatWaist"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                End If
                ' PeplumStyle picks the lower part of J1100-W. Styles 1 and 7 produce identical
                ' symbols, 5 and 8 ignore the band, 9 places only the waistband, and values
                ' outside 1 to 9 add no lower symbols.
                Select Case udtStyle.PeplumStyle
                    Case 1
                        aName = "FittedLowerSide"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        Select Case iLength
                            ' Band 3 places StraightKnee as well as StraightLong, so the long
                            ' length also carries the knee segment symbol; the same pattern
                            ' repeats in the other straight lower bodies below.
                            Case 3
                                aName = "StraightKnee"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                                aName = "StraightLong"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                                aName = "StraightLongHem"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 2
                                aName = "StraightKnee"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                                aName = "StraightKneeHem"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 1
                                aName = "StraightShortHem"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                aName = "StraightGatheredLong"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 2
                                aName = "StraightGatheredKnee"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 1
                                aName = "GatheredSkirtShort"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                        End Select
                    Case 3
                        Select Case iLength
                            Case 3
                                aName = "CircleSkirtLong"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 2
                                aName = "CircleSkirtKnee"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 1
                                aName = "CircleSkirtShort"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                        End Select
                    Case 4
                        Select Case iLength
                            Case 3
                                aName = "GraduatedPeplumLong"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 2
                                aName = "GraduatedPeplumKnee"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 1
                                aName = "GraduatedPeplumShort"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                        End Select
                    Case 5
                        aName = "SplitPeplumBack"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 6
                        ' With knife pleats, FittedLowerSide is placed in every band; only the
                        ' pleat symbol changes with length.
                        Select Case iLength
                            Case 3
                                aName = "FittedLowerSide"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                                aName = "KnifePleatsLong"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 2
                                aName = "FittedLowerSide"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                                aName = "KnifePleatsKnee"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 1
                                aName = "FittedLowerSide"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                                aName = "KnifePleatsPeplum"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                        End Select
                    Case 7
                        aName = "FittedLowerSide"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        Select Case iLength
                            Case 3
                                aName = "StraightKnee"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                                aName = "StraightLong"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                                aName = "StraightLongHem"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 2
                                aName = "StraightKnee"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                                aName = "StraightKneeHem"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                            Case 1
                                aName = "StraightShortHem"
                                Call PlaceBackDrawingSymbolBP(aName, dBP)
                        End Select
                    Case 8
                        aName = "FittedLowerSide"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "HandkerchiefPeplum"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 9
                        aName = "PeplumWaistband"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
            Case "J1106-W"
                ' J1106-W, which was skipped in the armhole step, gets both the Kimono and Dolman
                ' symbols here.
                aName = "Kimono"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
                aName = "Dolman"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
            Case "Raglan"
                ' Raglan reads the back neckline field. Value 4, and any value not listed, places
                ' no raglan neck symbol.
                Select Case udtStyle.BNeckline
                    Case 1
                        aName = "RaglanBJewelNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 3
                        aName = "RaglanVNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 2
                        aName = "RaglanScoopNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 5
                        aName = "RaglanCurvedVeeNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 6
                        aName = "RaglanSquareNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
            Case "Kimono"
                aName = "Kimono"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
            Case "Shrug" 'back shrug
                aName = "ShrugBack"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
            Case "Trench", "J1104-W"
                ' Trench and J1104-W have only two lengths. Band 3 uses the long versions, and
                ' bands 1 and 2 both use the knee versions; the hem choice below follows the same
                ' split.
                Select Case iLength
                    Case 3
                        aName = "TrenchCoatBackLong"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case Else
                        aName = "TrenchCoatBackKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
                Select Case iLength
                    Case 3
                        aName = "FlaredLongHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case Else
                        aName = "FlaredKneeHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
                ' sleeve strap
                If udtStyle.SleeveStyle > 0 And udtStyle.SleeveCuff = 0 And udtStyle.SleeveStyle <> 30 Then
                    ' The sleeve strap needs a positive SleeveStyle, no cuff, and a SleeveStyle
                    ' other than 30.
                    aName = "SleeveStrap"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                End If
            Case "Hoodie" '' hoodie
                ' Hoodie places its back shape and a straight side seam, then the straight lower
                ' pieces for the band.
                aName = "HoodieBack"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
                aName = "StraightSideseam"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
                Select Case iLength
                    Case 3
                        aName = "StraightKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightLong"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightLongHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 2
                        aName = "StraightKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightKneeHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case Else
                        aName = "StraightShortHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
                ' GetSleeveBackDrawing runs here only when SleeveStyle is 0 or below, and the
                ' shared tail runs it only when it is above 0. A Hoodie therefore gets exactly one
                ' sleeve call either way.
                If udtStyle.SleeveStyle <= 0 Then GetSleeveBackDrawing()
            Case "Warm Up" '' warm up
                ' Warm Up chooses its raglan neck from FNeckline, the front neckline field, while
                ' Raglan reads BNeckline. Values 1, 9 and 10 share the jewel symbol, and unlisted
                ' values add none.
                Select Case udtStyle.FNeckline
                    Case 1, 9, 10
                        aName = "RaglanJewelNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 3
                        aName = "RaglanVNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 2
                        aName = "RaglanScoopNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 16
                        aName = "RaglanCurvedVeeNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 5
                        aName = "RaglanSweetheartNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 6
                        aName = "RaglanSquareNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 11
                        aName = "RaglanLapelNeck"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
                ' CasingStyle 0 gives a straight side seam, and 1 gives fitted upper and lower
                ' sides with a shirt casing. Other values add no side symbol.
                Select Case udtStyle.CasingStyle
                    Case 0
                        aName = "StraightSideseam"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 1
                        aName = "FittedUpperSide"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "FittedLowerSide"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "ShirtCasing"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
                Select Case iLength
                    Case 3
                        aName = "StraightKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightLong"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightLongHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 2
                        aName = "StraightKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightKneeHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case Else
                        aName = "StraightShortHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
                ' For Warm Up with a kick pleat, the later centre-back block calls
                ' GetJumpsuitNecklineBackDrawing instead of GetNecklineBackDrawing. This line is
                ' therefore the only GetNecklineBackDrawing call in that case.
                If udtStyle.BKickPleat = True Then GetNecklineBackDrawing()
                ' As with Hoodie, this call and the one in the shared tail are mutually exclusive,
                ' so Warm Up always gets exactly one sleeve call.
                If udtStyle.SleeveStyle <= 0 Then GetSleeveBackDrawing()
            Case "Hooded Wrap" '' hooded wrap
                ' Bands 1 and 2 both use the knee robe with its knee hem; only band 3 gets the
                ' long robe.
                Select Case iLength
                    Case 3
                        aName = "HoodedRobeLongBack"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightLong"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightLongHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case Else
                        aName = "HoodedRobeKneeBack"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightKnee"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightKneeHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
                ' Hooded Wrap gets its sleeves at the shared tail when a sleeve style is set.
            Case "Poncho"
                ' The Poncho knee body is always placed. Band 3 extends it with the long segment
                ' and hem, and other bands end at the knee hem.
                aName = "PonchoKnee"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
                Select Case iLength 'knee
                    Case 3
                        aName = "StraightLong"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "StraightLongHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case Else
                        aName = "StraightKneeHem"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
            Case "Capelet"
                aName = "Capelet"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
        End Select
        ' Side box pleats are checked for every style, including those with no body case above.
        ' The band picks the length, BDarts 5 to 8 add a princess-seam pleat, and BDarts 8 also
        ' adds a panel pleat. For example, BDarts 8 with band 2 places SidePleatKnee,
        ' SidePleatPrincessKnee and SidePleatPanelKnee.
        If udtStyle.SideBoxPleat = True Then
            Select Case iLength
                Case 3
                    aName = "SidePleatLong"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Select Case udtStyle.BDarts
                        Case 5, 6, 7, 8
                            aName = "SidePleatPrincessLong"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                    End Select
                    Select Case udtStyle.BDarts
                        Case 8
                            aName = "SidePleatPanelLong"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                    End Select
                Case 2
                    aName = "SidePleatKnee"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Select Case udtStyle.BDarts
                        Case 5, 6, 7, 8
                            aName = "SidePleatPrincessKnee"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                    End Select
                    Select Case udtStyle.BDarts
                        Case 8
                            aName = "SidePleatPanelKnee"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                    End Select
                Case 1
                    aName = "SidePleatShort"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Select Case udtStyle.BDarts
                        Case 5, 6, 7, 8
                            aName = "SidePleatPrincessShort"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                    End Select
                    Select Case udtStyle.BDarts
                        Case 8
                            aName = "SidePleatPanelShort"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                    End Select
            End Select
        End If
        ' J1100-W gets peplum darts, and J1101-W to J1103-W get regular back darts. No other style
        ' gets a dart routine from this step.
        Select Case udtStyle.StyleName
            Case "J1100-W"
                GetPeplumBackDartsDrawing()
            Case "J1101-W", "J1102-W", "J1103-W"
                GetBackDartsDrawing()
        End Select
        ' J1100-W is left out of bottom shaping; its lower body comes from the PeplumStyle cases
        ' above.
        If udtStyle.StyleName <> "J1100-W" Then
            ' FDarts 11 adds a band-matched flared side and hem for any other style. The symbol
            ' pairs are the same as for Yoked Swing.
            Select Case udtStyle.FDarts 'bottom
                Case 11
                    Select Case iLength
                        Case 1
                            aName = "StraightSideFlaredShort"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                            aName = "FlaredShortHem"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                        Case 2
                            aName = "StraightSideFlaredKnee"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                            aName = "FlaredKneeHem"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                        Case 3
                            aName = "StraightSideFlaredLong"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                            aName = "FlaredLongHem"
                            Call PlaceBackDrawingSymbolBP(aName, dBP)
                    End Select
                Case Else
                    ' Without FDarts 11, only J1101-W, J1102-W, J1103-W and J1106-W get side
                    ' shaping. They also get hem shaping unless the hemline text is Godets.
                    Select Case udtStyle.StyleName
                        Case "J1101-W", "J1102-W", "J1103-W", "J1106-W"
                            GetSideShapeBackDrawing()
                            If udtStyleText.HemlineTreatment <> "Godets" Then GetHemShapeBackDrawing() ' makes no sense to flare godets
                    End Select
            End Select
        End If
        ' slit
        If udtStyle.BKickPleat = True Then
            ' The kick pleat symbol comes before the early jump below, so Bolero, Shrug, Hoodie,
            ' Asymmetrical and Hooded Wrap still receive it when BKickPleat is set.
            Select Case iLength
                Case 3
                    aName = "KickPleatLong"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                Case 2
                    aName = "KickPleatKnee"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                Case 1
                    aName = "KickPleatShort"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
            End Select
        End If
        ' These styles skip the centre-back neckline and extension block but still pass through
        ' the hemline and sleeve steps after the label.
        Select Case udtStyle.StyleName
            Case "Bolero", "Shrug", "Hoodie", "Asymmetrical", "Hooded Wrap"
                GoTo ShortCircuit
        End Select
        ' With a kick pleat, the jumpsuit neckline routine replaces GetNecklineBackDrawing. The
        ' extensions are then placed without checking CbBackStyle.
        If udtStyle.BKickPleat = True Then
            GetJumpsuitNecklineBackDrawing()
            ' Extensions add up by band: band 1 places OpenExtension, band 2 adds
            ' OpenSheathExtension, and band 3 adds OpenLongExtension. A longer garment therefore
            ' carries every shorter piece as well.
            Select Case iLength
                Case 1
                    aName = "OpenExtension"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                Case 2
                    aName = "OpenExtension"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                    aName = "OpenSheathExtension"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                Case 3
                    aName = "OpenExtension"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                    aName = "OpenSheathExtension"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
                    aName = "OpenLongExtension"
                    Call PlaceBackDrawingSymbolBP(aName, dBP)
            End Select
        Else
            ' cb open top stitch
            GetNecklineBackDrawing()
            ' Without a kick pleat, the open-back symbol and its extensions appear only when
            ' CbBackStyle is 2. Any other value leaves just the neckline drawn by the call above.
            If udtStyle.CbBackStyle = 2 Then
                aName = "FOpenBJewel"
                Call PlaceBackDrawingSymbolBP(aName, dBP)
                ' cb extensions
                Select Case iLength
                    Case 1
                        aName = "OpenExtension"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 2
                        aName = "OpenExtension"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "OpenSheathExtension"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                    Case 3
                        aName = "OpenExtension"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "OpenSheathExtension"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                        aName = "OpenLongExtension"
                        Call PlaceBackDrawingSymbolBP(aName, dBP)
                End Select
            End If
        End If
' Every path reaches this point, whether it came through the centre-back block or jumped here from
' the style check.
ShortCircuit:
        ' This numeric udtStyle.HemlineTreatment is a different field from the udtStyleText text
        ' tested for Godets above.
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatmentBackDrawing()
        ' Sleeves are added here only for a positive SleeveStyle. Hoodie and Warm Up already
        ' handled zero or negative values in their own cases.
        If udtStyle.SleeveStyle > 0 Then GetSleeveBackDrawing()
        ' After deselecting, the drawing is shown again and zoomed, undoing the hidden state set
        ' before the clear at the start.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

End Module
