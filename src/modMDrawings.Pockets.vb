' Chooses which pocket and flap drawing symbols to place on a garment drawing. It reads the shared
' udtStyle flags and style name and the udtStyleText descriptions, then turns each recognised
' description into a symbol name for PlaceDrawingSymbolBP. GetUpperPocketDrawing places at most
' one upper symbol, from the first enabled source among upper pocket, upper flap and lower flap,
' and then handles the lower pocket. GetPantsPocketDrawing picks lower-pocket symbols by garment
' style and can add a front-hip cargo symbol. A description that matches no Case places nothing.
Partial Module modMDrawings
    ''' <summary>
    ''' Places at most one upper symbol and then, if enabled, one lower-pocket symbol. A description
    ''' that no Case matches is skipped without error.
    ''' </summary>
    Private Sub GetUpperPocketDrawing()

        ' bpt is never assigned in this module, so every PlaceDrawingSymbolBP call here receives
        ' its default value.
        Dim bpt As Point2d
        Dim s As String
        ' The upper pocket takes priority: when its flag is set, the flap checks below are never
        ' reached.
        If udtStyle.UPocket Then
            Select Case udtStyleText.UPocket
                ' These four pocket descriptions share one symbol, so they all draw the same way.
                Case "Patch", "Accordian", "Box", "Cargo"
                    s = "UPatch"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Pleated"
                    s = "UPleated"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Chevron"
                    s = "UChevron"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Bellows"
                    s = "UBellows"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Gathered"
                    s = "UPouch"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Tulip"
                    s = "UTulip"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Round"
                    s = "URound"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Slant"
                    s = "USlant"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Tucked"
                    s = "UTucked"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Jeans Patch"
                    s = "UJeansPatch"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Scalloped"
                    s = "UScalloped"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Pointed"
                    s = "UPointed"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Diamond"
                    s = "UDiamond"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Tab"
                    s = "UTab"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Banded"
                    s = "UBanded"
                    PlaceDrawingSymbolBP(s, bpt)
                ' A Hoodie pocket uses the cargo symbol, even though "Cargo" itself maps to UPatch
                ' above.
                Case "Hoodie"
                    s = "UCargo"
                    PlaceDrawingSymbolBP(s, bpt)
            End Select

            ' The jump happens whether or not a Case matched. For example, UPocket True with an
            ' unknown description places nothing and still suppresses any flap drawing.
            GoTo skipflapdrawing
        End If
        ' Reached only when there is no upper pocket. A set upper flap then hides any lower flap.
        If udtStyle.UFlap Then
            Select Case udtStyleText.UFlap

                ' A rectangular flap reuses the patch pocket symbol.
                Case "Rectangle"
                    s = "UPatch"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Triangle"
                    s = "UTriangle"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Chevron"
                    s = "UChevron"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Pleated"
                    s = "UPleated"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Tucked"
                    s = "UTucked"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Round"
                    s = "URound"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Bellows"
                    s = "UBellows"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Tulip"
                    s = "UTulip"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Slant"
                    s = "USlant"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Scalloped"
                    s = "UScalloped"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Pointed"
                    s = "UPointed"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Diamond"
                    s = "UDiamond"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Tab"
                    s = "UTab"
                    PlaceDrawingSymbolBP(s, bpt)
            End Select
            GoTo skipflapdrawing
        End If
        ' The lower flap uses the same "U" symbol names as the upper flap. It is drawn only when
        ' neither the upper pocket flag nor the upper flap flag is set.
        If udtStyle.LFLap Then
            Select Case udtStyleText.LFlap
                Case "Rectangle"
                    s = "UPatch"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Triangle"
                    s = "UTriangle"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Chevron"
                    s = "UChevron"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Pleated"
                    s = "UPleated"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Tucked"
                    s = "UTucked"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Round"
                    s = "URound"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Bellows"
                    s = "UBellows"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Tulip"
                    s = "UTulip"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Slant"
                    s = "USlant"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Scalloped"
                    s = "UScalloped"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Pointed"
                    s = "UPointed"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Diamond"
                    s = "UDiamond"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Tab"
                    s = "UTab"
                    PlaceDrawingSymbolBP(s, bpt)
            End Select
        End If
' Every path above, taken or not, reaches the lower-pocket check, so a lower pocket can appear
' together with any upper symbol.
skipflapdrawing:
        ' This covers fewer lower-pocket kinds than GetPantsPocketDrawing. For example, "Trouser"
        ' or "Jeans" places nothing here.
        If udtStyle.LPocket Then
            Select Case udtStyleText.LPocket
                Case "Zip Pouch"
                    s = "LZipPouch"

                    PlaceDrawingSymbolBP(s, bpt)
                Case "Welt"
                    s = "LWelt"
                    PlaceDrawingSymbolBP(s, bpt)
                Case "Slash"
                    s = "SlashPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                ' Both descriptions draw the same inseam symbol.
                Case "Inseam", "Control"
                    s = "InseamPocket"
                    PlaceDrawingSymbolBP(s, bpt)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Placement is driven only by the description text. Unlike GetUpperPocketDrawing,
    ''' udtStyle.LPocket and udtStyle.UPocket are not checked, so a leftover description still
    ''' draws.
    ''' </summary>
    Private Sub GetPantsPocketDrawing()
        Dim bpt As Point2d
        Dim s As String

        Select Case udtStyle.StyleName

            ' Skorts use their own symbol set and return early, so they never get the front-hip
            ' cargo symbol or the hip-hugger variants. "Slash" has no skort Case, so it places
            ' nothing.
            Case "Skort"
                Select Case udtStyleText.LPocket
                    Case "Zip Pouch"
                        s = "SkortZipPouch"
                        PlaceDrawingSymbolBP(s, bpt)
                    Case "Welt"
                        s = "SkortWelt"
                        PlaceDrawingSymbolBP(s, bpt)
                    Case "Inseam", "Control"
                        s = "InseamPocket"
                        PlaceDrawingSymbolBP(s, bpt)
                    Case "Trouser"
                        s = "TrouserPocket"
                        PlaceDrawingSymbolBP(s, bpt)
                    Case "Western"
                        s = "SkortWesternPocket"
                        PlaceDrawingSymbolBP(s, bpt)
                    Case "Scoop"
                        s = "SkortScoopPocket"
                        PlaceDrawingSymbolBP(s, bpt)
                    Case "Jeans"
                        s = "SkortJeans"
                        PlaceDrawingSymbolBP(s, bpt)
                End Select
                ' Leaving here stops the general pants logic below from placing a second,
                ' non-skort symbol.
                Exit Sub
            Case Else

        End Select

        ' The front-hip cargo symbol is placed in addition to any lower-pocket symbol chosen next.
        Select Case udtStyleText.UPocket
            Case "Front Hip"
                s = "LCargo"
                PlaceDrawingSymbolBP(s, bpt)
            Case Else

        End Select

        ' For three style names ("P1105-M", "Hip Huggers", "Jeans"), most pocket kinds switch to a
        ' HipHugger variant. For example, style "Jeans" with LPocket "Scoop" places
        ' HipHuggerScoopPocket, while style "Trousers" places ScoopPocket.
        Select Case udtStyleText.LPocket
            Case "Zip Pouch"
                If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                    s = "HipHuggerZipPouch"
                    PlaceDrawingSymbolBP(s, bpt)
                Else
                    s = "LZipPouch"
                    PlaceDrawingSymbolBP(s, bpt)
                End If

            ' Welt and Slash have no hip-hugger variant for any style.
            Case "Welt"
                s = "LWelt"
                PlaceDrawingSymbolBP(s, bpt)
            Case "Slash"
                s = "SlashPocket"
                PlaceDrawingSymbolBP(s, bpt)
            Case "Inseam", "Control"
                If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                    s = "HipHuggerInseamPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                Else
                    s = "InseamPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                End If

            Case "Trouser"
                If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                    s = "HipHuggerTrouserPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                Else
                    s = "TrouserPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                End If
            Case "Western"
                If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                    s = "HipHuggerWesternPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                Else
                    s = "WesternPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                End If

            Case "Scoop"
                If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                    s = "HipHuggerScoopPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                Else
                    s = "ScoopPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                End If
            ' Only "P1105-M" gets the hip-hugger jeans pocket. Styles "Hip Huggers" and "Jeans"
            ' with a "Jeans" pocket fall to the Else branch and place JeansPocket.
            Case "Jeans"
                If udtStyle.StyleName = "P1105-M" Then
                    s = "HipHuggerJeansPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                Else
                    s = "JeansPocket"
                    PlaceDrawingSymbolBP(s, bpt)
                End If
        End Select


    End Sub
End Module
