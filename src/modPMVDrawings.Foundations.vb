' Rebuilds the front pattern view whenever the user picks a different foundation style. It chooses
' named drawing symbols from the fields of udtStyle and places each one at dpP0 through
' PlaceDrawingSymbolBP. The single routine hides and clears gsDrawFrontCAD, then walks nested
' Select Case blocks keyed first on StyleName and then on style-specific fields, and finally
' deselects, shows and zooms the surface. Only after the front is finished does it call
' GetFoundationBackDrawing and then GetPantyDrawing, so one call refreshes front, back and panty
' views in that order. Field values the nested blocks do not list mostly place nothing at that
' level instead of raising an error.
Partial Module modPMVDrawings

    ''' <summary>
    ''' Builds the front drawing in three stages. First, hide and empty the surface. Second, place
    ''' one or more symbols chosen from udtStyle. Third, show and zoom the surface, then chain to
    ''' the back and panty drawings. Nothing is returned; the result is the set of symbols left on
    ''' gsDrawFrontCAD. Every placement in this sub passes the same dpP0, so the symbols all share
    ''' one insertion point and must be drawn to line up from that origin. SymbolName is reassigned
    ''' before each placement, so after the sub runs it holds the name of the last symbol placed, if
    ''' any.
    ''' </summary>
    Friend Sub GetFoundationDrawing()

        'called when user changes styles to draw the symbols that belong to the style

        gsDrawFrontCAD.Visible = False
        ' The drawing is hidden on the line above and emptied here before anything new is placed.
        ' Without the clear, symbols from the previously selected style would stay on the surface
        ' and overlap the new ones, because every branch below only adds symbols. Keeping it
        ' hidden until the end means the user never sees a half-built drawing while several
        ' symbols are placed in turn.
        gsDrawFrontCAD.ClearDrawing()
        ' StyleName is matched by exact text against each Case in order, and the first match wins.
        ' Comparison follows the project's Option Compare setting. A name that matches none of
        ' these cases places no front symbol at all, but the deselect, show, zoom and the back and
        ' panty calls at the bottom still run.
        Select Case udtStyle.StyleName
            ' This style picks one corset outline from StyleLine. It uses the same three symbol
            ' names as the "Corset" case further down, but adds a Case Else fallback.
            Case Is = "F1101-W"
                Select Case udtStyle.StyleLine
                    ' An Angular line gives the vee outline and a Contoured line gives the bra-top
                    ' outline. This is the same pairing the "Corset" branch uses, so changing a
                    ' symbol name here without changing it there makes the two styles draw
                    ' differently.
                    Case Is = eLine.Angular
                        SymbolName = "VeeCorset"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = eLine.Contoured
                        SymbolName = "BraTopCorset"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Case Else catches eLine.Stright, eLine.Tank and any other StyleLine value.
                    ' This style therefore always places exactly one symbol, unlike "Corset",
                    ' which places none for Tank.
                    Case Else
                        SymbolName = "StraightCorset"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' All three bra style names share one decision table. The chosen symbol name is ten
            ' letters built in two-letter slots that follow the nesting exactly. Slot one follows
            ' cup style (FL, ST, DM), slot two follows LowerBraBand (FL, PT), slot three follows
            ' BraBackStyle (SC, SP, ST), slot four follows BraClosure (BK, FR, FC), and slot five
            ' follows seams and cut (2H, 2D, 3H). Example: Detailed cup, band 2, ShellTricot back,
            ' closure 3, one seam, cut 2 gives STPTSTFC2D.
            Case Is = "Fitting Bra", "Underwire Bra", "Unwired Bra"
                ' UCupStyle selects the first two letters of the symbol name. A value other than
                ' Plain, Detailed or Disassembled falls out of this Select and places no bra
                ' symbol.
                Select Case udtStyle.UCupStyle
                    Case Is = eCupStyle.Plain       '1
                        ' LowerBraBand 1 gives FL as the second slot and 2 gives PT. Any other
                        ' band value places nothing. The two bands differ not only in letters:
                        ' band 2 adds the FC closure variant, which band 1 never produces.
                        Select Case udtStyle.LowerBraBand
                            Case 1 'Fabric
                                ' BraBackStyle sets the third slot. FullLining gives SC,
                                ' PartialLining gives SP and ShellTricot gives ST. Each back style
                                ' then repeats the same closure, seam and cut nesting underneath.
                                Select Case udtStyle.BraBackStyle
                                    Case Is = eBraLowerBackStyle.FullLining '1
                                        ' BraClosure 1 gives BK in the fourth slot. The closure is
                                        ' tested before seams and cut, so every closure value has
                                        ' its own full copy of the seam and cut choices.
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                ' NumCupSeams decides whether BraCupCut matters.
                                                ' With one seam the cut picks between the 2H and 2D
                                                ' endings. With two seams the ending is 3H whatever
                                                ' the cut is. Any other seam count places nothing.
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        ' BraCupCut 1 ends the name in 2H and 2 ends it in
                                                        ' 2D. A cut value outside 1 and 2 leaves this
                                                        ' combination with no symbol.
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "FLFLSCBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "FLFLSCBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    ' Two seams always end in 3H. BraCupCut is not read
                                                    ' on this path, so changing the cut while two seams
                                                    ' are selected leaves the drawing unchanged.
                                                    Case 2
                                                        SymbolName = "FLFLSCBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' In the Fabric band, closures 2, 3 and 4 all collapse
                                            ' to the FR slot. Closure 3 therefore draws the same
                                            ' symbol as 2 and 4 here, which is not the case in the
                                            ' Simulated Fabric band.
                                            Case 2, 3, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "FLFLSCFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "FLFLSCFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLFLSCFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' PartialLining gives SP in the third slot. The closure, seam
                                    ' and cut nesting is identical to the full-lining block above;
                                    ' only the SP letters differ.
                                    Case Is = eBraLowerBackStyle.PartialLining '2
                                        Select Case udtStyle.BraClosure
                                            ' Closure 1 with partial lining gives names such as
                                            ' FLFLSPBK2H for one seam and cut 1.
                                            Case 1
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "FLFLSPBK2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "FLFLSPBK2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLFLSPBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' As in the full-lining block, closures 2, 3 and 4
                                            ' share the FR names under the Fabric band.
                                            Case 2, 3, 4
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "FLFLSPFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "FLFLSPFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLFLSPFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' ShellTricot gives ST in the third slot. Because ST is also
                                    ' the Detailed cup prefix, the slot position, not just the
                                    ' letters, tells them apart: FLFLSTBK2H is a Plain cup with a
                                    ' tricot back.
                                    Case Is = eBraLowerBackStyle.ShellTricot '3
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "FLFLSTBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "FLFLSTBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLFLSTBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closures 2 to 4 again collapse to FR for the tricot
                                            ' back under the Fabric band.
                                            Case 2, 3, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "FLFLSTFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "FLFLSTFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLFLSTFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                End Select 'select case udtstyle.brabackstyle
                            ' The Simulated Fabric band swaps the second slot to PT. It also
                            ' splits closure 3 away from 2 and 4, so each back style here has
                            ' three closure groups instead of two.
                            Case 2 'Simulated Fabric
                                Select Case udtStyle.BraBackStyle
                                    ' This Case tests the literal 1, while the Plain/Fabric branch
                                    ' above tests eBraLowerBackStyle.FullLining. The two only pick
                                    ' the same back style while that enum member equals 1.
                                    Case Is = 1
                                        Select Case udtStyle.BraClosure
                                            ' Closure 1 still gives the BK slot in this band, so
                                            ' only the second slot changes compared with the
                                            ' Fabric band: FLPTSCBK2H against FLFLSCBK2H.
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "FLPTSCBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "FLPTSCBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLPTSCBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Only closures 2 and 4 reach FR in this band. Closure
                                            ' 3 is handled by its own Case below.
                                            Case 2, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "FLPTSCFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "FLPTSCFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLPTSCFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closure 3 gets the FC slot in the Simulated Fabric
                                            ' band. Example: Plain cup, band 2, back 1, closure 3,
                                            ' one seam, cut 1 gives FLPTSCFC2H, where the same
                                            ' choices with band 1 would give FLFLSCFR2H.
                                            Case 3 'no side closure but placketFullCupFabric
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "FLPTSCFC2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "FLPTSCFC2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    ' Two seams with the FC closure end in 3H, again
                                                    ' without reading BraCupCut.
                                                    Case 2
                                                        SymbolName = "FLPTSCFC3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' PartialLining under the Simulated Fabric band. It has the
                                    ' same three closure groups as the block above, with SP in the
                                    ' third slot.
                                    Case Is = eBraLowerBackStyle.PartialLining
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "FLPTSPBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "FLPTSPBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLPTSPBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closures 2 and 4 give FR, and closure 3 is split out
                                            ' below, as for every back style in this band.
                                            Case 2, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "FLPTSPFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "FLPTSPFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLPTSPFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' The FC variant for partial lining, producing
                                            ' FLPTSPFC2H, FLPTSPFC2D or FLPTSPFC3H.
                                            Case 3 'no side closure but placketFullCupFabric
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "FLPTSPFC2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "FLPTSPFC2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLPTSPFC3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' ShellTricot under the Simulated Fabric band. It completes
                                    ' the Plain cup table with ST in the third slot and the same
                                    ' three closure groups.
                                    Case Is = eBraLowerBackStyle.ShellTricot
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "FLPTSTBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "FLPTSTBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLPTSTBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' The FR group for a tricot back in band 2 holds
                                            ' closures 2 and 4 only.
                                            Case 2, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "FLPTSTFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "FLPTSTFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLPTSTFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closure 3 with a tricot back in band 2 gives the
                                            ' FLPTSTFC names.
                                            Case 3 'no side closure but placketFullCupFabric
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "FLPTSTFC2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "FLPTSTFC2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "FLPTSTFC3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                End Select 'select case udtstyle.brabackstyle
                        End Select 'end select case udtstyle.lowerbraband
                    ' The Detailed cup style repeats the whole Plain table with ST as the first
                    ' slot. Every lower branch mirrors the Plain block, including which closures
                    ' share FR in each band. A new symbol added to one cup style therefore usually
                    ' needs the matching branch in the other two.
                    Case Is = eCupStyle.Detailed   '2
                        Select Case udtStyle.LowerBraBand
                            Case 1 'Fabric
                                Select Case udtStyle.BraBackStyle
                                    ' This back-style test uses the literal 1, as in the Simulated
                                    ' Fabric branches. It only lines up with the Plain branch's
                                    ' FullLining test while that enum value is 1.
                                    Case Is = 1
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "STFLSCBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "STFLSCBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STFLSCBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Fabric band under the Detailed cup: closures 2, 3
                                            ' and 4 share the FR names, so closure 3 never yields
                                            ' an FC symbol here.
                                            Case 2, 3, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "STFLSCFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "STFLSCFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STFLSCFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' PartialLining for a Detailed cup in the Fabric band gives
                                    ' the STFLSP names.
                                    Case Is = eBraLowerBackStyle.PartialLining
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "STFLSPBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "STFLSPBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STFLSPBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Again closures 2 to 4 fall into FR for this band.
                                            Case 2, 3, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "STFLSPFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "STFLSPFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STFLSPFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                    ' ShellTricot for a Detailed cup in the Fabric band. Slots one
                                    ' and three both read ST here, as in STFLSTBK2H.
                                    Case Is = eBraLowerBackStyle.ShellTricot
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "STFLSTBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "STFLSTBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STFLSTBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' The FR group with closures 2, 3 and 4 for the tricot
                                            ' back.
                                            Case 2, 3, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "STFLSTFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "STFLSTFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STFLSTFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                End Select 'select case udtstyle.brabackstyle
                            ' Simulated Fabric band under the Detailed cup. PT goes into the
                            ' second slot and closure 3 is split out to FC, as in the Plain cup
                            ' block.
                            Case 2 'Simulated Fabric
                                Select Case udtStyle.BraBackStyle
                                    ' This is the literal 1 back style, giving the STPTSC names.
                                    Case Is = 1
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "STPTSCBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "STPTSCBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STPTSCBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closures 2 and 4 only; closure 3 drops to the FC
                                            ' Case just below.
                                            Case 2, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "STPTSCFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "STPTSCFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STPTSCFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closure 3 for back style 1 in band 2 gives
                                            ' STPTSCFC2H, STPTSCFC2D or STPTSCFC3H depending on
                                            ' seams and cut.
                                            Case 3 'no side closure but placketFullCupFabric
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "STPTSCFC2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "STPTSCFC2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STPTSCFC3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' PartialLining for a Detailed cup in band 2, giving the
                                    ' STPTSP names with all three closure groups.
                                    Case Is = eBraLowerBackStyle.PartialLining
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "STPTSPBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "STPTSPBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STPTSPBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' FR group for partial lining, reached by closures 2
                                            ' and 4.
                                            Case 2, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "STPTSPFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "STPTSPFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STPTSPFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' FC group for partial lining, reached by closure 3
                                            ' alone.
                                            Case 3 'no side closure but placketFullCupFabric
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "STPTSPFC2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "STPTSPFC2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STPTSPFC3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' ShellTricot for a Detailed cup in band 2, giving the STPTST
                                    ' names.
                                    Case Is = eBraLowerBackStyle.ShellTricot
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "STPTSTBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "STPTSTBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STPTSTBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closures 2 and 4 give STPTSTFR names.
                                            Case 2, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "STPTSTFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "STPTSTFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STPTSTFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closure 3 gives STPTSTFC names. Worked case: one
                                            ' seam and cut 2 lands on STPTSTFC2D, the example
                                            ' traced at the top of this table.
                                            Case 3 'no side closure but placketFullCupFabric
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "STPTSTFC2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "STPTSTFC2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "STPTSTFC3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                End Select 'select case udtstyle.brabackstyle
                        End Select 'end select case udtstyle.lowerbraband
                    ' The Disassembled cup style repeats the same table a third time with DM as
                    ' the first slot. Any other UCupStyle value falls through all three cup cases
                    ' and places nothing.
                    Case Is = eCupStyle.Disassembled    '3
                        Select Case udtStyle.LowerBraBand
                            Case 1 'Fabric
                                Select Case udtStyle.BraBackStyle
                                    ' Literal back style 1 for a Disassembled cup in the Fabric
                                    ' band, giving the DMFLSC names.
                                    Case Is = 1
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "DMFLSCBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "DMFLSCBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMFLSCBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Fabric band again: closures 2, 3 and 4 share FR, so
                                            ' closure 3 draws the same symbol as 2 here.
                                            Case 2, 3, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "DMFLSCFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "DMFLSCFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMFLSCFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' PartialLining for a Disassembled cup in the Fabric band,
                                    ' giving the DMFLSP names.
                                    Case Is = eBraLowerBackStyle.PartialLining
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "DMFLSPBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "DMFLSPBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMFLSPBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            ' Closures 2 to 4 share the DMFLSPFR names.
                                            Case 2, 3, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "DMFLSPFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "DMFLSPFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMFLSPFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' ShellTricot for a Disassembled cup in the Fabric band,
                                    ' giving the DMFLST names.
                                    Case Is = eBraLowerBackStyle.ShellTricot
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "DMFLSTBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "DMFLSTBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMFLSTBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closures 2 to 4 share the DMFLSTFR names.
                                            Case 2, 3, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "DMFLSTFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "DMFLSTFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMFLSTFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                End Select 'select case udtstyle.brabackstyle
                            ' Simulated Fabric band for a Disassembled cup. PT goes into the
                            ' second slot and closure 3 is split out to FC for each back style.
                            Case 2 'Simulated Fabric
                                Select Case udtStyle.BraBackStyle
                                    Case Is = 1
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "DMPTSCBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "DMPTSCBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMPTSCBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Only closures 2 and 4 reach FR under back style 1 in
                                            ' this band.
                                            Case 2, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "DMPTSCFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "DMPTSCFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMPTSCFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closure 3 gives the DMPTSCFC names.
                                            Case 3 'no side closure but placketFullCupFabric
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "DMPTSCFC2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "DMPTSCFC2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMPTSCFC3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' PartialLining for a Disassembled cup in band 2, giving the
                                    ' DMPTSP names.
                                    Case Is = eBraLowerBackStyle.PartialLining
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "DMPTSPBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "DMPTSPBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMPTSPBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' FR group for partial lining, reached by closures 2
                                            ' and 4.
                                            Case 2, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "DMPTSPFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "DMPTSPFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMPTSPFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' FC group for partial lining, reached by closure 3.
                                            Case 3 'no side closure but placketFullCupFabric
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "DMPTSPFC2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "DMPTSPFC2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMPTSPFC3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select

                                    ' ShellTricot for a Disassembled cup in band 2, the last block
                                    ' of the bra table, giving the DMPTST names.
                                    Case Is = eBraLowerBackStyle.ShellTricot
                                        Select Case udtStyle.BraClosure
                                            Case 1 'Hook And Eye, (Hook And Eye Right Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1 '2 Half Cups
                                                                SymbolName = "DMPTSTBK2H"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2 '2 Dart Cups
                                                                SymbolName = "DMPTSTBK2D"
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMPTSTBK3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closures 2 and 4 give the DMPTSTFR names.
                                            Case 2, 4 '(Hook And Eye Left Front For Britain)
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "DMPTSTFR2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "DMPTSTFR2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMPTSTFR3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ' Closure 3 gives the DMPTSTFC names. Two seams end in
                                            ' DMPTSTFC3H whatever BraCupCut holds.
                                            Case 3 'no side closure but placketFullCupFabric
                                                Select Case udtStyle.NumCupSeams
                                                    Case 1
                                                        Select Case udtStyle.BraCupCut
                                                            Case 1
                                                                SymbolName = "DMPTSTFC2H" '2half cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "DMPTSTFC2D" '2 Dart Cups
                                                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    Case 2
                                                        SymbolName = "DMPTSTFC3H" '3 half cups
                                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                End Select 'select case udtstyle.brabackstyle
                        End Select 'end select case udtstyle.lowerbraband
                End Select
            ' Full Coverage places one fixed symbol. No udtStyle field beyond StyleName is read,
            ' so cup, band or closure settings do not change this drawing.
            Case Is = "Full Coverage"
                SymbolName = "FullCoverage"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Longline Bra is likewise a single fixed symbol that ignores the other style fields.
            Case Is = "Longline Bra"
                SymbolName = "Longline"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Seamless Bra places one fixed symbol.
            Case Is = "Seamless Bra"
                SymbolName = "SeamlessBra"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Decollete places one fixed symbol.
            Case Is = "Decollete"
                SymbolName = "DecolleteBra"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Pasties places one fixed symbol.
            Case Is = "Pasties"
                SymbolName = "Pasties"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Corset picks its outline from StyleLine but has no Case Else. An eLine.Tank or other
            ' unlisted line places no corset symbol, whereas "F1101-W" falls back to the straight
            ' outline.
            Case Is = "Corset"
                Select Case udtStyle.StyleLine
                    ' The enum member is spelled Stright and must be referred to by that name.
                    Case Is = eLine.Stright 'Straight style line
                        SymbolName = "StraightCorset"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' The Vee line gives VeeCorset here, matching the Angular mapping used for
                    ' "F1101-W".
                    Case Is = eLine.Angular 'Vee style line
                        SymbolName = "VeeCorset"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = eLine.Contoured
                        SymbolName = "BraTopCorset"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Waist Cincher places one fixed symbol regardless of StyleLine or other fields.
            Case Is = "Waist Cincher"
                SymbolName = "WaistCincher"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Teddy places a body symbol chosen by StyleLine and Casing, then for three of the
            ' four listed lines optionally a strap symbol. It places zero, one or two symbols, and
            ' none when StyleLine is not one of the four cases.
            Case Is = "Teddy"
                Select Case udtStyle.StyleLine
                    Case Is = eLine.Stright 'Straight
                        ' Casing is tested as True or False, so exactly one of the two body
                        ' variants is placed for each listed line.
                        Select Case udtStyle.Casing
                            Case True 'casing
                                SymbolName = "StraightTeddyCasing"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case False 'shell tricot
                                SymbolName = "StraightTeddy"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' Straps are added only when StrapStyle equals eStrapStyle.Straps. Any
                        ' other strap style leaves the teddy body without a strap symbol.
                        Select Case udtStyle.StrapStyle
                            Case eStrapStyle.Straps
                                SymbolName = "StraightCamisoleStraps"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' A Vee teddy uses its own body symbols but reuses StraightCamisoleStraps, the
                    ' same strap symbol as the straight line.
                    Case Is = eLine.Angular 'Vee
                        Select Case udtStyle.Casing
                            Case True 'casing
                                SymbolName = "VTeddyCasing"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case False 'shell tricot
                                SymbolName = "VTeddy"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' Same strap rule as the straight teddy: only eStrapStyle.Straps adds the
                        ' strap symbol.
                        Select Case udtStyle.StrapStyle
                            Case eStrapStyle.Straps
                                SymbolName = "StraightCamisoleStraps"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' A Contoured teddy gets bra-top bodies and, when straps are chosen, the
                    ' separate BraTopStraps symbol.
                    Case Is = eLine.Contoured 'Bra top style
                        Select Case udtStyle.Casing
                            Case True 'casing
                                SymbolName = "BraTopTeddyCasing"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case False 'shell tricot
                                SymbolName = "BraTopTeddy"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case udtStyle.StrapStyle
                            Case eStrapStyle.Straps
                                SymbolName = "BraTopStraps"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' A Tank teddy places only its body symbol. StrapStyle is not read on this
                    ' path, so choosing straps changes nothing for this line.
                    Case Is = eLine.Tank 'Tank top style - the style line is same as Tank top style line
                        Select Case udtStyle.Casing
                            Case True 'casing
                                SymbolName = "TankTeddyCasing"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case False 'shell tricot
                                SymbolName = "TankTeddy"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Body Shaper builds the drawing in layers, in order: SideGathers always first, then a
            ' body symbol from StyleLine, then straps for some lines, then a leg cut. This gives
            ' from one symbol up to four. For example, a straight line with straps and HipCut
            ' places SideGathers, BodyShaper, BodyShaperStraps and HipCut.
            Case Is = "Body Shaper"
                SymbolName = "SideGathers"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' StyleLine chooses the body outline. A value outside the four cases leaves only
                ' SideGathers and any leg symbol.
                Select Case udtStyle.StyleLine
                    Case Is = eLine.Stright 'straight
                        SymbolName = "BodyShaper"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Only a straight or Vee body can get BodyShaperStraps, and only when
                        ' StrapStyle is eStrapStyle.Straps.
                        Select Case udtStyle.StrapStyle
                            Case eStrapStyle.Straps
                                SymbolName = "BodyShaperStraps"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The Vee body swaps in BodyShaperVNeck but shares the same strap symbol as
                    ' the straight body.
                    Case Is = eLine.Angular 'Vee
                        SymbolName = "BodyShaperVNeck"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.StrapStyle
                            Case eStrapStyle.Straps
                                SymbolName = "BodyShaperStraps"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The Contoured body places no strap symbol, whatever StrapStyle holds.
                    Case Is = eLine.Contoured
                        SymbolName = "BodyShaperBraTop"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' The Tank body also ignores StrapStyle.
                    Case Is = eLine.Tank
                        SymbolName = "BodyShaperTank"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                ' The leg cut is chosen from LeotardLegStyle on its own, independent of StyleLine,
                ' and is placed after the body and straps. A leg style outside these four values
                ' adds no leg symbol.
                Select Case udtStyle.LeotardLegStyle
                    Case Is = eLegStyle.HipCut
                        SymbolName = "HipCut"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = eLegStyle.HighHipCut
                        SymbolName = "HighHipCut"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = eLegStyle.HighCut
                        SymbolName = "HighCut"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = eLegStyle.ThighCut
                        SymbolName = "ThighCut"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

        End Select

        ' This runs on every path, including a StyleName that placed nothing, before the surface
        ' is made visible again.
        gsDrawFrontCAD.DeSelectAll() 'to avoid appearance of handles when pattern is showing
        ' This restores the visibility turned off at the top. The sub has no Exit Sub, so every
        ' style choice reaches this line unless one of the calls above raises an error.
        gsDrawFrontCAD.Visible = True

        ' The zoom follows the last placement, so its extent takes in every symbol placed above.
        gsDrawFrontCAD.ZoomAllTool() 'to make sure entire pattern is painted when style is changed

        ' The back drawing is refreshed after the front is complete, for every StyleName including
        ' ones that placed no front symbol.
        Call GetFoundationBackDrawing()
        ' The panty drawing is refreshed last, so a single call to this sub updates all three
        ' views in a fixed order.
        Call GetPantyDrawing()

    End Sub

End Module
