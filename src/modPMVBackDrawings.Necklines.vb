Partial Module modPMVBackDrawings

#Region "Set Back Necklines Different Girl for Swimwear"
    ''' <summary>
    ''' This places exactly one back neckline symbol per call for swimwear. Any BNeckline not
    ''' listed, including 1, falls to the jewel drawing, so every value draws something.
    ''' </summary>
    Friend Sub GetSwimwearNecklineBackDrawing()

        ' sBackScallop carries the symbol name into PlaceBackDrawingSymbolBP. Each branch assigns
        ' it just before its call, so the initial value is never the one passed.
        Dim sBackScallop As String = ""
        ' ptInsert is never assigned, so every call in this routine passes Nothing; no insertion
        ' point is chosen here.
        Dim ptInsert As Point2d = Nothing

        'Left Side
        Select Case udtStyle.BNeckline

            ' Only BNeckline is read here. Collar, closure, strap and sleeve fields play no part,
            ' so two swimwear styles with the same back neckline get the same symbol. For example,
            ' BNeckline = 2 lands in this case and makes one call with "BackScoop".
            Case 2
                '1112
                sBackScallop = "BackScoop"
                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

            ' Unlike the Curves routine, swimwear has no spaghetti-strap split for 3 or any other
            ' value. Off-shoulder, facing and tie-strap symbols are never placed from here.
            Case 3
                '1113
                sBackScallop = "BackVNeck"
                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

            ' Case 5 is listed before 4. The values are distinct, so the order of these cases does
            ' not change which one runs.
            Case 5
                '1115
                sBackScallop = "BackCurvedVee"
                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

            Case 4
                '1114
                sBackScallop = "BackBoat"
                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

            Case 6
                '1116
                sBackScallop = "BackSquare"
                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

            ' 13 is the only listed value above 6. Values 7 to 12, and any value past 13, do not
            ' match a case and end in Case Else.
            Case 13
                '1111
                sBackScallop = "BackSabrina"
                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

            ' Case Else takes 1, 0, negative values and anything unlisted. For example, BNeckline
            ' = 7 draws "BackJewel" exactly as BNeckline = 1 does.
            Case Else
                sBackScallop = "BackJewel"
                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)


        End Select

    End Sub
#End Region

#Region "Set Back Necklines Different For Curves"
    ''' <summary>
    ''' This places the back neckline or collar symbols for Curves garments. The choice depends on
    ''' collar, closure, front and back neckline, strap style and sleeve style, and the zipper
    ''' extension follows last. Several cases place two or three symbols in a row, one call each.
    ''' </summary>
    Friend Sub GetCurvesNecklineBackDrawing()

        ' sBackScallop has the same role as in the swimwear routine: every branch sets the name
        ' right before each call. The zipper extension at the end then sets its own name, so
        ' whatever the style branches left in the variable does not matter.
        Dim sBackScallop As String = ""
        ' As in the swimwear routine, ptInsert stays Nothing for every call.
        Dim ptInsert As Point2d = Nothing

        'Select Case the F & B necklines
        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 38 Then
            ' Here the collar is 0 or 38, so the back is drawn from the necklines. UClosure 4
            ' picks the zip version of each neckline. Every other closure value, including 0,
            ' takes the standard Curves set under Case Else.
            Select Case udtStyle.UClosure
                Case 4
                    'Zip Closure

                    'Back Neckline
                    Select Case udtStyle.BNeckline
                        ' In the zip branch FNeckline is never read, so front necklines 11, 12 and
                        ' 14 do not force BackCollar as they do without a zip. For example,
                        ' UClosure 4, FNeckline 11 and BNeckline 1 place BZipJewel.
                        Case 1
                            '2001
                            sBackScallop = "BZipJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)


                        ' The strap test compares udtStyleText.LeotardStyle with the literal
                        ' "Spaghetti Strap". Any other text takes the single ZipScoop branch
                        ' below.
                        Case 2
                            '2002
                            If udtStyleText.LeotardStyle = "Spaghetti Strap" Then
                                '2009
                                sBackScallop = "ZipOffShoulderScoop"
                                ' Worked example: BNeckline 2, LeotardStyle "Spaghetti Strap" and
                                ' SleeveStyle 3 place ZipOffShoulderScoop, OffShoulderFacingSleeve
                                ' and TieStrapsLong in that order. If giGarmentType is 10,
                                ' ZipperExtension follows at the end, four symbols in all.
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                ' The sleeve facing is added only for SleeveStyle above 1. It is
                                ' placed between the off-shoulder neckline and the tie straps.
                                If udtStyle.SleeveStyle > 1 Then
                                    'snp2011
                                    sBackScallop = "OffShoulderFacingSleeve"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                End If

                                'snp2244
                                sBackScallop = "TieStrapsLong"
                                ' TieStrapsLong is placed whatever SleeveStyle is. A
                                ' spaghetti-strap zip scoop therefore always gets at least two
                                ' symbols: the off-shoulder neckline and the ties.
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            Else
                                ' Non-spaghetti styles get one zip scoop symbol. SleeveStyle is
                                ' not checked on this path, so no facing is added.
                                sBackScallop = "ZipScoop"
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)
                            End If

                        ' This follows the same three steps as Case 2 and differs only in its
                        ' first symbol, ZipOffShoulderVNeck. Keeping the two blocks alike keeps
                        ' scoop and V neck consistent.
                        Case 3
                            '2003
                            If udtStyleText.LeotardStyle = "Spaghetti Strap" Then
                                '2010
                                sBackScallop = "ZipOffShoulderVNeck"
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                ' As in Case 2, SleeveStyle 0 or 1 skips the facing. Only the
                                ' off-shoulder V neck and the tie straps are placed then.
                                If udtStyle.SleeveStyle > 1 Then
                                    'snp2011
                                    sBackScallop = "OffShoulderFacingSleeve"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                End If

                                'snp2244
                                sBackScallop = "TieStrapsLong"
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            Else
                                '2003
                                sBackScallop = "ZipVNeck"
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)
                            End If

                        ' Values 5, 4 and 6 each place one zip symbol with no strap or sleeve
                        ' test. LeotardStyle and SleeveStyle have no effect for them.
                        Case 5
                            '2005
                            sBackScallop = "ZipCurvedVee"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 4
                            '2004
                            sBackScallop = "ZipBoat"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 6
                            'ZipSquare
                            sBackScallop = "ZipSquare"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' 10 and 11 share one zip symbol through a single Case line. The jumpsuit
                        ' routine instead gives them two separate cases with the same result.
                        Case 10, 11
                            '2017
                            sBackScallop = "ZipBBuiltUp"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' 16 is handled in both Curves neckline lists. The jumpsuit back neckline
                        ' block has no case for it.
                        Case 16
                            '2030
                            sBackScallop = "ZipStraight"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 13
                            '2016
                            sBackScallop = "ZipSabrina"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 7
                            '2031
                            sBackScallop = "ZipDiamond"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' No Case Else follows. On a zip garment, BNeckline values such as 0, 8,
                        ' 9, 12, 15 or 17 place no neckline symbol. Only ZipperExtension can still
                        ' be added, for garment type 10.
                        Case 14
                            '2032
                            sBackScallop = "ZipKeyhole"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                    End Select

                ' Any UClosure other than 4 lands here. FNeckline is tested before BNeckline, so
                ' the front neckline can replace the back choice entirely.
                Case Else

                    'Front & Back neckline for Standard Curves 

                    'Front 
                    Select Case udtStyle.FNeckline
                        ' FNeckline 11, 12 and 14 override the back neckline. BackCollar is the
                        ' only symbol placed, and BNeckline is not read.
                        Case 11, 12, 14
                            '2049, 2048, 2050
                            sBackScallop = "BackCollar"
                            ' For example, FNeckline 12 with BNeckline 3 and LeotardStyle
                            ' "Spaghetti Strap" gives one call with BackCollar. The off-shoulder V
                            ' neck and tie straps that Case 3 below would place are not drawn.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case Else
                            ' There is no Case Else here either, so unlisted back necklines place
                            ' nothing.
                            Select Case udtStyle.BNeckline

                                ' Here 17 shares the jewel back with 1. The zip branch has no case
                                ' for 17, so a zip garment with BNeckline 17 gets no neckline
                                ' symbol.
                                Case 1, 17
                                    '2033
                                    sBackScallop = "BJewel"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                ' Unlike the zip branch, the spaghetti-strap scoop here has no
                                ' sleeve facing step. SleeveStyle is not read anywhere in the
                                ' non-zip neckline path.
                                Case 2
                                    '2034
                                    If udtStyleText.LeotardStyle = "Spaghetti Strap" Then
                                        ' Two symbols go in this order: the off-shoulder scoop
                                        ' first, then the long tie straps.
                                        sBackScallop = "BackOffShoulderScoop"
                                        PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                        sBackScallop = "TieStrapsLong"
                                        PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                    Else
                                        sBackScallop = "BackScoop"
                                        PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)
                                    End If

                                ' This mirrors Case 2 with the V-neck symbols. A non-spaghetti
                                ' style gets the single BackVNeck.
                                Case 3
                                    '2035
                                    If udtStyleText.LeotardStyle = "Spaghetti Strap" Then
                                        sBackScallop = "BackOffShoulderVNeck"
                                        PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                        sBackScallop = "TieStrapsLong"
                                        PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                    Else
                                        sBackScallop = "BackVNeck"
                                        PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)
                                    End If

                                ' Boat, square and curved vee each place one symbol with no strap
                                ' test.
                                Case 4
                                    '2036
                                    sBackScallop = "BackBoat"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                Case 6
                                    '2088
                                    sBackScallop = "BackSquare"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                Case 5

                                    'FOpVShapeBackNeck.drw
                                    sBackScallop = "BackCurvedVee"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                ' This is the same pair of values as in the zip branch, drawing
                                ' the non-zip built-up back.
                                Case 10, 11
                                    sBackScallop = "BBuiltUp"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                Case 16
                                    '2064
                                    sBackScallop = "BackStraight"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                Case 13
                                    'sabrina back x
                                    sBackScallop = "BackSabrina"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                Case 7
                                    '2081
                                    sBackScallop = "BackDiamond"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                ' No Case Else follows. For example, CollarStyle 0, UClosure 0,
                                ' FNeckline 0 and BNeckline 0 place nothing from this routine,
                                ' because the zipper extension also needs UClosure 4.
                                Case 14
                                    '2082
                                    sBackScallop = "BackKeyhole"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            End Select

                    End Select
            End Select
        Else
            ' Reached for every CollarStyle other than 0 and 38. The collar value chooses the
            ' symbols, and UClosure 4 decides whether each collar is paired with a zip symbol.
            Select Case udtStyle.UClosure
                ' Many zip collars place a collar drawing first and a zip symbol second. Flat-type
                ' collars pair with BackZipFlat; standing, knit, turtleneck and sport collars pair
                ' with BackZip; hoods pair with BZipJewel.
                Case 4
                    'Zip Closure

                    'Back Collar

                    Select Case udtStyle.CollarStyle
                        ' Example: UClosure 4, CollarStyle 1 and CollarStyleLine 3 place
                        ' BScalloped, then BackZipFlat.
                        Case 1
                            'Flat - CollarStyle

                            'snp0079, snp0085
                            Select Case udtStyle.CollarStyleLine
                                ' CollarStyleLine 1 and 2 share the plain flat collar. Only 3
                                ' gives the scalloped edge.
                                Case 1, 2
                                    sBackScallop = "BFlatCollar"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                Case 3
                                    'Scallop
                                    sBackScallop = "BScalloped"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            End Select 'collarstyleline

                            ' This is placed after the CollarStyleLine choice, so BackZipFlat
                            ' appears even when CollarStyleLine is outside 1 to 3 and no collar
                            ' drawing was placed.
                            sBackScallop = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' Collar 42 with a zip places the zip off-shoulder scoop plus the
                        ' off-shoulder collar. Without a zip it places only BackOffShoulderCollar.
                        Case 42
                            ' Here the zip neckline comes first and the second symbol is a collar,
                            ' not a zip symbol as in most other zip collars.
                            sBackScallop = "ZipOffShoulderScoop"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "OffShoulderCollar"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' This is the same collar list as the non-zip branch; the zip version adds
                        ' BackZipFlat as a second symbol.
                        Case 2, 13, 14, 18, 21, 25, 26, 27, 36, 41
                            '2053,2060,2068
                            sBackScallop = "BFlatCollar"
                            ' Example: CollarStyle 25 with UClosure 4 places BFlatCollar, then
                            ' BackZipFlat. Any of the ten listed values gives the same pair.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)


                        ' The standing collars and the sport collar pair with BackZip, not
                        ' BackZipFlat.
                        Case 4, 5, 6
                            '2092, 2093, 2094
                            sBackScallop = "BackCollar"
                            ' Collars 4, 5 and 6 share one back collar drawing. The zip symbol
                            ' follows it.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BackZip"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 37
                            'Sport Back Collar
                            sBackScallop = "SportBackCollar"
                            ' The sport collar has its own back drawing but the same BackZip
                            ' partner as the standing collars.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BackZip"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 8, 11
                            'FOpenBKnitBand.drw k-1
                            sBackScallop = "BKnitBand"
                            ' 8 and 11 share BKnitBand. 9 has its own turtleneck drawing below,
                            ' with the same BackZip partner.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BackZip"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 9
                            'FOpenTurtleNeck.drw
                            sBackScallop = "BTurtleNeck"
                            ' Example: UClosure 4, CollarStyle 9 and giGarmentType 10 place
                            ' BTurtleNeck, BackZip, then ZipperExtension.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BackZip"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' A ruffle under a zip uses the single ZipRuffle symbol, with no separate
                        ' BackZip.
                        Case 12
                            'Ruff
                            '2087
                            sBackScallop = "ZipRuffle"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' Hoods pair with BZipJewel instead of a BackZip symbol.
                        Case 16
                            '2046
                            sBackScallop = "BFittedHood"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BZipJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 17
                            '2047
                            sBackScallop = "BDrapedHood"
                            ' The draped hood follows the fitted hood's order: hood first, then
                            ' the zip jewel back.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BZipJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' With a spaghetti strap, collar 29 or 43 places nothing in this zip
                        ' branch. Only ZipperExtension can follow, and only for garment type 10.
                        Case 29, 43
                            'FOpBRibbing.drw
                            If udtStyleText.LeotardStyle <> "Spaghetti Strap" Then
                                sBackScallop = "BZipRibbing"
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)
                            End If

                        ' Sailor and flounce collars each draw one zip-specific symbol, with no
                        ' separate BackZip step.
                        Case 19, 20
                            '2073,2074
                            sBackScallop = "BZipSailor"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 22
                            '2076
                            sBackScallop = "BZipFlounce"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' Collars 31 and 28 both place only BZipJewel, with no collar drawing of
                        ' their own.
                        Case 31
                            'FOpenBackCollar.drw
                            sBackScallop = "BZipJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' The scoop collar also uses a single zip-specific symbol.
                        Case 24
                            '2083
                            sBackScallop = "BZipScoopCollar"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 28
                            'FOpenBackCollar.drw
                            sBackScallop = "BZipJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' The darted back pairs with BackZipFlat, as the flat collars do.
                        Case 30
                            '2105
                            sBackScallop = "BDarted"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 32
                            '2106
                            sBackScallop = "BFlatCollar"
                            ' Collar 32 places exactly the pair the ten-value flat group places.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' Collars 33 and 34 each place one zip neckline symbol and no collar
                        ' drawing.
                        Case 33
                            '2000
                            sBackScallop = "ZipBackJewel"
                            ' Collar 33 uses ZipBackJewel. Collars 28 and 31 and the hoods use
                            ' BZipJewel instead.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 34
                            '2051
                            sBackScallop = "ZipBoat"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 35
                            '2045
                            sBackScallop = "BGathered"
                            ' The gathered back is drawn before the flat zip symbol, the same
                            ' order as the other flat-type pairs.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BackZipFlat"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                    End Select

                ' Without a zip, each collar draws only its collar drawing with no zip partner.
                ' Several zip-specific names become plain ones, such as BSailor, BFlounce,
                ' BScoopCollar, BJewel and BackBoat. Collar values listed in neither branch, such
                ' as 3, 7, 10, 15 or 23, place no collar symbol.
                Case Else
                    'Front & Back Collar for Standard Curves 

                    'Collar
                    Select Case udtStyle.CollarStyle
                        Case 1
                            'Flat 

                            'snp0079, snp0085

                            Select Case udtStyle.CollarStyleLine
                                Case 1, 2
                                    ' CollarStyleLine values other than 1 to 3 place nothing for
                                    ' collar 1 here, because this branch has no BackZipFlat after
                                    ' the choice.
                                    sBackScallop = "BFlatCollar"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                Case 3
                                    'Scallop
                                    sBackScallop = "BScalloped"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            End Select 'collarstyleline

                        Case 38
                            'Special request
                            If udtStyleText.LeotardStyle = "Spaghetti Strap" Then
                                Select Case udtStyle.BNeckline
                                    Case 2
                                        sBackScallop = "BackOffShoulderScoop"
                                        PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                    ' Any BNeckline other than 2, including 0, picks the
                                    ' off-shoulder V-neck back.
                                    Case Else
                                        sBackScallop = "BackOffShoulderVNeck"
                                        PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)


                                End Select

                            End If


                            ' TieStrapsLong sits outside the LeotardStyle test, so it is placed
                            ' for collar 38 whether or not the strap style matched.
                            sBackScallop = "TieStrapsLong"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 42
                            sBackScallop = "BackOffShoulderCollar"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)


                        Case 2, 13, 14, 18, 21, 25, 26, 27, 36, 41
                            '2053,2060,2068
                            sBackScallop = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' Standing collars 4, 5 and 6 draw one shared back collar.
                        Case 4, 5, 6
                            '2092, 2093, 2094
                            sBackScallop = "BackCollar"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 37
                            'Sport Back Collar
                            sBackScallop = "SportBackCollar"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 9
                            '2090 
                            sBackScallop = "BTurtleNeck"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' Knit bands 8 and 11 share one symbol, as in the zip branch.
                        Case 8, 11
                            'FOpenBKnitBand.drw k-1
                            sBackScallop = "BKnitBand"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' The ruffle reads FNeckline: 28 picks the jeweled-vee ruffle, and every
                        ' other front neckline takes the plain ruffle. The zip branch ignores
                        ' FNeckline for collar 12 and uses ZipRuffle.
                        Case 12
                            Select Case udtStyle.FNeckline

                                Case 28
                                    'JeweledVee
                                    sBackScallop = "BackRuffleJeweledVee"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                                Case Else
                                    sBackScallop = "BackRuffle"
                                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            End Select

                        ' Without a zip, hoods pair with BJewel in place of BZipJewel.
                        Case 16
                            '2046
                            sBackScallop = "BFittedHood"
                            ' Example: UClosure 0 and CollarStyle 16 place BFittedHood, then
                            ' BJewel. The jewel back always comes after the hood.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 17
                            '2047
                            sBackScallop = "BDrapedHood"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            sBackScallop = "BJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 29, 43
                            ' Ribbing is left out for spaghetti-strap styles, which then get no
                            ' collar symbol at all.
                            If udtStyleText.LeotardStyle <> "Spaghetti Strap" Then
                                sBackScallop = "BRibbing"
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)
                            End If

                        ' Sailor 19 and 20 share one drawing.
                        Case 19, 20
                            '2073,2074
                            sBackScallop = "BSailor"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 22
                            '2076
                            sBackScallop = "BFlounce"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' Collars 31, 28 and 33 all fall back to the plain jewel back, with no
                        ' collar drawing.
                        Case 31
                            '2078
                            sBackScallop = "BJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' The scoop collar uses the plain name here, not the zip-specific
                        ' BZipScoopCollar.
                        Case 24
                            '2083
                            sBackScallop = "BScoopCollar"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 28
                            '2086
                            sBackScallop = "BJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 30
                            '2105
                            sBackScallop = "BDarted"
                            ' The darted back stands alone here, with no flat zip symbol.
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 32
                            '2106
                            sBackScallop = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 33
                            '2000
                            sBackScallop = "BJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' Collar 34 draws the plain boat back. The zip branch uses ZipBoat for the
                        ' same collar.
                        Case 34
                            '2051
                            sBackScallop = "BackBoat"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 35
                            '2045
                            sBackScallop = "BGathered"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)


                    End Select

            End Select 'udtStyle.UClosure


        End If

        'Zipper extension
        Select Case giGarmentType
            ' Only garment type 10 gets a zipper extension from this routine.
            Case 10
                ' This check runs after every branch above. A type-10 garment with UClosure 4 gets
                ' ZipperExtension last, even when no neckline or collar symbol was placed. Any
                ' other closure adds nothing.
                Select Case udtStyle.UClosure
                    Case 4
                        sBackScallop = "ZipperExtension"
                        PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)
                End Select
        End Select

    End Sub
#End Region

#Region "Set Back Necklines Different for Jumpsuit"

    ''' <summary>
    ''' This places back and front-open symbols for a jumpsuit, first from the necklines when there
    ''' is no collar, otherwise from the collar. It then always adds the pant crotch.
    ''' </summary>
    Friend Sub GetCurvesJumpsuitNecklineBackDrawing()

        ' As in the other routines, the name is set right before each call. PantCrotch at the end
        ' sets its own.
        Dim sBackScallop As String = ""
        ' ptInsert stays Nothing for every call, including PantCrotch.
        Dim ptInsert As Point2d = Nothing

        'Check necklines
        If udtStyle.CollarStyle = 0 Then

            'Left neckline
            Select Case udtStyle.FNeckline
                ' With FNeckline 11 or 14 the back gets BackCollar and BNeckline is skipped for
                ' the back. The front pass then adds FOpenBackCollar, so these styles end with two
                ' symbols plus PantCrotch.
                Case 11, 14
                    '2049, 2050
                    sBackScallop = "BackCollar"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case Else
                    ' There is no Case Else, so back necklines other than 1 to 6, 10 and 11 place
                    ' no back symbol in this block. The front block below still places FOpenBJewel
                    ' for them.
                    Select Case udtStyle.BNeckline

                        ' BNeckline 1 is listed here, but 17 is not, unlike the Curves non-zip
                        ' path. A jumpsuit with BNeckline 17 gets no back neckline symbol.
                        Case 1
                            '2033
                            sBackScallop = "BJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' The strap test reads udtStyle.StyleName, not the
                        ' udtStyleText.LeotardStyle used by the Curves routine, and a match adds
                        ' no tie straps. Example: StyleName "Spaghetti Strap" with BNeckline 2
                        ' places BackOffShoulderScoop, FOpenScoop, then PantCrotch.
                        Case 2
                            '2034
                            If udtStyle.StyleName = "Spaghetti Strap" Then
                                sBackScallop = "BackOffShoulderScoop"
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            Else
                                sBackScallop = "BackScoop"
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)
                            End If

                        ' This is the same split as Case 2 for the V neck. The front pass below
                        ' does not test the strap style, so it draws FOpenVNeck either way.
                        Case 3
                            '2035
                            If udtStyle.StyleName = "Spaghetti Strap" Then
                                sBackScallop = "BackOffShoulderVNeck"
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                            Else
                                sBackScallop = "BackVNeck"
                                PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)
                            End If

                        Case 4
                            '2036
                            sBackScallop = "BackBoat"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 6
                            '2088
                            sBackScallop = "BackSquare"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' Curved vee, boat and square place one back symbol each, and the front
                        ' pass adds the matching front-open symbol.
                        Case 5
                            'J Hook now
                            sBackScallop = "BackCurvedVee"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' 10 and 11 draw the same built-up back, each from its own case.
                        Case 10
                            '2042
                            sBackScallop = "BBuiltUp"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 11
                            '2042
                            sBackScallop = "BBuiltUp"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                    End Select


            End Select

            'Front Neckline
            Select Case udtStyle.FNeckline
                ' FNeckline 12 is included here but not in the matching back block above. So for
                ' 12 the front gets FOpenBackCollar while the back follows BNeckline.
                Case 11, 12, 14
                    '2049, 2050
                    sBackScallop = "FOpenBackCollar"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                ' Here the front symbol is chosen from BNeckline, not FNeckline; FNeckline only
                ' decides whether FOpenBackCollar replaces it. Example: FNeckline 2 and BNeckline
                ' 4 give BackBoat in the back pass and FOpenBoat here.
                Case Else
                    Select Case udtStyle.BNeckline
                        ' Each listed BNeckline draws the front-open version of the back symbol
                        ' picked above. Scoop and V neck get no off-shoulder front version, even
                        ' for spaghetti straps.
                        Case 2
                            '2139
                            sBackScallop = "FOpenScoop"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 3
                            '2140
                            sBackScallop = "FOpenVNeck"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 5
                            '2142
                            sBackScallop = "FOpenCurvedVee"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 6
                            '2141
                            sBackScallop = "FOpenSquare"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 4
                            '2143
                            sBackScallop = "FOpenBoat"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' 10 and 11 both give the built-up front, matching their shared BBuiltUp
                        ' back.
                        Case 10

                            '2152
                            sBackScallop = "FOpenBBuiltUp"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 11

                            '2152
                            sBackScallop = "FOpenBBuiltUp"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        ' Every unlisted back neckline gets the jewel front drawing, including 1.
                        ' So this block always places exactly one symbol when FNeckline is not 11,
                        ' 12 or 14.
                        Case Else
                            '2144
                            sBackScallop = "FOpenBJewel"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                    End Select 'udtStyle.BNeckline

            End Select 'udtStyle.FNeckline

        Else
            'Check the neckline first
            Select Case udtStyle.CollarStyle

                ' Any nonzero CollarStyle, including 38, reaches this branch. CollarStyle is read
                ' twice, first for the back collar and then for the front-open collar, so back
                ' symbols always come before front ones. UClosure is not read, so jumpsuits never
                ' get zip symbols.
                Case 1
                    'Flat - CollarStyle

                    'snp0079, snp0085
                    Select Case udtStyle.CollarStyleLine
                        ' CollarStyleLine 1 or 2 gives the flat back and 3 the scallop; other
                        ' values draw no back collar. The front pass still places FOpenBFlat for
                        ' collar 1 whatever the line is.
                        Case 1, 2
                            sBackScallop = "BFlatCollar"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                        Case 3
                            'Scallop
                            sBackScallop = "BScalloped"
                            PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                    End Select 'collarstyleline

                ' Collars 42 and 38 place no back collar here, and the front pass skips them too.
                Case 42
                'do nothing


                Case 38
                'Do nothing


                Case 2, 13, 14, 18, 21, 25, 26, 27, 36, 41, 43
                    '2053,2060,2068
                    sBackScallop = "BFlatCollar"
                    ' Here 43 belongs to the flat group, while the Curves routine treats 43 as
                    ' ribbing. Example: CollarStyle 43 places BFlatCollar, FOpenBFlat, then
                    ' PantCrotch.
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 4, 5, 6
                    '2092, 2093, 2094 
                    sBackScallop = "BackCollar"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 37
                    'Sport Back Collar
                    sBackScallop = "SportBackCollar"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 9
                    '2090 
                    sBackScallop = "BTurtleNeck"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 8, 11
                    'FOpenBKnitBand.drw k-1
                    sBackScallop = "BKnitBand"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 12
                    ' The ruffle back ignores FNeckline. The Curves non-zip path uses
                    ' BackRuffleJeweledVee when FNeckline is 28.
                    sBackScallop = "BackRuffle"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                ' Hood example: CollarStyle 16 places BFittedHood and BJewel, then
                ' FOpenBFittedHood and FOpenBJewel, then PantCrotch, five calls in all.
                Case 16
                    '2046
                    sBackScallop = "BFittedHood"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                    sBackScallop = "BJewel"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 17
                    '2047
                    sBackScallop = "BDrapedHood"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                    sBackScallop = "BJewel"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                ' Only 29 is ribbing here, and it is placed regardless of strap style.
                Case 29
                    sBackScallop = "BRibbing"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 19, 20
                    '2073,2074
                    sBackScallop = "BSailor"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 22
                    '2076
                    sBackScallop = "BFlounce"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 24
                    '2083
                    sBackScallop = "BScoopCollar"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                ' Collars 28 and 33 both fall back to the jewel back, and the front pass gives
                ' both FOpenBJewel.
                Case 28
                    '2086
                    sBackScallop = "BJewel"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 30
                    '2105
                    sBackScallop = "BDarted"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 32
                    '2106
                    sBackScallop = "BFlatCollar"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 33
                    '2000
                    sBackScallop = "BJewel"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 34
                    '2051
                    sBackScallop = "BackBoat"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 35
                    '2045
                    sBackScallop = "BGathered"
                    ' No Case Else follows. Collar values such as 3, 7, 10, 15, 23 or 31 place no
                    ' back symbol, and the front pass has the same gaps, so only PantCrotch is
                    ' drawn for them.
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

            End Select 'udtStyle.CollarStyle

            'Front Collar
            Select Case udtStyle.CollarStyle
                ' Collar 1 gets FOpenBFlat whatever CollarStyleLine is, even when the back pass
                ' drew nothing for it.
                Case 1
                    '2079 FOpen Flat

                    sBackScallop = "FOpenBFlat"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 42
                    'do nothing

                Case 38
                    'Do nothing


                Case 2, 13, 14, 18, 21, 25, 26, 27, 36, 41, 43
                    '2080,2089
                    sBackScallop = "FOpenBFlat"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 4, 5, 6
                    '2095, 2096,2097
                    sBackScallop = "FOpenBackCollar"
                    ' Standing collars 4, 5 and 6 share one front-open collar, just as they share
                    ' BackCollar on the back.
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 37
                    'Sport Collar
                    sBackScallop = "FOpenSport"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                ' Turtleneck (9) shares the knit band front drawing, while the back pass gives it
                ' BTurtleNeck.
                Case 8, 9, 11
                    'FOpenBKnitBand.drw k-1
                    sBackScallop = "FOpenBKnitBand"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 12
                    sBackScallop = "FOpenRuffle"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                ' The hood front places the hood before the jewel front, the same order as in the
                ' back pass.
                Case 16
                    '2048
                    sBackScallop = "FOpenBFittedHood"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)
                    sBackScallop = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 17
                    '2046
                    sBackScallop = "FOpenBDrapedHood"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                    sBackScallop = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                ' Ribbing on the front has no strap test, like the back.
                Case 29
                    sBackScallop = "FOpenBRibbing"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 19, 20
                    '2155, 2084
                    sBackScallop = "FOpenBSailor"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 22
                    '2159
                    sBackScallop = "FOpenBFlounce"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 24
                    '2083
                    sBackScallop = "FOpenBScoopCollar"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 28
                    '2163
                    sBackScallop = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 30
                    '2156
                    sBackScallop = "FOpenBDarted"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                ' Collar 32 uses FOpenBFlatCollar, a different name from the FOpenBFlat used by
                ' collar 1 and the flat group, although its back drawing is the same BFlatCollar.
                Case 32
                    '2157
                    sBackScallop = "FOpenBFlatCollar"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 33
                    '2160
                    sBackScallop = "FOpenBJewel"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 34
                    '2158
                    sBackScallop = "FOpenBackBoat"
                    ' Collar 34 pairs the boat back with FOpenBackBoat, not the FOpenBoat that the
                    ' neckline path uses for BNeckline 4.
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

                Case 35
                    '2161
                    sBackScallop = "FOpenBGathered"
                    PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

            End Select

        End If

        'Place PantCrotch
        sBackScallop = "PantCrotch"
        ' PantCrotch sits outside both branches, so every call ends with it, after all back and
        ' front symbols. With CollarStyle 42 or 38 it is the only symbol drawn.
        PlaceBackDrawingSymbolBP(sBackScallop, ptInsert)

    End Sub
#End Region

End Module
