' Builds the front picture of an infant garment or accessory on the gsDrawFrontCAD canvas by
' stacking named drawing symbols, all placed at the same point dpP0. GetInfantsDrawing hides and
' clears the canvas, then reads the shared style settings in several passes: an optional shoulder
' overlay, the base pieces for the style name, neckline extras, hem trims, sleeves and pockets.
' udtStyle supplies numeric codes and flags, and udtStyleText supplies text values.
' GetNecklineDrawing, GetSleeveDrawing and GetUpperPocketDrawing supply the neckline, sleeve and
' pocket parts for some styles. Once the front is shown and zoomed, GetInfantBackDrawing runs to
' build the back view.
Partial Module modCDrawings
    ''' <summary>
    ''' Takes no arguments, so udtStyle, udtStyleText and dpP0 must be set before it is called. Each
    ''' pass is a separate Select Case on StyleName, so one style can collect symbols from several
    ''' passes. For example, I1105-C gets Sleeper and Kimono in the first pass, a neckline in the
    ''' second, a ruffle or flounce in the third and sleeves in the fourth.
    ''' </summary>
    Public Sub GetInfantsDrawing()

        ' Hiding the canvas while symbols are added keeps the half-built picture out of view; it
        ' is made visible again only after every symbol has been placed.
        gsDrawFrontCAD.Visible = False
        ' Clearing first keeps symbols from the previously drawn style out of the new picture;
        ' without it each call would stack onto the old drawing.
        gsDrawFrontCAD.ClearDrawing()

        '---QUICKLY ADD THE LAPPED OR FULL SHOULDER-----
        If udtStyle.LappedShoulder = True Then
            ' An FNeckline code of 3 selects the LappedShoulderVNeck symbol; every other code,
            ' including the 6 used for the raglan square neck, falls back to the plain
            ' LappedShoulder symbol.
            If udtStyle.FNeckline = 3 Then
                ' SymbolName is shared state rather than a local variable; each
                ' PlaceDrawingSymbolBP call here reads the value assigned just before it.
                SymbolName = "LappedShoulderVNeck"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Else
                SymbolName = "LappedShoulder"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
        End If

        ' First pass: the base garment. Every piece goes to the same insertion point dpP0, so the
        ' separate symbols must line up with each other around that point. A StyleName that
        ' matches no case adds nothing here, though later passes can still add a pocket.
        Select Case udtStyle.StyleName
            ' I1101-C, I1102-C and I1103-C share the OversizedShirt body and StraightShortHem and
            ' differ only in their first symbol.
            Case "I1102-C"
                SymbolName = "Classic"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OversizedShirt"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "I1101-C"
                SymbolName = "Casual"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OversizedShirt"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "I1103-C"
                SymbolName = "Sleeveless"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OversizedShirt"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "I1104-C"
                ' A UClosure of 1 gives the front-button playsuit; any other value, including 0,
                ' gives the back-button one.
                If udtStyle.UClosure = 1 Then
                    SymbolName = "PlaysuitFrontButton"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "PlaysuitBackButton"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

                ' Footies is a Boolean, so exactly one of the two leg endings is always placed.
                ' Pants, Overalls and Panel Pants repeat the same choice.
                Select Case udtStyle.Footies
                    Case False
                        SymbolName = "PantsHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case True
                        SymbolName = "Footies"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' I1105-C always gets Sleeper and Kimono together, then one of three leg endings.
            Case "I1105-C"
                SymbolName = "Sleeper"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


                ' This style takes its hem from the text value in udtStyleText instead of the
                ' Footies flag. Any text other than Footies or Ribbing falls to PantsHem. The
                ' numeric HemlineTreatment can still add a trim in the third pass.
                Select Case udtStyleText.HemlineTreatment
                    Case "Footies"
                        SymbolName = "Footies"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Ribbing"
                        SymbolName = "RibbingHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "PantsHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "I1106-C"
                SymbolName = "Bloomer"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "I1107-C"
                SymbolName = "Diaper"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "I1108-C"
                SymbolName = "Jumper"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightSideFlaredShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Raglan"
                ' Only FNeckline codes 1, 3 and 6 add a raglan neck symbol; for any other code the
                ' shirt body and hem are still drawn, but no neck is drawn.
                Select Case udtStyle.FNeckline
                    Case 1
                        SymbolName = "RaglanJewelNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "RaglanVNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 6
                        SymbolName = "RaglanSquareNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
                SymbolName = "OversizedShirt"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Kimono"
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightSideseam"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "One Piece Dress"
                SymbolName = "Classic"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightSideFlaredShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Two Piece Dress"
                SymbolName = "Classic"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' With an LStyle other than 1 or 2, only the Classic bodice is drawn and no skirt
                ' piece is added.
                Select Case udtStyle.LStyle

                    Case 1
                        SymbolName = "StraightDress"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "CircleDress"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select
            Case "Yoked Dress"
                SymbolName = "Classic"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Yoked"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightSideFlaredShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Sundress"
                ' UClosure values 1 and 3 each add a matching extension piece with their neck; any
                ' other value uses the back square-neck symbol with no extension. The second pass
                ' adds more neck symbols keyed on the same UClosure values.
                Select Case udtStyle.UClosure
                    Case 1
                        SymbolName = "SundressSngSqNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SngExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SundressZipSqNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ZipExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SundressBackSqNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
                SymbolName = "StraightSideFlaredShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


            Case "Skirt"
                SymbolName = "GatheredSkirtShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Pants"
                SymbolName = "Pants"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticGathers"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.Footies
                    Case False
                        SymbolName = "PantsHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case True
                        SymbolName = "Footies"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select
            Case "Overalls"
                SymbolName = "Overalls"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.Footies
                    Case False
                        SymbolName = "PantsHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case True
                        SymbolName = "Footies"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' Panel Pants places the plain Pants outline first and then the PanelPants symbol at
            ' the same point, followed by the same waist, gathers and leg ending that Pants uses.
            Case "Panel Pants"
                SymbolName = "Pants"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PanelPants"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ElasticGathers"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.Footies
                    Case False
                        SymbolName = "PantsHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case True
                        SymbolName = "Footies"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select
            Case "Swaddling"
                SymbolName = "Layette"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Bunting"
                SymbolName = "Casual"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OversizedShirt"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Cape"
                SymbolName = "CapeShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Shrug"
                ' UClosure values 1 and 2 pick the single and double shrug symbols; any other
                ' value gives the plain Shrug.
                Select Case udtStyle.UClosure
                    Case 1
                        SymbolName = "SngShrug"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "DblShrug"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "Shrug"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select


            ' Crawler reuses the Classic top and OversizedShirt body, then adds its own Crawler
            ' symbol instead of a short hem.
            Case "Crawler"
                SymbolName = "Classic"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "OversizedShirt"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Crawler"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' From here to the end of this pass, each style places exactly one symbol.
            ' Diaper/Diaper Cover reuses the same Diaper symbol as I1107-C.
            Case "Sun Hat"
                SymbolName = "SunHat"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Bonnet"
                SymbolName = "Bonnet"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


            Case "Winter Hat"
                SymbolName = "WinterHat"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Bib 1"
                SymbolName = "Bib1"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Bib 2"
                SymbolName = "Bib2"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Booties"
                SymbolName = "Booties"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Nursing Pillow"
                SymbolName = "NursingPillow"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Laundry Bag"
                SymbolName = "LaundryBag"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Diaper Stacker"
                SymbolName = "DiaperStacker"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Disposal Cover"
                SymbolName = "DisposalCover"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Table Organizer"
                SymbolName = "TableOrganizer"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Changing Pad"
                SymbolName = "ChangingPad"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Stroller Organizer"
                SymbolName = "StrollerOrganizer"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Car Seat Cover"
                SymbolName = "CarSeatCover"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Head/Neck Support"
                SymbolName = "HeadSupport"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Portable High Chair"
                SymbolName = "HighChair"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Diaper/Diaper Cover"
                SymbolName = "Diaper"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Crib Sheet"
                SymbolName = "CribSheet"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Diaper Bag"
                SymbolName = "DiaperBag"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Blanket Wrap"
                SymbolName = "BlanketWrap"
                PlaceDrawingSymbolBP(SymbolName, dpP0)


        End Select

        ' Second pass: neckline. Sundress adds neck and extension symbols again, with the same
        ' split on UClosure as the first pass: 1, 3 and any other value. Among the remaining
        ' styles, only I1108-C and four shirt or sleeper styles get anything here; all others get
        ' no extra neckline symbol.
        Select Case udtStyle.StyleName
            Case "Sundress"
                Select Case udtStyle.UClosure
                    Case 1
                        SymbolName = "SngSundressSquareNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SngExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "ZipSundressSquareNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ZipperExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "BackSundressSquareNeck"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                Select Case udtStyle.StyleName
                    Case "I1108-C"
                        SymbolName = "BackScoop"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "I1102-C", "I1101-C", "I1103-C", "I1105-C"
                        ' The neckline for these styles is delegated to GetNecklineDrawing. It
                        ' takes no arguments, so it works from the same shared state. I1103-C is
                        ' included here even though it gets no sleeves later.
                        GetNecklineDrawing()
                End Select
        End Select

        ' Third pass: hem trim from the numeric udtStyle.HemlineTreatment, where 1 places a ruffle
        ' symbol, 2 places a flounce symbol, and any other value adds nothing. The symbol set
        ' follows the garment group: straight for the shirts, flared for the dresses and cape, and
        ' pant-leg for the trousers and one-piece styles.
        Select Case udtStyle.StyleName
            Case "I1102-C", "I1101-C", "I1103-C"
                Select Case udtStyle.HemlineTreatment
                    Case 1
                        SymbolName = "StraightRuffleShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "StraightFlounceShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "One Piece Dress", "Yoked Dress", "Sundress", "Cape"
                Select Case udtStyle.HemlineTreatment
                    Case 1
                        SymbolName = "FlaredRuffleShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FlaredFlounceShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' I1105-C appears in this group too, so it can get a pant ruffle or flounce on top of
            ' the text-based hem chosen in the first pass.
            Case "Pants", "I1104-C", "Overalls", "Panel Pants", "I1105-C"
                Select Case udtStyle.HemlineTreatment
                    Case 1
                        SymbolName = "PantRuffle"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PantFlounce"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

        End Select

        ' Fourth pass: sleeves. Only these three styles qualify, and only when SleeveStyle is
        ' above zero. I1103-C and every other style get no sleeves even if SleeveStyle is set.
        Select Case udtStyle.StyleName
            Case "I1101-C", "I1102-C", "I1105-C"
                If udtStyle.SleeveStyle > 0 Then GetSleeveDrawing()
        End Select

        ' This check runs for every style, so any UPocket text other than exactly No Pocket adds a
        ' pocket, even to accessories such as a bib.
        If udtStyleText.UPocket <> "No Pocket" Then GetUpperPocketDrawing()

        ' Every object is deselected before the canvas is shown again; the result is kept in the
        ' shared bReturnVal.
        bReturnVal = gsDrawFrontCAD.DeSelectAll()
        gsDrawFrontCAD.Visible = True
        ' Zooming only after all symbols are placed fits the view to the finished drawing; zooming
        ' earlier would leave later pieces out of the fitted area.
        gsDrawFrontCAD.ZoomAllTool()

        ' The back view is built last, after the front is already visible, so both views come from
        ' the same style settings in a single call.
        GetInfantBackDrawing()

    End Sub


End Module
