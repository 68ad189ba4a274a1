' Builds the front-view pants drawing by clearing the front CAD surface and stacking named symbols
' onto it. Each symbol is chosen from fields of the shared style records, mainly the style name,
' the length option, the leg style, the waist type and the closure. The sections run in a fixed
' order: side and crotch outline, then length and leg, then hemline, front darts, sailor variants,
' and waist and closure. The pocket helper runs next, then the surface is shown and zoomed. Each
' symbol goes through PlaceDrawingSymbolBP with the same unassigned point, and the back drawing is
' built once the front is complete.
Partial Module modWDrawings

    ''' <summary>
    ''' Reads udtStyle, udtStyleText, gsDrawFrontCAD and the module-level iLength, all of which live
    ''' outside this routine. Style names are matched exactly against literals. A style name listed
    ''' in no section still gets the waist symbols keyed on LWaist, plus pockets and the back
    ''' drawing.
    ''' </summary>
    Friend Sub GetPantsDrawing()
        ' Never assigned in this routine, so every placement call receives the same value. Any
        ' difference in where symbols land cannot come from this argument.
        Dim udtPoint As Point2d
        ' Reused as scratch for each placement; only the value set just before each call matters.
        Dim sSymbolName As String

        ' iLength is module-level, not local, and the branches below treat it as 1 shorts, 2
        ' bermuda, 3 knee, 4 capri, 5 full length. Any other value places no length symbol in any
        ' section.
        iLength = udtStyle.PantLenOption

        With gsDrawFrontCAD
            ' The surface stays hidden until every section and the pocket helper have run, and is
            ' made visible again only near the end of the With block.
            gsDrawFrontCAD.Visible = False
            ' Everything after this only adds symbols, so without the clear the previous garment's
            ' symbols would remain under the new ones.
            .ClearDrawing()

            '<------ Place Pant Side symbol(s) ------>
            Select Case udtStyle.StyleName
                ' Fitted styles get the plain side outline plus crotch. P1107, P1108, P1109 and
                ' P1110 are not matched here: P1107, P1108 and P1110 place their side pieces in
                ' the next section, and P1109 gets no side or crotch symbol at all.
                Case "P1100-W", "P1101-W", "P1103-W", "P1104-W", "P1106-W", "P1111-W"
                    sSymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    sSymbolName = "PantCrotch"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                ' P1102 gets no crotch symbol, and only lengths 4 and 5 add a style-specific
                ' overlay here. P1102 is absent from the length section, so lengths 1 to 3 show
                ' only the side outline before the hemline.
                Case "P1102-W"
                    sSymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    Select Case iLength
                        Case 4
                            sSymbolName = "Capri1102"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 5
                            sSymbolName = "Pant1102"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                    End Select
                ' P1105 swaps in hip-hugger outline pieces in place of the fitted side and crotch.
                ' It still takes its length symbols from the shared list in the next section.
                Case "P1105-W"
                    sSymbolName = "HipHuggerHipCurve"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    sSymbolName = "HipHuggerPantCrotch"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
            End Select


            '<------ Place Pant Length and Leg style symbol(s) ------>
            Select Case udtStyle.StyleName
                ' Shared length list for the standard styles. For capri and full length the leg
                ' style 1 to 5 picks the variant, and a leg style outside 1 to 5 adds nothing for
                ' those lengths.
                Case "P1100-W", "P1101-W", "P1103-W", "P1104-W", "P1105-W", "P1111-W"
                    Select Case iLength
                        Case 1
                            sSymbolName = "Shorts"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 2
                            sSymbolName = "Bermuda"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 3
                            sSymbolName = "Knee"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 4
                            ' Case order does not matter here because each value matches exactly
                            ' one case. For example, iLength 4 with PantLegStyle 3 places only
                            ' FlaredCapri.
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    sSymbolName = "Capri"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 1
                                    sSymbolName = "SlimCapri"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 3
                                    sSymbolName = "FlaredCapri"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 5
                                    sSymbolName = "BootCutCapri"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 4
                                    sSymbolName = "StraightCapri"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    sSymbolName = "SlackTaperedLong"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 1
                                    sSymbolName = "SlackSlimLong"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 3
                                    sSymbolName = "SlackFlared"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 4
                                    sSymbolName = "SlackStraight"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 5
                                    sSymbolName = "SlackBootCut"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select
                    End Select
                ' P1106 always gets SlackStraight and PrincessWaist whatever the length, and then
                ' a trouser-specific length overlay on top of them.
                Case "P1106-W"
                    sSymbolName = "SlackStraight"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    sSymbolName = "PrincessWaist"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    Select Case iLength
                        Case 1
                            sSymbolName = "TrousersShorts"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 2
                            sSymbolName = "TrousersBermuda"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 3
                            sSymbolName = "TrousersKnee"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 4
                            sSymbolName = "TrousersCapri"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                ' Leg styles 2 and 4 share one full-length trouser symbol, so the
                                ' drawing does not distinguish them for this style.
                                Case 2, 4
                                    sSymbolName = "Trousers"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 1
                                    sSymbolName = "TrouserSlim"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 3
                                    sSymbolName = "TrouserFlared"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 5
                                    sSymbolName = "TrouserBootCut"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select
                    End Select
                ' The skort picks its front shape from the text record rather than a numeric
                ' option and ignores iLength entirely. A shape string not listed adds nothing
                ' beyond the side outline.
                Case "P1107-W"
                    sSymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    Select Case udtStyleText.SkirtWrapShape
                        Case "Straight"
                            sSymbolName = "StraightSkort"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case "Diagonal"
                            sSymbolName = "DiagonalSkort"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case "Round Front"
                            sSymbolName = "RoundedSkort"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case "Scalloped"
                            sSymbolName = "ScallopedSkort"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case "Curved"
                            sSymbolName = "CurvedSkort"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case "Petal"
                            sSymbolName = "PetalSkort"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                    End Select
                ' This style places a fixed set of four symbols with no dependence on length or
                ' leg style.
                Case "P1108-W"
                    sSymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    sSymbolName = "PantCrotch"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    sSymbolName = "Briefs"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    sSymbolName = "WrapShorts"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                ' The wrap style places only a length symbol. It is also excluded from the hemline
                ' and dart sections, so the length symbol is all this section adds for it.
                Case "P1109-W"
                    Select Case iLength
                        Case 1
                            sSymbolName = "WrapPantsShort"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 2
                            sSymbolName = "WrapPantsBermuda"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 3
                            sSymbolName = "WrapPantsKnee"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 4
                            sSymbolName = "WrapPantsCapri"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 5
                            sSymbolName = "WrapPants"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                    End Select
                ' The panel style stacks side, crotch and hip curve, then a panel-specific length
                ' symbol. Leg style 1 selects the slim variant, and every other leg style falls to
                ' the default panel symbol.
                Case "P1110-W"
                    sSymbolName = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    sSymbolName = "PantCrotch"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    sSymbolName = "PanelHipCurve"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    Select Case iLength
                        Case 1
                            sSymbolName = "PanelPantShorts"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 2
                            sSymbolName = "PanelPantBermuda"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 3
                            sSymbolName = "PanelPantKnee"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 4
                            Select Case udtStyle.PantLegStyle
                                Case 1
                                    sSymbolName = "PanelPantSlimCapri"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case Else
                                    sSymbolName = "PanelPantCapri"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                Case 1
                                    sSymbolName = "PanelPantSlim"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case Else
                                    sSymbolName = "PanelPant"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select
                    End Select
                    ' A second overlay from the standard length list is added unless PantsHemline
                    ' is 5. Only leg styles 1, 2 and 4 are handled here, so with iLength 5,
                    ' PantLegStyle 3 and PantsHemline 2 the drawing gets PanelPant and nothing
                    ' from this block.
                    If udtStyle.PantsHemline <> 5 Then
                        Select Case iLength
                            Case 1
                                sSymbolName = "Shorts"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            Case 2
                                sSymbolName = "Bermuda"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            Case 3
                                sSymbolName = "Knee"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            Case 4
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        sSymbolName = "Capri"
                                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                    Case 1
                                        sSymbolName = "SlimCapri"
                                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                    Case 4
                                        sSymbolName = "StraightCapri"
                                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                End Select
                            Case 5
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        sSymbolName = "SlackTaperedLong"
                                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                    Case 1
                                        sSymbolName = "SlackSlimLong"
                                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                    Case 4
                                        sSymbolName = "SlackStraight"
                                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                End Select
                        End Select
                    End If
            End Select

            '<------ Place Pant Front Bottom Hemline symbols ------>
            Select Case udtStyle.StyleName
                ' The hemline helper runs only for these styles and only when CrotchCut is not 4.
                ' P1107, P1108, P1109 and the named styles never reach it.
                Case "P1100-W", "P1101-W", "P1102-W", "P1103-W", "P1104-W", "P1105-W", "P1106-W", "P1110-W", "P1111-W"
                    If udtStyle.CrotchCut <> 4 Then
                        GetPantsHemlineDrawing()
                    End If
            End Select

            '<------ Place Pant Front Darts ------>
            Select Case udtStyle.StyleName
                ' Front darts are drawn for these styles unless LWaist is 9. That waist value
                ' instead places the yoked waist symbols in the waist section below.
                Case "P1100-W", "P1103-W", "P1104-W", "P1106-W", "P1107-W", "P1111-W"
                    If udtStyle.LWaist <> 9 Then
                        GetPantFrontDarts()
                    End If
            End Select

            '<------ Place Pant Sailor Versions ------>
            Select Case udtStyle.StyleName
                ' Sailor is matched by this literal name and appears in none of the coded style
                ' lists above, so its outline and length symbols come only from this block. The
                ' waist section below is keyed on LWaist alone, so a sailor style can gain further
                ' waist and closure symbols there as well.
                Case "Sailor"
                    sSymbolName = "SailorPant"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    Select Case iLength
                        Case 1
                            sSymbolName = "TrousersShorts"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 2
                            sSymbolName = "TrousersBermuda"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 3
                            sSymbolName = "TrousersKnee"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 4
                            sSymbolName = "TrousersCapri"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                Case 2, 4
                                    sSymbolName = "Trousers"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 1
                                    sSymbolName = "TrouserSlim"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 3
                                    sSymbolName = "TrouserFlared"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 5
                                    sSymbolName = "TrouserBootCut"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select
                    End Select
                    ' LWaist 1 or 4 uses a waistband form, and every other value, including ones
                    ' the waist section ignores, gets the facing form.
                    If udtStyle.LWaist = 1 Or udtStyle.LWaist = 4 Then
                        sSymbolName = "SailorWaistband"
                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                    Else
                        sSymbolName = "SailorWaistFacing"
                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                    End If
            End Select

            '<------ Place Pant Waist and Closure symbols ------>
            Select Case udtStyle.LWaist
                ' The waist section runs for every style and branches on LWaist first. Values 1,
                ' 4, 6 and 8 share the band-waist handling, and values outside the listed cases
                ' place no waist symbol.
                Case 1, 4, 6, 8
                    ' The skort-panel test applies only to Hip Huggers. P1105 takes this
                    ' hip-hugger branch even when SkortPanel is True. Closure 3 adds only the
                    ' waistband fly, while 9 or 10 add both the fly front and the waistband fly.
                    If udtStyle.StyleName = "P1105-W" Or (udtStyle.StyleName = "Hip Huggers" And udtStyle.SkortPanel = False) Then
                        sSymbolName = "HipHuggerWaist"
                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                        Select Case udtStyle.LClosure
                            Case 3
                                sSymbolName = "HipWaistbandFlyFront"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            Case 5
                                sSymbolName = "HipHuggerSideZipper"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            Case 9, 10
                                sSymbolName = "HipHuggerFlyFront"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                                sSymbolName = "HipWaistbandFlyFront"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                        End Select
                    Else
                        ' With a skort panel only one waistband symbol is placed: the front-zipper
                        ' band for closure 3, and the plain band for every other closure.
                        If udtStyle.SkortPanel = True Then
                            Select Case udtStyle.LClosure
                                Case 3
                                    sSymbolName = "SkortWaistbandFrontZipper"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case Else
                                    sSymbolName = "SkortWaistband"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select
                        Else
                            ' Wrap Pants skip the zipper waist but still fall through to the
                            ' closure symbols below.
                            If udtStyle.StyleName <> "Wrap Pants" Then
                                sSymbolName = "ZipperWaist"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            End If

                            Select Case udtStyle.LClosure
                                Case 3
                                    sSymbolName = "WaistbandFlyFront"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 5
                                    sSymbolName = "SideZipper"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 9, 10
                                    sSymbolName = "FlyFront"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                                    sSymbolName = "WaistbandFlyFront"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                            End Select
                        End If
                    End If
                ' Facing waists, values 2 and 11. Unlike the band waists, no closure 3 symbol
                ' exists here, so that closure adds nothing.
                Case 2, 11
                    If udtStyle.StyleName = "P1105-W" Then
                        sSymbolName = "HipHuggerFacingWaist"
                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                        Select Case udtStyle.LClosure
                            Case 5
                                sSymbolName = "SideZipper"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            Case 9, 10
                                sSymbolName = "HipHuggerFlyFront"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        End Select
                    Else
                        ' Both branches place the same facing, but the skort-panel branch stops
                        ' there and never adds closure symbols.
                        If udtStyle.SkortPanel = True Then
                            sSymbolName = "FacingWaist"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Else
                            sSymbolName = "FacingWaist"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                            Select Case udtStyle.LClosure
                                Case 5
                                    sSymbolName = "SideZipper"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                Case 9, 10
                                    sSymbolName = "FlyFront"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select
                        End If
                    End If
                ' Elastic waists, values 3 and 7. Tap Pants matches an empty case, so it gets no
                ' waist symbol instead of falling into Case Else.
                Case 3, 7
                    Select Case udtStyle.StyleName
                        Case "Stretch Yoke"
                            sSymbolName = "StretchYoke"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case "Tap Pants"
                        Case "Work Out"
                            sSymbolName = "WorkOutWaist"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "FacingWaist"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case Else
                            ' These three styles get the hip-hugger elastic waist alone, with no
                            ' gathers and no closure symbols.
                            If udtStyle.StyleName = "P1105-W" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                                sSymbolName = "HipHuggerElasticWaist"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                            Else
                                sSymbolName = "ElasticWaist"
                                PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                                ' Peg Top keeps the elastic waist but omits the gathers; its
                                ' closure symbols are still added.
                                If udtStyle.StyleName <> "Peg Top" Then
                                    sSymbolName = "ElasticGathers"
                                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                End If

                                Select Case udtStyle.LClosure
                                    Case 5
                                        sSymbolName = "SideZipper"
                                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                    Case 9, 10
                                        sSymbolName = "FlyFront"
                                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                                End Select
                            End If
                    End Select
                ' High waist adds both the high-waist outline and a facing, then the side-zipper
                ' or fly closure.
                Case 5
                    sSymbolName = "HighWaist"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    sSymbolName = "FacingWaist"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    Select Case udtStyle.LClosure
                        Case 5
                            sSymbolName = "SideZipper"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 9, 10
                            sSymbolName = "FlyFront"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                    End Select
                ' Yoked waist, for which front darts were skipped earlier. Only the side zipper
                ' closure is drawn, so other closures add nothing.
                Case 9
                    sSymbolName = "FacingWaist"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    sSymbolName = "YokedWaist"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)

                    Select Case udtStyle.LClosure
                        Case 5
                            sSymbolName = "SideZipper"
                            PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                    End Select
                ' Curved waistband uses a hip-hugger variant only for P1105, with no closure
                ' symbols in either branch.
                Case 12
                    If udtStyle.StyleName = "P1105-W" Then
                        sSymbolName = "HipHuggerCurvedWaistband"
                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                    Else
                        sSymbolName = "CurvedWaistband"
                        PlaceDrawingSymbolBP(sSymbolName, udtPoint)
                    End If
                ' The drawstring waist is a single symbol, and the closure setting is not
                ' consulted.
                Case 10 'Drawstring
                    sSymbolName = "DrawstringWaist"
                    PlaceDrawingSymbolBP(sSymbolName, udtPoint)
            End Select

            '<------ Place Pants Pocket Details ------>
            GetPantsPocketDrawing()

            ' Deselection happens after the pocket helper so that any symbols it placed are
            ' deselected too.
            gsDrawFrontCAD.DeSelectAll()
            gsDrawFrontCAD.Visible = True
            ' Runs after every section and the pocket helper have finished, so the zoom takes in
            ' the complete set of front symbols.
            .ZoomAllTool()
        End With

        ' The back view is built after the front has finished, so each call rebuilds both views in
        ' sequence.
        Call GetPantsBackDrawing()

    End Sub

End Module
