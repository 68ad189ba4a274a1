' Builds the back view of an infant garment on the gsDrawBackCAD canvas by placing named drawing
' symbols through PlaceBackDrawingSymbolBP, all at the same point dpP0. The style name in udtStyle
' first picks the body and hem symbols. It then picks a neckline, a ruffle or flounce for the hem,
' and finally sleeves. Options such as closure, footies, neckline and skirt style choose among
' symbol variants. The module-level SymbolName is overwritten before every placement, so each
' assignment must stay directly ahead of its call.
Imports System.Windows.Forms

Partial Module modCDrawingsBack

    ''' <summary>
    ''' Reads udtStyle, udtStyleText and the canvas. A style name matching none of the cases leaves
    ''' an empty drawing after the clear. Example: "I1104-C" with BClosure 2, Footies True and
    ''' HemlineTreatment 2 places PlaysuitBPlacket, then Footies, then PantFlounce, with no neckline
    ''' and no sleeves.
    ''' </summary>
    Public Sub GetInfantBackDrawing()
        ' The canvas stays hidden while symbols are added, so partial drawings are not shown; it
        ' is made visible again at the end of the method.
        gsDrawBackCAD.Visible = False
        ' Clearing first means every call rebuilds the back view from scratch rather than adding
        ' to the symbols of the previously drawn style.
        gsDrawBackCAD.ClearDrawing()

        ' Body and hem step; style names are compared as whole strings, and a name not listed
        ' places no body symbols here.
        Select Case udtStyle.StyleName
            Case "I1102-C"
                SymbolName = "Classic"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OversizedShirt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "I1101-C"
                SymbolName = "Casual"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OversizedShirt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "I1103-C"
                SymbolName = "Sleeveless"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OversizedShirt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "I1104-C"
                ' BClosure 3 selects the front-button version; every other closure value,
                ' including 0, falls back to the back placket.
                Select Case udtStyle.BClosure
                    Case 3 : SymbolName = "PlaysuitFrontButton"
                    Case Else : SymbolName = "PlaysuitBPlacket"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Footies is tested as a Boolean, so exactly one of the two leg-end symbols is
                ' placed.
                Select Case udtStyle.Footies
                    Case False : SymbolName = "PantsHem"
                    Case True : SymbolName = "Footies"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "I1105-C"
                SymbolName = "Sleeper"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' This hem is chosen from the text form udtStyleText.HemlineTreatment, while the
                ' ruffle and flounce step below reads the numeric udtStyle.HemlineTreatment; any
                ' text other than the two listed gives the plain pants hem.
                Select Case udtStyleText.HemlineTreatment
                    Case "Footies" : SymbolName = "Footies"
                    Case "Ribbing" : SymbolName = "RibbingHem"
                    Case Else : SymbolName = "PantsHem"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "I1106-C"
                SymbolName = "Bloomer"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' "I1107-C" has an empty branch, and it appears in none of the later lists either, so
            ' the method leaves its back view empty.
            Case "I1107-C"
            Case "I1108-C"
                SymbolName = "Jumper"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightSideFlaredShort"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Raglan"
                ' Only neckline values 1, 3 and 6 have a raglan neck symbol; any other value skips
                ' the neck but still places the shirt body and hem below.
                Select Case udtStyle.FNeckline
                    Case 1
                        SymbolName = "RaglanJewelNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "RaglanVNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 6
                        SymbolName = "RaglanSquareNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                SymbolName = "OversizedShirt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Kimono"
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightSideseam"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "One Piece Dress"
                SymbolName = "Classic"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightSideFlaredShort"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Two Piece Dress"
                SymbolName = "Classic"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' LStyle 1 adds a straight skirt and 2 a circle skirt; any other value leaves only
                ' the bodice symbol.
                Select Case udtStyle.LStyle
                    Case 1
                        SymbolName = "StraightDress"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CircleDress"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Yoked Dress"
                SymbolName = "Classic"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Yoked"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightSideFlaredShort"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Sundress"
                ' BClosure 3 pairs the single square neck with the SngExtension symbol; every
                ' other value places one back square neck instead.
                Select Case udtStyle.BClosure
                    Case 3
                        SymbolName = "SundressSngSqNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SngExtension"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "SundressBackSqNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                SymbolName = "StraightSideFlaredShort"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Skirt"
                SymbolName = "GatheredSkirtShort"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Pants"
                SymbolName = "Pants"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticGathers"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.Footies
                    Case False : SymbolName = "PantsHem"
                    Case True : SymbolName = "Footies"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Overalls"
                SymbolName = "OverallsBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.Footies
                    Case False : SymbolName = "PantsHem"
                    Case True : SymbolName = "Footies"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Panel Pants"
                SymbolName = "Pants"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PanelPants"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticGathers"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.Footies
                    Case False : SymbolName = "PantsHem"
                    Case True : SymbolName = "Footies"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Swaddling"
                SymbolName = "Layette"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Bunting"
                SymbolName = "Casual"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OversizedShirt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Cape"
                SymbolName = "CapeShort"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Shrug"
                SymbolName = "ShrugBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Crawler"
                SymbolName = "Classic"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OversizedShirt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CrawlerBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Neckline step. Sundress has an empty branch so it never reaches the neckline calls,
        ' since its neck symbol was already placed in the body step.
        Select Case udtStyle.StyleName
            Case "Sundress"
            Case Else
                ' Only four styles get a separate neckline: I1108-C uses the BackScoop symbol,
                ' while the others hand off to GetNecklineBackDrawing or
                ' GetJumpsuitNecklineBackDrawing, which run after the body symbols are already on
                ' the canvas.
                Select Case udtStyle.StyleName
                    Case "I1108-C" : SymbolName = "BackScoop"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case "I1102-C", "I1101-C", "I1103-C"
                        GetNecklineBackDrawing()
                    Case "I1105-C"
                        GetJumpsuitNecklineBackDrawing()
                End Select
        End Select
        ' Hem trim step, grouped so the trim matches the hem shape placed earlier: straight hems,
        ' flared hems, then pant legs. Styles in none of the groups, such as Crawler or Bloomer,
        ' get no trim.
        Select Case udtStyle.StyleName
            Case "I1102-C", "I1101-C", "I1103-C", "Raglan", "Kimono", "Two Piece Dress", "Skirt"
                ' HemlineTreatment 1 picks the ruffle symbol and 2 the flounce symbol; any other
                ' value, including 0, adds nothing.
                Select Case udtStyle.HemlineTreatment
                    Case 1 : SymbolName = "StraightRuffleShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 : SymbolName = "StraightFlounceShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "One Piece Dress", "Yoked Dress", "Sundress", "Cape"
                Select Case udtStyle.HemlineTreatment
                    Case 1 : SymbolName = "FlaredRuffleShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 : SymbolName = "FlaredFlounceShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' I1105-C sits in the pant group, so it can receive both the text-chosen hem from the
            ' body step and a ruffle or flounce here.
            Case "Pants", "I1104-C", "Overalls", "Panel Pants", "I1105-C"
                Select Case udtStyle.HemlineTreatment
                    Case 1 : SymbolName = "PantRuffle"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 : SymbolName = "PantFlounce"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' Sleeves are drawn only for these three styles and only when SleeveStyle is above zero;
        ' I1103-C, which uses the Sleeveless body, is not in the list.
        Select Case udtStyle.StyleName
            Case "I1101-C", "I1102-C", "I1105-C"
                If udtStyle.SleeveStyle > 0 Then GetSleeveBackDrawing()
        End Select

        ' Selection is cleared before the canvas is shown again. The zoom runs last, after every
        ' placement and after visibility is restored.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

End Module
