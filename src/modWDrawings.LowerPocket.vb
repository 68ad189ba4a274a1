' Draws the lower pocket chosen in the current style by matching its lower-pocket text against
' fixed pocket names and placing the matching drawing symbol through PlaceDrawingSymbolBP at a
' newly constructed point. Text that matches no case places nothing.
Partial Module modWDrawings

    '----------------------------------------------------------------------------------------------------------------------------------------

    Friend Sub GetLowerPocketDrawing()
        '
        ' Create the asked Lower Pocket drawing
        '
        ' Local declarations
        '
        Dim culPlacementPoint As New modStructures.Point2d
        ' The point declared above is never assigned here, so each case places its symbol at the
        ' point as constructed.
        Dim cstrLowerPocket As String, cstrDispName As String

        cstrLowerPocket = modStructures.udtStyleText.LPocket

        ' Values such as an empty string fall through with no drawing placed.
        Select Case cstrLowerPocket

            Case "Zip Pouch"
                cstrDispName = "LZipPouch"
                PlaceDrawingSymbolBP(cstrDispName, culPlacementPoint)

            Case "Welt"
                cstrDispName = "LWelt"
                PlaceDrawingSymbolBP(cstrDispName, culPlacementPoint)

            Case "Slash"
                cstrDispName = "SlashPocket"
                PlaceDrawingSymbolBP(cstrDispName, culPlacementPoint)

            ' "Inseam" and "Control" both place the same InseamPocket symbol.
            Case "Inseam", "Control"
                cstrDispName = "InseamPocket"
                PlaceDrawingSymbolBP(cstrDispName, culPlacementPoint)

            Case "Trouser"
                cstrDispName = "TrouserPocket"
                PlaceDrawingSymbolBP(cstrDispName, culPlacementPoint)

            Case "Western"
                cstrDispName = "WesternPocket"
                PlaceDrawingSymbolBP(cstrDispName, culPlacementPoint)

            Case "Scoop"
                cstrDispName = "ScoopPocket"
                PlaceDrawingSymbolBP(cstrDispName, culPlacementPoint)

            Case "Jeans"
                cstrDispName = "JeansPocket"
                PlaceDrawingSymbolBP(cstrDispName, culPlacementPoint)

        End Select

    End Sub

End Module
