' Places pocket and flap drawing symbols for the current style. Each routine turns option text
' from udtStyleText, plus a flag and the style name from udtStyle, into a symbol name that it
' passes to PlaceDrawingSymbolBP. GetUpperPocketDrawing handles an upper pocket or flap, then a
' lower pocket. GetPantsPocketDrawing handles pants and picks a symbol family from the style name.
' Both read only module-level style data, so that data must be filled in before either one is
' called, and any option text that matches no Case places nothing.
Partial Module modCDrawings
    ''' <summary>
    ''' Chooses at most one upper symbol and then, separately, at most one lower symbol, so one call
    ''' can place two symbols. For the upper part, a pocket takes priority over an upper flap, and
    ''' an upper flap takes priority over a lower flap. For example, UPocket "Pleated" with UFlap
    ''' "Triangle" places only UPleated.
    ''' </summary>
    Private Sub GetUpperPocketDrawing()

        ' Never assigned in either routine, so every placement call here passes the variable's
        ' initial value unchanged.
        Dim v3PlacementPoint As Point2d

        'get upper drawing symbols
        If udtStyleText.UPocket <> "No Pocket" Then
            Dim strUPocket As String

            strUPocket = udtStyleText.UPocket

            Select Case strUPocket

                ' Accordian, Box and Cargo pockets have no symbols of their own and are all drawn
                ' with the patch symbol.
                Case "Patch", "Accordian", "Box", "Cargo"
                    PlaceDrawingSymbolBP("UPatch", v3PlacementPoint)

                Case "Pleated"
                    PlaceDrawingSymbolBP("UPleated", v3PlacementPoint)

                Case "Chevron"
                    PlaceDrawingSymbolBP("UChevron", v3PlacementPoint)

                Case "Bellows"
                    PlaceDrawingSymbolBP("UBellows", v3PlacementPoint)

                Case "Gathered"
                    PlaceDrawingSymbolBP("UPouch", v3PlacementPoint)

                Case "Tulip"
                    PlaceDrawingSymbolBP("UTulip", v3PlacementPoint)

                Case "Round"
                    PlaceDrawingSymbolBP("URound", v3PlacementPoint)

                Case "Slant"
                    PlaceDrawingSymbolBP("USlant", v3PlacementPoint)

                Case "Tucked"
                    PlaceDrawingSymbolBP("UTucked", v3PlacementPoint)

                Case "Jeans Patch"
                    PlaceDrawingSymbolBP("UJeansPatch", v3PlacementPoint)

                Case "Scalloped"
                    PlaceDrawingSymbolBP("UScalloped", v3PlacementPoint)

                Case "Pointed"
                    PlaceDrawingSymbolBP("UPointed", v3PlacementPoint)

                Case "Diamond"
                    PlaceDrawingSymbolBP("UDiamond", v3PlacementPoint)

                Case "Tab"
                    PlaceDrawingSymbolBP("UTab", v3PlacementPoint)

                Case "Banded"
                    PlaceDrawingSymbolBP("UBanded", v3PlacementPoint)

                ' A Hoodie pocket is drawn with the UCargo symbol. No case here maps any pocket to
                ' a hoodie-named symbol.
                Case "Hoodie"
                    PlaceDrawingSymbolBP("UCargo", v3PlacementPoint)

            End Select
        ElseIf udtStyleText.UFlap <> "No Flap" Then
            ' Reached only when UPocket is exactly "No Pocket". The flap then stands in for the
            ' pocket, and a Rectangle flap reuses the UPatch symbol.
            Dim strUFlap As String

            strUFlap = udtStyleText.UFlap

            Select Case strUFlap
                Case "Rectangle"
                    PlaceDrawingSymbolBP("UPatch", v3PlacementPoint)

                Case "Triangle"
                    PlaceDrawingSymbolBP("UTriangle", v3PlacementPoint)

                Case "Chevron"
                    PlaceDrawingSymbolBP("UChevron", v3PlacementPoint)

                Case "Pleated"
                    PlaceDrawingSymbolBP("UPleated", v3PlacementPoint)

                Case "Tucked"
                    PlaceDrawingSymbolBP("UTucked", v3PlacementPoint)

                Case "Round"
                    PlaceDrawingSymbolBP("URound", v3PlacementPoint)

                Case "Bellows"
                    PlaceDrawingSymbolBP("UBellows", v3PlacementPoint)

                Case "Tulip"
                    PlaceDrawingSymbolBP("UTulip", v3PlacementPoint)

                Case "Slant"
                    PlaceDrawingSymbolBP("USlant", v3PlacementPoint)

                Case "Scalloped"
                    PlaceDrawingSymbolBP("UScalloped", v3PlacementPoint)

                Case "Pointed"
                    PlaceDrawingSymbolBP("UPointed", v3PlacementPoint)

                Case "Diamond"
                    PlaceDrawingSymbolBP("UDiamond", v3PlacementPoint)

                Case "Tab"
                    PlaceDrawingSymbolBP("UTab", v3PlacementPoint)

            End Select
        ElseIf udtStyle.LFLap Then
            ' Reached only when there is neither an upper pocket nor an upper flap and
            ' udtStyle.LFLap is set. The choice is read from the lower flap text but mapped onto
            ' the same U-prefixed symbols as the upper flap list, so both flap lists must change
            ' together.
            Dim strLFlap As String

            strLFlap = udtStyleText.LFlap
            Select Case strLFlap
                Case "Rectangle"
                    PlaceDrawingSymbolBP("UPatch", v3PlacementPoint)

                Case "Triangle"
                    PlaceDrawingSymbolBP("UTriangle", v3PlacementPoint)

                Case "Chevron"
                    PlaceDrawingSymbolBP("UChevron", v3PlacementPoint)

                Case "Pleated"
                    PlaceDrawingSymbolBP("UPleated", v3PlacementPoint)

                Case "Tucked"
                    PlaceDrawingSymbolBP("UTucked", v3PlacementPoint)

                Case "Round"
                    PlaceDrawingSymbolBP("URound", v3PlacementPoint)

                Case "Bellows"
                    PlaceDrawingSymbolBP("UBellows", v3PlacementPoint)

                Case "Tulip"
                    PlaceDrawingSymbolBP("UTulip", v3PlacementPoint)

                Case "Slant"
                    PlaceDrawingSymbolBP("USlant", v3PlacementPoint)

                Case "Scalloped"
                    PlaceDrawingSymbolBP("UScalloped", v3PlacementPoint)

                Case "Pointed"
                    PlaceDrawingSymbolBP("UPointed", v3PlacementPoint)

                Case "Diamond"
                    PlaceDrawingSymbolBP("UDiamond", v3PlacementPoint)

                Case "Tab"
                    PlaceDrawingSymbolBP("UTab", v3PlacementPoint)

            End Select

        End If

        ' Checked whatever the upper branch did. Inseam and Control share one symbol, and values
        ' such as Trouser or Western place nothing here, although GetPantsPocketDrawing handles
        ' them.
        If udtStyleText.LPocket <> "No Pocket" Then
            Dim strLPocket As String

            strLPocket = udtStyleText.LPocket

            Select Case strLPocket
                Case "Zip Pouch"
                    PlaceDrawingSymbolBP("LZipPouch", v3PlacementPoint)

                Case "Welt"
                    PlaceDrawingSymbolBP("LWelt", v3PlacementPoint)

                Case "Slash"
                    PlaceDrawingSymbolBP("SlashPocket", v3PlacementPoint)

                Case "Inseam", "Control"
                    PlaceDrawingSymbolBP("InseamPocket", v3PlacementPoint)
            End Select
        End If

    End Sub
    ''' <summary>
    ''' P1107-C has its own list of Skort-prefixed symbols. Every other style goes through one
    ''' shared path, in which P1105-C, Hip Huggers and Jeans switch to HipHugger-prefixed variants.
    ''' </summary>
    Private Sub GetPantsPocketDrawing()

        Dim v3PlacementPoint As Point2d

        Select Case udtStyle.StyleName
            Case "P1107-C"

                'ONLY USE P1107-C CODE
                'if you make other shorts FOLLOW API WITH CODE MADE AND ADD TO THIS SELECT CASE
                'making a short again Here is code only segment the API

                Dim strLPocket As String

                ' Only LPocket is read for this style; UPocket is ignored. Slash has no entry, so
                ' a Slash pocket draws nothing for P1107-C.
                strLPocket = udtStyleText.LPocket

                Select Case strLPocket
                    Case "Zip Pouch"
                        PlaceDrawingSymbolBP("SkortZipPouch", v3PlacementPoint)

                    Case "Welt"
                        PlaceDrawingSymbolBP("SkortWelt", v3PlacementPoint)

                    ' Inseam, Control and Trouser reuse the same symbols that non-hip-hugger
                    ' styles get in the shared path.
                    Case "Inseam", "Control"
                        PlaceDrawingSymbolBP("InseamPocket", v3PlacementPoint)

                    Case "Trouser"
                        PlaceDrawingSymbolBP("TrouserPocket", v3PlacementPoint)

                    Case "Western"
                        PlaceDrawingSymbolBP("SkortWesternPocket", v3PlacementPoint)

                    Case "Scoop"
                        PlaceDrawingSymbolBP("SkortScoopPocket", v3PlacementPoint)

                    Case "Jeans"
                        PlaceDrawingSymbolBP("SkortJeans", v3PlacementPoint)

                    Case "Patch"
                        PlaceDrawingSymbolBP("SkortPatch", v3PlacementPoint)
                End Select

                'All Hip Huggers, Jeans, and 1105's
            Case Else

                'get upper drawing symbols
                Dim strUPocket As String

                ' Front Hip is the only upper value that draws anything here, and it uses the
                ' L-prefixed cargo symbol. Any other UPocket value is ignored for these styles.
                strUPocket = udtStyleText.UPocket

                Select Case strUPocket
                    Case "Front Hip"
                        PlaceDrawingSymbolBP("LCargo", v3PlacementPoint)

                End Select

                Dim strLPocket As String

                strLPocket = udtStyleText.LPocket

                ' Unlike the P1107-C list, this list has no Patch entry, so a Patch lower pocket
                ' draws nothing for these styles.
                Select Case strLPocket
                    Case "Zip Pouch"
                        ' Or evaluates all three comparisons, and any one match picks the
                        ' hip-hugger variant. The same three-name test is repeated for Inseam,
                        ' Trouser, Western, Scoop and Jeans, so a style joining this family must
                        ' be added to every copy.
                        If udtStyle.StyleName = "P1105-C" Or
                                udtStyle.StyleName = "Hip Huggers" Or
                                udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerZipPouch", v3PlacementPoint)
                        Else
                            PlaceDrawingSymbolBP("LZipPouch", v3PlacementPoint)
                        End If

                    ' Welt and Slash use one symbol each, whatever the style name.
                    Case "Welt"
                        PlaceDrawingSymbolBP("LWelt", v3PlacementPoint)

                    Case "Slash"
                        PlaceDrawingSymbolBP("SlashPocket", v3PlacementPoint)

                    Case "Inseam", "Control"
                        If udtStyle.StyleName = "P1105-C" Or
                                udtStyle.StyleName = "Hip Huggers" Or
                                udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerInseamPocket", v3PlacementPoint)
                        Else
                            PlaceDrawingSymbolBP("InseamPocket", v3PlacementPoint)
                        End If

                    Case "Trouser"
                        If udtStyle.StyleName = "P1105-C" Or
                                udtStyle.StyleName = "Hip Huggers" Or
                                udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerTrouserPocket", v3PlacementPoint)
                        Else
                            PlaceDrawingSymbolBP("TrouserPocket", v3PlacementPoint)
                        End If

                    Case "Western"
                        If udtStyle.StyleName = "P1105-C" Or
                                udtStyle.StyleName = "Hip Huggers" Or
                                udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerWesternPocket", v3PlacementPoint)
                        Else
                            PlaceDrawingSymbolBP("WesternPocket", v3PlacementPoint)
                        End If

                    Case "Scoop"
                        If udtStyle.StyleName = "P1105-C" Or
                                udtStyle.StyleName = "Hip Huggers" Or
                                udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerScoopPocket", v3PlacementPoint)
                        Else
                            PlaceDrawingSymbolBP("ScoopPocket", v3PlacementPoint)
                        End If

                    ' For example, style Jeans with LPocket "Jeans" places HipHuggerJeansPocket,
                    ' while any style outside the three names places JeansPocket.
                    Case "Jeans"
                        If udtStyle.StyleName = "P1105-C" Or
                                udtStyle.StyleName = "Hip Huggers" Or
                                udtStyle.StyleName = "Jeans" Then
                            PlaceDrawingSymbolBP("HipHuggerJeansPocket", v3PlacementPoint)
                        Else
                            PlaceDrawingSymbolBP("JeansPocket", v3PlacementPoint)
                        End If
                End Select
        End Select
    End Sub
End Module
