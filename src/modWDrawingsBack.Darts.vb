' Chooses which back-bodice drawing symbols to place for the current style by turning the settings
' in udtStyle and the length code iLength into an ordered series of string keys. Each key is
' handed, one at a time, to PlaceBackDrawingSymbolBP together with one Point2d that is created
' once and never changed, so the order of calls is the only sequencing this code controls. The
' outer choice is udtStyle.BDarts. Inside each branch, the front dart setting or the hemline
' sweep, the armhole type, the upper length and the torso dart count choose further keys. Longer
' lengths usually add pieces on top of the shorter ones rather than replacing them. The sub writes
' only its own local variables, so all of its effect comes from the calls it makes.
Partial Module modWDrawingsBack

    ''' <summary>
    ''' Takes no parameters and returns nothing; it reads udtStyle and iLength and never writes
    ''' them. A BDarts value outside 0 to 8 matches no Case, and the sub ends without any call. The
    ''' nested Selects also fall through without a sound for codes they do not list, so the caller
    ''' gets no sign that a setting was not recognised.
    ''' </summary>
    Friend Sub GetBackDartsDrawing()

        ' p is built once, and the same instance is passed to every call below; this sub never
        ' assigns its coordinates. Reusing or reassigning p anywhere in the sub would change what
        ' every later call receives, which is the conflict the existing note warns about.
        Dim p As New Point2d               'USED AS A PLACE HOLDER IN THIS SUB ONLY SO WATCH FOR CONFLICT
        ' bSplit is True and never reassigned, so each "Case bSplit" below acts as "Case True" on
        ' udtStyle.BWaistPleats. If it were False, that Case would duplicate the "Case False"
        ' above it and never be reached, because the first matching Case wins. A True BWaistPleats
        ' would then match nothing, and no pleat symbols would ever be placed.
        Dim bSplit As Boolean = True
        ' key holds only the most recent symbol name and is overwritten before every call, so its
        ' starting empty value is never passed on.
        Dim key As String = ""


        ' Top-level choice of back dart style. Branches 0 to 4 share the same FDarts-driven hem
        ' and waist logic and differ only in the dart symbol they place first (branch 0 places
        ' none). Branches 5 to 8 drive the hem from HemlineSweep instead, and branch 8 places no
        ' waist dart or pleat symbols at all.
        Select Case udtStyle.BDarts
            Case 0 'Princess Back

                ' For a princess back, the front dart setting decides everything. Code 10 places
                ' panel pieces, 11 places flared pieces, and every other value falls through to
                ' the waist dart or pleat symbols. The three paths exclude each other, so a panel
                ' or flared front never also gets waist darts here.
                Select Case udtStyle.FDarts
                    Case 10 ' Princess Panel
                        ' The panel and its short piece are placed for every length; the iLength
                        ' Select below only adds to these two.
                        key = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(key, p)

                        key = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(key, p)
                        ' Lengths build on each other: iLength 2 adds the knee piece, and 3 adds
                        ' the knee and then the long piece. So iLength 3 gives four calls in
                        ' total: PrincessPanel, PrincessPanelShort, PrincessPanelKnee,
                        ' PrincessPanelLong. Any other value, 1 included, keeps just the two
                        ' already placed.
                        Select Case iLength
                            Case 2 'Knee
                                key = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3 'Long
                                key = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "PrincessPanelLong"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    Case 11 'Flared
                        ' Unlike the panel case, each flared length replaces rather than extends.
                        ' Exactly one side piece and its matching hem are placed, side piece
                        ' first. Case Else catches 1 and any unlisted value, so a flared front
                        ' always gets the short pair unless iLength is 2 or 3.
                        Select Case iLength
                            Case 2 'Knee
                                key = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3 'Long
                                key = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case Else
                                key = "StraightSideFlaredShort"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    Case Else
                        ' BWaistPleats chooses between dart keys and pleat keys. Both sub-branches
                        ' switch on NumBTorsoDarts and place an upper symbol, then a lower one,
                        ' with the count as a suffix. For example, NumBTorsoDarts = 3 with
                        ' BWaistPleats False places UpperWaistDart3 and then WaistDart3.
                        Select Case udtStyle.BWaistPleats
                            Case False
                                ' Only counts 1 to 4 are listed; 0 or any larger count places no
                                ' waist symbols.
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        key = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 2
                                        key = "UpperWaistDart2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 3
                                        key = "UpperWaistDart3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 4
                                        key = "UpperWaistDart4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart4"
                                        PlaceBackDrawingSymbolBP(key, p)

                                End Select
                            ' Matches when BWaistPleats equals bSplit, which is always True here.
                            Case bSplit
                                ' Mirrors the dart branch above with Pleats keys, the same 1 to 4
                                ' range and the same upper-then-lower order.
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        key = "UpperWaistPleats1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 2
                                        key = "UpperWaistPleats2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 3
                                        key = "UpperWaistPleats3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 4
                                        key = "UpperWaistPleats4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                End Select

                        End Select

                End Select

            ' Armscye branch: the shoulder dart symbol comes first, but only when none of the
            ' excluded style names, collar codes or front neckline codes apply. After that, the
            ' hem and waist logic matches the princess back branch.
            Case 1 'Armscye Darts
                ' All six comparisons must hold. VB's And evaluates every operand even after one
                ' is False, which changes nothing here because they are plain comparisons.
                ' Example: StyleName "Raglan" skips BShoulderDarts but still goes on to the FDarts
                ' selection below, so the hem and waist pieces are placed either way.
                If udtStyle.StyleName <> "Raglan" And udtStyle.CollarStyle <> 19 And udtStyle.CollarStyle <> 20 And udtStyle.StyleName <> "One Shoulder" And udtStyle.FNeckline <> 23 And udtStyle.FNeckline <> 22 Then
                    key = "BShoulderDarts"
                    PlaceBackDrawingSymbolBP(key, p)
                End If
                ' Same FDarts, iLength and waist logic as branch 0. The flared code is tested
                ' before the panel code, which gives the same result because 10 and 11 are
                ' distinct values. Branches 0 to 4 each hold their own copy of this block, so a
                ' key change made in one is not seen by the others.
                Select Case udtStyle.FDarts
                    Case 11 'Flared
                        Select Case iLength
                            Case 2 'Knee
                                key = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3 'Long
                                key = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case Else
                                key = "StraightSideFlaredShort"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    ' Panel pieces are built up exactly as in branch 0: the panel and short piece
                    ' always, then knee for iLength 2, and knee plus long for 3.
                    Case 10 ' Princess Panel
                        key = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(key, p)
                        key = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(key, p)

                        Select Case iLength
                            Case 2 'Knee
                                key = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3 'Long
                                key = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "PrincessPanelLong"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    Case Else
                        ' Waist dart and pleat selection for any front dart code other than 10 or
                        ' 11, with the same 1 to 4 count range as branch 0.
                        Select Case udtStyle.BWaistPleats
                            Case False
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        key = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 2
                                        key = "UpperWaistDart2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 3
                                        key = "UpperWaistDart3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 4
                                        key = "UpperWaistDart4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                End Select
                            ' Pleat keys are used when BWaistPleats is True, through the same
                            ' bSplit match as above.
                            Case bSplit
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        key = "UpperWaistPleats1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 2
                                        key = "UpperWaistPleats2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 3
                                        key = "UpperWaistPleats3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 4
                                        key = "UpperWaistPleats4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                End Select

                        End Select

                End Select

            ' Neckline dart branch: BNeckDarts is placed with no style, collar or neckline
            ' exceptions, unlike the armscye branch. The shared hem and waist logic follows it.
            Case 2 'Neckline Darts
                key = "BNeckDarts"
                PlaceBackDrawingSymbolBP(key, p)

                ' Copy of the FDarts selection from branch 1, flared code first.
                Select Case udtStyle.FDarts
                    Case 11 'Flared
                        Select Case iLength
                            Case 2 'Knee
                                key = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3 'Long
                                key = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case Else
                                key = "StraightSideFlaredShort"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    Case 10 ' Princess Panel
                        key = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(key, p)
                        key = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(key, p)

                        Select Case iLength
                            Case 2 'Knee
                                key = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3 'Long
                                key = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "PrincessPanelLong"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    Case Else
                        ' A NumBTorsoDarts outside 1 to 4 leaves the neckline dart and any hem
                        ' pieces as the only symbols placed.
                        Select Case udtStyle.BWaistPleats
                            Case False
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        key = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 2
                                        key = "UpperWaistDart2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 3
                                        key = "UpperWaistDart3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 4
                                        key = "UpperWaistDart4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                End Select
                            Case bSplit
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        key = "UpperWaistPleats1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 2
                                        key = "UpperWaistPleats2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 3
                                        key = "UpperWaistPleats3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 4
                                        key = "UpperWaistPleats4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                End Select

                        End Select

                End Select

            ' Armscye-and-neckline branch: the dart symbol depends only on the armhole type, and
            ' the rest matches branches 0 to 2.
            Case 3 'Armscye Neckline Darts
                ' Only armhole types 1 and 4 get a dart symbol. Any other type places none here
                ' but still continues to the hem and waist logic below, so the branch never ends
                ' early.
                Select Case udtStyle.ArmholeType
                    Case 1 'Armscye Dart
                        key = "BArmscyeDarts"
                        PlaceBackDrawingSymbolBP(key, p)
                    Case 4 'Sleeveless armscye Dart
                        key = "SleevelessArmscyeDart"
                        PlaceBackDrawingSymbolBP(key, p)
                End Select


                ' The same FDarts, iLength and waist selection as the branches above runs whatever
                ' the armhole type.
                Select Case udtStyle.FDarts
                    Case 11 'Flared
                        Select Case iLength
                            Case 2 'Knee
                                key = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3 'Long
                                key = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case Else
                                key = "StraightSideFlaredShort"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    Case 10 ' Princess Panel
                        key = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(key, p)
                        key = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(key, p)

                        Select Case iLength
                            Case 2 'Knee
                                key = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3 'Long
                                key = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "PrincessPanelLong"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    Case Else
                        Select Case udtStyle.BWaistPleats
                            Case False
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        key = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 2
                                        key = "UpperWaistDart2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 3
                                        key = "UpperWaistDart3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 4
                                        key = "UpperWaistDart4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                End Select
                            Case bSplit
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        key = "UpperWaistPleats1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 2
                                        key = "UpperWaistPleats2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 3
                                        key = "UpperWaistPleats3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 4
                                        key = "UpperWaistPleats4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                End Select

                        End Select

                End Select

            ' Centre back dart branch: BCenterDarts is placed with no conditions, then the shared
            ' FDarts logic runs exactly as in branches 0 to 3.
            Case 4 'Center Back Dart
                key = "BCenterDarts"
                PlaceBackDrawingSymbolBP(key, p)
                Select Case udtStyle.FDarts
                    Case 11 'Flared
                        Select Case iLength
                            Case 2 'Knee
                                key = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3 'Long
                                key = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case Else
                                key = "StraightSideFlaredShort"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    Case 10 ' Princess Panel
                        key = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(key, p)
                        key = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(key, p)

                        Select Case iLength
                            Case 2 'Knee
                                key = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3 'Long
                                key = "PrincessPanelKnee"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "PrincessPanelLong"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    Case Else
                        ' As in every copy, pleats and darts exclude each other, so one
                        ' BWaistPleats value never produces both key families.
                        Select Case udtStyle.BWaistPleats
                            Case False
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        key = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 2
                                        key = "UpperWaistDart2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 3
                                        key = "UpperWaistDart3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 4
                                        key = "UpperWaistDart4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistDart4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                End Select
                            Case bSplit
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        key = "UpperWaistPleats1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats1"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 2
                                        key = "UpperWaistPleats2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats2"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 3
                                        key = "UpperWaistPleats3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats3"
                                        PlaceBackDrawingSymbolBP(key, p)
                                    Case 4
                                        key = "UpperWaistPleats4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                        key = "WaistPleats4"
                                        PlaceBackDrawingSymbolBP(key, p)
                                End Select

                        End Select

                End Select

            ' Halter branch: unlike branches 0 to 4, it ignores FDarts. It places a shoulder
            ' symbol, then hem pieces driven by HemlineSweep and HemlineTreatment, then waist
            ' symbols.
            Case 5 'Halter
                ' Sundress and Halter styles place their own shoulder symbol and jump past the
                ' generic ShoulderPrincess, so they never get both.
                Select Case udtStyle.StyleName
                    Case "Sundress", "Halter"
                        key = "SunSqShoulderPrincess"
                        PlaceBackDrawingSymbolBP(key, p)
                        ' The GoTo leaves the inner Select and lands on SkipDarts in this same
                        ' Case block. Without it, these two styles would also receive
                        ' ShoulderPrincess right after SunSqShoulderPrincess.
                        GoTo SkipDarts
                End Select


                ' Every other style gets ShoulderPrincess except the one named here, which gets no
                ' shoulder symbol at all in this branch.
                If udtStyle.StyleName <> "D1103-W" Then
                    key = "ShoulderPrincess"
                    PlaceBackDrawingSymbolBP(key, p)
                End If
' Both shoulder paths rejoin here, so the hem and waist selection below runs the same whether or
' not the jump was taken.
SkipDarts:

                ' HemlineSweep 1 and 3 share the princess hem pieces, and 2 uses the flared ones.
                ' Any other sweep value places no hem pieces.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3 'Princess (3 is for Sundress style)
                        ' The short piece is placed before the HemlineTreatment test, so it is
                        ' still present when treatment 6 removes the longer pieces.
                        key = "PrincessShort"
                        PlaceBackDrawingSymbolBP(key, p)

                        If udtStyle.HemlineTreatment <> 6 Then  'SKIP THESE PIECES IF HEMLINE IS RUFFLE W/SEAM STYLE
                            ' Lengths build up as with the panel: after PrincessShort, iLength 2
                            ' adds PrincessKnee, and 3 adds PrincessKnee and then PrincessLong.
                            Select Case iLength
                                Case 2 'Knee
                                    key = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                Case 3 'Long
                                    key = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                            End Select
                        End If
                    Case 2 'Flared
                        ' Here the whole flared selection sits inside the treatment test. So
                        ' HemlineTreatment 6 with sweep 2 places no hem pieces at all, not even
                        ' PrincessShort, unlike sweeps 1 and 3.
                        If udtStyle.HemlineTreatment <> 6 Then  'SKIP THESE PIECES IF HEMLINE IS RUFFLE W/SEAM STYLE
                            Select Case iLength
                                Case 2 'Knee
                                    key = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                ' A long flared hem places FlaredKnee, FlaredLong and
                                ' FlaredPrincessLong in that order, three calls, where a knee hem
                                ' places two.
                                Case 3 'Long
                                    key = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                                ' Case Else gives PrincessShort for iLength 1 and any unlisted
                                ' value. Branches 6 to 8 list only Case 1 instead, so there an
                                ' unlisted length places nothing.
                                Case Else
                                    key = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(key, p)
                            End Select
                        End If
                End Select


                ' Waist symbols in this branch cover counts 2 to 4 only. A NumBTorsoDarts of 1,
                ' which branches 0 to 4 handle, places nothing here.
                Select Case udtStyle.BWaistPleats
                    Case False
                        Select Case udtStyle.NumBTorsoDarts
                            Case 2
                                key = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistDart2"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3
                                key = "UpperWaistDart3"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistDart3"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 4
                                key = "UpperWaistDart4"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistDart4"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select
                    ' Pleat keys for counts 2 to 4, selected when BWaistPleats is True through
                    ' bSplit.
                    Case bSplit
                        Select Case udtStyle.NumBTorsoDarts
                            Case 2
                                key = "UpperWaistPleats2"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistPleats2"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3
                                key = "UpperWaistPleats3"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistPleats3"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 4
                                key = "UpperWaistPleats4"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistPleats4"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                End Select

            ' Princess back line branch: the seam symbol depends on both the upper length and the
            ' armhole type. The hem and waist follow the halter pattern, with no shoulder symbol.
            Case 6 'Princess Back Line

                ' ULength 2 and 3 select the Mid variants, and every other value selects the full
                ' ones. Within each, armhole types 1, 2, 4 and 0 each map to one key; type 3 or
                ' any unlisted type places no seam symbol.
                Select Case udtStyle.ULength
                    Case 2, 3 'Mid
                        Select Case udtStyle.ArmholeType
                            Case 1 'Fitted Princess Hipline Armscye
                                key = "MidArmscyePrincess"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 2 'Casual Princess Hipline Armscye
                                key = "MidCasualArmscyePrincess"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 4 'Sleeveless Princess Hipline Armscye
                                key = "MidSleevelessArmPrincess"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 0 'Jumper Princess Hipline Armscye
                                key = "MidJumperArmscyePrincess"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                    Case Else
                        Select Case udtStyle.ArmholeType
                            Case 1 'Fitted Princess Hipline Armscye
                                key = "ArmscyePrincess"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 2 'Casual Princess Hipline Armscye
                                key = "CasualArmscyePrincess"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 4 'Sleeveless Princess Hipline Armscye
                                key = "SleevelessArmscyePrincess"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 0 'Jumper Princess Hipline Armscye
                                key = "JumperArmscyePrincess"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select
                End Select


                ' Same hem selection as the halter branch, including the treatment 6 exception,
                ' except for how the flared short piece is chosen.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3 'Princess (3 is for Sundress style)
                        key = "PrincessShort"
                        PlaceBackDrawingSymbolBP(key, p)

                        If udtStyle.HemlineTreatment <> 6 Then  'SKIP THESE PIECES IF HEMLINE IS RUFFLE W/SEAM STYLE
                            Select Case iLength
                                Case 2 'Knee
                                    key = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                Case 3 'Long
                                    key = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                            End Select
                        End If
                    Case 2 'Flared
                        If udtStyle.HemlineTreatment <> 6 Then  'SKIP THESE PIECES IF HEMLINE IS RUFFLE W/SEAM STYLE
                            Select Case iLength
                                ' Only iLength 1 gets PrincessShort in the flared case here, so an
                                ' iLength of 0 or above 3 places no hem piece. The halter branch
                                ' used Case Else instead.
                                Case 1 'SHORT
                                    key = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(key, p)
                                Case 2 'Knee
                                    key = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                Case 3 'Long
                                    key = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                            End Select
                        End If
                End Select

                ' Waist symbols are again limited to counts 2 to 4, in upper-then-lower order.
                Select Case udtStyle.BWaistPleats
                    Case False
                        Select Case udtStyle.NumBTorsoDarts
                            Case 2
                                key = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistDart2"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3
                                key = "UpperWaistDart3"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistDart3"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 4
                                key = "UpperWaistDart4"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistDart4"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select
                    Case bSplit
                        Select Case udtStyle.NumBTorsoDarts
                            Case 2
                                key = "UpperWaistPleats2"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistPleats2"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3
                                key = "UpperWaistPleats3"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistPleats3"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 4
                                key = "UpperWaistPleats4"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistPleats4"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                End Select

            ' This branch uses a neckline princess seam in place of the armhole-based one. Its hem
            ' and waist selection follow branch 6 exactly.
            Case 7 'TD110

                ' ULength 2 or 3 selects the Mid neckline seam, and any other value the full one,
                ' so this branch always places exactly one seam symbol.
                Select Case udtStyle.ULength
                    Case 2, 3 'MID TOP
                        key = "MidBNecklinePrincess"
                        PlaceBackDrawingSymbolBP(key, p)
                    Case Else

                        key = "BNecklinePrincess"
                        PlaceBackDrawingSymbolBP(key, p)
                End Select


                ' Identical hem logic to branch 6, including the flared short piece being tied to
                ' iLength 1 only.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3 'Princess (3 is for Sundress style)
                        key = "PrincessShort"
                        PlaceBackDrawingSymbolBP(key, p)

                        If udtStyle.HemlineTreatment <> 6 Then  'SKIP THESE PIECES IF HEMLINE IS RUFFLE W/SEAM STYLE
                            Select Case iLength
                                Case 2 'Knee
                                    key = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                Case 3 'Long
                                    key = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                            End Select
                        End If
                    Case 2 'Flared
                        If udtStyle.HemlineTreatment <> 6 Then  'SKIP THESE PIECES IF HEMLINE IS RUFFLE W/SEAM STYLE
                            Select Case iLength
                                Case 1 'SHORT
                                    key = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(key, p)
                                Case 2 'Knee
                                    key = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                Case 3 'Long
                                    key = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                            End Select
                        End If
                End Select


                ' Identical waist logic to branches 5 and 6, counts 2 to 4 only.
                Select Case udtStyle.BWaistPleats
                    Case False
                        Select Case udtStyle.NumBTorsoDarts
                            Case 2
                                key = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistDart2"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3
                                key = "UpperWaistDart3"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistDart3"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 4
                                key = "UpperWaistDart4"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistDart4"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select
                    Case bSplit
                        Select Case udtStyle.NumBTorsoDarts
                            Case 2
                                key = "UpperWaistPleats2"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistPleats2"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 3
                                key = "UpperWaistPleats3"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistPleats3"
                                PlaceBackDrawingSymbolBP(key, p)
                            Case 4
                                key = "UpperWaistPleats4"
                                PlaceBackDrawingSymbolBP(key, p)
                                key = "WaistPleats4"
                                PlaceBackDrawingSymbolBP(key, p)
                        End Select

                End Select

            ' Princess back panel branch: places a panel seam chosen by armhole type, then
            ' ShoulderPrincess, then both princess and panel hem pieces. It has no waist section,
            ' so BWaistPleats and NumBTorsoDarts have no effect when BDarts is 8.
            Case 8 'Princess Back Panel

                ' Same armhole-type mapping as branch 6, but with panel keys; type 3 or any
                ' unlisted type places no panel seam.
                Select Case udtStyle.ArmholeType
                    Case 1 'Fitted Princess Back Armscye
                        key = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(key, p)
                    Case 2 'Casual Princess Back Armscye
                        key = "CasualPrincessPanel"
                        PlaceBackDrawingSymbolBP(key, p)
                    Case 4 'Sleeveless Princess Back Armscye
                        key = "SleevelessPrincessPanel"
                        PlaceBackDrawingSymbolBP(key, p)
                    Case 0 'Jumper Princess Back Armscye
                        key = "JumperPrincessPanel"
                        PlaceBackDrawingSymbolBP(key, p)
                End Select

                ' Placed for every style in this branch, with none of the style exceptions that
                ' branch 5 applies.
                key = "ShoulderPrincess"
                PlaceBackDrawingSymbolBP(key, p)

                Select Case udtStyle.HemlineSweep
                    Case 1, 3  'Princess (3 is for Sundress style)
                        ' Both short pieces are placed before the treatment test, so they remain
                        ' when HemlineTreatment is 6.
                        key = "PrincessShort"
                        PlaceBackDrawingSymbolBP(key, p)
                        key = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(key, p)

                        If udtStyle.HemlineTreatment <> 6 Then  'SKIP THESE PIECES IF HEMLINE IS RUFFLE W/SEAM STYLE

                            ' Two separate length selections run one after the other, first the
                            ' princess pieces and then the panel pieces. Example: iLength 3 with
                            ' treatment other than 6 gives six calls in all: PrincessShort,
                            ' PrincessPanelShort, PrincessKnee, PrincessLong, PrincessPanelKnee,
                            ' PrincessPanelLong.
                            Select Case iLength
                                Case 2 'Knee
                                    key = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                Case 3 'Long
                                    key = "PrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "PrincessLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                            End Select
                            Select Case iLength
                                Case 2 'Knee
                                    key = "PrincessPanelKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                Case 3 'Long
                                    key = "PrincessPanelKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "PrincessPanelLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                            End Select
                        End If
                    Case 2 'Flared
                        ' The flared panel path adds the hem keys that branches 5 to 7 leave out.
                        ' With iLength 3 it places five keys in order: FlaredKnee, FlaredLong,
                        ' FlaredLongHem, FlaredPrincessLong, FlaredPrincessPanelLong.
                        If udtStyle.HemlineTreatment <> 6 Then  'SKIP THESE PIECES IF HEMLINE IS RUFFLE W/SEAM STYLE
                            Select Case iLength
                                ' Short flared places only PrincessShort, with no panel short
                                ' piece, unlike sweeps 1 and 3, which also place
                                ' PrincessPanelShort.
                                Case 1 'Short
                                    key = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(key, p)
                                ' Knee flared places four keys: the flared knee piece and its hem,
                                ' then the princess and panel knee pieces.
                                Case 2 'Knee
                                    key = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredKneeHem"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredPrincessKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredPrincessPanelKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                Case 3 'Long
                                    key = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredLongHem"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredPrincessLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                                    key = "FlaredPrincessPanelLong"
                                    PlaceBackDrawingSymbolBP(key, p)
                            End Select
                        End If

                End Select
        End Select

    End Sub


End Module
