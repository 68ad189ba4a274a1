' Places the pocket and flap drawing symbols for the current style, mapping text choices in
' udtStyleText (and udtStyle) to symbol names passed to PlaceDrawingSymbolBP.
' GetUpperPocketDrawing picks at most one upper symbol, by pocket first, then upper flap, then
' lower flap, and then adds a lower-pocket symbol on its own. GetPantsPocketDrawing branches on
' udtStyle.StyleName: one style gets its own symbol set, and the rest share a table where three
' style names swap in "HipHugger" variants. Both methods only read the shared style data and pass
' the same new Point2d to every placement, so several symbols may share one start point.
Partial Module modWDrawings
    ''' <summary>
    ''' Fills the upper area from one of three sources, in priority order, and then the lower pocket
    ''' separately, so a single call can place up to two symbols.
    ''' </summary>
    Friend Sub GetUpperPocketDrawing()

        ' Never assigned in either method, so every symbol placed here gets the same start point.
        Dim pntSymbolStartPoint As New Point2d

        ' Only the first matching branch runs; a flap symbol is drawn only when UPocket is exactly
        ' "No Pocket".
        If udtStyleText.UPocket <> "No Pocket" Then
            Select Case udtStyleText.UPocket

                ' Several choices share one symbol; a UPocket value that no Case lists places
                ' nothing and does not fall through to the flap branches.
                Case "Patch", "Accordian", "Box"

                    PlaceDrawingSymbolBP("UPatch", pntSymbolStartPoint)

                ' Cargo is drawn with the same UPatch symbol as Patch, Accordian and Box.
                Case "Cargo"

                    PlaceDrawingSymbolBP("UPatch", pntSymbolStartPoint)

                Case "Pleated"

                    PlaceDrawingSymbolBP("UPleated", pntSymbolStartPoint)

                Case "Chevron"

                    PlaceDrawingSymbolBP("UChevron", pntSymbolStartPoint)

                Case "Bellows"

                    PlaceDrawingSymbolBP("UBellows", pntSymbolStartPoint)

                ' Choice names and symbol names do not always match, for example Gathered to
                ' UPouch and Hoodie to UCargo.
                Case "Gathered"

                    PlaceDrawingSymbolBP("UPouch", pntSymbolStartPoint)

                Case "Tulip"

                    PlaceDrawingSymbolBP("UTulip", pntSymbolStartPoint)

                Case "Round"

                    PlaceDrawingSymbolBP("URound", pntSymbolStartPoint)

                Case "Slant"

                    PlaceDrawingSymbolBP("USlant", pntSymbolStartPoint)

                Case "Tucked"

                    PlaceDrawingSymbolBP("UTucked", pntSymbolStartPoint)

                Case "Jeans Patch"

                    PlaceDrawingSymbolBP("UJeansPatch", pntSymbolStartPoint)

                Case "Scalloped"

                    PlaceDrawingSymbolBP("UScalloped", pntSymbolStartPoint)

                Case "Pointed"

                    PlaceDrawingSymbolBP("UPointed", pntSymbolStartPoint)

                Case "Diamond"

                    PlaceDrawingSymbolBP("UDiamond", pntSymbolStartPoint)

                Case "Tab"

                    PlaceDrawingSymbolBP("UTab", pntSymbolStartPoint)

                Case "Banded"

                    PlaceDrawingSymbolBP("UBanded", pntSymbolStartPoint)

                Case "Hoodie"

                    PlaceDrawingSymbolBP("UCargo", pntSymbolStartPoint)

            End Select
        ElseIf udtStyleText.UFlap <> "No Flap" Then
            ' Reached only when UPocket is "No Pocket" and UFlap is something other than "No
            ' Flap".
            Select Case udtStyleText.UFlap

                ' Rectangle flaps reuse the UPatch symbol; the other flap choices map to the
                ' U-prefixed symbol of the same name.
                Case "Rectangle"

                    PlaceDrawingSymbolBP("UPatch", pntSymbolStartPoint)

                Case "Triangle"

                    PlaceDrawingSymbolBP("UTriangle", pntSymbolStartPoint)

                Case "Chevron"

                    PlaceDrawingSymbolBP("UChevron", pntSymbolStartPoint)

                Case "Pleated"

                    PlaceDrawingSymbolBP("UPleated", pntSymbolStartPoint)

                Case "Tucked"

                    PlaceDrawingSymbolBP("UTucked", pntSymbolStartPoint)

                Case "Round"

                    PlaceDrawingSymbolBP("URound", pntSymbolStartPoint)

                Case "Bellows"

                    PlaceDrawingSymbolBP("UBellows", pntSymbolStartPoint)

                Case "Tulip"

                    PlaceDrawingSymbolBP("UTulip", pntSymbolStartPoint)

                Case "Slant"

                    PlaceDrawingSymbolBP("USlant", pntSymbolStartPoint)

                Case "Scalloped"

                    PlaceDrawingSymbolBP("UScalloped", pntSymbolStartPoint)

                Case "Pointed"

                    PlaceDrawingSymbolBP("UPointed", pntSymbolStartPoint)

                Case "Diamond"

                    PlaceDrawingSymbolBP("UDiamond", pntSymbolStartPoint)

                Case "Tab"

                    PlaceDrawingSymbolBP("UTab", pntSymbolStartPoint)


            End Select
        ElseIf udtStyle.LFLap Then
            ' Reached only when both earlier texts are "No Pocket" and "No Flap"; the
            ' udtStyle.LFLap flag gates the branch and the udtStyleText.LFlap text picks the
            ' symbol, using the same table as UFlap, so the lower flap is drawn with upper
            ' symbols.
            Select Case udtStyleText.LFlap

                Case "Rectangle"

                    PlaceDrawingSymbolBP("UPatch", pntSymbolStartPoint)

                Case "Triangle"

                    PlaceDrawingSymbolBP("UTriangle", pntSymbolStartPoint)

                Case "Chevron"

                    PlaceDrawingSymbolBP("UChevron", pntSymbolStartPoint)

                Case "Pleated"

                    PlaceDrawingSymbolBP("UPleated", pntSymbolStartPoint)

                Case "Tucked"

                    PlaceDrawingSymbolBP("UTucked", pntSymbolStartPoint)

                Case "Round"

                    PlaceDrawingSymbolBP("URound", pntSymbolStartPoint)

                Case "Bellows"

                    PlaceDrawingSymbolBP("UBellows", pntSymbolStartPoint)

                Case "Tulip"

                    PlaceDrawingSymbolBP("UTulip", pntSymbolStartPoint)

                Case "Slant"

                    PlaceDrawingSymbolBP("USlant", pntSymbolStartPoint)

                Case "Scalloped"

                    PlaceDrawingSymbolBP("UScalloped", pntSymbolStartPoint)

                Case "Pointed"

                    PlaceDrawingSymbolBP("UPointed", pntSymbolStartPoint)

                Case "Diamond"

                    PlaceDrawingSymbolBP("UDiamond", pntSymbolStartPoint)

                Case "Tab"

                    PlaceDrawingSymbolBP("UTab", pntSymbolStartPoint)


            End Select

        End If

        ' Runs regardless of which upper branch ran, so an upper symbol and a lower pocket symbol
        ' can both be placed.
        If udtStyleText.LPocket <> "No Pocket" Then

            Select Case udtStyleText.LPocket

                Case "Zip Pouch"

                    PlaceDrawingSymbolBP("LZipPouch", pntSymbolStartPoint)

                Case "Welt"

                    PlaceDrawingSymbolBP("LWelt", pntSymbolStartPoint)

                Case "Slash"

                    PlaceDrawingSymbolBP("SlashPocket", pntSymbolStartPoint)

                ' Inseam and Control share the InseamPocket symbol here and in both branches of
                ' GetPantsPocketDrawing.
                Case "Inseam", "Control"

                    PlaceDrawingSymbolBP("InseamPocket", pntSymbolStartPoint)

            End Select
        End If

    End Sub
    ''' <summary>
    ''' Chooses the pants pocket symbol from the style name and LPocket text; there is no "No
    ''' Pocket" check, because that value simply matches no Case and places nothing.
    ''' </summary>
    Friend Sub GetPantsPocketDrawing()
        Dim pntSymbolStartPoint As New Point2d
        Select Case udtStyle.StyleName
            ' This style uses its own Skort-prefixed symbols, but Inseam/Control and Trouser fall
            ' back to the generic symbols; it has no Slash case, so LPocket "Slash" draws nothing
            ' for it.
            Case "P1107-W" ' Shorts Style

                Select Case udtStyleText.LPocket

                    Case "Zip Pouch"

                        PlaceDrawingSymbolBP("SkortZipPouch", pntSymbolStartPoint)

                    Case "Welt"

                        PlaceDrawingSymbolBP("SkortWelt", pntSymbolStartPoint)

                    Case "Inseam", "Control"

                        PlaceDrawingSymbolBP("InseamPocket", pntSymbolStartPoint)

                    Case "Trouser"

                        PlaceDrawingSymbolBP("TrouserPocket", pntSymbolStartPoint)

                    Case "Western"

                        PlaceDrawingSymbolBP("SkortWesternPocket", pntSymbolStartPoint)

                    Case "Scoop"

                        PlaceDrawingSymbolBP("SkortScoopPocket", pntSymbolStartPoint)

                    Case "Jeans"

                        PlaceDrawingSymbolBP("SkortJeans", pntSymbolStartPoint)

                    Case "Patch"

                        PlaceDrawingSymbolBP("SkortPatch", pntSymbolStartPoint)

                End Select
            ' Every other style name, including the three that the inner checks single out.
            Case Else
                ' Checks only the upper pocket choice "Front Hip", drawn with LCargo; the lower
                ' pocket below is still placed as well.
                Select Case udtStyleText.UPocket
                    Case "Front Hip"

                        PlaceDrawingSymbolBP("LCargo", pntSymbolStartPoint)

                End Select

                ' Unlike the P1107-W branch, there is no Patch case here, so LPocket "Patch"
                ' places nothing for these styles.
                Select Case udtStyleText.LPocket

                    Case "Zip Pouch"

                        ' Styles P1105-W, Hip Huggers and Jeans get the HipHugger variant; any
                        ' other style name gets the generic symbol. For example, StyleName "Jeans"
                        ' with LPocket "Zip Pouch" places HipHuggerZipPouch, while StyleName
                        ' "Cargo Pants" places LZipPouch.
                        If udtStyle.StyleName = "P1105-W" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerZipPouch", pntSymbolStartPoint)
                        Else
                            PlaceDrawingSymbolBP("LZipPouch", pntSymbolStartPoint)
                        End If

                    ' Welt and Slash have no HipHugger variant, so all non-P1107-W styles place
                    ' the same symbol for these two choices.
                    Case "Welt"

                        PlaceDrawingSymbolBP("LWelt", pntSymbolStartPoint)

                    Case "Slash"

                        PlaceDrawingSymbolBP("SlashPocket", pntSymbolStartPoint)

                    Case "Inseam", "Control"

                        If udtStyle.StyleName = "P1105-W" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerInseamPocket", pntSymbolStartPoint)
                        Else
                            PlaceDrawingSymbolBP("InseamPocket", pntSymbolStartPoint)
                        End If

                    Case "Trouser"

                        If udtStyle.StyleName = "P1105-W" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerTrouserPocket", pntSymbolStartPoint)
                        Else
                            PlaceDrawingSymbolBP("TrouserPocket", pntSymbolStartPoint)
                        End If


                    Case "Western"
                        If udtStyle.StyleName = "P1105-W" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerWesternPocket", pntSymbolStartPoint)
                        Else
                            PlaceDrawingSymbolBP("WesternPocket", pntSymbolStartPoint)
                        End If

                    Case "Scoop"
                        If udtStyle.StyleName = "P1105-W" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerScoopPocket", pntSymbolStartPoint)
                        Else
                            PlaceDrawingSymbolBP("ScoopPocket", pntSymbolStartPoint)
                        End If

                    ' For example, StyleName "Jeans" with LPocket "Jeans" places
                    ' HipHuggerJeansPocket, and any other style in this branch places JeansPocket.
                    Case "Jeans"

                        If udtStyle.StyleName = "P1105-W" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerJeansPocket", pntSymbolStartPoint)
                        Else
                            PlaceDrawingSymbolBP("JeansPocket", pntSymbolStartPoint)
                        End If
                End Select
        End Select
    End Sub
End Module
