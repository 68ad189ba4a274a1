' Builds the front view of an activewear garment on the gsDrawFrontCAD canvas by choosing named
' symbols from the global records udtStyle, udtStyleText and udtSetting and placing each one
' through PlaceDrawingSymbolBP. Every placement in the routine uses the same point dpP0 and the
' shared SymbolName variable, which is set just before each call. The work runs in fixed stages:
' it classifies the finished length, clears the canvas, then adds armhole pieces, the style's body
' shapes, side shaping, neckline, skirt or hem, sleeves, hemline treatment and pockets. Many of
' these pieces are handed to other drawing routines. The canvas stays hidden while it is rebuilt,
' and it is shown and zoomed to fit only after the front is complete, just before the back drawing
' starts.
Partial Module modPMVDrawings
    ''' <summary>
    ''' Takes no arguments and works only through module-level state: it writes iLength and
    ''' SymbolName and adds symbols to the canvas. Because the stages run in a fixed order, symbols
    ''' from an early stage are already placed when later helper routines run. A value that matches
    ''' no case in a stage adds nothing for that stage, and the routine moves on to the next stage.
    ''' </summary>
    Friend Sub GetActivewearDrawing()

        ' iLength sorts the finished length into 1 (short), 2 (knee) or 3 (long). The three
        ' one-piece styles are forced to 1 without reading any measurements. Within this routine
        ' the value is read only by the Sweatshirt ribbing choice.
        Select Case udtStyle.StyleName
            Case "Bodysuit", "Leotard", "Fitting Leotard"
                iLength = 1
            Case Else
                ' The threshold is the midpoint between KneeDepth and gdSideseam, written as
                ' gdSideseam minus half their difference. With gdSideseam 40 and KneeDepth 22 the
                ' midpoint is 40 - 9 = 31, so a FinLength of 35 gives 3, 25 gives 2 and 18 gives
                ' 1. A length exactly on the midpoint is not greater than it, so it falls to 2.
                If udtSetting.FinLength > gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2#) Then
                    iLength = 3
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2#) Then
                    iLength = 2
                Else ' ELSE SHORT
                    iLength = 1
                End If
        End Select
        ' The canvas is hidden before clearing, so it does not show while symbols are added one by
        ' one. Nothing before the last lines of the routine makes it visible again, so leaving the
        ' routine partway would leave it hidden.
        gsDrawFrontCAD.Visible = False

        ' Removes whatever the previous call drew. Placements in this routine only add symbols, so
        ' without this step the new style's symbols would pile onto the old ones.
        gsDrawFrontCAD.ClearDrawing()

        'STUFF FOR SOME OF THE ARMHOLE TYPES
        ' ARMS
        If udtStyle.SleeveStyle <> 27 And udtStyle.SleeveStyle <> 49 Then
            ' FNeckline 22 and 23 take priority over the style name. Any style with either
            ' neckline gets the raglan arm pieces and never reaches the ArmholeType choice.
            Select Case udtStyle.FNeckline
                Case 23, 22 ' CLASSIC RAGLAN AND MINI RAGLAN
                    ' For 22 the upper arm piece is added only when there is a sleeve (SleeveStyle
                    ' above 0), while 23 always gets it. Both necklines always get the lower arm
                    ' piece, which is placed after.
                    If udtStyle.FNeckline = 22 Then
                        If udtStyle.SleeveStyle > 0 Then
                            SymbolName = "ClassicUpperArm"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Else

                        SymbolName = "ClassicUpperArm"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If

                    SymbolName = "ClassicLowerArm"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case Else
                    ' Only Classic and the one-piece styles look at LeotardStyle here. Every other
                    ' style name goes straight to the ArmholeType choice in the outer Case Else.
                    Select Case udtStyle.StyleName
                        Case "Classic", "Leotard", "Bodysuit", "Fitting Leotard"
                            Select Case udtStyleText.LeotardStyle
                                ' These four leotard styles add no arm piece in this stage. Their
                                ' own symbols are placed in the body stage further down.
                                Case "Bandeau", "Ballerina", "Halter", "Raglan"

                                Case "Spaghetti Strap"
                                    SymbolName = "ClassicLowerArm"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' One Shoulder uses the L variants of both arm pieces, where
                                ' Shoulder Cut Out uses the plain pair.
                                Case "One Shoulder"
                                    If udtStyle.SleeveStyle <> 27 And udtStyle.SleeveStyle <> 49 Then
                                        SymbolName = "ClassicUpperArmL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "ClassicLowerArmL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                Case "Shoulder Cut Out"
                                    SymbolName = "ClassicUpperArm"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ClassicLowerArm"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                ' Any other leotard style falls back to ArmholeType, with the same
                                ' mapping as the outer Case Else. 1 gives Classic, 2 and 3 share
                                ' Casual, 4 gives Sleeveless and 5 gives StraightArm. Any other
                                ' value, such as 0, adds nothing.
                                Case Else
                                    Select Case udtStyle.ArmholeType
                                        Case 1
                                            SymbolName = "Classic"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 2, 3
                                            SymbolName = "Casual"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4
                                            SymbolName = "Sleeveless"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Case 5
                                            SymbolName = "StraightArm"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select

                        ' Non-leotard styles use the same ArmholeType mapping without looking at
                        ' LeotardStyle.
                        Case Else
                            Select Case udtStyle.ArmholeType
                                Case 1
                                    SymbolName = "Classic"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2, 3
                                    SymbolName = "Casual"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "Sleeveless"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 5
                                    SymbolName = "StraightArm"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                    End Select

            End Select

        End If
        ' Body stage: each style name adds its own main shapes. A style name not listed here adds
        ' nothing in this stage.
        Select Case udtStyle.StyleName
            Case "Sweatshirt"
                ' The ribbing length comes from iLength as worked out at the top: 3 gives long, 2
                ' gives knee and anything else gives short.
                If iLength = 3 Then
                    SymbolName = "StraightRibbingLong"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                ElseIf iLength = 2 Then
                    SymbolName = "StraightRibbingKnee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "StraightRibbingShort"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            ' ULength 3 draws an empire line and ULength 1 draws a waistline, and WaistFit 3 swaps
            ' in the straight version of either. Any other ULength draws no line, but the front
            ' darts are still added after the Select.
            Case "Tee Shirt"
                'EMPIRE LINE
                Select Case udtStyle.ULength
                    Case 3
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "StraightEmpireLine"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "EmpireWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 1
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "StraightWaistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "Waistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select

                ' Tee Shirt always gets front darts. Tank draws the same lines but no darts, and
                ' Sports Top gets darts only when FDarts is above 0.
                GetFrontDartsDrawing()
            Case "Tank"
                Select Case udtStyle.ULength
                    Case 3
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "StraightEmpireLine"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "EmpireWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 1
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "StraightWaistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "Waistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

            ' Sports Top always places its own body symbol. It gets front darts only when FDarts
            ' is above 0.
            Case "Sports Top"
                SymbolName = "SportsTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.FDarts > 0 Then
                    GetFrontDartsDrawing()
                End If

            ' Bike Shirt adds no body symbol, so its front is built only from the shared stages
            ' that follow.
            Case "Bike Shirt"
            ' Yoga Top gets a single crossover symbol. Later stages skip Yoga Top for side
            ' shaping, neckline, sleeves and the No Skirt hem shape.
            Case "Yoga Top"
                SymbolName = "CrossoverTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Panel Shirt"
                ' ULength 1 gives the full princess panel, and 2 or 3 give the mid panel. Any
                ' other value, 0 included, places two symbols: PrincessPanel followed by
                ' PrincessPanelShort.
                Select Case udtStyle.ULength
                    Case 1
                        SymbolName = "PrincessPanel"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2, 3

                        SymbolName = "MidPrincessPanel"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "PrincessPanel"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanelShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Hoodie places its own straight side seam here. The side-shaping stage below skips
            ' Hoodie, so this is the only side line it gets.
            Case "Hoodie"
                SymbolName = "Hoodie"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightSideseam"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Raglan Jacket"
                ' Neckline numbers map to raglan symbols: 3 and 29 give V neck, 2 scoop, 16 curved
                ' vee, 5 sweetheart and 6 square; anything else gives jewel. Unlike the leotard
                ' Raglan lists, 11 has no lapel case here, so it falls to jewel.
                Select Case udtStyle.FNeckline
                    Case 3, 29
                        SymbolName = "RaglanVNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "RaglanScoopNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 16
                        SymbolName = "RaglanCurvedVeeNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 5
                        SymbolName = "RaglanSweetheartNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 6
                        SymbolName = "RaglanSquareNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "RaglanJewelNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select


            Case "Dolman Jacket"
                ' Both symbols are placed, with Dolman added after Kimono at the same point.
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Classic, Leotard/Fitting Leotard and Bodysuit share the same leotard-style branches,
            ' prime line and dart cluster. They differ only in what follows: Leotard and Fitting
            ' Leotard add the leg style, and Bodysuit adds the pants.
            Case "Classic"
                ' TYPES OF LEOTARDS
                Select Case udtStyleText.LeotardStyle


                    ' The Classic leotard style adds no body symbol here, but it still gets the
                    ' dart cluster after the prime line.
                    Case "Classic"
                    Case "Halter"
                        ' Halter is drawn with the symbol named Jumper.
                        SymbolName = "Jumper"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Bandeau"
                        SymbolName = "Bandeau"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        ' FDarts 8 also places BandeauPrincess. Bandeau still gets the dart
                        ' cluster later whatever its FDarts value.
                        If udtStyle.FDarts = 8 Then
                            SymbolName = "BandeauPrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case "One Shoulder"
                        SymbolName = "OneShoulder"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Ballerina"
                        SymbolName = "CrissCrossNoDarts"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Spaghetti Strap"
                        ' Only FNeckline 2 (scoop) and 3 (V) have spaghetti strap symbols, so any
                        ' other neckline adds nothing here. The neckline stage also skips
                        ' Spaghetti Strap for Classic and Leotard, so such a garment gets no
                        ' neckline symbol at all.
                        Select Case udtStyle.FNeckline
                            Case 2
                                SymbolName = "SpaghettiScoopNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' UClosure 1 and 3 each add the closure symbol that matches the
                                ' neckline, followed by the neckline extension. Other closure
                                ' values add neither.
                                Select Case udtStyle.UClosure
                                    Case 1
                                        SymbolName = "SngSpaghettiScoop"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                    Case 3
                                        SymbolName = "ZipSpaghettiScoop"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                End Select

                            Case 3
                                SymbolName = "SpaghettiVNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyle.UClosure
                                    Case 1
                                        SymbolName = "SngSpaghettiVNeck"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                    Case 3
                                        SymbolName = "ZipSpaghettiVNeck"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                End Select

                        End Select

                    ' Uses the same neckline mapping as the Raglan Jacket, plus 11 for the lapel
                    ' neck.
                    Case "Raglan"
                        Select Case udtStyle.FNeckline
                            Case 3, 29
                                SymbolName = "RaglanVNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "RaglanScoopNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 16
                                SymbolName = "RaglanCurvedVeeNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "RaglanSweetheartNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 6
                                SymbolName = "RaglanSquareNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 11
                                SymbolName = "RaglanLapelNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "RaglanJewelNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case "Shoulder Drape"
                        ' SleeveLenOption 1 to 4 pick the short, elbow, medium or long drape. Any
                        ' other value adds no drape, but the lower side below is still drawn.
                        Select Case udtStyle.SleeveLenOption

                            Case 1
                                SymbolName = "ShoulderDrapeShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ShoulderDrapeElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ShoulderDrapeMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "ShoulderDrapeLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                        ' Fitted Straight
                        Select Case udtStyle.WaistFit

                            ' WaistFit 3 gives the straight lower side, and every other value, 0
                            ' included, gets the fitted one. Wherever WaistFit is tested in this
                            ' routine, the value 3 is what selects the straight variant.
                            Case 3
                                SymbolName = "StraightLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FittedLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select
                '  PRIME LINE
                Select Case udtStyle.ULength
                    ' This is the same empire line or waistline choice as for Tee Shirt and Tank.
                    ' It is placed for every Classic leotard style, after that style's own
                    ' symbols.
                    Case 3
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "StraightEmpireLine"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "EmpireWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 1
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "StraightWaistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "Waistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select

                ' Only Classic, Halter, Spaghetti Strap and Bandeau call the dart cluster. The
                ' other leotard styles get no front darts call here.
                Select Case udtStyleText.LeotardStyle
                    Case "Classic", "Halter", "Spaghetti Strap", "Bandeau"
                        'DART CLUSTER
                        Call GetFrontDartsDrawing()
                    Case Else

                End Select


            ' Fitting Leotard shares every branch with Leotard in this stage. Later stages still
            ' tell the two apart, because several lists name only Leotard.
            Case "Leotard", "Fitting Leotard"

                Select Case udtStyleText.LeotardStyle
                    Case "Classic"
                        'DART CLUSTER
                    Case "Halter"
                        SymbolName = "Jumper"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Bandeau"
                        SymbolName = "Bandeau"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.FDarts = 8 Then
                            SymbolName = "BandeauPrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case "One Shoulder"
                        SymbolName = "OneShoulder"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Ballerina"
                        SymbolName = "CrissCrossNoDarts"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case "Spaghetti Strap"
                        Select Case udtStyle.FNeckline
                            Case 2
                                SymbolName = "SpaghettiScoopNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Select Case udtStyle.UClosure
                                    Case 1
                                        SymbolName = "SngSpaghettiScoop"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                    Case 3
                                        SymbolName = "ZipSpaghettiScoop"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                End Select

                            Case 3
                                SymbolName = "SpaghettiVNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Select Case udtStyle.UClosure
                                    Case 1
                                        SymbolName = "SngSpaghettiVNeck"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                    Case 3
                                        SymbolName = "ZipSpaghettiVNeck"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                End Select

                        End Select


                    Case "Raglan"
                        Select Case udtStyle.FNeckline
                            Case 3, 29

                                SymbolName = "RaglanVNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "RaglanScoopNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 16

                                SymbolName = "RaglanCurvedVeeNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 5

                                SymbolName = "RaglanSweetheartNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 6

                                SymbolName = "RaglanSquareNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 11
                                SymbolName = "RaglanLapelNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "RaglanJewelNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case "Shoulder Drape"
                        Select Case udtStyle.SleeveLenOption

                            Case 1
                                SymbolName = "ShoulderDrapeShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ShoulderDrapeElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ShoulderDrapeMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "ShoulderDrapeLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                        Select Case udtStyle.WaistFit

                            Case 3
                                SymbolName = "StraightLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = "FittedLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

                '  PRIME LINE
                Select Case udtStyle.ULength
                    Case 3
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "StraightEmpireLine"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Else
                            SymbolName = "EmpireWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 1
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "StraightWaistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Else
                            SymbolName = "Waistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select

                Select Case udtStyleText.LeotardStyle
                    Case "Classic", "Halter", "Spaghetti Strap", "Bandeau"
                        'DART CLUSTER
                        Call GetFrontDartsDrawing()
                    Case Else

                End Select

                ' The leg style is drawn last in this branch, after the darts. Classic and
                ' Bodysuit never call it here.
                GetLeotardLegStyleDrawing()

            ' Bodysuit repeats the leotard branches and ends with the pants section in place of
            ' the leg style.
            Case "Bodysuit"
                Select Case udtStyleText.LeotardStyle
                    Case "Classic"
                        'DART CLUSTER
                    Case "Halter"
                        SymbolName = "Jumper"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Bandeau"
                        SymbolName = "Bandeau"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.FDarts = 8 Then
                            SymbolName = "BandeauPrincess"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case "One Shoulder"
                        SymbolName = "OneShoulder"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Ballerina"
                        SymbolName = "CrissCrossNoDarts"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case "Spaghetti Strap"
                        Select Case udtStyle.FNeckline
                            Case 2
                                SymbolName = "SpaghettiScoopNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Select Case udtStyle.UClosure
                                    Case 1
                                        SymbolName = "SngSpaghettiScoop"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                    Case 3
                                        SymbolName = "ZipSpaghettiScoop"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                End Select

                            Case 3
                                SymbolName = "SpaghettiVNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Select Case udtStyle.UClosure
                                    Case 1
                                        SymbolName = "SngSpaghettiVNeck"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                    Case 3
                                        SymbolName = "ZipSpaghettiVNeck"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Call GetNecklineExtensionDrawing()
                                End Select

                        End Select


                    Case "Raglan"
                        Select Case udtStyle.FNeckline
                            Case 3, 29

                                SymbolName = "RaglanVNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2

                                SymbolName = "RaglanScoopNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 16

                                SymbolName = "RaglanCurvedVeeNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 5

                                SymbolName = "RaglanSweetheartNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 6

                                SymbolName = "RaglanSquareNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 11
                                SymbolName = "RaglanLapelNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else

                                SymbolName = "RaglanJewelNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case "Shoulder Drape"
                        Select Case udtStyle.SleeveLenOption


                            Case 1
                                SymbolName = "ShoulderDrapeShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ShoulderDrapeElbow"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ShoulderDrapeMed"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "ShoulderDrapeLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                        Select Case udtStyle.WaistFit

                            Case 3
                                SymbolName = "StraightLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = "FittedLowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

                '  PRIME LINE
                Select Case udtStyle.ULength
                    Case 3
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "StraightEmpireLine"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Else
                            SymbolName = "EmpireWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 1
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "StraightWaistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Else
                            SymbolName = "Waistline"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select

                Select Case udtStyleText.LeotardStyle
                    Case "Classic", "Halter", "Spaghetti Strap", "Bandeau"
                        'DART CLUSTER
                        Call GetFrontDartsDrawing()
                    Case Else

                End Select

                ' The pants section comes after the darts, so it is the last body symbol placed
                ' for a Bodysuit.
                GetActivewearPantsDrawing()
        End Select

        ' SIDE SHAPPING
        Select Case udtStyle.StyleName
            ' The three one-piece styles get the fitted upper side symbol. Yoga Top, Hoodie and
            ' Sports Top get no side shaping. Every other style, Classic included, is left to
            ' GetSideShapeDrawing.
            Case "Leotard", "Bodysuit", "Fitting Leotard"
                SymbolName = "FittedUpperSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Yoga Top", "Hoodie", "Sports Top"
            Case Else
                Call GetSideShapeDrawing()


        End Select

        ' NECKLINE
        Select Case udtStyle.StyleName
            ' Fitting Leotard is not in this list, so it always takes GetNecklineDrawing from the
            ' outer Case Else, whatever its leotard style.
            Case "Classic", "Leotard", "Bodysuit"
                Select Case udtStyleText.LeotardStyle
                    ' Ballerina, One Shoulder and Shoulder Drape never call a neckline routine.
                    ' CollarStyle 12 adds the matching ruffle symbol and 22 the matching flounce
                    ' symbol; other collar values add no neckline symbol.
                    Case "Ballerina"
                        Select Case udtStyle.CollarStyle
                            Case 12

                                SymbolName = "CrissCrossRuffle"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 22
                                SymbolName = "CrissCrossFlounce"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case "One Shoulder"
                        Select Case udtStyle.CollarStyle
                            Case 12

                                SymbolName = "OneShoulderRuffle"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 22
                                SymbolName = "OneShoulderFlounce"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                    Case "Shoulder Drape"
                        Select Case udtStyle.CollarStyle
                            Case 12

                                SymbolName = "ShoulderDrapeRuffle"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 22
                                SymbolName = "ShoulderDrapeFlounce"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                    Case "Bandeau"

                        ' Bandeau can take both a closure symbol (UClosure 1 or 3) and a collar
                        ' trim (CollarStyle 12 or 22), and the two choices are independent of each
                        ' other.
                        Select Case udtStyle.UClosure
                            Case 1
                                SymbolName = "SngBandeau"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ZipBandeau"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        Select Case udtStyle.CollarStyle
                            Case 12

                                SymbolName = "BandeauRuffle"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 22
                                SymbolName = "BandeauFlounce"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case Else
                        Select Case udtStyle.StyleName
                            Case "Bodysuit"
                                ' jumpsuites
                                Select Case udtStyle.UClosure
                                    Case 1, 3
                                        Call GetNecklineDrawing()
                                    Case Else
                                        Call GetJumpsuitNecklineDrawing()
                                End Select

                            Case Else

                                Select Case udtStyleText.LeotardStyle
                                    ' Spaghetti Strap on Classic or Leotard skips the neckline
                                    ' routine, because its neckline symbols were already placed in
                                    ' the body stage.
                                    Case "Spaghetti Strap"
                                    Case Else
                                        Call GetNecklineDrawing()
                                End Select
                        End Select

                End Select


            ' Yoga Top, Hoodie and a style named Spaghetti Strap get no neckline. Every other
            ' style, Fitting Leotard included, uses GetNecklineDrawing.
            Case "Yoga Top", "Spaghetti Strap", "Hoodie"
            Case Else
                Call GetNecklineDrawing()


        End Select

        ' The skirt stage is keyed on LStyle. A value not listed below adds no skirt and does not
        ' call GetHemShapeDrawing.
        Select Case udtStyleText.LStyle

            Case "No Skirt"
                Select Case udtStyle.StyleName
                    ' No Skirt draws a hem shape for every style except these five.
                    Case "Yoga Top", "Bodysuit", "Leotard", "Sports Top", "Fitting Leotard"
                    Case Else
                        Call GetHemShapeDrawing()
                End Select


            Case "Classic"
                Select Case udtStyle.StyleName
                    ' For a Classic skirt, Leotard gets the leotard skirt and Bodysuit gets
                    ' nothing. Every other style, Fitting Leotard included, gets a hem shape.
                    Case "Leotard"
                        SymbolName = "LeotardSkirt"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case "Bodysuit"

                    Case Else
                        Call GetHemShapeDrawing()

                End Select

            Case "Gored"

                Select Case udtStyle.StyleName
                    ' A Gored Leotard places the skirt and then the princess seam. Every other
                    ' style gets the short princess seam followed by a hem shape.
                    Case "Leotard"
                        'skirt
                        SymbolName = "LeotardSkirt"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' princess
                        SymbolName = "PrincessLeotard"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "PrincessShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Call GetHemShapeDrawing()

                End Select

            Case "Gathered"
                ' ULength 3 selects the empire versions of the gathered skirt and anything else
                ' the short ones, with WaistFit 3 picking the straight one of each pair. None of
                ' the skirt cases from here on call GetHemShapeDrawing.
                Select Case udtStyle.ULength
                    Case 3
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "EmpireGatheredStraight"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "EmpireGatheredSkirt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case Else
                        If udtStyle.WaistFit = 3 Then
                            SymbolName = "GatheredStraight"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "GatheredSkirtShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

            Case "Flounced"
                ' Flounced, Handkerchief, Scarf Hem and Slash Waist each have just two symbols:
                ' WaistFit 3 picks the straight one, and every other value picks the short one.
                If udtStyle.WaistFit = 3 Then
                    SymbolName = "FlouncedStraight"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "FlounceShort"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Handkerchief"
                If udtStyle.WaistFit = 3 Then
                    SymbolName = "HandkerchiefStraight"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "HandkerchiefShort"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Scarf Hem"
                If udtStyle.WaistFit = 3 Then
                    SymbolName = "ScarfHemStraight"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "ScarfHemShort"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Slash Waist"
                If udtStyle.WaistFit = 3 Then
                    SymbolName = "SlashWaistStraight"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "SlashWaistShort"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

        End Select

        ' SLEEVES
        Select Case udtStyle.StyleName
            ' One Shoulder on Classic, Leotard or Bodysuit draws only the right sleeve. Fitting
            ' Leotard is not listed, so it takes the Case Else and gets GetSleeveDrawing even when
            ' it is One Shoulder.
            Case "Classic", "Leotard", "Bodysuit"
                Select Case udtStyleText.LeotardStyle
                    Case "One Shoulder"

                        If udtStyle.SleeveStyle > 0 Then
                            Call GetSleeveRightDrawing()
                        End If

                    Case Else
                        If udtStyle.SleeveStyle > 0 Then
                            Call GetSleeveDrawing()
                        End If

                End Select
            ' Yoga Top never gets a sleeve from this routine, whatever its SleeveStyle.
            Case "Yoga Top"

            Case Else
                ' SleeveStyle 0 means no sleeve call. Values 27 and 49, which skipped the arm
                ' pieces at the top, still reach the sleeve routines here because both are above
                ' 0.
                If udtStyle.SleeveStyle > 0 Then
                    Call GetSleeveDrawing()
                End If

        End Select

        ' Selection is cleared after the main stages and before the hemline treatment and pockets
        ' are added.
        gsDrawFrontCAD.DeSelectAll()

        ' A hemline treatment is drawn only for a value above 0. It runs after the skirt and hem
        ' stage, so its symbols follow those.
        If udtStyle.HemlineTreatment > 0 Then Call GetHemlineTreatmentDrawing()

        ' UPPER POCKETS
        If udtStyle.LPocket > 0 Or udtStyle.UPocket > 0 Then
            Call GetUpperPocketDrawing()
        End If

        ' The canvas is shown again only after every front symbol is placed, and it is then zoomed
        ' so that all of them fit the view.
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()
        ' The back drawing starts only after the front is finished and shown.
        GetActivewearBackDrawing()

    End Sub

End Module
