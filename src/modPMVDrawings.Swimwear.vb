' Builds the front sketch of a swimsuit on the gsDrawFrontCAD canvas by layering named symbols,
' then moves on to the back drawing. GetSwimwearDrawing clears the canvas and picks body symbols
' from the silhouette text and the style name. Numeric style codes for darts, length, neckline,
' waist fit and hemline sweep then add overlays, and the lower-style text adds lower-garment
' symbols. Each symbol is placed by assigning the shared SymbolName and calling
' PlaceDrawingSymbolBP with the same point dpP0. Leg, panty, neckline and back drawings are built
' by other methods of the module, and the back drawing is requested only after the front canvas
' has been zoomed and shown.
Partial Module modPMVDrawings

    'Place the swimwear symbols on the drawing.
    Friend Sub GetSwimwearDrawing()
        ' The canvas stays hidden while it is cleared and rebuilt. It is shown again only near the
        ' end, after every symbol has been placed and the view zoomed.
        gsDrawFrontCAD.Visible = False
        ' Clearing first makes the symbol layering below start from an empty front drawing for
        ' each style.
        gsDrawFrontCAD.ClearDrawing()

        'Check Silhouette
        Select Case udtStyleText.Silhouette
            'Maillot
            Case "Maillot"
                ' For a maillot, the style name picks the body symbol. Names are compared as whole
                ' strings, so a style name not listed here places no body symbol, but the length
                ' check and the leotard leg step below still run.
                Select Case udtStyle.StyleName
                    ' Three style names share this branch. Dart code 0 gives the plain tank and
                    ' dart code 1 the princess tank. Any other dart code places no body symbol at
                    ' all.
                    Case "W1100-W", "W1100-C", "Fitting Swimsuit"
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'No Dart
                            Case 0
                                'Place MaillotTank Symbol
                                SymbolName = "MaillotTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            'Dart
                            Case 1
                                'Place MaillotPrincessTank Symbol
                                SymbolName = "MaillotPrincessTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                'Check Length
                                Select Case udtStyle.ULength
                                    ' EmpirePrincess is layered over the princess tank only for
                                    ' length codes 0 and 1. Example: FDarts 1 and ULength 1 place
                                    ' MaillotPrincessTank, then EmpirePrincess, and later
                                    ' Waistline from the length check below. ULength 3 skips
                                    ' EmpirePrincess and gets Empireline instead.
                                    Case 0, 1
                                        'Place EmpirePrincess Symbol
                                        SymbolName = "EmpirePrincess"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' Bandeau always places its body symbol first, and the princess overlay is
                    ' added only for dart code 1. With dart code 0 the bandeau body stands alone,
                    ' and with dart code 1 the same length 0 or 1 rule adds EmpirePrincess.
                    Case "Bandeau"
                        'Place MaillotBandeau Symbol
                        SymbolName = "MaillotBandeau"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'Dart
                            Case 1
                                'Place BandeauPrincess Symbol
                                SymbolName = "BandeauPrincess"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                'Check Length
                                Select Case udtStyle.ULength
                                    Case 0, 1
                                        'Place EmpirePrincess Symbol
                                        SymbolName = "EmpirePrincess"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' Halter repeats the W1100 branch exactly, placing the same tank symbols under
                    ' the same dart and length rules.
                    Case "Halter"
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'No Dart
                            Case 0
                                'Place MaillotTank Symbol
                                SymbolName = "MaillotTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            'Dart
                            Case 1
                                'Place MaillotPrincessTank Symbol
                                SymbolName = "MaillotPrincessTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                'Check Length
                                Select Case udtStyle.ULength
                                    Case 0, 1
                                        'Place EmpirePrincess Symbol
                                        SymbolName = "EmpirePrincess"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' Plunge, Inset Bra Top, One Shoulder, Cut Out and Ballerina each place one
                    ' fixed symbol. Dart and neckline codes add no overlay for them, though the
                    ' maillot length check below still applies.
                    Case "Plunge"
                        'Place MaillotPlunge Symbol
                        SymbolName = "MaillotPlunge"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Inset Bra Top"
                        'Place MaillotInsetBra Symbol
                        SymbolName = "MaillotInsetBra"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "One Shoulder"
                        'Place MaillotOneShoulder Symbol
                        SymbolName = "MaillotOneShoulder"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Cut Out"
                        'Place MaillotCutOut Symbol
                        SymbolName = "MaillotCutOut"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Ballerina"
                        'Place MaillotBallerina Symbol
                        SymbolName = "MaillotBallerina"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Spaghetti Strap makes two independent checks. Neckline codes 2 and 3 add an
                    ' off-shoulder body symbol, and dart code 1 adds the princess overlay. Any
                    ' other neckline code places no body symbol, but the dart check still runs, so
                    ' the overlay can appear on its own.
                    Case "Spaghetti Strap"
                        'Check Neckline
                        Select Case udtStyle.FNeckline
                            'Offshoulder Scoop
                            Case 2
                                SymbolName = "MaillotOffShoulderScoop"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            'Offshoulder VNeck
                            Case 3
                                SymbolName = "MaillotOffShoulderVNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'Dart
                            Case 1
                                'Place SpaghettiPrincess Symbol
                                SymbolName = "SpaghettiPrincess"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                'Check Length
                                Select Case udtStyle.ULength
                                    Case 0, 1
                                        'Place EmpirePrincess Symbol
                                        SymbolName = "EmpirePrincess"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select

                'Check Length
                Select Case udtStyle.ULength
                    'Empireline
                    Case 3
                        'Place Empireline Symbol
                        SymbolName = "Empireline"
                        ' This length check runs for every maillot, whichever style name matched.
                        ' Length code 3 adds Empireline, code 1 adds Waistline, and any other code
                        ' adds nothing here.
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    'Waistline
                    Case 1
                        'Place Waistline Symbol
                        SymbolName = "Waistline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                'Get Leotard Leg Style
                GetLeotardLegStyleDrawing()
            'Bikini
            Case "Bikini"
                ' Bikini tops have no length overlays. The style name alone picks the symbols,
                ' with dart and neckline codes adding to some of them. After the top, the panty
                ' drawing is requested for every bikini, even one whose style name matched
                ' nothing.
                Select Case udtStyle.StyleName
                    Case "Tank"
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'No Dart
                            Case 0
                                'Place BikiniTank Symbol
                                SymbolName = "BikiniTank"
                                ' Dart code 0 gives the plain bikini tank and code 1 the princess
                                ' version. Any other dart code places nothing for this style.
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            'Dart
                            Case 1
                                'Place BikiniPrincessTank Symbol
                                SymbolName = "BikiniPrincessTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Bikini Bandeau reuses the tankini bandeau body and always adds the
                    ' off-shoulder back symbol. Dart code 1 then adds the princess overlay, and no
                    ' length check follows.
                    Case "Bandeau"
                        'Place TankiniBandeau Symbol
                        SymbolName = "TankiniBandeau"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        'Place Bikini OffShoulder Back Symbol
                        SymbolName = "BikiniOffShoulderBack"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'Dart
                            Case 1
                                'Place BandeauPrincess Symbol
                                SymbolName = "BandeauPrincess"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Halter places the same symbols as the bikini Tank branch under the same dart
                    ' rule.
                    Case "Halter"
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'No Dart
                            Case 0
                                'Place BikiniTank Symbol
                                SymbolName = "BikiniTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            'Dart
                            Case 1
                                'Place BikiniPrincessTank Symbol
                                SymbolName = "BikiniPrincessTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "One Shoulder"
                        'Place BikiniOneShoulder Symbol
                        SymbolName = "BikiniOneShoulder"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Both of these style names map to the string bikini symbol, with no overlays.
                    Case "W1102-W", "W1102-C"
                        'Place BikiniString Symbol
                        SymbolName = "BikiniString"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Gathered Band"
                        'Place GatheredBand Symbol
                        SymbolName = "GatheredBand"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Horizontal Bra"
                        'Place BikiniHorizontal Symbol
                        SymbolName = "BikiniHorizontal"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Seamless"
                        'Place BikiniSeamless Symbol
                        SymbolName = "BikiniSeamless"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' As with the maillot, neckline and dart are checked separately. Neckline code
                    ' 2 or 3 picks the off-shoulder body, and dart code 1 adds the off-shoulder
                    ' princess overlay, which is a different overlay from the maillot's
                    ' SpaghettiPrincess.
                    Case "Spaghetti Strap"
                        'Check Neckline
                        Select Case udtStyle.FNeckline
                            'Offshoulder Scoop
                            Case 2
                                SymbolName = "BikiniOffShoulderScoop"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            'Offshoulder VNeck
                            Case 3
                                SymbolName = "BikiniOffShoulderVNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'Dart
                            Case 1
                                'Place BikiniPrincessOffShld Symbol
                                SymbolName = "BikiniPrincessOffShld"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                'Get Swimwear Panty
                GetSwimwearPantyDrawing()
            'Tankini
            Case "Tankini"
                ' Tankini tops follow the maillot pattern of body symbol plus dart and length
                ' overlays. They also get a princess short check, their own length symbols, and an
                ' upper-side step driven by the lower style that may request the panty.
                Select Case udtStyle.StyleName
                    Case "Tank"
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'No Dart
                            Case 0
                                'Place TankiniTank Symbol
                                SymbolName = "TankiniTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            'Dart
                            Case 1
                                'Place TankiniPrincessTank Symbol
                                SymbolName = "TankiniPrincessTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                'Check Length
                                Select Case udtStyle.ULength
                                    ' As in the maillot, EmpirePrincess goes over the princess
                                    ' tank only for length codes 0 and 1.
                                    Case 0, 1
                                        'Place EmpirePrincess Symbol
                                        SymbolName = "EmpirePrincess"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case "Bandeau"
                        'Place TankiniBandeau Symbol
                        SymbolName = "TankiniBandeau"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'Dart
                            Case 1
                                'Place BandeauPrincess Symbol
                                SymbolName = "BandeauPrincess"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                'Check Length
                                Select Case udtStyle.ULength
                                    Case 0, 1
                                        'Place EmpirePrincess Symbol
                                        SymbolName = "EmpirePrincess"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' The W1101 style names repeat the tankini Tank branch symbol for symbol.
                    Case "W1101-W", "W1101-C"
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'No Dart
                            Case 0
                                'Place TankiniTank Symbol
                                SymbolName = "TankiniTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            'Dart
                            Case 1
                                'Place TankiniPrincessTank Symbol
                                SymbolName = "TankiniPrincessTank"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                'Check Length
                                Select Case udtStyle.ULength
                                    Case 0, 1
                                        'Place EmpirePrincess Symbol
                                        SymbolName = "EmpirePrincess"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case "Inset Bra Top"
                        'Place TankiniInsetBra Symbol
                        SymbolName = "TankiniInsetBra"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "One Shoulder"
                        'Place TankiniOneShoulder Symbol
                        SymbolName = "TankiniOneShoulder"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Ballerina picks its symbol by waist fit instead of darts. Waist fit 3 gives
                    ' the straight version, and every other value gives the fitted version, so
                    ' this branch always places exactly one symbol.
                    Case "Ballerina"
                        'Check Waist Fit
                        Select Case udtStyle.WaistFit
                            'Straight
                            Case 3
                                'Place TankiniBallerinaStraightSymbol
                                SymbolName = "TankiniBallerinaStraight"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                'Place TankiniBallerinaFittedSymbol
                                SymbolName = "TankiniBallerinaFitted"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Tankini Spaghetti Strap mirrors the maillot branch with tankini body
                    ' symbols. The SpaghettiPrincess overlay and its length 0 or 1 EmpirePrincess
                    ' rule are shared with the maillot.
                    Case "Spaghetti Strap"
                        'Check Neckline
                        Select Case udtStyle.FNeckline
                            'Offshoulder Scoop
                            Case 2
                                SymbolName = "TankiniOffShoulderScoop"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            'Offshoulder VNeck
                            Case 3
                                SymbolName = "TankiniOffShoulderVNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        'Check Dart
                        Select Case udtStyle.FDarts
                            'Dart
                            Case 1
                                'Place SpaghettiPrincess Symbol
                                SymbolName = "SpaghettiPrincess"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                'Check Length
                                Select Case udtStyle.ULength
                                    Case 0, 1
                                        'Place EmpirePrincess Symbol
                                        SymbolName = "EmpirePrincess"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select

                'Check for Princess Short Symbol
                If udtStyle.FDarts = 1 And udtStyle.ULength = 0 Then
                    'Place PrincessShort Symbol
                    SymbolName = "PrincessShort"
                    ' PrincessShort is added for every tankini with dart code 1 and length code 0,
                    ' whatever the style name matched. Both comparisons are evaluated, because And
                    ' does not short-circuit, but neither has side effects.
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

                'Check Length
                Select Case udtStyle.ULength
                    'Waistline
                    Case 1
                        'Place Waistline Symbol
                        SymbolName = "Waistline"
                        ' Tankini uses the same two length codes as the maillot: 1 adds Waistline
                        ' and 3 adds Empireline. Example: FDarts 1 and ULength 1 on the Tank style
                        ' place TankiniPrincessTank, EmpirePrincess and Waistline, but not
                        ' PrincessShort, which needs length 0.
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    'Empireline
                    Case 3
                        'Place Empireline Symbol
                        SymbolName = "Empireline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                ' The lower style is read here for the tankini's upper side, and read again after
                ' the silhouette switch for its lower side. So one tankini lower style can place
                ' symbols in both places. Midriff, Gathered and Slash Waist request the panty, and
                ' Classic does not.
                Select Case udtStyleText.LStyle
                    Case "Midriff"
                        'Place Waistline Symbol
                        SymbolName = "Waistline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        'Place FittedUpperSide Symbol
                        SymbolName = "FittedUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        'Get Swimwear Panty
                        GetSwimwearPantyDrawing()
                    ' Example: a tankini with lower style Classic and waist fit 3 gets HipCut and
                    ' FittedUpperSide here. It then gets StraightSide from the lower-style switch
                    ' below, and no panty.
                    Case "Classic"
                        'Place HipCut Symbol
                        SymbolName = "HipCut"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        'Place FittedUpperSide Symbol
                        SymbolName = "FittedUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Gathered and Slash Waist place the same upper-side symbol. They differ only
                    ' in the skirt symbol chosen by the lower-style switch below.
                    Case "Gathered"
                        'Place EmpireUpperSide Symbol
                        SymbolName = "EmpireUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        'Get Swimwear Panty
                        GetSwimwearPantyDrawing()
                    Case "Slash Waist"
                        'Place EmpireUpperSide Symbol
                        SymbolName = "EmpireUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        'Get Swimwear Panty
                        GetSwimwearPantyDrawing()
                End Select

        End Select


        ' This lower-style switch sits outside the silhouette switch, so it runs for every
        ' silhouette, including ones that matched no case above. A lower style not listed here,
        ' such as Midriff, places nothing in this step.
        Select Case udtStyleText.LStyle
            'Classic
            Case "Classic"
                'Check Waist Fit
                Select Case udtStyle.WaistFit
                    'Straight
                    Case 3
                        'Place StraightSide Symbol
                        SymbolName = "StraightSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Any waist fit other than 3 gets the fitted lower side, matching the
                    ' straight-or-fitted rule used for the tankini Ballerina.
                    Case Else
                        'Place FittedLowerSide Symbol
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            'Gored
            Case "Gored"
                'Check Hemline Sweep
                Select Case udtStyle.HemlineSweep
                    'No Hemline Sweep
                    Case 2

                    ' Hemline sweep code 2 places nothing for Gored, and every other code places
                    ' the full set below. Length code 3 adds EmpirePrincess first. FittedLowerSide
                    ' and PrincessShort are then placed for any length.
                    Case Else
                        'Check Length
                        Select Case udtStyle.ULength
                            Case 3
                                'Place EmpirePrincess Symbol
                                SymbolName = "EmpirePrincess"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        'Place FittedLowerSide Symbol
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        'Place PrincessShort Symbol
                        SymbolName = "PrincessShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            'Gathered
            Case "Gathered"
                'Check Length
                Select Case udtStyle.ULength
                    'Empireline
                    Case 3
                        'Place EmpireGatheredSkirt Symbol
                        SymbolName = "EmpireGatheredSkirt"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Length code 3 uses the empire gathered skirt, and every other length uses
                    ' the short gathered skirt.
                    Case Else
                        'Place GatheredSkirtShort Symbol
                        SymbolName = "GatheredSkirtShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            'Flounced
            Case "Flounced"
                'Place FlounceShort Symbol
                SymbolName = "FlounceShort"
                ' Flounced, Handkerchief and Scarf Hem each place one short symbol, with no check
                ' on length, waist fit or hemline sweep.
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            'Handkerchief
            Case "Handkerchief"
                'Place HandkerchiefShort Symbol
                SymbolName = "HandkerchiefShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            'Scarf Hem
            Case "Scarf Hem"
                'Place ScarfHemShort Symbol
                SymbolName = "ScarfHemShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            'Slash Waist
            Case "Slash Waist"
                'Check Length
                Select Case udtStyle.ULength
                    'Empireline
                    Case 3
                        'Place EmpireSlashWaist Symbol
                        SymbolName = "EmpireSlashWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Slash Waist follows the same rule as Gathered: length code 3 gives the
                    ' empire version, and every other length gives the short one.
                    Case Else
                        'Place SlashWaistShort Symbol
                        SymbolName = "SlashWaistShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select


        'Get neckline motif if necessary.
        Select Case udtStyle.StyleName
            ' Only the W1100 and W1101 style names, in both their -W and -C forms, add a neckline
            ' drawing. This check ignores the silhouette, so it runs after every symbol placed
            ' above, and all other style names get no neckline drawing here.
            Case "W1100-W", "W1101-W", "W1100-C", "W1101-C"
                'Get Swimwear Neckline
                GetSwimwearNecklineDrawing()
            Case Else
                'Do nothing.
        End Select

        ' Selection is cleared before zooming, so the finished front drawing has no symbol
        ' selected.
        gsDrawFrontCAD.DeSelectAll()
        ' The view is zoomed to fit all placed symbols while the canvas is still hidden.
        gsDrawFrontCAD.ZoomAllTool()

        'Activate drawing area.
        gsDrawFrontCAD.Visible = True
        ' The zoom is repeated once the canvas is visible. The back drawing is requested only
        ' after this point, so the front drawing is complete and shown before the back one is
        ' built.
        gsDrawFrontCAD.ZoomAllTool()

        'Get Swimwear Back Drawing
        GetSwimwearBackDrawing()

    End Sub


End Module
