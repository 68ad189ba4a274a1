''' <summary>
''' Maps the style's lower-pocket text to a named drawing symbol and hands that name, with a point,
''' to PlaceDrawingSymbolBP.
''' </summary>
Friend Module modCDrawings

    Private Sub GetLowerPocketDrawing()
        Dim symbolPoint As Point2d
        ' A value matching none of these cases places no symbol, so an empty or unknown pocket
        ' style leaves the drawing unchanged.
        Select Case udtStyleText.LPocket
            Case "Zip Pouch"
                PlaceDrawingSymbolBP("LZipPouch", symbolPoint)

            Case "Welt"
                PlaceDrawingSymbolBP("LWelt", symbolPoint)

            Case "Slash"
                PlaceDrawingSymbolBP("SlashPocket", symbolPoint)

            ' Both styles draw the same inseam symbol.
            Case "Inseam", "Control"
                PlaceDrawingSymbolBP("InseamPocket", symbolPoint)

            Case "Trouser"
                PlaceDrawingSymbolBP("TrouserPocket", symbolPoint)

            Case "Western"
                PlaceDrawingSymbolBP("WesternPocket", symbolPoint)

            Case "Scoop"
                PlaceDrawingSymbolBP("ScoopPocket", symbolPoint)

            Case "Jeans"
                PlaceDrawingSymbolBP("JeansPocket", symbolPoint)
        End Select
    End Sub

End Module
