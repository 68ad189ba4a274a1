' Picks named drawing symbols for the back view of a garment and places them: the neckline or
' collar, an optional box pleat with an open-neck overlay, and a closure extension. The choices
' come from shared state: fields of udtStyle and udtStyleText, plus giGarmentType and iLength.
' GetNecklineBackDrawing runs these three stages in a fixed order, and each later stage adds to
' what the earlier ones placed. Every symbol goes through PlaceBackDrawingSymbolBP with the same
' anchor dpP0, so the only thing a case changes is the symbol name. A code that matches no Case
' places nothing and raises no error.
Partial Module modCDrawingsBack
    ''' <summary>
    ''' Returns nothing and takes no arguments; its whole effect is the ordered series of
    ''' PlaceBackDrawingSymbolBP calls it makes. SymbolName is not declared here, so each assignment
    ''' overwrites outside state, which is left holding the last name placed. Both Exit Sub paths
    ''' sit in the last stage, so by then the neckline and pleat symbols have already been placed.
    ''' </summary>
    Private Sub GetNecklineBackDrawing() ' Find necessary body block and stitching block of back neckline drawing and add
        ' A CollarStyle of 0 takes the collarless path, where the back neckline code picks the
        ' symbol. The closure code decides which family of names that symbol comes from.
        If udtStyle.CollarStyle = 0 Then
            ' Only closure codes 3 and 1 have their own lists. Every other code, including 0 and
            ' 2, falls to Case Else, which also looks at the front neckline.
            Select Case udtStyle.BClosure
                Case 3 'Button
                    ' In the button list, BNeckline codes 5, 8 and 9 have no Case, so a button
                    ' closure with those codes places no neckline symbol at all.
                    Select Case udtStyle.BNeckline
                        Case 1 'Jewel
                            SymbolName = "BButtonJewel"
                            ' Every call in this procedure passes the same dpP0 anchor, so the
                            ' symbol name is the only thing that varies between cases.
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 'Scoop
                            SymbolName = "SngScoop"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 'V neck
                            SymbolName = "SngVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 'Boat neck
                            SymbolName = "SngBoat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 6 'Square
                            SymbolName = "SngSquare"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Built-up codes 10 and 11 share one symbol. For example, BClosure 3 with
                        ' BNeckline 11 places SngBBuiltUp.
                        Case 10, 11 'Built up
                            SymbolName = "SngBBuiltUp"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 16 'Straight
                            SymbolName = "SngStraight"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 13 'Sabrina
                            SymbolName = "SngSabrina"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 7 'Diamond
                            SymbolName = "SngDiamond"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 14 'Keyhole
                            SymbolName = "SngKeyhole"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 1 'Zipper
                    ' The zipper list has a Curved V case (5) that the button list lacks, while
                    ' cowl codes 8 and 9 still place nothing. Example: BClosure 1 with BNeckline 4
                    ' places ZipBoat.
                    Select Case udtStyle.BNeckline
                        Case 1 'Jewel
                            SymbolName = "BZipJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2 'Scoop
                            SymbolName = "ZipScoop"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3 'V neck
                            SymbolName = "ZipVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 5 'Curved V
                            SymbolName = "ZipCurvedVee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4 'Boat neck
                            SymbolName = "ZipBoat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 6 'Square
                            SymbolName = "ZipSquare"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 10, 11 'Built up
                            SymbolName = "ZipBBuiltUp"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 16 'Straight
                            SymbolName = "ZipStraight"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 13 'Sabrina
                            SymbolName = "ZipSabrina"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 7 'Diamond
                            SymbolName = "ZipDiamond"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 14 'Keyhole
                            SymbolName = "ZipKeyhole"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case Else
                    ' When the closure is neither button nor zipper, the front neckline is checked
                    ' first. Front codes 11, 12 and 14 each place BackCollar, the same symbol band
                    ' collars use, and the back neckline code is then not read at all.
                    Select Case udtStyle.FNeckline
                        Case 11 'Mandarin - Military
                            SymbolName = "BackCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 12 'Mandarin - Chinese
                            SymbolName = "BackCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 14 'Mandarin - Traditional
                            SymbolName = "BackCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            ' Only this list handles the cowl codes 8 and 9, so a cowl back symbol
                            ' appears only when BClosure is something other than 1 or 3.
                            Select Case udtStyle.BNeckline
                                Case 1 'Jewel
                                    SymbolName = "BJewel"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2 'Scoop
                                    SymbolName = "BackScoop"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'V neck
                                    SymbolName = "BackVNeck"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'Boat neck
                                    SymbolName = "BackBoat"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 6 'Square
                                    SymbolName = "BackSquare"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5 'Curved V
                                    SymbolName = "BackCurvedVee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 10, 11 'Built up
                                    SymbolName = "BBuiltUp"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 16 'Straight
                                    SymbolName = "BackStraight"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 13 'Sabrina
                                    SymbolName = "BackSabrina"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 7 'Diamond
                                    SymbolName = "BackDiamond"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 14 'Keyhole
                                    SymbolName = "BackKeyhole"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 8 'Cowl
                                    SymbolName = "BackCowl"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 9 'Pleated Cowl
                                    SymbolName = "PleatedCowl"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select
            '   DOES NOT HANDLE ANY OPEN NECKLINES
        Else ' Collar used
            ' With a collar, CollarStyle takes the place of BNeckline. The closure then decides
            ' what companion symbol follows the collar: button styles often add a placket symbol
            ' and zipper styles a zip symbol.
            Select Case udtStyle.BClosure
                Case 3 'Button
                    Select Case udtStyle.CollarStyle
                        Case 1 'Flat
                            ' CollarStyleLine only chooses between the straight and the scalloped
                            ' back collar. A line value outside 1 to 3 places no collar symbol,
                            ' but BPlacketFlat below is still placed because it sits after the
                            ' inner End Select.
                            Select Case udtStyle.CollarStyleLine
                                Case 1, 2 'Straight
                                    SymbolName = "BFlatCollar"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Scalloped
                                    SymbolName = "BScalloped"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "BPlacketFlat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The flat variants all reuse BFlatCollar and, unlike code 1, never look
                        ' at CollarStyleLine.
                        Case 2, 3, 7, 13, 14, 15, 18, 21, 23, 25, 26, 27, 36 'Flat and variations
                            SymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BPlacketFlat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Band collars pair with BPlacket, while the flat-lying codes (1, the flat
                        ' variants, 30, 32 and 35) pair with BPlacketFlat. Example: CollarStyle 5
                        ' with BClosure 3 places BackCollar and then BPlacket.
                        Case 4, 5, 6, 10 'Band collar
                            SymbolName = "BackCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BPlacket"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 37   'Sport Collar
                            SymbolName = "SportBackCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BPlacket"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 8, 11 'Knit band
                            SymbolName = "BKnitBand"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BPlacket"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 9   'Turtleneck
                            SymbolName = "BTurtleNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BPlacket"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' The codes from ruffle down to boat, except hoods and those that add
                        ' BPlacketFlat, place a single symbol with no separate placket symbol
                        ' after it.
                        Case 12   'Ruffle
                            SymbolName = "SngRuffle"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Hood codes place two symbols: the hood first, then this closure's jewel
                        ' neckline symbol. The same pairing repeats in the other branches, with
                        ' BZipJewel and BJewel.
                        Case 16   'Fitted Hood
                            SymbolName = "BFittedHood"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 17   'Draped Hood
                            SymbolName = "BDrapedHood"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 29   'Ribbing
                            SymbolName = "BButtonRibbing"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 19, 20 'Button Sailor
                            SymbolName = "BButtonSailor"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 22 'Flounce
                            SymbolName = "BButtonFlounce"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Collar codes 28, 31 and 33 all place BButtonJewel in this branch. The
                        ' zipper branch sends 33 to ZipBackJewel instead, so the jewel codes are
                        ' not interchangeable there.
                        Case 31   'Jewel
                            SymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 24 'Scoop
                            SymbolName = "BButtonScoopCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 28 'Jewel
                            SymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 30   'Darted
                            SymbolName = "BDarted"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BPlacketFlat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 40   'Flared
                            SymbolName = "BFlared"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 32 'Straight 1/4"
                            SymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BPlacketFlat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 33   'Jewel
                            SymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Collar code 34 reuses SngBoat, the same symbol that a collarless button
                        ' back with BNeckline 4 places above.
                        Case 34  'Boat
                            SymbolName = "SngBoat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 35   '1/2" Gathered Above Neckline 
                            SymbolName = "BGathered"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BPlacketFlat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' The zipper collar list covers the same codes as the button list. It uses
                ' BackZipFlat where that list uses BPlacketFlat and BackZip where it uses
                ' BPlacket. Ruffle, ribbing, sailor, flounce and scoop swap to zipper-specific
                ' names, and code 33 uses ZipBackJewel.
                Case 1 'Zipper
                    Select Case udtStyle.CollarStyle
                        Case 1 'Flat
                            Select Case udtStyle.CollarStyleLine
                                Case 1, 2 'Straight
                                    SymbolName = "BFlatCollar"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Scalloped
                                    SymbolName = "BScalloped"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            ' As in the button branch, BackZipFlat is placed after whichever line
                            ' variant was drawn, and even when none was.
                            SymbolName = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2, 3, 7, 13, 14, 15, 18, 21, 23, 25, 26, 27, 36 'Flat and variations
                            SymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4, 5, 6, 10 'Band collar
                            SymbolName = "BackCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BackZip"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 37   'Sport collar
                            SymbolName = "SportBackCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BackZip"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 8, 11 'Knit band
                            SymbolName = "BKnitBand"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BackZip"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 9   'Turtleneck
                            SymbolName = "BTurtleNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BackZip"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 12   'Ruffle
                            SymbolName = "ZipRuffle"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 16   'Fitted Hood
                            SymbolName = "BFittedHood"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BZipJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 17   'Draped Hood, Used in FZ1110
                            SymbolName = "BDrapedHood"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BZipJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 29   'Ribbing
                            SymbolName = "BZipRibbing"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 19, 20 'Sailor Zipper
                            SymbolName = "BZipSailor"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 22 'Flounce
                            SymbolName = "BZipFlounce"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 31   'Jewel
                            SymbolName = "BZipJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 24 'Scoop
                            SymbolName = "BZipScoopCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 28 'Jewel
                            SymbolName = "BZipJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 30   'Darted
                            SymbolName = "BDarted"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 40   'Flared
                            SymbolName = "BFlared"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 32 'Straight 1/4"
                            SymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 33   'Jewel
                            SymbolName = "ZipBackJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 34  'Zipper Boat
                            SymbolName = "ZipBoat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 35   '1/2" Gathered Above Neckline
                            SymbolName = "BGathered"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' Here collar symbols stand alone with no closure companion, except that hoods
                ' still add BJewel. This is the only branch with a Case for code 38.
                Case Else 'Closed, non-button, non-zipper
                    Select Case udtStyle.CollarStyle
                        Case 1 'Flat
                            Select Case udtStyle.CollarStyleLine
                                Case 1, 2 'Straight
                                    SymbolName = "BFlatCollar"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'Scalloped
                                    SymbolName = "BScalloped"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2, 3, 7, 13, 14, 15, 18, 21, 23, 25, 26, 27, 36 'Flat and variations
                            SymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4, 5, 6, 10 'Band collar
                            SymbolName = "BackCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 37   'Sport Collar
                            SymbolName = "SportBackCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 9   'Turtleneck
                            SymbolName = "BTurtleNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 8, 11 'Knit band
                            SymbolName = "BKnitBand"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 12   'Ruffle
                            ' Ruffle is the one collar whose back symbol also depends on the front
                            ' neckline: front code 28 places BackRuffleJeweledVee, and any other
                            ' front code places BackRuffle.
                            Select Case udtStyle.FNeckline
                                Case 28 'Jeweled Ruffle
                                    SymbolName = "BackRuffleJeweledVee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "BackRuffle"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                        ' The hood is placed before BJewel, the same order used for hoods under
                        ' button and zipper closures.
                        Case 16   'Fitted Hood
                            SymbolName = "BFittedHood"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 17   'Draped Hood, used in FZ1021
                            SymbolName = "BDrapedHood"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 29   'Ribbing
                            SymbolName = "BRibbing"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 19, 20 'Sailor
                            SymbolName = "BSailor"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 22 'Flounce
                            SymbolName = "BFlounce"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 31   'Jewel
                            SymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 24 'Scoop
                            SymbolName = "BScoopCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 28 'Jewel
                            SymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 30   'Darted
                            SymbolName = "BDarted"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 40   'Flared
                            SymbolName = "BFlared"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 32 'Straight 1/4"
                            SymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 33   'Jewel
                            SymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 34  'Back Boat
                            SymbolName = "BackBoat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 35   '1/2" Gathered Above Neckline
                            SymbolName = "BGathered"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Code 38 places only the plain jewel back, whatever collar the style
                        ' carries.
                        Case 38 'Set-On Collar, can be any collar
                            SymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
        End If
        ' The box-pleat stage runs after the neckline stage and does not undo it, so its symbols
        ' are added to those already placed. Example: a collarless button back with BNeckline 1,
        ' CbBoxPleat True, an unlisted style name and iLength 2 places BButtonJewel, then
        ' JewelBoxPleatKnee, then FOpenBJewel.
        If udtStyle.CbBoxPleat = True Then

            ' The literals here must match the names stored in udtStyle.StyleName. Yoked and
            ' T1102-C get their own handling, and every other name goes to Case Else.
            Select Case udtStyle.StyleName
                Case "Yoked"
                    ' Yoked styles get a pleat only when giGarmentType is 3. For any other garment
                    ' type this whole stage places nothing, and no open-neck overlay is added
                    ' either.
                    If giGarmentType = 3 Then
                        ' ULength picks the family of pleat symbols and iLength picks the length
                        ' within it. ULength 3 or 4 uses the YokeCbPleat names, and any other
                        ' ULength uses the BoxPleat names. Example: ULength 4 with iLength 1
                        ' places YokeCbPleatShort.
                        Select Case udtStyle.ULength
                    '   WORKS FOR PULL-ON SKIRT
                            Case 3, 4
                                ' An iLength outside 1 to 3 places no pleat symbol in either yoked
                                ' list.
                                Select Case iLength
                                    Case 3
                                        SymbolName = "YokeCbPleatLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "YokeCbPleatKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 1
                                        SymbolName = "YokeCbPleatShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Else
                                Select Case iLength
                                    Case 3
                                        SymbolName = "BoxPleatLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "BoxPleatKnee"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 1
                                        SymbolName = "BoxPleatShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    End If
                ' Because this case is empty, style T1102-C places neither a pleat nor an
                ' open-neck overlay.
                Case "T1102-C" ' WORKS FOR VEST
                Case Else
                    ' StyleName is tested a second time, here to choose the pleat length. Swing
                    ' Cape is fixed at knee length and the styles listed next at waist length,
                    ' whatever iLength is; every other style follows iLength.
                    Select Case udtStyle.StyleName
                        Case "Swing Cape"
                            SymbolName = "JewelBoxPleatKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case "Tie Front", "Crop Top", "Cropped", "T1104-C", "Box", "Peplum", "Capelet"
                            SymbolName = "JewelBoxPleatWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            ' Example: iLength 3 places JewelBoxPleatLong, and an iLength outside
                            ' 1 to 3 places no pleat. Even then, the open-neck overlay below is
                            ' still placed.
                            Select Case iLength
                                Case 3
                                    SymbolName = "JewelBoxPleatLong"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "JewelBoxPleatKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 1
                                    SymbolName = "JewelBoxPleatShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                    ' Every style that reaches this branch gets an open-neck overlay after its
                    ' pleat. The overlay is chosen from BNeckline when there is no collar and from
                    ' CollarStyle otherwise, using code lists that differ from those in the
                    ' neckline stage.
                    If udtStyle.CollarStyle = 0 Then
                        ' Codes 10 and 11 share FOpenBBuiltUp. BNeckline codes 7, 8, 9 and 14 have
                        ' no Case here, so those necklines get a pleat but no overlay.
                        Select Case udtStyle.BNeckline
                            Case 1 'Jewel
                                SymbolName = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 'Scoop
                                SymbolName = "FOpenScoop"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3 'V Neck
                                SymbolName = "FOpenVNeck"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5 'Curved V
                                SymbolName = "FOpenCurvedVee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4 'Boat
                                SymbolName = "FOpenBoat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 6 'Square
                                SymbolName = "FOpenSquare"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 10 'Built up
                                SymbolName = "FOpenBBuiltUp"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 11 'Built up
                                SymbolName = "FOpenBBuiltUp"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 16 'Straight
                                SymbolName = "FOpenStraight"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 13 'Sabrina
                                SymbolName = "OpenSabrina"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Else
                        ' This mapping differs from the collar stage. Codes 30 and 35 join the
                        ' FOpenBFlat group, 32 places FOpenBackCollar, 9 joins the band group, 34
                        ' places FOpenMockFlat, and 19, 20, 26, 27, 28, 31 and 38 place no
                        ' overlay.
                        Select Case udtStyle.CollarStyle
                            Case 1 'Flat
                                ' Only flat code 1 places a second collar symbol in this stage,
                                ' putting the straight or scalloped back collar before FOpenBFlat.
                                ' A CollarStyleLine outside 1 to 3 places neither symbol.
                                Select Case udtStyle.CollarStyleLine
                                    Case 1, 2 'Straight
                                        SymbolName = "BFlatCollar"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "FOpenBFlat"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3 'Scalloped
                                        SymbolName = "BScalloped"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "FOpenBFlat"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2, 3, 7, 18, 21, 25, 30, 35, 36
                                SymbolName = "FOpenBFlat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4, 5, 6, 10
                                SymbolName = "FOpenBackCollar"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 37 'Sport
                                SymbolName = "FOpenSport"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 8, 9, 11 'Band
                                SymbolName = "FOpenBand"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 12 'Ruffle
                                SymbolName = "FOpenRuffle"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 13, 14, 15, 23 'Flat
                                SymbolName = "FOpenBFlat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 16  'Fitted Hood
                                SymbolName = "FOpenBFittedHood"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 17 'Draped Hood
                                SymbolName = "FOpenBDrapedHood"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 29  ' Ribbing
                                SymbolName = "FOpenBRibbing"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 22  'Flounce
                                SymbolName = "FOpenBFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 33 'Jewel
                                SymbolName = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 24  'Scoop
                                SymbolName = "FOpenBScoopCollar"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 40  'Flared
                                SymbolName = "FOpenFlared"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 32 'Straight 1/4"
                                SymbolName = "FOpenBackCollar"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 34  'Mock Flat
                                SymbolName = "FOpenMockFlat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
            End Select
        End If

        ' The last stage adds a closure extension chosen by garment type. Types with no Case here,
        ' such as 1 or 6, add no extension.
        Select Case giGarmentType

            Case 2
                Select Case udtStyle.StyleName
                    Case "T1104-C"
                        ' For T1104-C the peplum style decides. Split places SplitPeplumBackZipper
                        ' instead of the general extension, and any other PeplumStyle value,
                        ' including an empty one, calls GetNecklineExtensionBackDrawing.
                        Select Case udtStyleText.PeplumStyle
                            Case "Split"
                                SymbolName = "SplitPeplumBackZipper"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                GetNecklineExtensionBackDrawing()
                        End Select

                    Case "Peplum"
                        ' This Exit Sub only skips the extension, because the neckline and pleat
                        ' stages have already run. A Waistband peplum therefore ends with no
                        ' extension symbol.
                        If udtStyleText.PeplumStyle = "Waistband" Then Exit Sub
                        GetNecklineExtensionBackDrawing()
                    Case Else
                        GetNecklineExtensionBackDrawing()
                End Select
            ' DOES NOT HANDLE FINISHED EDGE OPEN NECKLINES UP TO THIS POINT

            Case 3, 7
                ' Garment types 3 and 7 always call the general extension routine, with no check
                ' on style or closure.
                GetNecklineExtensionBackDrawing()
            ' DOES NOT HANDLE FINISHED EDGE OPEN NECKLINES UP TO THIS POINT

            Case 5
                ' Type 5 never calls GetNecklineExtensionBackDrawing and places its own symbols by
                ' closure instead. A zipper places one symbol, a button places two in order, and
                ' any other closure places none.
                Select Case udtStyle.BClosure
                    Case 1 'Zipper
                        SymbolName = "ZipperExtension"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 'Button
                        SymbolName = "SngExtension"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SngCrotchExtension"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 4
                Select Case udtStyle.StyleName
                    ' These four style names end the procedure with no extension. Every other
                    ' type-4 style falls through to the general extension routine.
                    Case "Box", "Cropped", "Jeans", "Capelet"
                        Exit Sub
                End Select
                GetNecklineExtensionBackDrawing()

        End Select

    End Sub

End Module
