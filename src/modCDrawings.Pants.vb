' GetCPantsDrawing builds the front view of a pant style on gsDrawFrontCAD by placing named
' drawing symbols through PlaceDrawingSymbolBP, picking each name from fields of udtStyle and, for
' one style, udtStyleText. It hides and clears the canvas, sets the module-level iLength from the
' length option, then runs a series of independent Select Case blocks in a fixed order: body and
' crotch pieces, leg-length pieces, hemline, front darts, the "Sailor" style, the waist treatment
' and finally pockets. A style may match several of these blocks, so its drawing is the sum of
' every symbol placed along the way. The canvas is then deselected, shown and zoomed to fit, and
' the back view is built last through GetCPantsBackDrawing.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors
Imports cyneRia.Core.CoreHelper
Partial Module modCDrawings

    'Used to draw the Ladies Pant
    Public Sub GetCPantsDrawing()

        ' Holds one symbol name at a time. Each assignment is followed straight away by a
        ' placement call, so the variable never carries a name from one block into the next.
        Dim StyleID As String 'this is the style template being loaded
        ' This method never assigns PlacementLoc. Every placement call receives this same
        ' variable, which starts at the default value of Point2d.
        Dim PlacementLoc As Point2d

        ' iLength is set once here and read by every length branch below. The symbol names map 1
        ' to shorts, 2 to Bermuda, 3 to knee, 4 to capri and 5 to full length. If-chains that meet
        ' any other value place no length symbol at all.
        iLength = udtStyle.PantLenOption
        ' The canvas stays hidden from this point until every front symbol, including pockets, has
        ' been placed. It is made visible again just before the zoom.
        gsDrawFrontCAD.Visible = False

        ' Clearing first means the symbols of a previously drawn style do not remain under the new
        ' ones.
        gsDrawFrontCAD.ClearDrawing()

        ' The first pass places the upper body and crotch outline. Only P1102-C also takes its leg
        ' length here, because it is absent from the shared leg-length group in the next pass.
        Select Case udtStyle.StyleName

            ' These five styles share the fitted side and standard crotch. They get their leg
            ' pieces from the second pass.
            Case "P1100-C", "P1101-C", "P1103-C", "P1104-C", "P1111-C"

                'Draw Pant Portion
                StyleID = "FittedLowerSide"
                ' The symbols stack in call order. For P1100-C, FittedLowerSide is placed before
                ' PantCrotch, and the leg piece from the next pass is added on top.
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                StyleID = "PantCrotch"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
            Case "P1102-C"
                'Draw Pant Portion
                StyleID = "FittedLowerSide"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ' P1102-C has its own symbols only for capri (4) and full length (5). For lengths
                ' 1 to 3 it draws only FittedLowerSide and receives no leg piece from the second
                ' pass.
                If iLength = 4 Then
                    StyleID = "Capri1102"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 5 Then
                    StyleID = "Pant1102"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                End If
            ' P1105-C swaps in the hip-hugger curve and crotch, but it is listed in the shared leg
            ' group below, so it still gets the standard leg pieces.
            Case "P1105-C"
                StyleID = "HipHuggerHipCurve"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                StyleID = "HipHuggerPantCrotch"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)

        End Select

        ' The second pass adds the leg outline by length. Some styles, such as P1106-C and
        ' P1110-C, are first handled here, so their body pieces are placed in this pass as well.
        Select Case udtStyle.StyleName

            Case "P1100-C", "P1101-C", "P1103-C", "P1104-C", "P1105-C", "P1111-C"

                ' Lengths 1 to 3 ignore PantLegStyle. Only capri and full length branch on the leg
                ' shape.
                If iLength = 1 Then
                    StyleID = "Shorts"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 2 Then
                    StyleID = "Bermuda"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 3 Then
                    StyleID = "Knee"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 4 Then
                    ' By the symbol names, PantLegStyle 1 is slim, 2 is tapered, 3 is flared, 4 is
                    ' straight and 5 is boot cut. A value outside 1 to 5 places no leg symbol. For
                    ' example, length 5 with leg style 3 gives SlackFlared.
                    If udtStyle.PantLegStyle = 2 Then
                        StyleID = "Capri"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf udtStyle.PantLegStyle = 1 Then
                        StyleID = "SlimCapri"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf udtStyle.PantLegStyle = 3 Then
                        StyleID = "FlaredCapri"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf udtStyle.PantLegStyle = 5 Then
                        StyleID = "BootCutCapri"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf udtStyle.PantLegStyle = 4 Then
                        StyleID = "StraightCapri"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    End If
                ElseIf iLength = 5 Then
                    If udtStyle.PantLegStyle = 2 Then
                        StyleID = "SlackTaperedLong"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf udtStyle.PantLegStyle = 1 Then
                        StyleID = "SlackSlimLong"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf udtStyle.PantLegStyle = 3 Then
                        StyleID = "SlackFlared"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf udtStyle.PantLegStyle = 4 Then
                        StyleID = "SlackStraight"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf udtStyle.PantLegStyle = 5 Then
                        StyleID = "SlackBootCut"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    End If
                End If

            ' Culottes place their own body pieces here, because P1106-C is not in the first pass.
            ' The culotte leg depends only on length; PantLegStyle is ignored.
            Case "P1106-C"

                StyleID = "FittedLowerSide"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                StyleID = "PantCrotch"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)

                If iLength = 1 Then
                    StyleID = "CulottesShorts"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 2 Then
                    StyleID = "CulottesBermuda"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 3 Then
                    StyleID = "CulottesKnee"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 4 Then
                    StyleID = "CulottesCapri"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 5 Then
                    StyleID = "Culottes"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                End If

            ' For the skort, the overlay is chosen from the wrap shape text rather than from
            ' iLength. Text that matches none of these six cases leaves only FittedLowerSide.
            Case "P1107-C"

                StyleID = "FittedLowerSide"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)

                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        StyleID = "StraightSkort"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Case "Diagonal"
                        StyleID = "DiagonalSkort"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Case "Round Front"
                        StyleID = "RoundedSkort"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Case "Scalloped"
                        StyleID = "ScallopedSkort"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Case "Curved"
                        StyleID = "CurvedSkort"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Case "Petal"
                        StyleID = "PetalSkort"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                End Select

            ' P1108-C always places the same four symbols. Neither length nor leg style affects
            ' it.
            Case "P1108-C"
                'Draw Pant Portion
                StyleID = "FittedLowerSide"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                StyleID = "PantCrotch"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                StyleID = "Briefs"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                StyleID = "WrapShorts"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)

            ' P1109-C places only a wrap-pant symbol chosen by length, with no separate side or
            ' crotch piece. A length outside 1 to 5 leaves nothing from this pass.
            Case "P1109-C"
                If iLength = 1 Then 'P1109-C
                    StyleID = "WrapPantsShort"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 2 Then
                    StyleID = "WrapPantsBermuda"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 3 Then
                    StyleID = "WrapPantsKnee"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 4 Then
                    StyleID = "WrapPantsCapri"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 5 Then
                    StyleID = "WrapPants"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                End If


            ' Panel pants place the side, crotch and panel hip pieces first. They then add a panel
            ' leg by length and, below, may also add the standard leg outline.
            Case "P1110-C"
                'Draw Pant Portion
                StyleID = "FittedLowerSide"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                StyleID = "PantCrotch"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                StyleID = "PanelHipCurve"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)


                Select Case iLength

                    Case 1              'P1110-C
                        StyleID = "PanelPantShorts"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Case 2
                        StyleID = "PanelPantBermuda"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Case 3              'P1110-C
                        StyleID = "PanelPantKnee"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Case 4              'P1110-C
                        ' For panel capri and full length, only leg style 1 gets the slim variant.
                        ' Every other value, including 0, falls to the regular panel symbol.
                        Select Case udtStyle.PantLegStyle
                            Case 1
                                StyleID = "PanelPantSlimCapri"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            Case Else
                                StyleID = "PanelPantCapri"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        End Select

                    Case 5              'P1110-C
                        Select Case udtStyle.PantLegStyle
                            Case 1
                                StyleID = "PanelPantSlim"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            Case Else
                                StyleID = "PanelPant"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        End Select

                End Select


                ' The standard leg outline is layered over the panel leg only when PantsHemline is
                ' not 5. Here only leg styles 1, 2 and 4 have cases. For example, length 4 with
                ' leg style 3 and hemline 2 places PanelPantCapri alone.
                If Not udtStyle.PantsHemline = 5 Then
                    If iLength = 1 Then
                        StyleID = "Shorts"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf iLength = 2 Then
                        StyleID = "Bermuda"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf iLength = 3 Then
                        StyleID = "Knee"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ElseIf iLength = 4 Then
                        Select Case udtStyle.PantLegStyle
                            Case 2 'Tapered
                                StyleID = "Capri"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            Case 1
                                StyleID = "SlimCapri"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            Case 4
                                StyleID = "StraightCapri"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        End Select
                    ElseIf iLength = 5 Then
                        Select Case udtStyle.PantLegStyle
                            Case 2
                                StyleID = "SlackTaperedLong"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            Case 1
                                StyleID = "SlackSlimLong"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            Case 4
                                StyleID = "SlackStraight"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        End Select
                    End If
                End If

            ' Boxers is the only symbol placed for P1112-C in these passes.
            Case "P1112-C"
                StyleID = "Boxers"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)

        End Select

        ' The hemline is drawn for this group unless CrotchCut is 4. P1107-C, P1108-C, P1109-C and
        ' P1112-C never get it.
        Select Case udtStyle.StyleName

            Case "P1100-C", "P1101-C", "P1102-C", "P1103-C", "P1104-C", "P1105-C", "P1106-C", "P1110-C", "P1111-C"

                If Not udtStyle.CrotchCut = 4 Then Call GetPantsHemlineDrawing()

        End Select

        Select Case udtStyle.StyleName

            Case "P1100-C", "P1103-C", "P1104-C", "P1106-C", "P1107-C", "P1111-C"

                ' Front darts are skipped when LWaist is 9. That waist value places FacingWaist
                ' and YokedWaist further down.
                If Not udtStyle.LWaist = 9 Then Call GetPantFrontDarts()

        End Select

        ' This block matches the descriptive name "Sailor" rather than a P-code. Such a style gets
        ' nothing from the code-named passes above, but it still goes through the waist pass
        ' below.
        Select Case udtStyle.StyleName
            Case "Sailor"
                StyleID = "SailorPant"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)

                If iLength = 1 Then
                    StyleID = "TrousersShorts"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 2 Then
                    StyleID = "TrousersBermuda"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 3 Then
                    StyleID = "TrousersKnee"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 4 Then
                    StyleID = "TrousersCapri"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                ElseIf iLength = 5 Then
                    ' For full-length sailor trousers, leg styles 2 and 4 share the plain Trousers
                    ' symbol. Any value outside 1 to 5 places no leg.
                    Select Case udtStyle.PantLegStyle
                        Case 2, 4
                            StyleID = "Trousers"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        Case 1
                            StyleID = "TrouserSlim"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        Case 3
                            StyleID = "TrouserFlared"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        Case 5
                            StyleID = "TrouserBootCut"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    End Select
                End If

                ' LWaist 1 or 4 gives the sailor a waistband; every other waist value gives a
                ' facing. The general waist pass below still runs for this style as well.
                If udtStyle.LWaist = 1 Or udtStyle.LWaist = 4 Then
                    StyleID = "SailorWaistband"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                Else
                    StyleID = "SailorWaistFacing"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                End If

        End Select


        '190314 ***************  May differ from original formats. Composed at end of Import.******************************************
        Select Case udtStyle.LWaist
            ' The waist pass runs for every style name and is driven by LWaist. Values 1, 4, 6 and
            ' 8 are banded waists. An LWaist value not listed in any Case places no waist symbol.
            Case 1, 4, 6, 8 'K280117B
                'Draw WaistBand
                If (udtStyle.StyleName = "P1105-C" Or udtStyle.StyleName = "Hip Huggers") And udtStyle.SkortPanel = False Then
                    StyleID = "HipHuggerWaist"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    ' The closure codes in this pass are 3 (waistband fly front), 5 (side zipper),
                    ' and 9 or 10 (cut fly panel plus waistband fly). Any other LClosure adds
                    ' nothing.
                    Select Case udtStyle.LClosure

                        Case 3
                            StyleID = "HipWaistbandFlyFront"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        Case 5
                            StyleID = "HipHuggerSideZipper"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        Case 9, 10 'All Options for Cutting a Fly Panel
                            StyleID = "HipHuggerFlyFront"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            StyleID = "HipWaistbandFlyFront"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    End Select
                Else
                    If udtStyle.SkortPanel = True Then
                        ' A skort panel has only two outcomes: closure 3 gives the front-zipper
                        ' waistband, and every other closure gives the plain skort waistband.
                        Select Case udtStyle.LClosure
                            Case 3 'Side Waistband with Slit
                                StyleID = "SkortWaistbandFrontZipper"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            Case Else
                                StyleID = "SkortWaistband"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        End Select
                    Else
                        ' "Wrap Pants" skips the zipper waist outline but still gets its closure
                        ' pieces from the next Select.
                        If Not udtStyle.StyleName = "Wrap Pants" Then
                            StyleID = "ZipperWaist"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        End If
                        Select Case udtStyle.LClosure
                            Case 3
                                StyleID = "WaistbandFlyFront"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            Case 5
                                StyleID = "SideZipper"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            Case 9, 10 'All Options for Cutting a Fly Panel
                                StyleID = "FlyFront"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                                StyleID = "WaistbandFlyFront"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc) 'Not the Best Solution.*************************
                        End Select
                    End If
                End If

            ' LWaist 2 and 11 are faced waists. Unlike the banded branch, the hip-hugger test here
            ' does not check SkortPanel, and "Jeans" also uses the hip-hugger facing.
            Case 2, 11 'K280117B

                If udtStyle.StyleName = "P1105-C" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                    StyleID = "HipHuggerFacingWaist"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Select Case udtStyle.LClosure
                        Case 5
                            StyleID = "SideZipper"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        Case 9, 10 'All Options for Cutting a Fly Panel
                            StyleID = "HipHuggerFlyFront"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    End Select
                Else
                    ' Both skort and non-skort styles place FacingWaist. Only the non-skort path
                    ' adds closure pieces. Closure 3 has no case in this branch, so it adds
                    ' nothing here.
                    If udtStyle.SkortPanel = True Then
                        StyleID = "FacingWaist"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Else
                        StyleID = "FacingWaist"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        Select Case udtStyle.LClosure
                            Case 5
                                StyleID = "SideZipper"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            Case 9, 10 'All Options for Cutting a Fly Panel
                                StyleID = "FlyFront"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        End Select
                    End If
                End If


            ' LWaist 3 and 7 are elastic or special waists, chosen by style name.
            Case 3, 7 'K280117B

                Select Case udtStyle.StyleName

                    Case "Stretch Yoke"
                        StyleID = "StretchYoke"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)

                    ' A VB Case with no statements does nothing and does not fall through, so "Tap
                    ' Pants" gets no waist symbol in this branch.
                    Case "Tap Pants"
                    Case "Work Out"
                        StyleID = "WorkOutWaist"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                        StyleID = "FacingWaist"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Case Else

                        If udtStyle.StyleName = "P1105-C" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                            StyleID = "HipHuggerElasticWaist"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)

                        Else
                            StyleID = "ElasticWaist"
                            Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            ' "Peg Top" keeps the elastic waist outline but does not get the
                            ' gathers symbol.
                            If Not udtStyle.StyleName = "Peg Top" Then
                                StyleID = "ElasticGathers"
                                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            End If

                            Select Case udtStyle.LClosure
                                Case 5
                                    StyleID = "SideZipper"
                                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                                Case 9, 10 'All Options for Cutting a Fly Panel
                                    StyleID = "FlyFront"
                                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                            End Select
                        End If

                End Select
            ' A high waist always places the high-waist outline plus a facing. Only side-zipper
            ' and fly-panel closures add pieces.
            Case 5 'K280117B
                StyleID = "HighWaist"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                StyleID = "FacingWaist"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                Select Case udtStyle.LClosure
                    Case 5
                        StyleID = "SideZipper"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                    Case 9, 10 'All Options for Cutting a Fly Panel
                        StyleID = "FlyFront"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                End Select

            ' A yoked waist draws the facing and the yoke. Side zipper is the only closure it
            ' adds.
            Case 9 'K280117B

                StyleID = "FacingWaist"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                StyleID = "YokedWaist"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                Select Case udtStyle.LClosure
                    Case 5
                        StyleID = "SideZipper"
                        Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                End Select

            Case 12 'K280117B

                ' A curved waistband uses the hip-hugger form for the same three style names as
                ' the faced and elastic branches.
                If udtStyle.StyleName = "P1105-C" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                    StyleID = "HipHuggerCurvedWaistband"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                Else
                    StyleID = "CurvedWaistband"
                    Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
                End If

            ' A drawstring waist places one symbol and ignores LClosure.
            Case 10 'vlow
                StyleID = "DrawstringWaist"
                Call PlaceDrawingSymbolBP(StyleID, PlacementLoc)
        End Select

        ' Pockets are drawn after the body, legs, hemline, darts and waist, so they sit on top of
        ' those symbols.
        Call GetPantsPocketDrawing()

        '191018 START 1
        bReturnVal = gsDrawFrontCAD.DeSelectAll()
        '191018 END 1

        'PW2021AC
        gsDrawFrontCAD.Visible = True

        'PW2021AC
        gsDrawFrontCAD.ZoomAllTool()

        ' The back view is built only after the front canvas has been shown and zoomed. Every path
        ' through this method reaches this call.
        GetCPantsBackDrawing()

    End Sub


End Module
