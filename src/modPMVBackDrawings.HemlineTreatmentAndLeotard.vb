' Places back-view sketch symbols for a garment's hemline treatment and for a leotard's back
' neckline. Each symbol name is chosen from shared style state and handed to
' PlaceBackDrawingSymbolBP. The hemline routine first sorts the finished length into a short, knee
' or long bucket. It then walks nested selections on treatment text, hem sweep, garment type,
' front darts and waist fit to pick one or more names. The leotard routine picks a neckline symbol
' and then adds the crotch symbol. Neither routine returns a value; within a branch, symbols are
' placed in the order the calls appear, and style values that match no case place nothing.
Partial Module modPMVBackDrawings
    'Garment: Gown
    'Group: Hemline treatment
    'Last Updated: 3/1/07
    '9/10/08
    Friend Sub OLDGetHemlineTreatmentBackDrawing()
        ' strSymbol is reused for every placement and holds only the name of the symbol about to
        ' be drawn. lngFarrow2 is handed unchanged to every PlaceBackDrawingSymbolBP call, since
        ' nothing in this routine assigns it.
        Dim lngFarrow2 As Point2d, strSymbol As String
        ' Length bucket that drives every later branch: 3 means long, 2 knee and 1 short, matching
        ' the Long, Knee and Short suffixes of the symbol names chosen below.
        Dim iLowerBody As Integer
        'KneeDepth=31
        If giGarmentType = GarmentType.intGown Then
            ' Gowns use a fixed margin past the knee and never reach bucket 1. With KneeDepth 31
            ' the cut-off is 36: a FinLength of exactly 36 stays at 2 because the test is strict,
            ' while 36.5 gives 3.
            If udtSetting.FinLength > (udtSetting.KneeDepth + 5) Then
                ' A gown more than 5 past KneeDepth is drawn as long.
                iLowerBody = 3
            Else
                ' Every other gown length, including one shorter than KneeDepth, is drawn as knee
                ' length.
                iLowerBody = 2
            End If
        Else
            ' Other garments split at the midpoint between KneeDepth and gdSideseam, because
            ' gdSideseam minus half their difference equals their average. With KneeDepth 31 and
            ' gdSideseam 41 the midpoint is 36, so a FinLength of 38 gives 3, 33 gives 2 and 29
            ' gives 1.
            If udtSetting.FinLength > (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)) Then
                ' Only lengths strictly past the midpoint count as long; a length equal to the
                ' midpoint falls to the next test.
                iLowerBody = 3
            ElseIf (udtSetting.FinLength >= udtSetting.KneeDepth And
                    udtSetting.FinLength <= (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2))) Then
                ' The upper bound repeats the first test, so any length reaching this check is
                ' already at or below the midpoint. Only the lower bound, KneeDepth, decides
                ' between 2 and 1.
                iLowerBody = 2
            Else
                ' Anything shorter than KneeDepth lands here, so bucket 1 is reached only by
                ' non-gown garments.
                iLowerBody = 1
            End If
        End If
        ' The treatment text is matched against the six names below; any other text leaves the
        ' back drawing without a hemline symbol.
        Select Case udtStyleText.HemlineTreatment
            Case "Ruffles"
                ' Only blnStraight and blnFlared are handled, so a sweep matching neither places
                ' no ruffle symbol. The Flounce, Handkerchief and Ribbing branches follow the same
                ' rule.
                Select Case udtStyle.HemlineSweep
                    Case blnStraight
                        ' One symbol per bucket; Case Else covers bucket 1, the short length.
                        Select Case iLowerBody
                            Case 3
                                strSymbol = "StraightRuffleLong"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case 2
                                strSymbol = "StraightRuffleKnee"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case Else
                                strSymbol = "StraightRuffleShort"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        End Select
                    Case blnFlared
                        Select Case iLowerBody
                            Case 3
                                strSymbol = "FlaredRuffleLong"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case 2
                                strSymbol = "FlaredRuffleKnee"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case Else
                                strSymbol = "FlaredRuffleShort"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        End Select
                End Select
            ' Flounce mirrors the Ruffles layout exactly and differs only in the symbol names.
            Case "Flounce"
                Select Case udtStyle.HemlineSweep
                    Case blnStraight
                        Select Case iLowerBody
                            Case 3
                                strSymbol = "StraightFlounceLong"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case 2
                                strSymbol = "StraightFlounceKnee"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case Else
                                strSymbol = "StraightFlounceShort"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        End Select
                    Case blnFlared
                        Select Case iLowerBody
                            Case 3
                                strSymbol = "FlaredFlounceLong"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case 2
                                strSymbol = "FlaredFlounceKnee"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case Else
                                strSymbol = "FlaredFlounceShort"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        End Select
                End Select
            ' Godets is the only treatment that also branches on garment type, front darts and
            ' waist fit, and several of its cases place a sequence of symbols rather than one.
            Case "Godets"
                ' This repeats the gown test used for the length bucket, so a gown only ever
                ' carries bucket 2 or 3 into this branch.
                Select Case giGarmentType
                    Case GarmentType.intGown
                        ' For gowns, each bucket places a godet symbol followed by the hem symbol
                        ' of the same sweep and length; for example, bucket 2 flared gives
                        ' FlaredGodetKnee and then FlaredKneeHem.
                        Select Case udtStyle.HemlineSweep
                            Case blnStraight
                                Select Case iLowerBody
                                    Case 3
                                        strSymbol = "StraightGodetLong"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        strSymbol = "StraightLongHem"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                    Case 2
                                        strSymbol = "StraightGodetKnee"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        strSymbol = "StraightKneeHem"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                    Case Else
                                        strSymbol = "StraightGodetShort"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        strSymbol = "StraightShortHem"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                End Select
                            Case blnFlared
                                Select Case iLowerBody
                                    Case 3
                                        strSymbol = "FlaredGodetLong"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        strSymbol = "FlaredLongHem"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                    Case 2
                                        strSymbol = "FlaredGodetKnee"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        strSymbol = "FlaredKneeHem"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                    Case Else
                                        strSymbol = "FlaredGodetShort"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        strSymbol = "FlaredShortHem"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                End Select
                        End Select
                    ' Every non-gown garment lands here, where the front dart style further
                    ' selects the godet layout.
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case blnStraight ' StraightGodets
                                ' PrincessDarts, DolmanDarts and OffsetCurved share one layout,
                                ' and PrincessPanel adds a panel godet on top of it. Every other
                                ' dart value uses the same godet-plus-hem pairs as gowns.
                                Select Case udtStyle.FDarts
                                    Case eFD.PrincessDarts, eFD.DolmanDarts, eFD.OffsetCurved
                                        ' Only buckets 2 and 3 are listed, so a short length with
                                        ' these darts places no godet symbol.
                                        Select Case iLowerBody
                                            Case 2
                                                strSymbol = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                            ' The long case adds StraightLong after the two godet
                                            ' symbols, while the knee case places no separate
                                            ' outline. StraightLong is a different name from the
                                            ' StraightLongHem used in the gown and fallback
                                            ' layouts.
                                            Case 3
                                                strSymbol = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "StraightLong"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        End Select
                                    Case eFD.PrincessPanel
                                        ' As in the princess-dart case, bucket 1 is not listed
                                        ' here and places nothing.
                                        Select Case iLowerBody
                                            Case 2
                                                ' The panel godet is placed first, then the same
                                                ' symbols the princess-dart branch places for this
                                                ' bucket, in the same order.
                                                strSymbol = "PrincessPanelGodetKnee"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "PrincessGodetKnee"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                            Case 3
                                                strSymbol = "PrincessPanelGodetLong"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "PrincessGodetLong"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "StraightLong"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        End Select
                                    ' Identical to the gown straight godet layout and covers all
                                    ' three buckets.
                                    Case Else
                                        Select Case iLowerBody
                                            Case 3
                                                strSymbol = "StraightGodetLong"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "StraightLongHem"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                            Case 2
                                                strSymbol = "StraightGodetKnee"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "StraightKneeHem"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                            Case Else
                                                strSymbol = "StraightGodetShort"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                strSymbol = "StraightShortHem"
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        End Select
                                End Select
                            ' Flared godets also depend on udtStyle.WaistFit. TinyTeen and Narrow
                            ' get flared godets, and Modest gets straight-side flared godets.
                            Case blnFlared ' FlaredGodets
                                Select Case udtStyle.FDarts
                                    Case eFD.PrincessDarts, eFD.DolmanDarts, eFD.OffsetCurved
                                        ' PrincessShort is placed before the waist-fit check, so
                                        ' it is drawn for every length. If WaistFit matches none
                                        ' of the listed values, it is the only symbol placed.
                                        strSymbol = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        Select Case udtStyle.WaistFit
                                            Case eWF.TinyTeen, eWF.Narrow
                                                ' This selection only sets the name, and the single
                                                ' call after it places the godet the bucket chose,
                                                ' so bucket 1 still gets FlaredGodetShort.
                                                Select Case iLowerBody
                                                    Case 3
                                                        strSymbol = "FlaredGodetLong"
                                                    Case 2
                                                        strSymbol = "FlaredGodetKnee"
                                                    Case Else
                                                        strSymbol = "FlaredGodetShort"
                                                End Select
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                ' A second pass by bucket adds outline and princess
                                                ' godet symbols on top of the godet; bucket 1 gets
                                                ' nothing more.
                                                Select Case iLowerBody
                                                    Case 2
                                                        strSymbol = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                    Case 3
                                                        ' The long case places FlaredKnee before FlaredLong,
                                                        ' so both outlines are drawn, with the long one
                                                        ' placed second.
                                                        strSymbol = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                End Select
                                            ' Modest swaps in straight-side flared godets and then
                                            ' adds only the princess godet, without the FlaredKnee
                                            ' or FlaredLong outlines.
                                            Case eWF.Modest
                                                Select Case iLowerBody
                                                    Case 3
                                                        strSymbol = "StraightSideFlGodetLong"
                                                    Case 2
                                                        strSymbol = "StraightSideFlGodetKnee"
                                                    Case Else
                                                        strSymbol = "StraightSideFlGodetShort"
                                                End Select
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                ' Only buckets 2 and 3 add a princess godet here; a
                                                ' short length stops after the side godet.
                                                Select Case iLowerBody
                                                    Case 2
                                                        strSymbol = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                    Case 3
                                                        strSymbol = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                End Select
                                        End Select
                                    ' Same structure as the princess-dart case above, with
                                    ' FlaredPrinPanelGodet symbols added to each second pass.
                                    Case eFD.PrincessPanel
                                        strSymbol = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                        Select Case udtStyle.WaistFit
                                            Case eWF.TinyTeen, eWF.Narrow
                                                Select Case iLowerBody
                                                    Case 3
                                                        strSymbol = "FlaredGodetLong"
                                                    Case 2
                                                        strSymbol = "FlaredGodetKnee"
                                                    Case Else
                                                        strSymbol = "FlaredGodetShort"
                                                End Select
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                Select Case iLowerBody
                                                    Case 2
                                                        strSymbol = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredPrinPanelGodetKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                    Case 3
                                                        strSymbol = "FlaredKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredLong"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        ' In the long case the panel godet is placed before
                                                        ' the princess godet, the reverse of the knee-case
                                                        ' order just above.
                                                        strSymbol = "FlaredPrinPanelGodetLong"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                End Select
                                            Case eWF.Modest
                                                Select Case iLowerBody
                                                    Case 3
                                                        strSymbol = "StraightSideFlGodetLong"
                                                    Case 2
                                                        strSymbol = "StraightSideFlGodetKnee"
                                                    Case Else
                                                        strSymbol = "StraightSideFlGodetShort"
                                                End Select
                                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                Select Case iLowerBody
                                                    Case 2
                                                        strSymbol = "FlaredPrincessGodetKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredPrinPanelGodetKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                    Case 3
                                                        strSymbol = "FlaredPrincessGodetLong"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredPrinPanelGodetLong"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                End Select
                                        End Select
                                    ' Darts outside the princess group place no PrincessShort.
                                    ' Each bucket pairs a godet with a flared hem of the same
                                    ' length.
                                    Case Else
                                        Select Case udtStyle.WaistFit
                                            Case eWF.TinyTeen, eWF.Narrow
                                                Select Case iLowerBody
                                                    Case 3
                                                        strSymbol = "FlaredGodetLong"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                    Case 2
                                                        strSymbol = "FlaredGodetKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                    Case Else
                                                        strSymbol = "FlaredGodetShort"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                End Select
                                            ' Modest uses straight-side flared godets but still
                                            ' pairs them with FlaredLongHem, FlaredKneeHem or
                                            ' FlaredShortHem. WaistFit values other than TinyTeen,
                                            ' Narrow and Modest place nothing under this dart
                                            ' case.
                                            Case eWF.Modest
                                                Select Case iLowerBody
                                                    Case 3
                                                        strSymbol = "StraightSideFlGodetLong"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredLongHem"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                    Case 2
                                                        strSymbol = "StraightSideFlGodetKnee"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredKneeHem"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                    Case Else
                                                        strSymbol = "StraightSideFlGodetShort"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                        strSymbol = "FlaredShortHem"
                                                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                                                End Select
                                        End Select
                                End Select
                        End Select
                End Select
            ' Handkerchief follows the same sweep-then-length pattern as Ruffles, with one symbol
            ' per bucket.
            Case "Handkerchief"
                Select Case udtStyle.HemlineSweep
                    Case blnStraight
                        Select Case iLowerBody
                            Case 3
                                strSymbol = "StraightHandLong"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case 2
                                strSymbol = "StraightHandKnee"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case Else
                                strSymbol = "StraightHandShort"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        End Select
                    Case blnFlared
                        Select Case iLowerBody
                            Case 3
                                strSymbol = "FlaredHandLong"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case 2
                                strSymbol = "FlaredHandKnee"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                            Case Else
                                strSymbol = "FlaredHandShort"
                                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        End Select
                End Select
            ' Ribbing tests the bucket with If and ElseIf instead of Select Case, with the same
            ' outcome: 3 gives long, 2 gives knee and anything else gives short.
            Case "Ribbing"
                Select Case udtStyle.HemlineSweep
                    Case blnStraight
                        If iLowerBody = 3 Then
                            strSymbol = "StraightRibbingLong"
                            PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        ElseIf iLowerBody = 2 Then
                            strSymbol = "StraightRibbingKnee"
                            PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        Else
                            strSymbol = "StraightRibbingShort"
                            PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        End If
                    Case blnFlared
                        If iLowerBody = 3 Then
                            strSymbol = "FlaredRibbingLong"
                            PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        ElseIf iLowerBody = 2 Then
                            strSymbol = "FlaredRibbingKnee"
                            PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        Else
                            strSymbol = "FlaredRibbingShort"
                            PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                        End If
                End Select
            ' Band ignores HemlineSweep entirely, so straight and flared hems share one band
            ' symbol chosen only by length.
            Case "Band"
                Select Case iLowerBody
                    Case 3 ' long
                        strSymbol = "BandLong"
                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                    Case 2 ' knee
                        strSymbol = "BandKnee"
                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                    Case Else ' short
                        strSymbol = "BandShort"
                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Places the back neckline symbol for Classic and Raglan leotards and then the back crotch
    ''' symbol. lngFarrow2 is passed to each placement call without being assigned here, as in the
    ''' hemline routine.
    ''' </summary>
    Friend Sub GetLeotardBackNecklineDrawing()
        Dim lngFarrow2 As Point2d, strSymbol As String
        ' The leotard style is matched as text, and only Classic and Raglan are handled; any other
        ' style places nothing.
        Select Case udtStyleText.LeotardStyle
            Case "Classic", "Raglan"
                ' Each back neckline value maps to exactly one symbol, and every name used here
                ' begins with FOpen.
                Select Case udtStyle.BNeckline
                    Case eBNeckline.Scoop
                        strSymbol = "FOpenScoop"
                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                    Case eBNeckline.VNeck
                        strSymbol = "FOpenVNeck"
                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                    Case eBNeckline.Vee
                        strSymbol = "FOpenCurvedVee"
                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                    Case eBNeckline.Square
                        strSymbol = "FOpenSquare"
                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                    ' Case Else catches BateauJewel and any other unlisted neckline value, so an
                    ' unexpected value still draws the jewel symbol.
                    Case Else 'eBNeckline.BateauJewel
                        strSymbol = "FOpenBJewel"
                        PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
                End Select
                ' Placed after the neckline for both handled styles and every neckline value, so
                ' the crotch symbol is always the second and last symbol this routine places.
                strSymbol = "LeotardBackCrotch"
                PlaceBackDrawingSymbolBP(strSymbol, lngFarrow2)
        End Select
    End Sub
End Module
