' Builds the back view of a skirt on the gsDrawBackCAD canvas by choosing named symbols from the
' current style settings and placing each one through PlaceBackDrawingSymbolBP at the shared point
' dpP0. The canvas is hidden and cleared, then layers are added in a fixed order: skirt body and
' hem, lower fitted side, yoke or panel decoration, back darts, closure, and waistband. After that
' the canvas is deselected, shown and zoomed. Every choice comes from module-level state:
' udtStyleText.LStyle and PanelStyle, udtStyle.HemlineSweep, LClosure and LWaist, and the length
' from GetDrawingLength. A length of 3 selects the Long symbol variants, and any other length
' selects the Knee variants.
Imports cyneRia.modGlobals
Imports cyneRia.modDeclarations
Imports cyneRia.modFunctionCalls
Imports cyneRia.modStructures
Imports cyneRia.modWDrawings
Partial Module modWDrawingsBack


    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads the shared style fields and writes to the
    ''' shared back canvas and SymbolName, so the style must be set before the call. Each call
    ''' replaces the previous drawing.
    ''' </summary>
    Friend Sub GetPMB06BackDrawing()

        ' Every length branch below tests only for the value 3. For example, a length of 2 or 4
        ' draws knee-length symbols.
        iLength = GetDrawingLength()

        ' The canvas stays hidden until all symbols are placed. Clearing first keeps symbols from
        ' an earlier call from piling up under the new ones.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        ' Skirt body layer. Only the styles listed in this block get a body symbol; any other
        ' LStyle continues without one.
        Select Case udtStyleText.LStyle

            ' For these styles the body depends on HemlineSweep. A value other than 1 or 2 places
            ' no body at all.
            Case "Double U Yoke", "Stained Glass Two", "Steeple", "Sunburst", "U Yoke with Pleat", "Yoked with Side Pleats", "X Yoke"

                Select Case udtStyle.HemlineSweep

                    ' The knee piece is placed for every length. For length 3 the long piece and
                    ' long hem are added on top of it rather than replacing it, so a long straight
                    ' skirt gets three symbols and a knee-length one gets two.
                    Case 1  ' Straight hemline

                        SymbolName = "StraightKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Select Case iLength

                            Case 3

                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "StraightLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "StraightKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select


                    ' Same layering as the straight case, using the flared symbols.
                    Case 2  ' Shaped hemline

                        SymbolName = "FlaredKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Select Case iLength

                            Case 3

                                SymbolName = "FlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

            ' These two styles always get the flared body, whatever HemlineSweep holds.
            Case "Inverted Yoke", "Stepped Panel"

                SymbolName = "FlaredKnee"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case iLength

                    Case 3

                        SymbolName = "FlaredLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FlaredLongHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else


                        SymbolName = "FlaredKneeHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

        End Select

        ' Place the Lower Fitted Side.
        Select Case udtStyleText.LStyle

            ' The fitted lower side is added for every style in this list, at any length or
            ' hemline. "Stained Glass One" is not listed, so it gets no fitted side here.
            Case "Double U Yoke", "Double Zig Zag Yoke", "Flared Hip Yoke", "Gathered Side", "Godet Insert", "Inverted Yoke", _
                 "Stained Glass Two", "Steeple", "Stepped Panel", "Sunburst", "U Yoke with Pleat", "Yoked with Godets", "Yoked with Side Pleats", _
                 "Yoked with Side Train", "X Yoke"

                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' Place the top torso elements.
        Select Case udtStyleText.LStyle

            ' Only the Pointed and Scalloped panel styles draw a yoke for this style. Any other
            ' PanelStyle value adds nothing in this block.
            Case "Double Zig Zag Yoke"

                Select Case udtStyleText.PanelStyle

                    Case "Pointed"

                        Select Case iLength
                            Case 3

                                SymbolName = "DecoDblPointedYokeLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "DecoDblPointedYokeKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case "Scalloped"

                        Select Case iLength
                            Case 3

                                SymbolName = "DecoDblScallopedYokeLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "DecoDblScallopedYokeKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

            ' Unlike the zig-zag and godet styles, this yoke ignores PanelStyle and varies only by
            ' length.
            Case "Flared Hip Yoke"

                Select Case iLength
                    Case 3

                        SymbolName = "FlaredHipYokeBackLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else

                        SymbolName = "FlaredHipYokeBackKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Gathered Side"

                Select Case iLength

                    Case 3

                        SymbolName = "GatheredSideLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else

                        SymbolName = "GatheredSideKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' A Scalloped panel gets scalloped godets, and every other PanelStyle value falls
            ' through to the pointed godets.
            Case "Godet Insert"

                Select Case udtStyleText.PanelStyle

                    Case "Scalloped"

                        Select Case iLength

                            Case 3

                                SymbolName = "DecoScallopedGodetLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "DecoScallopedGodetKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case Else

                        Select Case iLength

                            Case 3

                                SymbolName = "DecoPointedGodetLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "DecoPointedGodetKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select

            ' Placed once, with no length variant, on top of the flared body drawn earlier.
            Case "Inverted Yoke"

                SymbolName = "DecoInvertedYoke"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' This style gets no body or fitted side from the earlier blocks, so this symbol alone
            ' supplies its skirt shape.
            Case "Stained Glass One"

                Select Case iLength
                    Case 3

                        SymbolName = "PuzzleSkirtFittedBackLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else

                        SymbolName = "PuzzleSkirtFittedBackKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Stepped Panel"

                Select Case udtStyleText.PanelStyle

                    Case "Squared"

                        Select Case iLength
                            Case 3

                                SymbolName = "SteppedPanelSquaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "SteppedPanelSquaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    ' Any PanelStyle other than "Squared" is drawn scalloped.
                    Case Else

                        Select Case iLength
                            Case 3

                                SymbolName = "SteppedPanelScallopedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "SteppedPanelScallopedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

            Case "Yoked with Godets"

                Select Case udtStyleText.PanelStyle

                    Case "Scalloped"

                        Select Case iLength
                            Case 3

                                SymbolName = "YokedScallopedGodetsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "YokedScallopedGodetsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select


                    ' Any PanelStyle other than "Scalloped" is drawn with pointed godets.
                    Case Else

                        Select Case iLength

                            Case 3

                                SymbolName = "YokedPointedGodetsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "YokedPointedGodetsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                End Select

            ' The same short hem symbol is used for both lengths.
            Case "Yoked with Side Pleats"

                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case "Yoked with Side Train"

                Select Case iLength
                    Case 3

                        SymbolName = "YokedSideTrainLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else

                        SymbolName = "YokedSideTrainKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

        End Select

        ' Back darts are drawn only for these styles and only when HemlineSweep is not 2. For
        ' "Godet Insert" and "Yoked with Godets", this is the only place where HemlineSweep
        ' affects the drawing.
        Select Case udtStyleText.LStyle

            Case "Godet Insert", "Inverted Yoke", "Stained Glass Two", "Steeple", "Sunburst", "U Yoke with Pleat", "Yoked with Godets"

                If Not udtStyle.HemlineSweep = 2 Then
                    Call GetBackTorsoDartsDrawing(False, True)
                End If

        End Select


        ' Place the waistline and closure.
        Select Case udtStyle.LClosure

            ' With a back zipper, waist values 1, 6, 7 and 8 add a button waistband. The zip
            ' extension and its knee part are always placed, and the long part is added for length
            ' 3, layered like the skirt body.
            Case 4  'back zipper

                Select Case udtStyle.LWaist

                    Case 1, 6 To 8

                        SymbolName = "SngButtonWaistband"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

                SymbolName = "SkirtZipExtension"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "SkirtZipExtensionKnee"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case iLength

                    Case 3

                        SymbolName = "SkirtZipExtensionLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' A side zipper adds only the button, for the same waist values. No zip extension
            ' symbol is drawn, and any other LClosure value adds nothing in this block.
            Case 5  'Side zipper

                Select Case udtStyle.LWaist

                    Case 1, 6 To 8

                        SymbolName = "SideZipperButton"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

        End Select

        ' The waist symbol is chosen independently of the closure. LWaist values 5, 7, 8 or
        ' anything else get no waist symbol here, even though 7 and 8 may have received a button
        ' above.
        Select Case udtStyle.LWaist

            Case 1, 6  ' Regular, Hidden

                SymbolName = "ZipperWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case 2  'facing

                SymbolName = "FacingWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Both elastic options draw the same pair of symbols.
            Case 3, 4 ' Elastic and gathers, Elastic

                SymbolName = "ElasticWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "ElasticGathers"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' Deselecting before the canvas is shown keeps the last placed symbol from appearing
        ' selected. The zoom runs last so it covers everything placed above.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub


End Module
