' Builds the front view of a skirt drawing by layering named symbols onto the front CAD canvas at
' the point dpP0, then builds the matching back view. The one routine works in stages. It clears
' the canvas, then lays down the hem perimeter and, for most yoke and panel styles, a fitted lower
' side. It then adds the style's own panel symbol, followed by darts, closure, waist finish and
' pockets. Each symbol is chosen from the style text, the hemline sweep, the closure and waist
' codes and the drawing length. A length value of 3 selects the Long variants and every other
' value the Knee variants. Once the front is shown and zoomed, control passes to the back-view
' routine in modWDrawingsBack.
Partial Module modWDrawings

#Region "Global Variables for this Module"

#End Region

    Friend Sub GetPMB06Drawing()

        ' iLength is read once and drives every Long/Knee choice below. Only 3 picks a Long
        ' symbol; any other value, including 0 or an unexpected code, falls through to the Knee
        ' variant.
        iLength = modWDrawingsBack.GetDrawingLength
        ' The canvas stays hidden while it is cleared and refilled, and is shown again only after
        ' the last front symbol is placed. The canvas is cleared only here, so every symbol placed
        ' below belongs to the same front drawing.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()

        'first draw the basic style?  Perimeter?
        Select Case udtStyleText.LStyle

            ' Perimeter stage for four styles whose hem follows the chosen sweep. HemlineSweep 1
            ' draws straight outlines and 2 draws flared ones; any other sweep value draws no
            ' perimeter for these styles.
            Case "Stained Glass Two", "Steeple", "Sunburst", "U Yoke with Pleat"

                Select Case udtStyle.HemlineSweep
                    Case 1 'straight
                        '8/2/20
                        SymbolName = "StraightKnee"
                        ' The knee outline is always placed first. For length 3 the Long outline
                        ' and Long hem are added over it, otherwise only the knee hem follows. For
                        ' example, straight sweep at length 3 places StraightKnee, StraightLong
                        ' and StraightLongHem, three symbols in all.
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightLongHem"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightKneeHem"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2 'flared
                        ' Same layering as the straight case: FlaredKnee always, then either
                        ' FlaredLong plus FlaredLongHem for length 3 or FlaredKneeHem for any
                        ' other length.
                        SymbolName = "FlaredKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 3
                                SymbolName = "FlaredLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLongHem"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredKneeHem"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' These two styles always get the flared perimeter, whatever HemlineSweep holds.
            Case "Inverted Yoke", "Stepped Panel" 'these also have Hem template or pleated hem templates

                SymbolName = "FlaredKnee"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    Case 3
                        SymbolName = "FlaredLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredLongHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "FlaredKneeHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

        End Select

        Select Case udtStyleText.LStyle

            ' Second stage, the same FittedLowerSide symbol for fifteen styles. Stained Glass One
            ' is in neither this list nor the perimeter stage, so its outline comes only from its
            ' own symbol in the next stage.
            Case "Double U Yoke", "Double Zig Zag Yoke", "Flared Hip Yoke", "Gathered Side", "Godet Insert", _
                 "Inverted Yoke", "Stained Glass Two", "Steeple", "Stepped Panel", "Sunburst", _
                 "U Yoke with Pleat", "Yoked with Godets", "Yoked with Side Pleats", "Yoked with Side Train", "X Yoke"
                'straight skirt for all of these
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' Third stage places the style-specific panel symbol. Most styles pick exactly one of a
        ' Long/Knee pair. Stained Glass Two and Steeple instead layer a Long symbol over an
        ' always-present Knee one. A style not named here gets nothing in this stage.
        Select Case udtStyleText.LStyle

            Case "Double U Yoke"

                ' Only the exact text "Squared" selects the squared yoke; any other PanelStyle,
                ' including an empty one, gives the U-shaped yoke.
                Select Case udtStyleText.PanelStyle

                    Case "Squared"
                        Select Case iLength
                            Case 3
                                SymbolName = "DblSquaredYokeLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "DblSquaredYokeKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case Else
                        Select Case iLength
                            Case 3
                                SymbolName = "DblUYokeLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "DblUYokeKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            Case "Double Zig Zag Yoke"

                ' Only "Pointed" and "Scalloped" are handled, so any other PanelStyle leaves this
                ' style with no yoke symbol.
                Select Case udtStyleText.PanelStyle

                    Case "Pointed"
                        Select Case iLength
                            Case 3
                                SymbolName = "DecoDblPointedYokeLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "DecoDblPointedYokeKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case "Scalloped"
                        Select Case iLength
                            Case 3
                                SymbolName = "DecoDblScallopedYokeLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "DecoDblScallopedYokeKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            Case "Flared Hip Yoke"
                Select Case iLength
                    Case 3
                        SymbolName = "FlaredHipYokeLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "FlaredHipYokeKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Gathered Side"
                Select Case iLength
                    Case 3
                        SymbolName = "GatheredSideLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "GatheredSideKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select


            Case "Godet Insert"

                ' Only the exact text "Scalloped" gives scalloped godets; every other PanelStyle
                ' gives the pointed ones.
                Select Case udtStyleText.PanelStyle

                    Case "Scalloped"
                        Select Case iLength
                            Case 3
                                SymbolName = "DecoScallopedGodetLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "DecoScallopedGodetKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case Else
                        Select Case iLength
                            Case 3
                                SymbolName = "DecoPointedGodetLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "DecoPointedGodetKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select


            Case "Inverted Yoke"
                ' A single symbol is placed with no Long/Knee choice; length for this style shows
                ' only through its flared perimeter.
                SymbolName = "DecoInvertedYoke"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' With no perimeter and no fitted lower side, this puzzle symbol is the whole outline
            ' for this style before closure, waist and pockets are added.
            Case "Stained Glass One"
                Select Case iLength
                    Case 3
                        SymbolName = "PuzzleSkirtFittedLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "PuzzleSkirtFittedKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Stained Glass Two"
                ' The knee symbol is always drawn, and length 3 adds the Long symbol on top. This
                ' mirrors the perimeter layering rather than choosing between two variants.
                SymbolName = "StainedGlassTwoKnee"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    Case 3
                        SymbolName = "StainedGlassTwoLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Steeple"
                SymbolName = "DecoSteepleKnee"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    Case 3
                        SymbolName = "DecoSteepleLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Stepped Panel"
                ' "Squared" selects the squared stepped panel; any other PanelStyle falls back to
                ' the scalloped one.
                Select Case udtStyleText.PanelStyle

                    Case "Squared"
                        Select Case iLength
                            Case 3
                                SymbolName = "SteppedPanelSquaredLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SteppedPanelSquaredKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        Select Case iLength
                            Case 3
                                SymbolName = "SteppedPanelScallopedLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SteppedPanelScallopedKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            Case "Sunburst"
                Select Case iLength
                    Case 3
                        SymbolName = "SunburstLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SunburstKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "U Yoke with Pleat"
                Select Case iLength
                    Case 3
                        SymbolName = "UYokeLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "UYokeKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Yoked with Godets"
                ' "Scalloped" selects scalloped godets; anything else, including empty, gives
                ' pointed godets.
                Select Case udtStyleText.PanelStyle

                    Case "Scalloped"
                        Select Case iLength
                            Case 3
                                SymbolName = "YokedScallopedGodetsLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "YokedScallopedGodetsKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case Else
                        Select Case iLength
                            Case 3
                                SymbolName = "YokedPointedGodetsLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "YokedPointedGodetsKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            Case "Yoked with Side Pleats"
                Select Case iLength
                    Case 3
                        SymbolName = "YokedSidePleatsLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "YokedSidePleatsKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Yoked with Side Train"
                Select Case iLength
                    Case 3
                        SymbolName = "YokedSideTrainLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "YokedSideTrainKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "X Yoke"
                Select Case iLength
                    Case 3
                        SymbolName = "XYokeLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "XYokeKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

        End Select

        Select Case udtStyleText.LStyle

            ' Darts stage for four styles only; all other styles never reach the dart routine from
            ' here.
            Case "Godet Insert", "Inverted Yoke", "U Yoke with Pleat", "Yoked with Godets"

                ' Darts are drawn unless the sweep is 2. Inverted Yoke always gets a flared
                ' perimeter yet still follows this test, so with sweep 1 it gets darts over a
                ' flared outline.
                If udtStyle.HemlineSweep <> 2 Then GetFrontTorsoDartsDrawing(False, True)

        End Select

        ' Only closure code 5 adds a symbol here; every other closure code leaves the front
        ' without a side zipper.
        Select Case udtStyle.LClosure

            Case 5 'side zip.

                SymbolName = "SideZipper"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' Waist codes 1, 4 and 6 all place the same ZipperWaist symbol, and code 2 places
        ' FacingWaist. Any other waist code adds no waist finish to the front.
        Select Case udtStyle.LWaist

            Case 1 'zipper
                SymbolName = "ZipperWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case 4 'drawstring --- Check the Back Outline Drawing sub
                SymbolName = "ZipperWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case 6 'zipper
                SymbolName = "ZipperWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case 2 'facing

                SymbolName = "FacingWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' Pockets are added after all outline, panel, closure and waist symbols, so they are drawn
        ' over them.
        GetPantsPocketDrawing()

        ' The deselect result goes into the shared bReturnVal and is not checked here.
        bReturnVal = gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        ' Zooming after the canvas is shown fits the view to everything placed above.
        gsDrawFrontCAD.ZoomAllTool()

        ' The back view is built only after the front is complete, so one call to GetPMB06Drawing
        ' produces both views.
        modWDrawingsBack.GetPMB06BackDrawing()

    End Sub


End Module
