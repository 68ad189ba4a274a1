Partial Module modCDrawings

    ''' <summary>
    ''' Places the front dart, pleat, princess seam, panel and hem symbols for the current udtStyle
    ''' on the technical drawing. Symbol names are literal strings, so a misspelled name is not
    ''' caught at compile time. The routine only adds symbols and never removes any. It reads
    ''' udtStyle, udtStyleText, iLength and giGarmentType without changing them.
    ''' </summary>
    Private Sub GetFrontDartsDrawing()

        'to add the front darts or pleats and show them on the drawing
        Dim DrawingSymbolLocation As Point2d
        ' Both locals serve every placement in the routine. DrawingSymbolName is reassigned just
        ' before each PlaceDrawingSymbolBP call, so a name never carries over from one call to the
        ' next. DrawingSymbolLocation is passed to every call without being assigned anywhere in
        ' this routine.
        Dim DrawingSymbolName As String

        ' Inside this With block, each leading-dot member such as .FDarts, .NumFTorsoDarts,
        ' .StyleName and .HemlineSweep is read from udtStyle. HemlineTreatment is written out as
        ' udtStyleText.HemlineTreatment each time, and iLength and giGarmentType are named
        ' directly. A test moved into or out of this block has to keep those qualifiers as they
        ' are.
        With udtStyle
            ' Every value from 0 to 13 has a case. Any other FDarts value places nothing, and the
            ' routine ends with no symbols added.
            Select Case .FDarts
                ' FDarts 0 places only the paired upper and lower waist symbols. It draws no side,
                ' shoulder, armhole or princess line, so a style with FDarts 0 and NumFTorsoDarts
                ' 0 gets nothing from this routine.
                Case 0 'none
                    ' NumFTorsoDarts sets the count, and each count places an upper and a lower
                    ' symbol with the same number. For example, 2 with pleats places
                    ' UpperWaistPleats2 and WaistPleats2. A count of 0 or above 4 places nothing.
                    ' FWaistPleats selects pleat symbols over dart symbols, and this block never
                    ' places both sets.
                    If .FWaistPleats = True Then
                        ' In each count the upper symbol is placed before the lower one. For
                        ' example, a count of 3 calls PlaceDrawingSymbolBP twice, first with
                        ' UpperWaistPleats3 and then with WaistPleats3.
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    ' The dart names differ from the pleat names only by Dart in place of Pleats.
                    ' A count of 4 without pleats therefore gives UpperWaistDart4 followed by
                    ' WaistDart4.
                    ElseIf .FWaistPleats = False Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    End If
                ' A side dart style places at most one side dart symbol and then the same waist
                ' pair as case 0. For example, WaistFit 1, no pleats and NumFTorsoDarts 3 place
                ' SideDart, UpperWaistDart3 and WaistDart3, in that order.
                Case 1 'side
                    ' Only WaistFit 1 and 2 place a side dart. Any other value skips it, but the
                    ' waist darts or pleats below are still placed.
                    Select Case .WaistFit
                        Case 1 'regular
                            ' Regular fit places SideDart with no hemline or length test.
                            DrawingSymbolName = ("SideDart")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 2 'straight
                            ' Straight fit picks SideDartStraightShort without reading iLength or
                            ' HemlineSweep. The straight French dart in case 2 works differently
                            ' and varies with both.
                            DrawingSymbolName = ("SideDartStraightShort")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    End Select
                    ' The waist darts or pleats are added whether or not a side dart symbol was
                    ' placed above.
                    If .FWaistPleats = True Then
                        ' This pleat and dart pair block is identical to the one in case 0, and
                        ' the same full block recurs throughout cases 2 to 7. Shorter copies that
                        ' start at a count of 2 appear in cases 8, 9 and 12. Supporting a new
                        ' count such as 5 means editing every copy.
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    ' This is reached when FWaistPleats is False. For the same count it gives the
                    ' same dart names as case 0, for example UpperWaistDart2 and WaistDart2 for a
                    ' count of 2.
                    ElseIf .FWaistPleats = False Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    End If
                ' A French dart style places at most one French dart symbol, chosen from WaistFit,
                ' HemlineSweep and iLength, and then the usual waist pair.
                Case 2 'french
                    ' A French dart with straight waist fit depends on the hemline. Sweep 1 draws
                    ' the straight version, sweep 2 picks by length, and any other sweep places no
                    ' French dart at all. A flared length outside 1 to 3 also places none.
                    Select Case .WaistFit
                        Case 1 'regular
                            ' Regular fit places FrenchDart with no hemline or length test.
                            DrawingSymbolName = ("FrenchDart")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 2 'straight

                            ' Cases 8, 9, 12 and 13 treat HemlineSweep 3 the same as 1. Here, a
                            ' sweep of 3 places no French dart symbol.
                            Select Case .HemlineSweep
                                Case 1 'straight
                                    DrawingSymbolName = ("FrenchDartStraight")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 2 'flared
                                    ' iLength is read directly rather than from udtStyle, so it
                                    ' has to be set before this routine runs for the
                                    ' length-dependent symbols to match the style.
                                    Select Case iLength
                                        ' Each length maps to exactly one symbol. For example,
                                        ' straight fit, sweep 2 and iLength 2 give
                                        ' FrenchDartStFlaredKnee. An iLength of 0 or 4 gives no
                                        ' French dart, but the waist pair below is still added.
                                        Case 3
                                            DrawingSymbolName = ("FrenchDartStFlaredLong")
                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                        Case 2
                                            DrawingSymbolName = ("FrenchDartStFlaredKnee")
                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                        Case 1
                                            DrawingSymbolName = ("FrenchDartStFlaredShort")
                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    End Select
                            End Select
                    End Select
                    ' The waist darts or pleats are added whether or not a French dart symbol was
                    ' placed above.
                    If .FWaistPleats = True Then
                        ' As in cases 0 and 1, the upper and lower pleat symbols carry the same
                        ' number, for example UpperWaistPleats1 and WaistPleats1 for a count of 1.
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    ' This is the dart form of the same pair, reached when FWaistPleats is False.
                    ElseIf .FWaistPleats = False Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    End If
                ' Sleeve styles 22 and 23 take a separate path with no princess line. All other
                ' sleeve styles choose by garment type.
                Case 3 'princess
                    ' SleeveStyle is tested before giGarmentType, StyleName and FNeckline. With
                    ' sleeve style 22 or 23, the style-name, neckline and garment-type rules below
                    ' are never consulted, whatever those values hold.
                    Select Case .SleeveStyle
                        ' ULength is read only in this branch of the routine.
                        Case 22, 23
                            ' Sleeve styles 22 and 23 take their lower waist darts from
                            ' NumFWaistDarts and draw no princess line. A count outside 1 to 4
                            ' places nothing.
                            Select Case .NumFWaistDarts
                                ' In this branch the lower waist dart is placed first and the
                                ' upper one after it, the reverse of the paired blocks. No pleat
                                ' symbol is ever chosen on this path, because FWaistPleats is not
                                ' read here.
                                Case 1
                                    DrawingSymbolName = ("WaistDart1")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 2
                                    DrawingSymbolName = ("WaistDart2")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("WaistDart3")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 4
                                    DrawingSymbolName = ("WaistDart4")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                            ' Exit Select leaves Select Case .SleeveStyle. With ULength 2 the
                            ' lower waist darts above stay, the upper torso darts below are
                            ' skipped, and the princess branch ends here.
                            If .ULength = 2 Then Exit Select
                            ' Only counts 1 and 2 have upper darts in this branch, so a count of 3
                            ' or 4 gives lower waist darts with no upper ones. The upper count
                            ' comes from NumFTorsoDarts and the lower one above from
                            ' NumFWaistDarts, so the two can differ here. In the paired blocks
                            ' elsewhere, both counts come from NumFTorsoDarts.
                            Select Case .NumFTorsoDarts
                                ' For example, sleeve style 22 with ULength 1, NumFWaistDarts 3
                                ' and NumFTorsoDarts 2 places WaistDart3 and then UpperWaistDart2.
                                ' With ULength 2, the same style stops after WaistDart3.
                                Case 1
                                    DrawingSymbolName = ("UpperWaistDart1")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 2
                                    DrawingSymbolName = ("UpperWaistDart2")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select

                        ' Every sleeve style other than 22 and 23 lands here. On this path ULength
                        ' is never read, and NumFWaistDarts is read only if the illusion neckline
                        ' test below is reached.
                        Case Else
                            ' Garment types 2 and 7 run identical logic. A change to one of these
                            ' branches has to be copied to the other, or the two types will draw
                            ' differently.
                            Select Case giGarmentType
                                ' For garment type 2, the style name decides whether the neckline
                                ' test and the princess lines are reached at all.
                                Case 2
                                    ' Both StyleName branches begin with the same waist block, and
                                    ' only Case Else goes on to the neckline test. Yoked Swing is
                                    ' not in the named list, so under FDarts 3 it falls into Case
                                    ' Else and gains princess lines. In cases 4 to 7, that same
                                    ' name ends the routine early instead.
                                    Select Case .StyleName
                                        ' These four style names get waist darts or pleats only,
                                        ' with no princess seam and no neckline test. The match is
                                        ' on the exact StyleName text. A renamed style falls into
                                        ' Case Else and gains princess lines.
                                        Case "Yoked", "Jumper", "D1101-C", "Criss Cross"
                                            ' For these named styles the waist pair is the whole
                                            ' output. For example, a Jumper with pleats and two
                                            ' torso darts gets UpperWaistPleats2 and WaistPleats2
                                            ' and nothing else from this routine.
                                            If .FWaistPleats = True Then
                                                Select Case .NumFTorsoDarts
                                                    Case 1
                                                        DrawingSymbolName = ("UpperWaistPleats1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 2
                                                        DrawingSymbolName = ("UpperWaistPleats2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 3
                                                        DrawingSymbolName = ("UpperWaistPleats3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 4
                                                        DrawingSymbolName = ("UpperWaistPleats4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                End Select
                                            ' This is the dart form of the named-style pair,
                                            ' reached when FWaistPleats is False.
                                            ElseIf .FWaistPleats = False Then
                                                Select Case .NumFTorsoDarts
                                                    Case 1
                                                        DrawingSymbolName = ("UpperWaistDart1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 2
                                                        DrawingSymbolName = ("UpperWaistDart2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 3
                                                        DrawingSymbolName = ("UpperWaistDart3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 4
                                                        DrawingSymbolName = ("UpperWaistDart4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                End Select
                                            End If
                                        ' All other style names place the waist pair first and
                                        ' only then the illusion darts or the princess lines. The
                                        ' waist symbols are therefore already on the drawing
                                        ' before the godet Exit Select below can run.
                                        Case Else
                                            ' Pleats on: this places the same pleat pair as for
                                            ' the named styles, chosen by NumFTorsoDarts.
                                            If .FWaistPleats = True Then
                                                Select Case .NumFTorsoDarts
                                                    Case 1
                                                        DrawingSymbolName = ("UpperWaistPleats1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 2
                                                        DrawingSymbolName = ("UpperWaistPleats2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 3
                                                        DrawingSymbolName = ("UpperWaistPleats3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 4
                                                        DrawingSymbolName = ("UpperWaistPleats4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                End Select
                                            ' Pleats off: the dart pair is placed here, and the
                                            ' illusion neckline test below may add a further
                                            ' WaistDart symbol.
                                            ElseIf .FWaistPleats = False Then
                                                Select Case .NumFTorsoDarts
                                                    Case 1
                                                        DrawingSymbolName = ("UpperWaistDart1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 2
                                                        DrawingSymbolName = ("UpperWaistDart2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 3
                                                        DrawingSymbolName = ("UpperWaistDart3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 4
                                                        DrawingSymbolName = ("UpperWaistDart4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                End Select
                                            End If
                                            ' Illusion necklines 20 and 21 get waist darts from
                                            ' NumFWaistDarts in place of princess lines. When
                                            ' pleats are off and NumFWaistDarts equals
                                            ' NumFTorsoDarts, the same WaistDart symbol is placed
                                            ' a second time. When pleats are on, WaistDart and
                                            ' WaistPleats symbols both appear.
                                            Select Case .FNeckline
                                                ' The extra dart count comes from NumFWaistDarts,
                                                ' not NumFTorsoDarts. For example, pleats off with
                                                ' NumFTorsoDarts 2 and NumFWaistDarts 3 gives
                                                ' UpperWaistDart2, WaistDart2 and then WaistDart3.
                                                Case 20, 21 'illusion neckline 
                                                    Select Case .NumFWaistDarts
                                                        Case 1
                                                            DrawingSymbolName = ("WaistDart1")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        Case 2
                                                            DrawingSymbolName = ("WaistDart2")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        Case 3
                                                            DrawingSymbolName = ("WaistDart3")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        Case 4
                                                            DrawingSymbolName = ("WaistDart4")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    End Select
                                                ' Every neckline other than 20 and 21 gets princess
                                                ' lines. For example, FNeckline 3 with no godets and
                                                ' iLength 3 adds PrincessShort, PrincessKnee and
                                                ' PrincessLong after the waist symbols.
                                                Case Else
                                                    DrawingSymbolName = ("PrincessShort")
                                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    ' Exit Select leaves Select Case .FNeckline. With
                                                    ' godets only PrincessShort is drawn, and the knee
                                                    ' and long segments are skipped. The waist darts or
                                                    ' pleats above are already placed by this point.
                                                    If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                                                    ' Length 1 adds nothing beyond PrincessShort. Length
                                                    ' 3 places both the knee and the long segment, so
                                                    ' each longer length adds to the shorter ones
                                                    ' instead of replacing them. Any other value stops
                                                    ' at PrincessShort.
                                                    Select Case iLength
                                                        ' Length 2 adds only the knee segment to
                                                        ' PrincessShort.
                                                        Case 2
                                                            DrawingSymbolName = ("PrincessKnee")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        Case 3
                                                            DrawingSymbolName = ("PrincessKnee")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                            DrawingSymbolName = ("PrincessLong")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    End Select
                                            End Select
                                    End Select

                                ' This branch mirrors garment type 2 above, line for line.
                                Case 7
                                    ' These are the same four named styles as for garment type 2.
                                    ' A style added to one list has to be added to the other, or
                                    ' the two garment types will draw it differently.
                                    Select Case .StyleName
                                        Case "Yoked", "Jumper", "D1101-C", "Criss Cross"
                                            ' For the named styles with pleats, garment type 7
                                            ' places only the pleat pair, with no neckline test
                                            ' and no princess line.
                                            If .FWaistPleats = True Then
                                                Select Case .NumFTorsoDarts
                                                    Case 1
                                                        DrawingSymbolName = ("UpperWaistPleats1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 2
                                                        DrawingSymbolName = ("UpperWaistPleats2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 3
                                                        DrawingSymbolName = ("UpperWaistPleats3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 4
                                                        DrawingSymbolName = ("UpperWaistPleats4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                End Select
                                            ' This is the dart form for the named styles, reached
                                            ' when FWaistPleats is False.
                                            ElseIf .FWaistPleats = False Then
                                                Select Case .NumFTorsoDarts
                                                    Case 1
                                                        DrawingSymbolName = ("UpperWaistDart1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 2
                                                        DrawingSymbolName = ("UpperWaistDart2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 3
                                                        DrawingSymbolName = ("UpperWaistDart3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 4
                                                        DrawingSymbolName = ("UpperWaistDart4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                End Select
                                            End If
                                        ' Other style names for garment type 7 get the waist pair
                                        ' and then the neckline test, as for type 2.
                                        Case Else
                                            ' Pleats on: the pleat pair is placed before any
                                            ' neckline symbol.
                                            If .FWaistPleats = True Then
                                                Select Case .NumFTorsoDarts
                                                    Case 1
                                                        DrawingSymbolName = ("UpperWaistPleats1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 2
                                                        DrawingSymbolName = ("UpperWaistPleats2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 3
                                                        DrawingSymbolName = ("UpperWaistPleats3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 4
                                                        DrawingSymbolName = ("UpperWaistPleats4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistPleats4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                End Select
                                            ' Pleats off: the dart pair is placed here, and an
                                            ' illusion neckline can add a second WaistDart symbol
                                            ' below.
                                            ElseIf .FWaistPleats = False Then
                                                Select Case .NumFTorsoDarts
                                                    Case 1
                                                        DrawingSymbolName = ("UpperWaistDart1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart1")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 2
                                                        DrawingSymbolName = ("UpperWaistDart2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart2")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 3
                                                        DrawingSymbolName = ("UpperWaistDart3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart3")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    Case 4
                                                        DrawingSymbolName = ("UpperWaistDart4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        DrawingSymbolName = ("WaistDart4")
                                                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                End Select
                                            End If
                                            ' This works the same as the neckline test for garment
                                            ' type 2: illusion necklines get extra waist darts,
                                            ' and every other neckline gets princess lines.
                                            Select Case .FNeckline
                                                Case 20, 21 'illusion neckline 
                                                    ' As for type 2, the count comes from
                                                    ' NumFWaistDarts. A value outside 1 to 4 adds
                                                    ' nothing beyond the waist pair placed above.
                                                    Select Case .NumFWaistDarts
                                                        Case 1
                                                            DrawingSymbolName = ("WaistDart1")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        Case 2
                                                            DrawingSymbolName = ("WaistDart2")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        Case 3
                                                            DrawingSymbolName = ("WaistDart3")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        Case 4
                                                            DrawingSymbolName = ("WaistDart4")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    End Select
                                                Case Else
                                                    DrawingSymbolName = ("PrincessShort")
                                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    ' As for type 2, this leaves only Select Case
                                                    ' .FNeckline. PrincessShort and the waist symbols
                                                    ' stay, and the knee and long segments are dropped.
                                                    If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                                                    ' For example, iLength 3 without godets adds
                                                    ' PrincessKnee and PrincessLong after PrincessShort,
                                                    ' and iLength 1 adds nothing more.
                                                    Select Case iLength
                                                        Case 2
                                                            DrawingSymbolName = ("PrincessKnee")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                        Case 3
                                                            DrawingSymbolName = ("PrincessKnee")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                            DrawingSymbolName = ("PrincessLong")
                                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                    End Select
                                            End Select
                                    End Select
                                ' Every other garment type draws the princess lines, with no style
                                ' or neckline exceptions. The waist darts or pleats are placed
                                ' first.
                                Case Else
                                    ' Garment types other than 2 and 7 never read StyleName or
                                    ' FNeckline on this path. Even a Yoked Swing or an illusion
                                    ' neckline gets the waist pair followed by princess lines.
                                    If .FWaistPleats = True Then
                                        Select Case .NumFTorsoDarts
                                            Case 1
                                                DrawingSymbolName = ("UpperWaistPleats1")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                DrawingSymbolName = ("WaistPleats1")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                            Case 2
                                                DrawingSymbolName = ("UpperWaistPleats2")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                DrawingSymbolName = ("WaistPleats2")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                            Case 3
                                                DrawingSymbolName = ("UpperWaistPleats3")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                DrawingSymbolName = ("WaistPleats3")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                            Case 4
                                                DrawingSymbolName = ("UpperWaistPleats4")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                DrawingSymbolName = ("WaistPleats4")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                        End Select
                                    ' Pleats off: this places the dart pair, chosen by
                                    ' NumFTorsoDarts as in every other full pair block.
                                    ElseIf .FWaistPleats = False Then
                                        Select Case .NumFTorsoDarts
                                            Case 1
                                                DrawingSymbolName = ("UpperWaistDart1")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                DrawingSymbolName = ("WaistDart1")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                            Case 2
                                                DrawingSymbolName = ("UpperWaistDart2")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                DrawingSymbolName = ("WaistDart2")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                            Case 3
                                                DrawingSymbolName = ("UpperWaistDart3")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                DrawingSymbolName = ("WaistDart3")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                            Case 4
                                                DrawingSymbolName = ("UpperWaistDart4")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                                DrawingSymbolName = ("WaistDart4")
                                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                        End Select
                                    End If
                                    ' PrincessShort is placed before the godet test, so on this
                                    ' path it appears with or without godets.
                                    DrawingSymbolName = ("PrincessShort")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    ' This leaves Select Case giGarmentType and skips the knee and
                                    ' long segments. PrincessShort and the waist symbols above are
                                    ' still placed.
                                    If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                                    ' For example, iLength 2 with no godets, no pleats and one
                                    ' torso dart gives UpperWaistDart1, WaistDart1, PrincessShort
                                    ' and PrincessKnee.
                                    Select Case iLength
                                        Case 2
                                            DrawingSymbolName = ("PrincessKnee")
                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                        Case 3
                                            DrawingSymbolName = ("PrincessKnee")
                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                            DrawingSymbolName = ("PrincessLong")
                                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    End Select

                            End Select
                    End Select

                ' ShoulderDart is placed before the Yoked Swing test, so that style still shows
                ' it.
                Case 4 'yoke
                    ' In the yoke case, ShoulderDart is placed with no condition on fit, length or
                    ' armhole.
                    DrawingSymbolName = ("ShoulderDart")
                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    ' Exit Select here leaves the outer Select Case .FDarts, not an inner one. A
                    ' Yoked Swing with a yoke dart therefore shows only ShoulderDart and no waist
                    ' darts or pleats. Nothing follows the outer Select, so this works as an early
                    ' return for the whole routine.
                    If .StyleName = "Yoked Swing" Then Exit Select
                    ' Every yoke style except Yoked Swing reaches this block, and the waist pair
                    ' follows ShoulderDart. For example, two pleats give ShoulderDart,
                    ' UpperWaistPleats2 and WaistPleats2.
                    If .FWaistPleats = True Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    ' Pleats off: the dart pair is added after ShoulderDart.
                    ElseIf .FWaistPleats = False Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    End If
                ' The armscye case places at most one armhole dart symbol, chosen by ArmholeType,
                ' and then the waist pair unless the style is Yoked Swing.
                Case 5 'armscye
                    ' Only set-in (1) and sleeveless (4) armholes have an armscye dart symbol.
                    ' Other armhole types place none and go on to the waist symbols.
                    Select Case .ArmholeType
                        Case 1 'set in sleeve armhole
                            ' A set-in armhole uses ArmscyeDart.
                            DrawingSymbolName = ("ArmscyeDart")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 4 'sleeveless
                            ' A sleeveless armhole uses its own symbol. The casual armhole 2 and
                            ' the no-sleeve 0, which cases 9 and 13 handle, get no armscye dart
                            ' here.
                            DrawingSymbolName = ("SleevelessArmscyeDart")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    End Select
                    ' As in the yoke case, this leaves the whole FDarts selection. A Yoked Swing
                    ' keeps only the armscye dart placed above, or nothing at all if ArmholeType
                    ' is neither 1 nor 4.
                    If .StyleName = "Yoked Swing" Then Exit Select
                    ' For example, ArmholeType 2 with no pleats and NumFTorsoDarts 1 gives only
                    ' UpperWaistDart1 and WaistDart1, because no armscye dart matches type 2.
                    If .FWaistPleats = True Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    ' Pleats off: the dart pair is placed after the armscye dart, if there was
                    ' one.
                    ElseIf .FWaistPleats = False Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    End If
                Case 6 'neckline
                    ' Exactly one neckline symbol is placed, because the name is chosen first and
                    ' passed in a single call. FNeckline 24 and 25 replace the dart; every other
                    ' value gets NecklineDart.
                    If .FNeckline = 24 Then
                        ' Pleated and shirred necklines take the single neckline slot, so no
                        ' NecklineDart appears alongside them.
                        DrawingSymbolName = ("PleatedNeck")
                    ElseIf .FNeckline = 25 Then
                        DrawingSymbolName = ("ShirredNeck")
                    Else
                        DrawingSymbolName = ("NecklineDart")
                    End If
                    ' For example, FNeckline 25 with pleats on and NumFTorsoDarts 2 gives
                    ' ShirredNeck, UpperWaistPleats2 and WaistPleats2.
                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    ' This leaves the whole FDarts selection after the single neckline symbol, so
                    ' a Yoked Swing gets that symbol and no waist darts or pleats.
                    If .StyleName = "Yoked Swing" Then Exit Select
                    ' The waist pair follows the neckline symbol for every style except Yoked
                    ' Swing.
                    If .FWaistPleats = True Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    ' Pleats off: the dart pair follows the neckline symbol.
                    ElseIf .FWaistPleats = False Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)

                        End Select
                    End If
                Case 7 'center 
                    ' T1107-C is the only style that omits the center dart. Its waist symbols are
                    ' still placed below unless the Yoked Swing test exits first.
                    If .StyleName <> "T1107-C" Then
                        ' CenterDart is the only symbol this branch places before the waist pair.
                        DrawingSymbolName = ("CenterDart")
                        PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    End If
                    ' This leaves the whole FDarts selection, so a Yoked Swing keeps CenterDart
                    ' and gets no waist symbols. A T1107-C is not caught here and still gets its
                    ' waist symbols.
                    If .StyleName = "Yoked Swing" Then Exit Select
                    ' For example, a T1107-C with no pleats and NumFTorsoDarts 3 places only
                    ' UpperWaistDart3 and WaistDart3.
                    If .FWaistPleats = True Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    ' Pleats off: the dart pair follows CenterDart, or stands alone for T1107-C.
                    ElseIf .FWaistPleats = False Then
                        Select Case .NumFTorsoDarts
                            Case 1
                                DrawingSymbolName = ("UpperWaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart1")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 2
                                DrawingSymbolName = ("UpperWaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    End If
                Case 8 'shoulder
                    ' The shoulder case places up to three groups in a fixed order. First comes an
                    ' upper princess line chosen by StyleName, then hemline segments chosen by
                    ' HemlineSweep and iLength, then the waist pair. Each Exit Select in this case
                    ' leaves only its own inner Select, so the later groups are still reached.
                    Select Case .StyleName
                        ' A Sundress gets a neckline-specific princess line only for necklines 3
                        ' and 22. Any other neckline draws no upper princess line, yet the hemline
                        ' and waist symbols below are still placed.
                        Case "Sundress"
                            ' Only V-neck 3 and neckline 22 have a Sundress princess symbol.
                            Select Case .FNeckline
                                Case 3 'v-neck
                                    DrawingSymbolName = ("SunVNeckPrincess")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 22
                                    DrawingSymbolName = ("SunSqNeckPrincess")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                        Case Else
                            ' Exit Select here leaves only Select Case .StyleName. A D1103-C skips
                            ' ShoulderPrincess but still gets the hemline and waist symbols below.
                            If .StyleName = "D1103-C" Then Exit Select
                            ' Every style other than Sundress and D1103-C places ShoulderPrincess
                            ' here.
                            DrawingSymbolName = ("ShoulderPrincess")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)

                    End Select
                    ' HemlineSweep 1 and 3 share the straight princess lines, and 2 switches to
                    ' the flared ones. Any other value draws no hemline princess segment.
                    Select Case .HemlineSweep
                        ' For example, sweep 3 with no godets and iLength 2 places PrincessShort
                        ' and then PrincessKnee. With iLength 1 it stops at PrincessShort.
                        Case 1, 3
                            DrawingSymbolName = ("PrincessShort")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            ' This leaves only Select Case .HemlineSweep. With godets,
                            ' PrincessShort stays and the waist symbols below are still reached.
                            If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                            ' Without godets, the straight lengths stack: 2 adds the knee segment,
                            ' and 3 adds the knee and the long segment.
                            Select Case iLength
                                Case 2
                                    DrawingSymbolName = ("PrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("PrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("PrincessLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                        Case 2
                            ' For a flared sweep the godet test comes before any placement, so
                            ' with godets not even PrincessShort is drawn. Sweeps 1 and 3 place
                            ' PrincessShort first and only then test for godets.
                            If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                            ' A flared sweep picks one symbol per length instead of stacking them.
                            ' Length 2 gives FlaredPrincessKnee alone and length 3 gives
                            ' FlaredPrincessLong alone. Unlike cases 9 and 12, no FlaredKnee or
                            ' FlaredLong hem symbol is placed.
                            Select Case iLength
                                ' Flared length 1 uses the same PrincessShort symbol as the
                                ' straight sweeps.
                                Case 1
                                    DrawingSymbolName = ("PrincessShort")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 2
                                    DrawingSymbolName = ("FlaredPrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("FlaredPrincessLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                    End Select
                    ' Cases 8, 9 and 12 have no entry for one torso dart or pleat. NumFTorsoDarts
                    ' 1 therefore draws no waist symbols here, and neither does 0 or anything
                    ' above 4.
                    If .FWaistPleats = True Then
                        ' For example, pleats on and NumFTorsoDarts 3 add UpperWaistPleats3 and
                        ' WaistPleats3 after the hemline symbols.
                        Select Case .NumFTorsoDarts
                            Case 2
                                DrawingSymbolName = ("UpperWaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    ElseIf .FWaistPleats = False Then
                        ' Pleats off: counts 2 to 4 add the dart pair after the hemline symbols.
                        Select Case .NumFTorsoDarts
                            Case 2
                                DrawingSymbolName = ("UpperWaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    End If
                ' The princess case places an armhole princess line chosen by ArmholeType, then
                ' hemline segments, then the waist pair. No StyleName test is made in this case.
                Case 9 'princess
                    ' ArmholeType values other than 0, 1, 2 and 4 place no armhole princess line.
                    ' The hemline and waist symbols below are still drawn.
                    Select Case .ArmholeType
                        Case 1 'set in sleeve armhole
                            ' A set-in armhole uses ArmscyePrincess.
                            DrawingSymbolName = ("ArmscyePrincess")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 2 'casual armscye
                            DrawingSymbolName = ("CasualArmscyePrincess")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 4 'sleeveless
                            DrawingSymbolName = ("SleevelessArmscyePrincess")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 0 'no sleeves
                            ' ArmholeType 0 uses the Jumper symbol. ArmholeType 3 has no entry in
                            ' this selection.
                            DrawingSymbolName = ("JumperArmscyePrincess")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    End Select
                    ' The straight and flared hemline handling here matches case 8, except for the
                    ' extra flared hem symbols.
                    Select Case .HemlineSweep
                        ' For example, ArmholeType 4 with sweep 1, no godets and iLength 3 gives
                        ' SleevelessArmscyePrincess, PrincessShort, PrincessKnee and PrincessLong
                        ' before the waist pair.
                        Case 1, 3
                            DrawingSymbolName = ("PrincessShort")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            ' This leaves only Select Case .HemlineSweep, so PrincessShort stays
                            ' and the waist pair below is still placed.
                            If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                            Select Case iLength
                                Case 2
                                    DrawingSymbolName = ("PrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("PrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("PrincessLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                        Case 2
                            ' With godets, a flared sweep in case 9 places no hemline symbol at
                            ' all, not even FlaredKnee. Case 13 differs by placing FlaredKnee and
                            ' FlaredLong before its godet test.
                            If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                            ' This adds the FlaredKnee and FlaredLong hem symbols alongside the
                            ' flared princess line. Length 3 places FlaredKnee, FlaredLong and
                            ' FlaredPrincessLong, but not FlaredPrincessKnee.
                            Select Case iLength
                                ' Flared length 1 falls back to PrincessShort and adds no flared
                                ' hem symbol.
                                Case 1
                                    DrawingSymbolName = ("PrincessShort")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 2
                                    DrawingSymbolName = ("FlaredKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("FlaredPrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("FlaredKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("FlaredLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("FlaredPrincessLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                    End Select
                    ' As in case 8, NumFTorsoDarts 1 places no waist symbols in this branch.
                    If .FWaistPleats = True Then
                        ' For example, pleats on and NumFTorsoDarts 2 end the output with
                        ' UpperWaistPleats2 and WaistPleats2.
                        Select Case .NumFTorsoDarts
                            Case 2
                                DrawingSymbolName = ("UpperWaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    ElseIf .FWaistPleats = False Then
                        ' Pleats off: counts 2 to 4 add the dart pair last, for example
                        ' UpperWaistDart4 and WaistDart4 for a count of 4.
                        Select Case .NumFTorsoDarts
                            Case 2
                                DrawingSymbolName = ("UpperWaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    End If

                ' Case 12 is listed before case 10. Select Case matches by value, so the order of
                ' the cases has no effect. This case matches case 9, except that NecklinePrincess
                ' is always placed in place of an armhole-dependent line.
                Case 12 'squipple princess
                    ' NecklinePrincess comes before the hemline selection, so godets, or a
                    ' HemlineSweep outside 1 to 3, leave it on the drawing.
                    DrawingSymbolName = ("NecklinePrincess")
                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    ' This hemline selection has the same structure as in case 9, including
                    ' placing PrincessShort before the godet test for sweeps 1 and 3.
                    Select Case .HemlineSweep
                        Case 1, 3
                            DrawingSymbolName = ("PrincessShort")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            ' This leaves only Select Case .HemlineSweep. NecklinePrincess and
                            ' PrincessShort stay, and the waist pair below is still reached.
                            If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                            ' For example, iLength 3 without godets gives NecklinePrincess,
                            ' PrincessShort, PrincessKnee and PrincessLong before the waist pair.
                            Select Case iLength
                                Case 2
                                    DrawingSymbolName = ("PrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("PrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("PrincessLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                        Case 2
                            If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                            ' Flared lengths 2 and 3 stack the hem symbols in the same way as case
                            ' 9: length 3 adds FlaredKnee and FlaredLong together with
                            ' FlaredPrincessLong.
                            Select Case iLength
                                ' For example, a flared sweep with no godets and iLength 2 gives
                                ' NecklinePrincess, FlaredKnee and FlaredPrincessKnee.
                                Case 1
                                    DrawingSymbolName = ("PrincessShort")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 2
                                    DrawingSymbolName = ("FlaredKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("FlaredPrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("FlaredKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("FlaredLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("FlaredPrincessLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                    End Select
                    ' As in cases 8 and 9, there is no entry for one torso dart here.
                    If .FWaistPleats = True Then
                        ' Pleats on: counts 2 to 4 add the pleat pair after all hemline symbols.
                        Select Case .NumFTorsoDarts
                            Case 2
                                DrawingSymbolName = ("UpperWaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistPleats4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    ElseIf .FWaistPleats = False Then
                        ' Pleats off: counts 2 to 4 add the dart pair after all hemline symbols.
                        Select Case .NumFTorsoDarts
                            Case 2
                                DrawingSymbolName = ("UpperWaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart2")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 3
                                DrawingSymbolName = ("UpperWaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart3")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            Case 4
                                DrawingSymbolName = ("UpperWaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                DrawingSymbolName = ("WaistDart4")
                                PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        End Select
                    End If
                ' The panel style ignores HemlineSweep and the godet treatment, and it places no
                ' waist darts or pleats. PrincessPanel, PanelArmscyeDart and PrincessPanelShort
                ' are placed for every length.
                Case 10 'panel style princess
                    ' The three fixed panel symbols come first in a set order, followed by at most
                    ' two length segments.
                    DrawingSymbolName = ("PrincessPanel")
                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    DrawingSymbolName = ("PanelArmscyeDart")
                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    DrawingSymbolName = ("PrincessPanelShort")
                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    ' Length 3 places both panel segments, so the knee piece is always present
                    ' whenever the long one is.
                    Select Case iLength
                        ' For example, iLength 2 gives PrincessPanel, PanelArmscyeDart,
                        ' PrincessPanelShort and PrincessPanelKnee. Any length other than 2 or 3
                        ' stops at the three fixed symbols.
                        Case 2
                            DrawingSymbolName = ("PrincessPanelKnee")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 3
                            DrawingSymbolName = ("PrincessPanelKnee")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            DrawingSymbolName = ("PrincessPanelLong")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    End Select
                Case 11 'flared
                    ' This is the only length selection with Case Else. Length 1, and any value
                    ' other than 2 or 3, draws the short version. Each length places exactly one
                    ' side line and one hem.
                    Select Case iLength
                        ' Case 11 reads no udtStyle member, and its output depends only on
                        ' iLength. It places no waist darts, pleats or princess lines and makes no
                        ' godet test.
                        Case 2
                            DrawingSymbolName = ("StraightSideFlaredKnee")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            DrawingSymbolName = ("FlaredKneeHem")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 3
                            DrawingSymbolName = ("StraightSideFlaredLong")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            DrawingSymbolName = ("FlaredLongHem")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case Else
                            DrawingSymbolName = ("StraightSideFlaredShort")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            DrawingSymbolName = ("FlaredShortHem")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    End Select
                Case 13 'princess panel
                    ' ArmholeType values other than 0, 1, 2 and 4 skip the panel outline.
                    ' ShoulderPrincess below is placed regardless.
                    Select Case .ArmholeType
                        ' A set-in armhole uses the same PrincessPanel symbol that case 10 places
                        ' unconditionally.
                        Case 1 'set in sleeve armhole
                            DrawingSymbolName = ("PrincessPanel")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 2 'casual armscye
                            DrawingSymbolName = ("CasualPrincessPanel")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 4 'sleeveless
                            DrawingSymbolName = ("SleevelessPrincessPanel")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                        Case 0 'no sleeves
                            DrawingSymbolName = ("JumperPrincessPanel")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    End Select
                    ' ShoulderPrincess is placed for every princess panel whatever the
                    ' ArmholeType. It therefore appears alongside whichever panel outline was
                    ' chosen above, or on its own.
                    DrawingSymbolName = ("ShoulderPrincess")
                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                    ' A HemlineSweep other than 1, 2 or 3 adds no hemline or length symbols, and
                    ' case 13 places no waist symbols.
                    Select Case .HemlineSweep
                        ' For example, sweep 1 with no godets and iLength 3 places PrincessShort,
                        ' PrincessPanelShort, PrincessKnee, PrincessLong, PrincessPanelKnee and
                        ' PrincessPanelLong, in that order, after the outline and
                        ' ShoulderPrincess.
                        Case 1, 3
                            DrawingSymbolName = ("PrincessShort")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            DrawingSymbolName = ("PrincessPanelShort")
                            PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            ' Exit Select leaves Select Case .HemlineSweep, skipping both the
                            ' princess and the panel length segments below. The two short outlines
                            ' are already placed by this point.
                            If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                            ' For each length, the princess segments are placed before the panel
                            ' segments.
                            Select Case iLength
                                Case 2
                                    DrawingSymbolName = ("PrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("PrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("PrincessLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                            ' A second pass on the same iLength adds the panel segments. Length 3
                            ' again stacks the knee and the long piece.
                            Select Case iLength
                                ' Length 2 adds only PrincessPanelKnee, and any length other than
                                ' 2 or 3 adds no panel segment.
                                Case 2
                                    DrawingSymbolName = ("PrincessPanelKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("PrincessPanelKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("PrincessPanelLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                        Case 2
                            ' FlaredKnee and FlaredLong are placed before the godet test, so they
                            ' still show with godets. Only the princess and panel lines below are
                            ' skipped.
                            Select Case iLength
                                ' Length 1, or any length other than 2 or 3, places no flared hem
                                ' symbol here.
                                Case 2
                                    DrawingSymbolName = ("FlaredKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("FlaredKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("FlaredLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                            ' With godets, a flared sweep keeps FlaredKnee, plus FlaredLong for
                            ' length 3, but places no princess or panel line. For length 1 it
                            ' places nothing beyond the panel outline and ShoulderPrincess.
                            If udtStyleText.HemlineTreatment = "Godets" Then Exit Select
                            ' Flared length 1 places PrincessShort but no PrincessPanelShort,
                            ' unlike sweeps 1 and 3, which place both. Lengths 2 and 3 place the
                            ' princess line and the panel line as a pair.
                            Select Case iLength
                                ' For example, a flared sweep with no godets and iLength 3 gives
                                ' FlaredKnee, FlaredLong, FlaredPrincessLong and
                                ' FlaredPrincessPanelLong after the outline and ShoulderPrincess.
                                Case 1
                                    DrawingSymbolName = ("PrincessShort")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 2
                                    DrawingSymbolName = ("FlaredPrincessKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("FlaredPrincessPanelKnee")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                Case 3
                                    DrawingSymbolName = ("FlaredPrincessLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                                    DrawingSymbolName = ("FlaredPrincessPanelLong")
                                    PlaceDrawingSymbolBP(DrawingSymbolName, DrawingSymbolLocation)
                            End Select
                    End Select

            End Select
        End With

    End Sub
End Module
