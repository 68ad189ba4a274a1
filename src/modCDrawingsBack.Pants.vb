' Builds the back-view drawing of a pants style by clearing the back CAD canvas and placing named
' symbols at dpP0. The choice of symbols depends on the style code, the length option, the leg
' style, the waist, the closure and the pocket settings. Steps run in a fixed order: base body and
' crotch pieces, leg length, hemline, darts, waist treatment, then pockets. The method reads and
' writes module-level state (udtStyle, udtStyleText, iLength, SymbolName, gsDrawBackCAD) rather
' than taking parameters. The canvas stays hidden while symbols are placed and is shown and zoomed
' only at the end.
Option Strict Off
Option Explicit On

Imports CADEngine
Imports CADEngine.PrimitiveTypes
Imports DevExpress.XtraRichEdit.Model
Imports CADEngine.EditingDialogs

Partial Module modCDrawingsBack

    ''' <summary>
    ''' Each step selects on its own, so one style can collect several overlapping symbols. For
    ''' example, P1110-C with length 4 and leg style 2 places both PanelPantCapri and Capri.
    ''' </summary>
    Public Sub GetCPantsBackDrawing()

        ' iLength is not declared here and stays set after the call. Only values 1 to 5 are
        ' matched by the length Selects below (shorts, Bermuda, knee, capri, long), so any other
        ' value places no length symbol at all.
        iLength = udtStyle.PantLenOption

        ' Hiding the canvas before clearing it means the partial drawing is never shown while
        ' symbols are added one by one. Clearing stops symbols from a previously drawn style from
        ' staying on the canvas.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        ' The first pass places the base body pieces for P1100–P1105. Styles not listed here get
        ' their base pieces in the second Select instead.
        Select Case udtStyle.StyleName
            ' These five get only side and crotch here. Their leg length symbol comes from the
            ' second Select, which also lists them.
            Case "P1100-C", "P1101-C", "P1103-C", "P1104-C", "P1111-C"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' P1102-C is absent from the second Select, so its length is decided only here.
            ' Lengths 1 to 3 add nothing beyond FittedLowerSide, and leg style is ignored.
            Case "P1102-C"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case iLength

                    Case 4
                        SymbolName = "Capri1102Back"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 5
                        SymbolName = "Pant1102Back"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' P1105-C takes hip-hugger curves and a yoke instead of FittedLowerSide and
            ' PantCrotch. Its length symbol is added in the second Select.
            Case "P1105-C"
                SymbolName = "HipHuggerHipCurve"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "HipHuggerPantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "JeansYoke"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' The second pass adds leg-length symbols, and for P1106 onward also the base pieces that
        ' the first Select skipped.
        Select Case udtStyle.StyleName
            Case "P1100-C", "P1101-C", "P1103-C", "P1104-C", "P1105-C", "P1111-C"

                ' For lengths 4 and 5 the PantLegStyle sub-Select must match 1 to 5. An unlisted
                ' leg style places no leg symbol. For example, length 5 with leg style 3 places
                ' SlackFlared.
                Select Case iLength

                    Case 1
                        SymbolName = "Shorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "Bermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "Knee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 4
                        Select Case udtStyle.PantLegStyle

                            Case 2
                                SymbolName = "Capri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 1
                                SymbolName = "SlimCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "FlaredCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 5
                                SymbolName = "BootCutCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "StraightCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case 5
                        Select Case udtStyle.PantLegStyle

                            Case 2
                                SymbolName = "SlackTaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 1
                                SymbolName = "SlackSlimLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "SlackFlared"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "SlackStraight"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 5
                                SymbolName = "SlackBootCut"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                End Select

            ' Culotte lengths ignore PantLegStyle. Length 4 always gives CulottesCapri, whatever
            ' the leg style.
            Case "P1106-C"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case iLength

                    Case 1
                        SymbolName = "CulottesShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "CulottesBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "CulottesKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 4
                        SymbolName = "CulottesCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 5
                        SymbolName = "Culottes"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' P1107-C ignores iLength and always draws the Bermuda length with its hem.
            Case "P1107-C"
                SymbolName = "Bermuda"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "BermudaHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' P1108-C draws a fixed set and has no length branch.
            Case "P1108-C"

                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "BootyShortsBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' P1109-C repeats the P1106-C culotte length mapping and adds the back wrap waist
            ' piece.
            Case "P1109-C"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "WrapPantsWaistBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case iLength

                    Case 1
                        SymbolName = "CulottesShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "CulottesBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "CulottesKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 4
                        SymbolName = "CulottesCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 5
                        SymbolName = "Culottes"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The panel style builds its own base and panel hip curve. Its panel leg symbols only
            ' tell leg style 1 (slim) apart from every other value.
            Case "P1110-C"
                SymbolName = "FittedLowerSide"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PanelHipCurve"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' For lengths 4 and 5, Case Else catches leg styles 2 to 5 and any unexpected
                ' value, so a panel leg symbol is placed for every length 1 to 5.
                Select Case iLength
                    Case 1
                        SymbolName = "PanelPantShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PanelPantBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "PanelPantKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        Select Case udtStyle.PantLegStyle
                            Case 1
                                SymbolName = "PanelPantSlimCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "PanelPantCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 5

                        Select Case udtStyle.PantLegStyle
                            Case 1
                                SymbolName = "PanelPantSlim"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "PanelPant"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                'Place Panel Hemline Lovvest Side
                If udtStyle.PantsHemline <> 5 Then

                    ' This adds the lower-side line under the panel unless PantsHemline is 5. At
                    ' lengths 4 and 5 only leg styles 1, 2 and 4 match, so leg styles 3 and 5 get
                    ' the panel symbol alone.
                    Select Case iLength


                        Case 1
                            SymbolName = "Shorts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "Bermuda"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "Knee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            Select Case udtStyle.PantLegStyle

                                Case 2
                                    SymbolName = "Capri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case 1
                                    SymbolName = "SlimCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "StraightCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                        Case 5
                            Select Case udtStyle.PantLegStyle

                                Case 2
                                    SymbolName = "SlackTaperedLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case 1
                                    SymbolName = "SlackSlimLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "SlackStraight"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                End If
            ' P1112-C places only the boxers back, but the later waist and pocket steps still
            ' apply to it.
            Case "P1112-C"
                SymbolName = "BoxersBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select

        'Draw back pants hemline.2/23/2019
        Select Case udtStyle.StyleName
            ' P1102, P1107, P1108, P1109 and P1112 are left out, so they never get the separate
            ' hemline drawing. Under Option Strict Off, And evaluates both comparisons, and the
            ' hemline is skipped when either CrotchCut is 4 or SkortPanel is True.
            Case "P1100-C", "P1101-C", "P1103-C", "P1104-C", "P1105-C", "P1106-C", "P1110-C", "P1111-C"
                'Only wrap pants(P1100-C & P1101-C) have skort panels, this panel shouldn't be drawn.
                If udtStyle.CrotchCut <> 4 And udtStyle.SkortPanel <> True Then
                    GetPantsBackHemlineDrawing()
                End If
        End Select

        Select Case udtStyle.StyleName
            ' Darts are drawn for these styles unless LWaist is 9. The 9 waist branch below
            ' instead places FacingWaist plus YokedWaist, or the hip-hugger facing for P1105-C or
            ' Hip Huggers.
            Case "P1100-C", "P1103-C", "P1104-C", "P1107-C", "P1106-C", "P1111-C"
                If udtStyle.LWaist <> 9 Then
                    GetPantBackDarts()
                End If
        End Select

        ' The waist symbol depends on LWaist for every style, including P1102-C and P1112-C. An
        ' LWaist value outside the listed cases places no waist symbol.
        Select Case udtStyle.LWaist

            Case 1, 6 To 8
                ' P1105-C with a skort panel falls through to the Else branch and gets ZipperWaist
                ' instead of the hip-hugger waist.
                If udtStyle.StyleName = "P1105-C" And udtStyle.SkortPanel <> True Then

                    SymbolName = "HipHuggerWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)


                    ' Closure 4 adds the fly-front extension that matches the hip-hugger
                    ' waistband.
                    If udtStyle.LClosure = 4 Then
                        SymbolName = "HipWaistbandFlyFront"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

                Else
                    ' Exit Select leaves the enclosing LWaist Select, not the If. For this style
                    ' name, drawing resumes at the pocket step with no waist symbol.
                    If udtStyle.StyleName = "Wrap Pants" Then

                        Exit Select
                    End If

                    SymbolName = "ZipperWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)


                    ' Closure 4 adds the fly front for the standard zipper waistband as well.
                    If udtStyle.LClosure = 4 Then
                        SymbolName = "WaistbandFlyFront"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                End If

            ' Facing waist: P1105-C gets the hip-hugger facing, and every other style gets the
            ' plain facing.
            Case 2
                If udtStyle.StyleName = "P1105-C" Then

                    SymbolName = "HipHuggerFacingWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "FacingWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

            ' Elastic waist codes 3 and 4 pick a symbol by style name. "Tap Pants" is an empty
            ' case, so it places nothing.
            Case 3, 4

                Select Case udtStyle.StyleName


                    Case "Stretch Yoke"
                        SymbolName = "StretchYoke"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case "Tap Pants"
                    Case "P1105-C", "Hip Huggers"
                        SymbolName = "HipHuggerElasticWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "ElasticWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ' Peg Top keeps the elastic waist but skips the gathers symbol.
                        If udtStyle.StyleName <> "Peg Top" Then
                            SymbolName = "ElasticGathers"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

            ' A high waist is drawn together with its facing.
            Case 5
                SymbolName = "HighWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FacingWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Code 9 also suppresses the darts step above, so this facing and yoke drawing is the
            ' only waist shaping for these styles.
            Case 9 'waistband
                If udtStyle.StyleName = "P1105-C" Or udtStyle.StyleName = "Hip Huggers" Then
                    SymbolName = "HipHuggerFacingWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "FacingWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "YokedWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            ' Codes 12 and 11 treat P1105-C and "Hip Huggers" the same. Every other style gets the
            ' standard zipper waist or facing.
            Case 12 'hip hugger
                If udtStyle.StyleName = "P1105-C" Or udtStyle.StyleName = "Hip Huggers" Then
                    SymbolName = "HipHuggerWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "ZipperWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case 11 'facing
                If udtStyle.StyleName = "P1105-C" Or udtStyle.StyleName = "Hip Huggers" Then
                    SymbolName = "HipHuggerFacingWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "FacingWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            ' Unlike codes 3 and 4, code 10 always adds gathers, with no style exceptions.
            Case 10 'elastic waist/drawstring
                SymbolName = "ElasticWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticGathers"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' P1102-C never gets back pockets. Other styles get them when either the upper or the
        ' lower pocket text is anything other than "No Pocket".
        Select Case udtStyle.StyleName
            Case "P1102-C"
            Case Else
                'Draw Pockets
                'draw only if user wants pockets
                If udtStyleText.UPocket <> "No Pocket" Or udtStyleText.LPocket <> "No Pocket" Then
                    GetPantsPocketBackDrawing()
                End If
        End Select


        ' These run only after all placements. The drawing is deselected, made visible again and
        ' zoomed to fit the full set of symbols.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()


    End Sub

End Module
