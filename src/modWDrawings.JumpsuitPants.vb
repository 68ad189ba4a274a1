' Places the lower-body line drawings of a jumpsuit onto the front pattern space, based on the
' current settings in udtStyle and udtSetting. The single routine first stores the pant length
' option in the shared iPantLength. It then works down through the style name, crotch cut, leg
' style, front darts and waist drop, calling PlaceDrawingSymbolBP once for each named symbol with
' the same placement point. Several branches can fire for one style, so a garment may get a side
' outline, a length symbol and a trouser or waist symbol together. It ends by adding the hemline
' and pocket drawings and clearing the selection on the front CAD control.
Partial Module modWDrawings
    'This Module will contains functions that places drawings on patternspace

#Region "PantLengthEvents"

    'This function displays the Jumpsuutfront - Pnatsfront - side - 
    'Back drawing. (ie pants hemline -crotch etc)
    'Does not deal with the specific pants patterns.
    Friend Sub GetJumpsuitPantsDrawing()
        'This function Puts the lines on the 
        Dim bPlacing2d As Point2d

        ' Stores the length option in the shared iPantLength, which every length branch below
        ' switches on. Values 1 to 5 mean shorts, bermuda, knee, capri and long, as the case
        ' comments show. Any other value places no length symbol in any branch.
        iPantLength = udtStyle.PantLenOption

        Dim CadLocal As CADEngine.NET.CADControl
        CadLocal = gsDrawFrontCAD

        ' Only "Classic", "Princess" and "Gathered" place pants symbols in this Select. Any other
        ' style name falls to the empty Case Else and gets no pants outline, though the pocket
        ' drawing and the deselect at the end still run.
        Select Case udtStyle.StyleName
            Case "Classic", "Princess"
                ' Classic and Princess, the only names that reach this point, match none of the
                ' listed names. So the Case Else runs and FittedLowerSide is placed as the side
                ' outline.
                Select Case udtStyle.StyleName
                    Case "Overalls", "Coveralls", "Straight Arm"
                    Case Else
                        PlaceDrawingSymbolBP("FittedLowerSide", bPlacing2d)
                End Select
                ' CrotchCut 1 to 3 choose a length symbol, and for capri and long the leg style
                ' picks the variant. For example, CrotchCut 1 with iPantLength 4 and PantLegStyle
                ' 5 places BootCutCapri. A leg style outside 1 to 5 adds nothing here.
                Select Case udtStyle.CrotchCut
                    Case 1, 2, 3
                        Select Case iPantLength
                            Case 1
                                PlaceDrawingSymbolBP("Shorts", bPlacing2d)
                            Case 2
                                PlaceDrawingSymbolBP("Bermuda", bPlacing2d)
                            Case 3
                                PlaceDrawingSymbolBP("Knee", bPlacing2d)
                            Case 4  'capri
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        PlaceDrawingSymbolBP("Capri", bPlacing2d)
                                    Case 1
                                        PlaceDrawingSymbolBP("SlimCapri", bPlacing2d)
                                    Case 3
                                        PlaceDrawingSymbolBP("FlaredCapri", bPlacing2d)
                                    Case 5
                                        PlaceDrawingSymbolBP("BootCutCapri", bPlacing2d)
                                    Case 4
                                        PlaceDrawingSymbolBP("StraightCapri", bPlacing2d)
                                    Case Else
                                End Select
                            Case 5      'long
                                ' Long slacks use the same leg style numbering as capri: 1 slim, 2
                                ' tapered, 3 flared, 4 straight, 5 boot cut.
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        PlaceDrawingSymbolBP("SlackTaperedLong", bPlacing2d)
                                    Case 1
                                        PlaceDrawingSymbolBP("SlackSlimLong", bPlacing2d)
                                    Case 3
                                        PlaceDrawingSymbolBP("SlackFlared", bPlacing2d)
                                    Case 4
                                        PlaceDrawingSymbolBP("SlackStraight", bPlacing2d)
                                    Case 5
                                        PlaceDrawingSymbolBP("SlackBootCut", bPlacing2d)
                                    Case Else
                                End Select
                        End Select
                End Select

                ' This Select runs after the one above, not in place of it. CrotchCut 2 therefore
                ' gets both a length symbol from the block above and a Trousers symbol here.
                ' CrotchCut 4 gets the crotch line plus a culottes symbol chosen by length.
                Select Case udtStyle.CrotchCut
                    Case 4  'culottes
                        PlaceDrawingSymbolBP("PantCrotch", bPlacing2d)
                        Select Case iPantLength
                            Case 1  'shorts
                                PlaceDrawingSymbolBP("CulottesShorts", bPlacing2d)
                            Case 2  'bermuda
                                PlaceDrawingSymbolBP("CulottesBermuda", bPlacing2d)
                            Case 3  'knee
                                PlaceDrawingSymbolBP("CulottesKnee", bPlacing2d)
                            Case 4  'capri
                                PlaceDrawingSymbolBP("CulottesCapri", bPlacing2d)
                            Case 5  'long
                                PlaceDrawingSymbolBP("Culottes", bPlacing2d)
                        End Select
                        'trouserstyle
                    Case 2  'trouser
                        Select Case iPantLength
                            Case 1
                                PlaceDrawingSymbolBP("TrousersShorts", bPlacing2d)
                            Case 2
                                PlaceDrawingSymbolBP("TrousersBermuda", bPlacing2d)
                            Case 3
                                PlaceDrawingSymbolBP("TrousersKnee", bPlacing2d)
                            Case 4  'capri
                                PlaceDrawingSymbolBP("TrousersCapri", bPlacing2d)
                            Case 5  'long
                                ' Leg styles 2 and 4 share the plain Trousers symbol. There is no
                                ' Case Else, so any other leg style places no long trouser symbol.
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4
                                        PlaceDrawingSymbolBP("Trousers", bPlacing2d)
                                    Case 1
                                        PlaceDrawingSymbolBP("TrouserSlim", bPlacing2d)
                                    Case 3
                                        PlaceDrawingSymbolBP("TrouserFlared", bPlacing2d)
                                    Case 5
                                        PlaceDrawingSymbolBP("TrouserBootCut", bPlacing2d)
                                End Select

                        End Select
                End Select

                ' The dart-cut trouser symbols are added only for Classic when ULength is 0 and
                ' FDarts is 8, 9, 12 or 13; Princess gets them from the block below.
                If udtStyle.ULength = 0 AndAlso udtStyle.StyleName <> "Princess" Then
                    ' Any FDarts value not listed adds no waist or trouser symbol here. The length
                    ' table below is the same one used for CrotchCut 2 above.
                    Select Case udtStyle.FDarts
                        Case 8, 9, 12, 13   '6 darts on the front pants, 3 on Skirt
                            'this might be an issue so we have to arrange for the drawing
                            'Princess Cut Trousers
                            If udtSetting.SsDrop > 0 Then
                                ' A positive SsDrop selects the hip-hugger waist symbol. A drop of
                                ' zero or less falls to the Else branch and selects the natural
                                ' waist.
                                PlaceDrawingSymbolBP("PrincessHipHugger", bPlacing2d)
                            Else
                                PlaceDrawingSymbolBP("PrincessWaist", bPlacing2d)
                            End If
                            Select Case iPantLength
                                Case 1
                                    PlaceDrawingSymbolBP("TrousersShorts", bPlacing2d)
                                Case 2
                                    PlaceDrawingSymbolBP("TrousersBermuda", bPlacing2d)
                                Case 3
                                    PlaceDrawingSymbolBP("TrousersKnee", bPlacing2d)
                                Case 4  'capri
                                    PlaceDrawingSymbolBP("TrousersCapri", bPlacing2d)
                                Case 5  'long
                                    Select Case udtStyle.PantLegStyle
                                        Case 2, 4
                                            PlaceDrawingSymbolBP("Trousers", bPlacing2d)
                                        Case 1
                                            PlaceDrawingSymbolBP("TrouserSlim", bPlacing2d)
                                        Case 3
                                            PlaceDrawingSymbolBP("TrouserFlared", bPlacing2d)
                                        Case 5
                                            PlaceDrawingSymbolBP("TrouserBootCut", bPlacing2d)
                                        Case Else
                                    End Select
                                Case Else

                            End Select
                        Case Else
                    End Select
                End If

                ' Princess always gets a waist symbol and a trouser length symbol, whatever its
                ' CrotchCut or darts, on top of anything the CrotchCut blocks above placed. For
                ' example, Princess with SsDrop 0 and iPantLength 3 adds PrincessWaist and
                ' TrousersKnee.
                If udtStyle.StyleName = "Princess" Then
                    If udtSetting.SsDrop > 0 Then
                        PlaceDrawingSymbolBP("PrincessHipHugger", bPlacing2d)
                    Else
                        PlaceDrawingSymbolBP("PrincessWaist", bPlacing2d)
                    End If
                    Select Case iPantLength
                        Case 1
                            PlaceDrawingSymbolBP("TrousersShorts", bPlacing2d)
                        Case 2
                            PlaceDrawingSymbolBP("TrousersBermuda", bPlacing2d)
                        Case 3
                            PlaceDrawingSymbolBP("TrousersKnee", bPlacing2d)
                        Case 4  'capri
                            PlaceDrawingSymbolBP("TrousersCapri", bPlacing2d)
                        Case 5  'long
                            Select Case udtStyle.PantLegStyle
                                Case 2, 4
                                    PlaceDrawingSymbolBP("Trousers", bPlacing2d)
                                Case 1
                                    PlaceDrawingSymbolBP("TrouserSlim", bPlacing2d)
                                Case 3
                                    PlaceDrawingSymbolBP("TrouserFlared", bPlacing2d)
                                Case 5
                                    PlaceDrawingSymbolBP("TrouserBootCut", bPlacing2d)
                                Case Else
                            End Select
                        Case Else

                    End Select
                End If

            ' Gathered ignores CrotchCut and leg style. It always places the crotch line, then one
            ' EmpirePegTop symbol chosen by length alone. A length outside 1 to 5 leaves only the
            ' crotch line.
            Case "Gathered"
                PlaceDrawingSymbolBP("PantCrotch", bPlacing2d)
                Select Case iPantLength
                    Case 1  'shorts
                        PlaceDrawingSymbolBP("EmpirePegTopShorts", bPlacing2d)
                    Case 2  'bermuda
                        PlaceDrawingSymbolBP("EmpirePegTopBermuda", bPlacing2d)
                    Case 3  'knee
                        PlaceDrawingSymbolBP("EmpirePegTopKnee", bPlacing2d)
                    Case 4  'capri
                        PlaceDrawingSymbolBP("EmpirePegTopCapri", bPlacing2d)
                    Case 5  'long
                        PlaceDrawingSymbolBP("EmpirePegTop", bPlacing2d)
                End Select
            Case Else
        End Select

        ' Hemline details depend on the style. Classic skips them for culottes (CrotchCut 4),
        ' Princess and Gathered always get them, and any other style name gets none.
        Select Case udtStyle.StyleName
            Case "Classic"
                'Places the the pants hemline details
                If udtStyle.CrotchCut <> 4 Then
                    GetPantsHemlineDrawing()
                End If

            Case "Princess", "Gathered"
                GetPantsHemlineDrawing()
            Case Else

        End Select
        ' Pockets are requested for every style name, including those that placed no pants symbols
        ' above.
        GetPantsPocketDrawing()
        ' Clearing the selection on the front CAD control means no placed symbol is left selected
        ' once this routine returns.
        gsDrawFrontCAD.DeSelectAll()
        CadLocal = Nothing
    End Sub

#End Region

End Module
