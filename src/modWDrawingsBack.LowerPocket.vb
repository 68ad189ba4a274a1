' Picks one lower-pocket symbol name for the back drawing and places it through
' PlaceBackDrawingSymbolBP, based on the udtStyle numeric fields and their matching udtStyleText
' names. When no lower pocket is set, the symbol is taken from the first non-zero of upper pocket,
' upper flap and lower flap, checked in that order. Otherwise only the lower pocket's own text is
' matched. Each path places at most one symbol, and a text that matches no Case places nothing.
Imports DevExpress.XtraRichEdit.Commands
Imports PLUS.GeneralPlus

Partial Module modWDrawingsBack
    ' Method subs to handle back drawing functions.

    Friend Sub GetLowerPocketBackDrawing()

        ' Holds the symbol name taken from the style text; each matched Case sets it just before
        ' the single placement call.
        Dim strSymbol As String
        Dim pos As Point2d

        ' A zero LPocket means no lower pocket style is chosen, so the symbol comes from the upper
        ' pocket or a flap instead; any non-zero value sends control to the lower pocket's own
        ' text in the Else branch.
        If udtStyle.LPocket = 0 Then

            ' The ElseIf chain uses only the first non-zero source. For example, with UPocket = 3
            ' and an upper pocket text of "Welt", no Case below matches and nothing is placed,
            ' even if UFlap or LFLap is also non-zero.
            If udtStyle.UPocket <> 0 Then
                Select Case udtStyleText.UPocket
                    ' These four upper pocket styles all map to the plain LPatch symbol on the
                    ' lower drawing.
                    Case "Patch", "Accordian", "Box", "Cargo"
                        strSymbol = "LPatch"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Pleated"
                        strSymbol = "LPleated"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Chevron"
                        strSymbol = "LChevron"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Bellows"
                        strSymbol = "LBellows"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    ' The text and the symbol name differ here: a Gathered upper pocket is drawn
                    ' with the LPouch symbol.
                    Case "Gathered"
                        strSymbol = "LPouch"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Tulip"
                        strSymbol = "LTulip"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Round"
                        strSymbol = "LRound"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Slant"
                        strSymbol = "LSlant"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Tucked"
                        strSymbol = "LTucked"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    ' The text contains a space, but the symbol name drops it and keeps the L
                    ' prefix used by every lower symbol.
                    Case "Jeans Patch"
                        strSymbol = "LJeansPatch"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Scalloped"
                        strSymbol = "LScalloped"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Pointed"
                        strSymbol = "LPointed"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Diamond"
                        strSymbol = "LDiamond"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Tab"
                        strSymbol = "LTab"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Banded"
                        strSymbol = "LBanded"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                End Select
            ElseIf udtStyle.UFlap <> 0 Then
                ' The flap table reuses symbols from the pocket table where the shapes overlap.
                ' Rectangle maps to LPatch, and Triangle maps to LTriangle, which the pocket table
                ' never uses. Pocket-only texts such as "Banded" or "Jeans Patch" place nothing
                ' when they appear as a flap text.
                Select Case udtStyleText.UFlap
                    Case "Rectangle"
                        strSymbol = "LPatch"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Triangle"
                        strSymbol = "LTriangle"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Chevron"
                        strSymbol = "LChevron"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Pleated"
                        strSymbol = "LPleated"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Tucked"
                        strSymbol = "LTucked"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Round"
                        strSymbol = "LRound"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Bellows"
                        strSymbol = "LBellows"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Tulip"
                        strSymbol = "LTulip"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Slant"
                        strSymbol = "LSlant"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Scalloped"
                        strSymbol = "LScalloped"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Pointed"
                        strSymbol = "LPointed"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Diamond"
                        strSymbol = "LDiamond"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Tab"
                        strSymbol = "LTab"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                End Select
            ElseIf udtStyle.LFLap <> 0 Then
                ' The lower flap is matched against the same thirteen texts and symbols as the
                ' upper flap table above. It is reached only when both UPocket and UFlap are zero.
                Select Case udtStyleText.LFlap
                    Case "Rectangle"
                        strSymbol = "LPatch"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Triangle"
                        strSymbol = "LTriangle"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Chevron"
                        strSymbol = "LChevron"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Pleated"
                        strSymbol = "LPleated"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Tucked"
                        strSymbol = "LTucked"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Round"
                        strSymbol = "LRound"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Bellows"
                        strSymbol = "LBellows"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Tulip"
                        strSymbol = "LTulip"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Slant"
                        strSymbol = "LSlant"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Scalloped"
                        strSymbol = "LScalloped"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Pointed"
                        strSymbol = "LPointed"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Diamond"
                        strSymbol = "LDiamond"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                    Case "Tab"
                        strSymbol = "LTab"
                        PlaceBackDrawingSymbolBP(strSymbol, pos)
                End Select
            End If

        Else

            ' When a lower pocket is set, only the Zip Pouch and Welt texts place a symbol. Any
            ' other lower pocket text places nothing, and the upper pocket and flaps are not
            ' checked as a fallback.
            Select Case udtStyleText.LPocket
                Case "Zip Pouch"
                    strSymbol = "LZipPouch"
                    PlaceBackDrawingSymbolBP(strSymbol, pos)
                Case "Welt"
                    strSymbol = "LWelt"
                    PlaceBackDrawingSymbolBP(strSymbol, pos)
            End Select

        End If

    End Sub

End Module
