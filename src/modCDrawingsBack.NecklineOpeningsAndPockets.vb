Option Explicit On

Imports cyneRia.modFunctionCalls
Imports cyneRia.modStructures

Partial Module modCDrawingsBack

    ''' <summary>
    ''' Places the back neckline or collar symbol, then the matching back opening, then the pant
    ''' crotch, all at dpP0.
    ''' </summary>
    Private Sub GetJumpsuitNecklineBackDrawing()

        'Place type of back neckline
        If udtStyle.CollarStyle = 0 Then
            ' Only the two classic front collars override the back neckline. Every other front
            ' neckline takes its back shape from BNeckline.
            Select Case udtStyle.FNeckline
                Case enumFNeckline.FClassicCollar
                    ' SymbolName is not declared in this routine, so every assignment overwrites a
                    ' value shared with the rest of the module, and after this routine finishes it
                    ' holds "PantCrotch". Each placement passes the same point dpP0, so every
                    ' symbol drawn here lands on one insertion point instead of being offset from
                    ' the others.
                    SymbolName = "BackCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The short classic collar is kept as its own case but places the same BackCollar
                ' symbol as FClassicCollar, so the back drawing does not tell the two apart.
                Case enumFNeckline.ShortFClassicCollar
                    SymbolName = "BackCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    Select Case udtStyle.BNeckline
                        ' BJewelNeck has an explicit symbol in this pass but no explicit case in
                        ' the opening pass below, where it reaches the Case Else and gets
                        ' FOpenBJewel.
                        Case enumBNeckline.BJewelNeck
                            SymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.BScoopNeck
                            SymbolName = "BackScoop"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.BVNeck
                            SymbolName = "BackVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.BBoatNeck
                            SymbolName = "BackBoat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.BSquareNeck
                            SymbolName = "BackSquare"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.BCurvedVNeck
                            SymbolName = "BackCurvedVee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' BBuiltUp and ShortBBuiltUp share the BBuiltUp symbol here and
                        ' FOpenBBuiltUp below, so the back drawing does not distinguish them.
                        Case enumBNeckline.BBuiltUp
                            SymbolName = "BBuiltUp"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.ShortBBuiltUp
                            SymbolName = "BBuiltUp"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
            ' This second pass always places exactly one opening symbol because the Case Else
            ' falls back to FOpenBJewel. The first pass places nothing for an unmatched back
            ' neckline.
            Select Case udtStyle.FNeckline
                ' FStandCollar takes the collar opening here, while the first pass gives it the
                ' back neckline symbol from BNeckline.
                Case enumFNeckline.FClassicCollar, enumFNeckline.FStandCollar, enumFNeckline.ShortFClassicCollar
                    ' Worked example: FNeckline FStandCollar with BNeckline BScoopNeck places
                    ' BackScoop in the first pass, FOpenBackCollar here, and then PantCrotch,
                    ' which is three symbols in all.
                    SymbolName = "FOpenBackCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    Select Case udtStyle.BNeckline
                        ' Each back neckline listed here pairs with the symbol placed for the same
                        ' value in the first pass, such as BackScoop with FOpenScoop, so the
                        ' neckline and its opening are drawn together.
                        Case enumBNeckline.BScoopNeck
                            SymbolName = "FOpenScoop"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.BVNeck
                            SymbolName = "FOpenVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.BCurvedVNeck
                            SymbolName = "FOpenCurvedVee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.BSquareNeck
                            SymbolName = "FOpenSquare"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.BBoatNeck
                            SymbolName = "FOpenBoat"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.BBuiltUp
                            SymbolName = "FOpenBBuiltUp"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case enumBNeckline.ShortBBuiltUp
                            SymbolName = "FOpenBBuiltUp"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Both BJewelNeck and any back neckline with no case above end here. An
                        ' unmatched neckline therefore gets a jewel opening with no neckline
                        ' symbol from the first pass.
                        Case Else
                            SymbolName = "FOpenBJewel"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
        Else
            ' With a nonzero collar style, FNeckline and BNeckline are not read at all, and the
            ' collar style alone chooses the symbols in both passes.
            Select Case udtStyle.CollarStyle
                Case enumCollarStyle.FlatCollar
                    ' Line values other than 1, 2 or 3 place no collar symbol, but the flat
                    ' opening in the second pass is still placed.
                    Select Case udtStyle.CollarStyleLine
                        ' CollarStyleLine 1 and 2 draw the same flat collar, and only 3 switches
                        ' to the scalloped edge.
                        Case 1, 2
                            SymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "BScalloped"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' BigHoleCollar places its opening here because the second pass has no case for
                ' it.
                Case enumCollarStyle.BigHoleCollar
                    ' BigHoleCollar is the one collar style that places both its neckline and its
                    ' opening in this first pass. With PantCrotch it gives three symbols.
                    SymbolName = "BJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' These styles share the flat back collar symbol here and the flat opening in the
                ' second pass.
                Case enumCollarStyle.LapelCollar, enumCollarStyle.LapelCollar_2, enumCollarStyle.SnapCollar, enumCollarStyle.WingCollar, enumCollarStyle.FlatBuiltUpCollar, enumCollarStyle.BuiltUpCollar, enumCollarStyle.MockBandCollar,
                         enumCollarStyle.BigHoleProtector, enumCollarStyle.ReverseCollar, enumCollarStyle.Brim, enumCollarStyle.TabToCollar, enumCollarStyle.MockAscot, enumCollarStyle.MockFlatCollar
                    ' This group list appears again in the second pass and in
                    ' GetNecklineExtensionBackDrawing, where FlatCollar is added. A new style
                    ' added to one list needs the others too, or it gets a collar symbol with no
                    ' opening.
                    SymbolName = "BFlatCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.ClassicCollar, enumCollarStyle.ThinClassicCollar, enumCollarStyle.BevelCollar, enumCollarStyle.ThickWingClassicCollar
                    ' This classic collar group pairs with FOpenBackCollar in the second pass, the
                    ' same opening that the no-collar path uses for the classic front collars.
                    SymbolName = "BackCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.SportCollar
                    ' The sport collar symbol placed here is the same one that
                    ' GetNecklineExtensionBackDrawing places for SportCollar, but here the second
                    ' pass adds FOpenSport as well.
                    SymbolName = "SportBackCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' MockTurtle has its own back symbol but shares the knit band opening in the
                ' second pass.
                Case enumCollarStyle.MockTurtle
                    ' The symbol name here is BTurtleNeck, while GetNecklineExtensionBackDrawing
                    ' places BackTurtleNeck for the same style, so the two routines draw different
                    ' symbols for MockTurtle.
                    SymbolName = "BTurtleNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.CollarBand, enumCollarStyle.TurtleNeckShoulderInterface
                    ' CollarBand and TurtleNeckShoulderInterface share the knit band symbol here
                    ' and FOpenBKnitBand in the second pass.
                    SymbolName = "BKnitBand"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.Ruffle
                    SymbolName = "BackRuffle"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Hoods place the jewel neckline along with the hood symbol, and the second pass
                ' adds the matching jewel opening.
                Case enumCollarStyle.FittedHood
                    ' Worked example: FittedHood places BFittedHood and BJewel here, then
                    ' FOpenBFittedHood and FOpenBJewel in the second pass, then PantCrotch, which
                    ' is five placements in all.
                    SymbolName = "BFittedHood"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.DrapedHood
                    SymbolName = "BDrapedHood"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.Ribbing
                    SymbolName = "BRibbing"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.PetersonCollar, enumCollarStyle.SailorCollar
                    ' PetersonCollar and SailorCollar share BSailor here and FOpenBSailor below.
                    SymbolName = "BSailor"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.Flounce
                    SymbolName = "BFlounce"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.ScoopCollar
                    SymbolName = "BScoopCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.JewelNeckStandCollar
                    ' JewelNeckStandCollar and VneckFacing place only the jewel neckline, with no
                    ' separate collar symbol, and both get FOpenBJewel in the second pass.
                    SymbolName = "BJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.MockFrenchTab
                    SymbolName = "BDarted"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.RoundCollar
                    ' RoundCollar uses the flared back symbol, and FOpenBFlared is its paired
                    ' opening below.
                    SymbolName = "BFlared"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.VneckFacing
                    SymbolName = "BJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.ClassicBoatNeck
                    ' ClassicBoatNeck reuses BackBoat, the symbol of the BBoatNeck neckline, but
                    ' its opening below is FOpenBackBoat instead of the FOpenBoat that the
                    ' no-collar path uses.
                    SymbolName = "BackBoat"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.MockCowl
                    ' MockCowl draws the gathered back symbol, paired with FOpenBGathered in the
                    ' second pass.
                    SymbolName = "BGathered"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
            ' A collar style missing from either pass, such as BackWrapTieCollar, gets no symbol
            ' from that pass.
            Select Case udtStyle.CollarStyle
                Case enumCollarStyle.FlatCollar
                    SymbolName = "FOpenBFlat"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.LapelCollar, enumCollarStyle.LapelCollar_2, enumCollarStyle.SnapCollar, enumCollarStyle.WingCollar, enumCollarStyle.FlatBuiltUpCollar, enumCollarStyle.BuiltUpCollar, enumCollarStyle.MockBandCollar,
                         enumCollarStyle.BigHoleProtector, enumCollarStyle.ReverseCollar, enumCollarStyle.Brim, enumCollarStyle.TabToCollar, enumCollarStyle.MockAscot, enumCollarStyle.MockFlatCollar
                    ' The membership here must match the flat collar group in the first pass, so
                    ' each style in it places BFlatCollar followed by FOpenBFlat.
                    SymbolName = "FOpenBFlat"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.ClassicCollar, enumCollarStyle.ThinClassicCollar, enumCollarStyle.BevelCollar, enumCollarStyle.ThickWingClassicCollar
                    SymbolName = "FOpenBackCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.SportCollar
                    SymbolName = "FOpenSport"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.CollarBand, enumCollarStyle.MockTurtle, enumCollarStyle.TurtleNeckShoulderInterface
                    ' MockTurtle joins the knit band group only in this pass. Its first-pass
                    ' symbol is BTurtleNeck, not BKnitBand.
                    SymbolName = "FOpenBKnitBand"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.Ruffle
                    SymbolName = "FOpenRuffle"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.FittedHood
                    ' Each hood places two openings here, its own and the jewel one, which mirrors
                    ' the two symbols it placed in the first pass.
                    SymbolName = "FOpenBFittedHood"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.DrapedHood
                    SymbolName = "FOpenBDrapedHood"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.Ribbing
                    SymbolName = "FOpenBRibbing"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.PetersonCollar, enumCollarStyle.SailorCollar
                    SymbolName = "FOpenBSailor"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.Flounce
                    SymbolName = "FOpenBFlounce"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.ScoopCollar
                    SymbolName = "FOpenBScoopCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.JewelNeckStandCollar
                    ' JewelNeckStandCollar and VneckFacing are kept as separate cases but place
                    ' the same FOpenBJewel opening.
                    SymbolName = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.MockFrenchTab
                    SymbolName = "FOpenBDarted"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.RoundCollar
                    SymbolName = "FOpenBFlared"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.VneckFacing
                    SymbolName = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.ClassicBoatNeck
                    ' This opening differs from FOpenBMockFlat, which
                    ' GetNecklineExtensionBackDrawing places for ClassicBoatNeck.
                    SymbolName = "FOpenBackBoat"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case enumCollarStyle.MockCowl
                    SymbolName = "FOpenBGathered"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        'Back Pant crotch
        SymbolName = "PantCrotch"
        ' This is placed on every call, whatever neckline or collar was drawn above.
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

    End Sub
    ''' <summary>
    ''' Places the back opening extension for the current closure and length, plus a collar opening
    ''' for closures other than the zippers.
    ''' </summary>
    Private Sub GetNecklineExtensionBackDrawing()
        ' The back closure decides everything here: ZipperOpen and LapZip draw their own
        ' extension, and every other closure draws the open extension only when the back has no
        ' darts.
        Select Case udtStyle.BClosure
            ' ZipperOpen uses the Sng family of symbols and LapZip the Zip family. Neither branch
            ' places a collar opening, so a zipper back shows only its extension pieces.
            Case enumClosure.ZipperOpen
                ' This is an exact text comparison. A Peplum style gets no zipper extension at
                ' all.
                If udtStyle.StyleName <> "Peplum" Then
                    ' Worked example: ZipperOpen with a StyleName other than Peplum and iLength 3
                    ' places SngExtension, then SngSheathExtension, then SngLongExtension, which
                    ' is three symbols.
                    SymbolName = "SngExtension"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Length pieces stack on the base extension. A value of 2 adds the sheath
                    ' piece, and 3 adds both the sheath and long pieces. Any other value leaves
                    ' only the base extension.
                    Select Case iLength
                        ' iLength is read here but never set, so it must hold the current garment
                        ' length before this routine runs. A length of 1 or 0 draws the base
                        ' extension alone.
                        Case 2
                            SymbolName = "SngSheathExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "SngSheathExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "SngLongExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            Case enumClosure.LapZip
                ' The Peplum test is the same exact text comparison as in the ZipperOpen branch,
                ' so Peplum gets nothing from this routine under either zipper.
                If udtStyle.StyleName <> "Peplum" Then
                    SymbolName = "ZipperExtension"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Flounced keeps the zipper extension but never gets the sheath or long
                    ' pieces.
                    If udtStyle.StyleName = "Flounced" Then
                    Else
                        ' Worked example: LapZip with StyleName Flounced and iLength 3 places only
                        ' ZipperExtension. Any other non-Peplum name with the same length adds
                        ' ZipSheathExtension and ZipLongExtension.
                        Select Case iLength
                            Case 2
                                SymbolName = "ZipSheathExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ZipSheathExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ZipLongExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If
            ' This branch covers every closure value that is not one of the two zippers listed
            ' above. Its output depends only on BDarts, CollarStyle, BNeckline and iLength.
            Case Else
                ' Any back dart value other than NoBackDart places nothing from this routine, not
                ' even OpenExtension.
                If udtStyle.BDarts = enumBackDart.NoBackDart Then
                    ' Without a collar style only the jewel neckline gets an opening symbol. Other
                    ' necklines get the extension alone.
                    If udtStyle.CollarStyle = enumCollarStyle.NoCollarStyle Then
                        ' Only BJewelNeck is matched here. For example, BScoopNeck with no collar
                        ' style gets no opening symbol from this routine, only OpenExtension and
                        ' any length pieces.
                        Select Case udtStyle.BNeckline
                            Case enumBNeckline.BJewelNeck
                                SymbolName = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Else
                        ' These groups mostly mirror the second pass of
                        ' GetJumpsuitNecklineBackDrawing, with some differences: FlatCollar joins
                        ' the flat group, BigHoleCollar has no case, and OpenBackPostMan and
                        ' BackWrapTieCollar appear only here.
                        Select Case udtStyle.CollarStyle
                            Case enumCollarStyle.FlatCollar, enumCollarStyle.LapelCollar, enumCollarStyle.LapelCollar_2, enumCollarStyle.SnapCollar, enumCollarStyle.WingCollar, enumCollarStyle.FlatBuiltUpCollar, enumCollarStyle.BuiltUpCollar, enumCollarStyle.MockBandCollar,
                                enumCollarStyle.BigHoleProtector, enumCollarStyle.ReverseCollar, enumCollarStyle.Brim, enumCollarStyle.TabToCollar, enumCollarStyle.MockAscot, enumCollarStyle.MockFlatCollar
                                ' FlatCollar is matched here regardless of CollarStyleLine, the
                                ' same as in the jumpsuit opening pass.
                                SymbolName = "FOpenBFlat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.ClassicCollar, enumCollarStyle.ThinClassicCollar, enumCollarStyle.BevelCollar, enumCollarStyle.ThickWingClassicCollar
                                SymbolName = "FOpenBackCollar"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Sport collar and mock turtle place back collar symbols here rather
                            ' than FOpen symbols.
                            Case enumCollarStyle.SportCollar
                                ' This is the back collar symbol rather than the FOpenSport
                                ' opening that the jumpsuit routine uses for SportCollar.
                                SymbolName = "SportBackCollar"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.CollarBand, enumCollarStyle.TurtleNeckShoulderInterface
                                SymbolName = "FOpenBKnitBand"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.MockTurtle
                                ' BackTurtleNeck is a different symbol name from the BTurtleNeck
                                ' placed by the jumpsuit routine, so the two drawings use
                                ' different symbols for MockTurtle.
                                SymbolName = "BackTurtleNeck"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.Ruffle
                                ' The ruffle opening here is FOpenBRuffle, while the jumpsuit
                                ' routine uses FOpenRuffle, which is a different symbol name.
                                SymbolName = "FOpenBRuffle"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.FittedHood
                                ' Hoods get only their own opening here, not the extra FOpenBJewel
                                ' that the jumpsuit routine adds after it.
                                SymbolName = "FOpenBFittedHood"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.DrapedHood
                                SymbolName = "FOpenBDrapedHood"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.Ribbing
                                SymbolName = "FOpenBRibbing"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.PetersonCollar, enumCollarStyle.SailorCollar
                                SymbolName = "FOpenBSailor"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.Flounce
                                SymbolName = "FOpenBFlounce"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' OpenBackPostMan is handled only in this routine. In the jumpsuit
                            ' routine it matches no case in either pass and places nothing.
                            Case enumCollarStyle.VneckFacing, enumCollarStyle.OpenBackPostMan, enumCollarStyle.JewelNeckStandCollar
                                SymbolName = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.ScoopCollar
                                SymbolName = "FOpenBScoopCollar"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.MockFrenchTab
                                SymbolName = "FOpenBDarted"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.RoundCollar
                                SymbolName = "FOpenBFlared"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.BackWrapTieCollar
                                ' BackWrapTieCollar places a symbol with the same name as the
                                ' style. The jumpsuit routine places nothing for this style.
                                SymbolName = "BackWrapTieCollar"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' ClassicBoatNeck uses the mock flat opening here, while the jumpsuit
                            ' drawing uses FOpenBackBoat.
                            Case enumCollarStyle.ClassicBoatNeck
                                SymbolName = "FOpenBMockFlat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case enumCollarStyle.MockCowl
                                ' MockCowl places the same gathered opening as the jumpsuit
                                ' routine's second pass.
                                SymbolName = "FOpenBGathered"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                    ' This is placed after the collar opening for every collar style, including
                    ' ones with no case above.
                    SymbolName = "OpenExtension"
                    ' Worked example: NoBackDart, CollarStyle Ruffle and iLength 2 place
                    ' FOpenBRuffle, then OpenExtension, then OpenSheathExtension, which is three
                    ' symbols in this order.
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' The Open length pieces stack the same way as the Sng and Zip families: 2
                    ' adds the sheath piece and 3 adds sheath and long.
                    Select Case iLength
                        Case 2
                            SymbolName = "OpenSheathExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "OpenSheathExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "OpenLongExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
        End Select
    End Sub
    ''' <summary>
    ''' The pocket text is matched exactly, so spellings such as "Accordian" must stay as stored.
    ''' Empty or unknown text places no pocket.
    ''' </summary>
    Private Sub GetPantsPocketBackDrawing()

        'Place the Pocket Drawings
        Select Case udtStyleText.UPocket
            ' Jeans Patch has its own symbol, separate from the LPatch symbol shared by the plain
            ' patch styles below.
            Case "Jeans Patch"
                SymbolName = "JeansPatchPkt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' These four pocket styles share one back patch symbol.
            Case "Patch", "Accordian", "Box", "Cargo"
                ' Each call places at most one pocket symbol. For example, "Cargo" and "Box" both
                ' draw LPatch, so the back drawing does not tell those pockets apart.
                SymbolName = "LPatch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Welt"
                ' Every pocket other than Jeans Patch uses a symbol whose name starts with L. Only
                ' the text in UPocket is read, not any enum value.
                SymbolName = "LWelt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Pleated"
                SymbolName = "LPleated"
                ' Chevron, Bellows and the cases that follow each map to their own L symbol.
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Chevron"
                SymbolName = "LChevron"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Bellows"
                SymbolName = "LBellows"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Gathered pockets use the pouch symbol.
            Case "Gathered"
                SymbolName = "LPouch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Tulip"
                SymbolName = "LTulip"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Round"
                SymbolName = "LRound"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Slant"
                SymbolName = "LSlant"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Tucked"
                ' Tucked, Scalloped, Pointed and Diamond each have a separate symbol.
                SymbolName = "LTucked"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Scalloped"
                SymbolName = "LScalloped"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Pointed"
                SymbolName = "LPointed"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Diamond"
                SymbolName = "LDiamond"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Tab"
                ' Tab and Banded are the last cases. Any text not listed, including an empty
                ' string, falls through End Select with no placement.
                SymbolName = "LTab"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Banded"
                SymbolName = "LBanded"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
    End Sub

End Module
