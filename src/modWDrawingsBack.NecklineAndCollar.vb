Partial Friend Module modWDrawingsBack
    ''' <summary>
    ''' Places the back view symbols in three passes, in this order. First comes the neckline or
    ''' collar with its closure, then the centre back box pleat when CbBoxPleat is set, then the
    ''' extension pieces chosen by garment type. Each pass only adds symbols; none removes what an
    ''' earlier pass placed. A value that matches no Case places nothing, so an unmapped combination
    ''' leaves that part undrawn without any error.
    ''' </summary>
    Friend Sub GetNecklineBackDrawing()

        ' Created once and passed to every placement below. Nothing in this method assigns it
        ' after creation, so positioning rests on PlaceBackDrawingSymbolBP alone.
        Dim udtPoint As New Point2d
        ' Every branch assigns this just before its call, so no symbol name carries over from one
        ' placement to the next. A path that matches no Case never reads it.
        Dim sSymbolName As String

        ' CollarStyle 0 selects by back neckline. Any other value selects by collar style, and
        ' BNeckline is then not read in this pass.
        If udtStyle.CollarStyle = 0 Then

            ' Closure 3 uses the Sng and BButton symbol set and closure 1 the Zip set. Any other
            ' closure value uses the plain Back set, which is the only set with cowl symbols for
            ' necklines 8 and 9.
            Select Case udtStyle.BClosure

                ' Closure 3 covers back necklines 1 to 4, 6, 7, 10, 11, 13, 14 and 16. Curved vee
                ' (5) has a Zip and a Back symbol but no Sng one, so back neckline 5 with closure
                ' 3 draws nothing in this pass. The open pass can still add FOpenCurvedVee later
                ' when CbBoxPleat is set, because that pass ignores BClosure.
                Case 3

                    ' Back neckline values without a Case here place no neckline symbol for this
                    ' closure.
                    Select Case udtStyle.BNeckline

                        ' Neckline 1 takes a BButton name rather than an Sng one. The closure 3
                        ' collar table places the same BButtonJewel symbol for hood styles 16 and
                        ' 17 and for collar styles 28, 31 and 33, so those garments share this
                        ' jewel piece.
                        Case 1
                            sSymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 2
                            sSymbolName = "SngScoop"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 3
                            sSymbolName = "SngVNeck"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        ' Boat (4) draws SngBoat here. Collar style 34 places the same symbol
                        ' under closure 3, so CollarStyle 34 and BNeckline 4 give the same
                        ' first-pass drawing with this closure.
                        Case 4
                            sSymbolName = "SngBoat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 6
                            sSymbolName = "SngSquare"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        ' Values 10 and 11 share one built-up symbol, here and in the other
                        ' closure sets.
                        Case 10, 11
                            sSymbolName = "SngBBuiltUp"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 16
                            ' Straight (16) sits out of numeric order in this table. Select Case
                            ' matches by value and no two Cases share a value, so reordering the
                            ' Case blocks does not change which symbol is placed.
                            sSymbolName = "SngStraight"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 13
                            sSymbolName = "SngSabrina"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 7
                            sSymbolName = "SngDiamond"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 14
                            sSymbolName = "SngKeyhole"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                    End Select

                ' The zipper set covers the closure 3 values plus 5, curved vee. Like closure 3,
                ' it has no cowl case, so back necklines 8 and 9 draw nothing when the closure is
                ' a zipper.
                Case 1

                    Select Case udtStyle.BNeckline

                        Case 1
                            ' Hood styles 16 and 17 and collar styles 28 and 31 also place
                            ' BZipJewel under closure 1. Collar style 33 uses ZipBackJewel
                            ' instead.
                            sSymbolName = "BZipJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 2
                            sSymbolName = "ZipScoop"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 3
                            sSymbolName = "ZipVNeck"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 5
                            sSymbolName = "ZipCurvedVee"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 4
                            ' Collar style 34 places this same ZipBoat symbol under closure 1.
                            sSymbolName = "ZipBoat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 6
                            sSymbolName = "ZipSquare"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 10, 11
                            sSymbolName = "ZipBBuiltUp"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 16
                            sSymbolName = "ZipStraight"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 13
                            sSymbolName = "ZipSabrina"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 7
                            sSymbolName = "ZipDiamond"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 14
                            sSymbolName = "ZipKeyhole"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                    End Select

                ' This branch is reached for every closure other than 1 and 3. It is the only
                ' neckline branch that reads FNeckline; closures 1 and 3 ignore the front neckline
                ' entirely.
                Case Else

                    ' Here the front neckline decides, not the back one. Front values 11, 12 and
                    ' 14 replace every back neckline choice with the collar symbol.
                    If udtStyle.FNeckline = 11 _
                        Or udtStyle.FNeckline = 12 _
                        Or udtStyle.FNeckline = 14 Then

                        ' Example: FNeckline 12 with BNeckline 3 places BackCollar and not
                        ' BackVNeck, and BNeckline is never read. Collar styles 4, 5, 6 and 10
                        ' place this same symbol in the collar table.
                        sSymbolName = "BackCollar"
                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                    Else

                        ' Covers back necklines 1 to 11, 13, 14 and 16. Values 12 and 15, and any
                        ' value below 1 or above 16, place nothing.
                        Select Case udtStyle.BNeckline

                            Case 1
                                ' Under closures other than 1 and 3, collar styles 28, 31, 33 and
                                ' 38 place this same BJewel piece, and so do hood styles 16 and 17
                                ' after the hood.
                                sSymbolName = "BJewel"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 2
                                sSymbolName = "BackScoop"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 3
                                sSymbolName = "BackVNeck"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 4
                                ' Collar style 34 places this same BackBoat symbol under these
                                ' closures.
                                sSymbolName = "BackBoat"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 6
                                sSymbolName = "BackSquare"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 5
                                sSymbolName = "BackCurvedVee"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 10, 11
                                sSymbolName = "BBuiltUp"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 16
                                sSymbolName = "BackStraight"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 13
                                sSymbolName = "BackSabrina"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 7
                                sSymbolName = "BackDiamond"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 14
                                sSymbolName = "BackKeyhole"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 8
                                sSymbolName = "BackCowl"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 9
                                sSymbolName = "PleatedCowl"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        End Select

                    End If

            End Select

        Else

            ' The collar tables are chosen by the same BClosure values as the neckline tables: 3,
            ' then 1, then everything else. A nonzero CollarStyle that matches no Case in any
            ' table, such as 39 or a negative value, draws nothing in this pass.
            Select Case udtStyle.BClosure

                Case 3

                    ' Most collar styles place the collar and then a placket piece. Styles 12, 19,
                    ' 20, 22, 24, 28, 29, 31, 33, 34 and 40 place a single symbol with no placket.
                    ' Collar style 38 has no Case here or in the closure 1 table, so it draws only
                    ' under other closures.
                    Select Case udtStyle.CollarStyle

                        ' Collar style 1 is the only style that reads CollarStyleLine, in this
                        ' pass and in the open pass. Example: CollarStyle 1, CollarStyleLine 3 and
                        ' BClosure 3 place BScalloped, then BPlacketFlat.
                        Case 1
                            Select Case udtStyle.CollarStyleLine
                                Case 1, 2
                                    sSymbolName = "BFlatCollar"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                Case 3
                                    sSymbolName = "BScalloped"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select

                            ' The placket is placed whatever CollarStyleLine holds. A line value
                            ' other than 1, 2 or 3 yields a placket with no collar piece.
                            sSymbolName = "BPlacketFlat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        ' These collar styles share the flat collar and the flat placket. Styles
                        ' 4, 5, 6 and 10 below pair BackCollar with BPlacket instead.
                        Case 2, 3, 7, 13, 14, 15, 18, 21, 23, 25, 26, 27, 36
                            ' Styles 26 and 27 in this list have no case in the open pass. With
                            ' CbBoxPleat set, they therefore keep only these two pieces, while the
                            ' rest of the list also gains FOpenBFlat.
                            sSymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BPlacketFlat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 4, 5, 6, 10
                            sSymbolName = "BackCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BPlacket"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        ' Collar style 37 takes the plain BPlacket, as 4, 5, 6 and 10 do, but
                        ' places its own sport collar symbol.
                        Case 37
                            sSymbolName = "SportBackCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BPlacket"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        ' The bands 8 and 11, and the turtle neck 9 below, all finish with
                        ' BPlacket rather than BPlacketFlat.
                        Case 8, 11
                            sSymbolName = "BKnitBand"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BPlacket"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 9
                            sSymbolName = "BTurtleNeck"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BPlacket"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        ' Under this closure the ruffle does not read FNeckline. Only the table
                        ' for other closures picks a jeweled vee variant.
                        Case 12
                            sSymbolName = "SngRuffle"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        ' Hood styles place the hood and then a jewel neckline from the same
                        ' closure set.
                        Case 16
                            sSymbolName = "BFittedHood"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 17
                            sSymbolName = "BDrapedHood"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 29
                            sSymbolName = "BButtonRibbing"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 19, 20
                            sSymbolName = "BButtonSailor"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 22
                            sSymbolName = "BButtonFlounce"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 31
                            ' Collar styles 28, 31 and 33 each place only BButtonJewel. Back
                            ' neckline 1 places the same symbol under this closure when
                            ' CollarStyle is 0, so these three collar styles look the same in this
                            ' pass as a jewel back neckline.
                            sSymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 24
                            sSymbolName = "BButtonScoopCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 28
                            sSymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 30
                            ' Darted (30) pairs with the flat placket here. Under closures other
                            ' than 1 and 3 it places BDarted alone.
                            sSymbolName = "BDarted"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BPlacketFlat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 40
                            sSymbolName = "BFlared"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        ' Collar style 32 places the same two symbols as the flat collar list
                        ' above. It differs from that list only in the open pass, where it takes
                        ' FOpenBackCollar rather than FOpenBFlat.
                        Case 32
                            sSymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                            sSymbolName = "BPlacketFlat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 33
                            sSymbolName = "BButtonJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 34
                            ' Collar style 34 reuses this closure set's boat neckline symbol, the
                            ' same one BNeckline 4 places.
                            sSymbolName = "SngBoat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 35
                            ' Gathered, like Darted, adds BPlacketFlat after its own symbol. Under
                            ' other closures it places BGathered alone.
                            sSymbolName = "BGathered"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BPlacketFlat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                    End Select

                ' Has the same collar style cases as the closure 3 table. It uses Zip and BackZip
                ' symbols where that table uses BButton and placket symbols.
                Case 1

                    ' Example: CollarStyle 9 with BClosure 1 places BTurtleNeck, then BackZip.
                    ' With BClosure 3 it places BTurtleNeck, then BPlacket, and with any other
                    ' closure BTurtleNeck alone.
                    Select Case udtStyle.CollarStyle

                        Case 1
                            Select Case udtStyle.CollarStyleLine
                                Case 1, 2
                                    sSymbolName = "BFlatCollar"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                Case 3
                                    sSymbolName = "BScalloped"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select

                            ' As with the placket, the zipper piece is placed even when
                            ' CollarStyleLine matched no collar symbol.
                            sSymbolName = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        ' BackZipFlat pairs with the flat collars, as BPlacketFlat does for
                        ' closure 3. BackZip pairs with the other collars.
                        Case 2, 3, 7, 13, 14, 15, 18, 21, 23, 25, 26, 27, 36
                            ' Example: CollarStyle 14 with BClosure 1 places BFlatCollar, then
                            ' BackZipFlat. With a closure other than 1 or 3 it places BFlatCollar
                            ' alone.
                            sSymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        ' Closure 1 pairs these styles with BackZip, while closure 3 pairs the
                        ' same BackCollar with BPlacket.
                        Case 4, 5, 6, 10
                            sSymbolName = "BackCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BackZip"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 37
                            sSymbolName = "SportBackCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BackZip"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 8, 11
                            sSymbolName = "BKnitBand"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BackZip"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 9
                            sSymbolName = "BTurtleNeck"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BackZip"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 12
                            ' ZipRuffle takes the place of SngRuffle. As under closure 3,
                            ' FNeckline plays no part.
                            sSymbolName = "ZipRuffle"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 16
                            sSymbolName = "BFittedHood"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            ' After the hood comes the zipper jewel neckline, in the same way
                            ' closure 3 places BButtonJewel after its hoods.
                            sSymbolName = "BZipJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 17
                            sSymbolName = "BDrapedHood"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BZipJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 29
                            sSymbolName = "BZipRibbing"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 19, 20
                            sSymbolName = "BZipSailor"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 22
                            sSymbolName = "BZipFlounce"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 31
                            sSymbolName = "BZipJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 24
                            sSymbolName = "BZipScoopCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 28
                            sSymbolName = "BZipJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 30
                            ' BDarted is the same symbol under every closure. Only the closing
                            ' piece after it changes: BPlacketFlat for closure 3, BackZipFlat for
                            ' closure 1, and none otherwise.
                            sSymbolName = "BDarted"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 40
                            sSymbolName = "BFlared"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 32
                            sSymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                            sSymbolName = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 33
                            ' Collar style 33 takes ZipBackJewel, while 28 and 31 take BZipJewel.
                            ' Under closure 3 all three use one symbol.
                            sSymbolName = "ZipBackJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 34
                            ' Back neckline 4 places this same ZipBoat symbol under this closure.
                            sSymbolName = "ZipBoat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 35
                            sSymbolName = "BGathered"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                    End Select

                ' FNeckline is read in this table only for the ruffle. The front values 11, 12 and
                ' 14 that force BackCollar in the neckline table have no effect on collars.
                Case Else

                    ' Other closures place only the collar piece, never a placket or zipper
                    ' symbol.
                    Select Case udtStyle.CollarStyle

                        Case 1
                            Select Case udtStyle.CollarStyleLine
                                Case 1, 2
                                    sSymbolName = "BFlatCollar"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                Case 3
                                    sSymbolName = "BScalloped"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                            End Select

                        Case 2, 3, 7, 13, 14, 15, 18, 21, 23, 25, 26, 27, 36
                            sSymbolName = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 4, 5, 6, 10
                            sSymbolName = "BackCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 37
                            sSymbolName = "SportBackCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        ' The turtle neck and the knit bands (8, 11) place one piece each here. In
                        ' the open pass, 8, 9 and 11 all share FOpenBand.
                        Case 9
                            sSymbolName = "BTurtleNeck"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case 8, 11
                            sSymbolName = "BKnitBand"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 12
                            ' The ruffle depends on the front neckline: 28 uses the jeweled vee
                            ' variant, and every other value uses the plain ruffle.
                            Select Case udtStyle.FNeckline

                                Case 28
                                    sSymbolName = "BackRuffleJeweledVee"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                Case Else
                                    sSymbolName = "BackRuffle"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            End Select

                        Case 16
                            sSymbolName = "BFittedHood"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            ' Back neckline 1 places this same BJewel piece under these closures.
                            sSymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 17
                            sSymbolName = "BDrapedHood"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            sSymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 29
                            sSymbolName = "BRibbing"
                            ' Ribbing (29), sailor (19, 20), flounce (22) and scoop collar (24)
                            ' each have one variant per closure set: a BButton name for closure 3,
                            ' a BZip name for closure 1, and the plain B name here.
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 19, 20
                            sSymbolName = "BSailor"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 22
                            sSymbolName = "BFlounce"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 31
                            sSymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 24
                            sSymbolName = "BScoopCollar"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 28
                            sSymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 30
                            sSymbolName = "BDarted"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 40
                            sSymbolName = "BFlared"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 32
                            sSymbolName = "BFlatCollar"
                            ' Collar style 32 places only BFlatCollar here, as the flat collar
                            ' list above does.
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 33
                            sSymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 34
                            ' Back neckline 4 places this same BackBoat symbol in the neckline
                            ' branch for these closures.
                            sSymbolName = "BackBoat"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        Case 35
                            sSymbolName = "BGathered"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                        ' Collar style 38 appears only in this branch.
                        Case 38
                            ' Like 28, 31 and 33, collar style 38 draws only the plain BJewel
                            ' piece.
                            sSymbolName = "BJewel"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                    End Select

            End Select

        End If

        ' This pass runs only when CbBoxPleat is set and selects first by style name. Names are
        ' matched as literal strings, so a renamed style falls to Case Else.
        If udtStyle.CbBoxPleat Then
            ' This outer Select sets aside two style names, Yoked and T1102-W. Every other style
            ' name goes to Case Else, which places a jewel box pleat and then an open neckline
            ' piece.
            Select Case udtStyle.StyleName
                ' Yoked reads giGarmentType and ULength. No other style name in this pass reads
                ' either value.
                Case "Yoked"
                    ' Yoked styles draw a pleat only for garment type 3; any other type places
                    ' nothing here. Unlike most styles, Yoked never gets an open neckline piece.
                    If giGarmentType = 3 Then
                        ' ULength 3 and 4 use the yoke pleat symbols. Every other ULength uses the
                        ' plain box pleat set, and both sets are picked by iLength.
                        Select Case udtStyle.ULength
                            ' Example: ULength 4 with iLength 1 places YokeCbPleatShort. ULength 2
                            ' with iLength 1 places BoxPleatShort.
                            Case 3, 4
                                ' iLength values other than 1, 2 and 3 place no pleat from this
                                ' set.
                                Select Case iLength
                                    Case 3
                                        sSymbolName = "YokeCbPleatLong"
                                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                    Case 2
                                        sSymbolName = "YokeCbPleatKnee"
                                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                    Case 1
                                        sSymbolName = "YokeCbPleatShort"
                                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                End Select

                            Case Else
                                ' This plain box pleat set has no Jewel prefix, unlike the set the
                                ' other style names use below.
                                Select Case iLength
                                    Case 3
                                        sSymbolName = "BoxPleatLong"
                                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                    Case 2
                                        sSymbolName = "BoxPleatKnee"
                                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                    Case 1
                                        sSymbolName = "BoxPleatShort"
                                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                End Select

                        End Select
                    End If

                ' This style places no pleat symbol. Because the open neckline block sits inside
                ' Case Else, it also gets no open neckline piece.
                Case "T1102-W"

                ' Every style except Yoked and T1102-W comes here whatever its garment type. The
                ' pleat placed in this branch does not check giGarmentType, unlike the Yoked case.
                Case Else

                    ' StyleName is tested a second time here. The outer Select has already taken
                    ' Yoked and T1102-W, so neither can reach these cases.
                    Select Case udtStyle.StyleName
                        ' Swing Cape always uses the knee symbol, and the listed styles always use
                        ' the waist symbol, whatever iLength holds.
                        Case "Swing Cape"
                            ' Other styles get this same symbol when iLength is 2, so for Swing
                            ' Cape the value of iLength makes no difference.
                            sSymbolName = "JewelBoxPleatKnee"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        ' A name must equal one of these values exactly. For example, Cropped and
                        ' Crop Top are listed as two separate values, and both get the waist
                        ' pleat.
                        Case "Tie Front", "Crop Top", "Cropped", "Classic Vest", "Box", "Peplum", "Capelet"
                            sSymbolName = "JewelBoxPleatWaist"
                            PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        Case Else
                            ' For these styles, an iLength other than 1, 2 or 3 places no pleat,
                            ' but the open neckline piece below is still added.
                            Select Case iLength
                                Case 3
                                    sSymbolName = "JewelBoxPleatLong"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                Case 2
                                    sSymbolName = "JewelBoxPleatKnee"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                Case 1
                                    sSymbolName = "JewelBoxPleatShort"
                                    PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            End Select

                    End Select

                    ' Reached only for styles other than Yoked and T1102-W. The open neckline
                    ' piece is added on top of the neckline or collar already placed in the first
                    ' pass. It is chosen without regard to BClosure.
                    If udtStyle.CollarStyle = 0 Then

                        ' Back neckline values without an open variant here, such as 7, 8, 9 and
                        ' 14, place no open piece.
                        Select Case udtStyle.BNeckline

                            ' Collar style 33 places this same FOpenBJewel piece in the collar
                            ' half below.
                            Case 1
                                sSymbolName = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 2
                                sSymbolName = "FOpenScoop"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 3
                                sSymbolName = "FOpenVNeck"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 5
                                sSymbolName = "FOpenCurvedVee"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 4
                                sSymbolName = "FOpenBoat"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 6
                                sSymbolName = "FOpenSquare"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            ' Values 10 and 11 place the same open built-up piece.
                            Case 10
                                sSymbolName = "FOpenBBuiltUp"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 11
                                sSymbolName = "FOpenBBuiltUp"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                            Case 16
                                sSymbolName = "FOpenStraight"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 13
                                ' With Sabrina included, the back necklines that have open pieces
                                ' are 1 to 6, 10, 11, 13 and 16.
                                sSymbolName = "OpenSabrina"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        End Select

                    Else
                        ' Besides 19, 20 and 38, collar styles 26, 27, 28 and 31 have no case
                        ' here. Styles 26 and 27 get a flat collar in the first pass but no
                        ' FOpenBFlat, unlike the rest of their first-pass group.
                        Select Case udtStyle.CollarStyle

                            ' Only collar style 1 places a collar piece here as well as the open
                            ' piece. Every other style places just its open piece.
                            Case 1
                                ' CollarStyleLine values other than 1, 2 and 3 place nothing here,
                                ' not even FOpenBFlat. Under closures 1 and 3, the first pass
                                ' still added a placket or zipper piece for those values.
                                Select Case udtStyle.CollarStyleLine
                                    Case 1, 2
                                        ' Example: CollarStyle 1, CollarStyleLine 2, BClosure 1,
                                        ' CbBoxPleat on and a style other than Yoked or T1102-W.
                                        ' The first pass places BFlatCollar and BackZipFlat, and
                                        ' this pass places BFlatCollar and FOpenBFlat.
                                        sSymbolName = "BFlatCollar"
                                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                        sSymbolName = "FOpenBFlat"
                                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                    Case 3
                                        sSymbolName = "BScalloped"
                                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                                        sSymbolName = "FOpenBFlat"
                                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                                End Select

                            ' The flat open piece is shared by this list and by 13, 14, 15 and 23
                            ' below. Collar styles missing from both, such as 19, 20 and 38, place
                            ' no open piece.
                            Case 2, 3, 7, 18, 21, 25, 30, 35, 36
                                ' Darted (30) and Gathered (35) take the flat open piece here, the
                                ' same one as the flat collars.
                                sSymbolName = "FOpenBFlat"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            ' Collar style 32 below shares this open piece, although the first
                            ' pass draws it with BFlatCollar.
                            Case 4, 5, 6, 10
                                sSymbolName = "FOpenBackCollar"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 37
                                sSymbolName = "FOpenSport"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            ' The band and turtle neck styles share one open piece, although the
                            ' first pass gives 9 a different symbol from 8 and 11.
                            Case 8, 9, 11
                                sSymbolName = "FOpenBand"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 12
                                sSymbolName = "FOpenRuffle"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 13, 14, 15, 23
                                sSymbolName = "FOpenBFlat"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 16
                                sSymbolName = "FOpenBFittedHood"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 17
                                sSymbolName = "FOpenBDrapedHood"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 29
                                sSymbolName = "FOpenBRibbing"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 22
                                sSymbolName = "FOpenBFlounce"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            ' Collar style 33 takes the same open jewel piece as back neckline 1
                            ' when CollarStyle is 0.
                            Case 33
                                sSymbolName = "FOpenBJewel"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 24
                                sSymbolName = "FOpenBScoopCollar"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 40
                                sSymbolName = "FOpenFlared"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 32
                                sSymbolName = "FOpenBackCollar"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                            Case 34
                                ' Collar style 34 takes FOpenMockFlat, not the FOpenBoat that back
                                ' neckline 4 gets.
                                sSymbolName = "FOpenMockFlat"
                                PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        End Select
                    End If

            End Select
        End If

        ' Extension pieces depend on garment type. Types without a Case here, and type 4 outside
        ' the listed styles, get none.
        Select Case giGarmentType

            ' Garment type 2 decides by style name. Any name not listed below calls
            ' GetNecklineExtensionBackDrawing, after the neckline and pleat passes above have run.
            Case 2

                Select Case udtStyle.StyleName
                    ' T1104-W reads PeplumStyle from udtStyleText, not udtStyle. Only the exact
                    ' text Split replaces the extension.
                    Case "T1104-W"
                        Select Case udtStyleText.PeplumStyle
                            ' A split peplum on this style places its own zipper piece instead of
                            ' the neckline extension.
                            Case "Split" : sSymbolName = "SplitPeplumBackZipper" : PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)
                            ' Any other PeplumStyle text falls here and gets the neckline
                            ' extension.
                            Case Else : GetNecklineExtensionBackDrawing()
                        End Select

                    ' A Waistband peplum gets no extension; any other peplum style does.
                    Case "Peplum" : If udtStyleText.PeplumStyle <> "Waistband" Then GetNecklineExtensionBackDrawing()
                    ' These styles place no extension piece.
                    Case "Tie Front", "Classic Vest", "Crop Top", "Pinafore Vest"
                    ' Example: garment type 2, style Peplum and PeplumStyle Split call the
                    ' extension, because only Waistband is excluded for that style. With style
                    ' T1104-W, the same PeplumStyle places SplitPeplumBackZipper instead.
                    Case Else : GetNecklineExtensionBackDrawing()
                End Select

            ' Types 3 and 7 call the extension without reading StyleName or BClosure.
            Case 3, 7 : GetNecklineExtensionBackDrawing()
            ' Type 5 places its own extension symbols directly and never calls
            ' GetNecklineExtensionBackDrawing.
            Case 5
                ' Closure 1 adds the zipper extension. Closure 3 adds both the Sng extension and
                ' the crotch extension, and any other closure places none.
                Select Case udtStyle.BClosure

                    Case 1
                        sSymbolName = "ZipperExtension"
                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                    ' Both symbols are placed, the Sng extension first and the crotch extension
                    ' second.
                    Case 3
                        sSymbolName = "SngExtension"
                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                        sSymbolName = "SngCrotchExtension"
                        PlaceBackDrawingSymbolBP(sSymbolName, udtPoint)

                End Select

            ' Example: garment type 4 with style Jeans calls the extension. Type 4 with any style
            ' not in this list places nothing in this pass.
            Case 4
                Select Case udtStyle.StyleName
                    Case "Box", "Cropped", "Jeans", "Capelet"
                        GetNecklineExtensionBackDrawing()

                End Select
        End Select

    End Sub
End Module
