' Builds the "numbers to cut" bullet list for blouse and dress patterns by reading the style
' choices in udtStyleText and udtStyle and adding one arrow item per pattern piece to the caller's
' text. Each procedure first calls SetBulletListCounter and then picks pieces in two passes over
' udtStyleText.UStyle. In the first pass, named styles list fixed pieces and every other style is
' built from neckline, dart and closure codes. The second pass adds straps, ties, waistbands or
' peplum parts, after which CreateBulletList runs and the text goes to the sleeve, collar, pocket
' and hemline routines; dresses also go to the skirt routine first. The shown code reads the style
' records but never assigns them.
Partial Module modGSWomenNumToCut

#Region "Numbers to Cut"
    'pm blouses
    Friend Sub GetPMBBlousesNumToCut(ByRef sBodyText As String)
        ' sBodyText is passed ByRef to every helper below, so they all work on the same string the
        ' caller gets back. The counter call comes before any item is added and CreateBulletList
        ' comes after the last one, the same order used in the dress procedure.
        SetBulletListCounter(sColSpan, sBodyText)

        ' Only one branch of this Select runs. A style named here skips the generic neckline, dart
        ' and closure logic in Case Else entirely, but the second Select on UStyle further down
        ' still runs for every style.
        Select Case udtStyleText.UStyle
            Case "Twist"
                Call AppendBulletItemArrow("blue", "Front:  Cut 2", sBodyText)
                ' Twist, Yoked, Criss Cross, Dress Shirt and both vests share this back rule:
                ' BClosure 0 gives one piece cut on the fold, and any other value gives two
                ' pieces.
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                End Select

            Case "Mock Wrap"
                Call AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Upper Front: Cut 1", sBodyText)
                ' Mock Wrap lists the values that give two back pieces instead of testing for 0,
                ' so any value outside 1, 2, 3, 4 and 100 is cut on the fold. For example,
                ' BClosure 5 yields "Back: Cut 1 on fold" here but "Back: Cut 2" for Twist.
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 100
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                End Select

            Case "Yoked"
                ' The front and front yoke both follow UClosure. A value of 0 or 5 gives one piece
                ' each on the fold, and any other value gives two of each, so the yoke always
                ' matches the body piece count.
                Select Case udtStyle.UClosure
                    Case 0, 5
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Yoke Front:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front:  Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Yoke Front:  Cut 2", sBodyText)
                End Select

                ' The back yoke follows the same BClosure test as the back, so the two always come
                ' out paired.
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Yoke Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                End Select

            Case "Criss Cross"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                End Select

            Case "Dress Shirt"
                Call AppendBulletItemArrow("blue", "Front:  Cut 2", sBodyText)
                ' The Dress Shirt front is always two pieces whatever UClosure holds; only the
                ' back and back yoke depend on BClosure.
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Yoke Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                End Select

            ' Both styles share one fixed list of eight panels, each with two fabric and two
            ' lining pieces, and no closure or neckline test.
            Case "Bustier", "Victorian"
                Call AppendBulletItemArrow("blue", "Center Front:  Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Front:  Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Mid Side Front:  Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Front:  Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Center Back:  Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Back:  Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Mid Side Back:  Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Back:  Cut 2; Cut 2 lining", sBodyText)

            Case "Pinafore Vest"
                Call AppendBulletItemArrow("blue", "Front:  Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Front:  Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back:  Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Back:  Cut 2", sBodyText)

            Case "Bolero Vest"
                Call AppendBulletItemArrow("blue", "Front:  Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Front:  Cut 2", sBodyText)
                ' The Bolero and Classic vests use the same back rule, and the back lining follows
                ' the back count.
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lining Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lining Back: Cut 2", sBodyText)
                End Select

            Case "Classic Vest"
                Call AppendBulletItemArrow("blue", "Front:  Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Front:  Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lining Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lining Back: Cut 2", sBodyText)
                End Select

            ' Generic path for every style not named above, including "Strapless", "One Shoulder",
            ' "Sundress", "Halter" and "Peplum". Pieces are chosen in four independent steps:
            ' front, side front, back and side back. The front and back steps always add an item,
            ' while the side steps may add none.
            Case Else
                'front
                Select Case udtStyle.FNeckline
                    Case 20, 21         'boatneck, tank
                        Call AppendBulletItemArrow("blue", "Front:  Cut 1", sBodyText)

                    ' Necklines in this list always give a two-piece front and bypass the dart and
                    ' closure checks. The boatneck/tank codes above give a single front that is
                    ' not marked on the fold.
                    Case 9, 10, 15, 18, 29, 38, 42, 43, 46, 47, 52, 55, 59
                        Call AppendBulletItemArrow("blue", "Front:  Cut 2", sBodyText)

                    Case Else
                        ' Reached only when the neckline is in neither list above; FDarts 7 then
                        ' overrides UClosure.
                        Select Case udtStyle.FDarts
                            Case 7  'open front
                                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                            Case Else
                                ' UClosure 0 or 5 gives a front on the fold, and any other value
                                ' gives two fronts. Strapless adds a lining cut the same way; for
                                ' example, UClosure 5 yields "Front:  Cut 1 on fold" followed by
                                ' "Front Lining: Cut 1 on fold".
                                Select Case udtStyle.UClosure
                                    Case 0, 5
                                        Call AppendBulletItemArrow("blue", "Front:  Cut 1 on fold", sBodyText)
                                        Select Case udtStyleText.UStyle
                                            Case "Strapless"
                                                Call AppendBulletItemArrow("blue", "Front Lining: Cut 1 on fold", sBodyText)
                                        End Select
                                    Case Else
                                        Call AppendBulletItemArrow("blue", "Front:  Cut 2", sBodyText)
                                        Select Case udtStyleText.UStyle
                                            Case "Strapless"
                                                Call AppendBulletItemArrow("blue", "Front Lining: Cut 2", sBodyText)
                                        End Select
                                End Select
                        End Select
                End Select

                'side front
                Select Case udtStyle.FDarts
                    ' This test is independent of the front choice above, so a side front item is
                    ' added on top of whatever front was picked. FDarts 7 and other unlisted
                    ' values add nothing here. For One Shoulder, only the 8, 9 and 12 group adds a
                    ' matching lining.
                    Case 8, 9, 12
                        Call AppendBulletItemArrow("blue", "Side Front:  Cut 2", sBodyText)
                        Select Case udtStyleText.UStyle
                            Case "One Shoulder"
                                Call AppendBulletItemArrow("blue", "Side Front Lining: Cut 2", sBodyText)
                        End Select
                    Case 10
                        Call AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                    Case 13
                        Call AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Front:  Cut 2", sBodyText)
                End Select

                'back
                Select Case udtStyle.BNeckline
                    ' BNeckline is tested before BClosure, so the hood code and the listed
                    ' necklines fix the back at two pieces whatever the closure value.
                    Case 44     'hood
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Knot: Cut 2", sBodyText)

                    Case 7, 8, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36, 40, 45, 46, 62
                        Call AppendBulletItemArrow("blue", "Back:  Cut 2", sBodyText)

                    Case Else
                        ' BClosure decides only when the back neckline is in neither list, and
                        ' Strapless again gets a lining cut the same way as its back.
                        Select Case udtStyle.BClosure
                            Case 0
                                Call AppendBulletItemArrow("blue", "Back:  Cut 1 on fold", sBodyText)
                                Select Case udtStyleText.UStyle
                                    Case "Strapless"
                                        Call AppendBulletItemArrow("blue", "Back Lining: Cut 1 on fold", sBodyText)
                                End Select
                            Case Else
                                Call AppendBulletItemArrow("blue", "Back:  Cut 2", sBodyText)
                                Select Case udtStyleText.UStyle
                                    Case "Strapless"
                                        Call AppendBulletItemArrow("blue", "Back Lining: Cut 2", sBodyText)
                                End Select
                        End Select
                End Select

                ' Side back pieces depend only on BDarts, independent of the back chosen above,
                ' and unlisted values add nothing.
                Select Case udtStyle.BDarts
                    Case 5, 6, 7
                        Call AppendBulletItemArrow("blue", "Side Back:  Cut 2", sBodyText)
                    Case 8
                        Call AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Back:  Cut 2", sBodyText)
                End Select
        End Select

        'special openings
        Select Case udtStyleText.UStyle
            ' This Select runs for every style after the main one. None of the styles named in the
            ' first Select appears here, so these extras always follow pieces built by the generic
            ' Case Else path.
            Case "Sundress"
                Call AppendBulletItemArrow("blue", "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)

            Case "Halter"
                Call AppendBulletItemArrow("blue", "Ties: Cut 4", sBodyText)

            Case "Waistband"
                Call AppendBulletItemArrow("blue", "Waistband: Cut 1 on fold", sBodyText)

            Case "Peplum"
                ' Peplum extras depend on PeplumStyle. The three named shapes give a single
                ' two-piece peplum, "Waistband" gives the same line as the Waistband style, and
                ' every other value builds separate front and back peplum pieces.
                Select Case udtStyleText.PeplumStyle
                    Case "Flounce", "Pleated", "Handkerchief"
                        Call AppendBulletItemArrow("blue", "Peplum: Cut 2", sBodyText)
                    Case "Waistband"
                        Call AppendBulletItemArrow("blue", "Waistband: Cut 1 on fold", sBodyText)
                    Case Else
                        ' The front peplum and belt follow the same UClosure 0/5 rule as the
                        ' bodice front, so UClosure 0 puts both on the fold. The belt item appears
                        ' only when BeltedFront is True.
                        Select Case udtStyle.UClosure
                            Case 0, 5
                                Call AppendBulletItemArrow("blue", "Peplum Front:  Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedFront = True Then Call AppendBulletItemArrow("blue", "Belt Front:  Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Peplum Front:  Cut 2", sBodyText)
                                If udtStyle.BeltedFront = True Then Call AppendBulletItemArrow("blue", "Belt Front:  Cut 2", sBodyText)
                        End Select
                        ' The back peplum uses the BClosure = 0 test, and BeltedBack controls the
                        ' back belt on its own, so a front belt can appear without a back belt.
                        Select Case udtStyle.BClosure
                            Case 0
                                Call AppendBulletItemArrow("blue", "Peplum Back:  Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedBack = True Then Call AppendBulletItemArrow("blue", "Belt Back:  Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Peplum Back:  Cut 2", sBodyText)
                                If udtStyle.BeltedBack = True Then Call AppendBulletItemArrow("blue", "Belt Back:  Cut 2", sBodyText)
                        End Select
                End Select
        End Select

        ' Every body and special-opening item is added before this call; the section routines
        ' below receive sBodyText only afterwards.
        CreateBulletList(sBodyText)

        ' The section routines run in a fixed order on the same ByRef text: sleeves, collars,
        ' pockets, then hemlines.
        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)
    End Sub

    'pm dresses
    Friend Sub GetPMBDressesNumToCut(ByRef sBodyText As String)
        ' Same structure as the blouse procedure, but with a different set of named styles and
        ' closure lists, a midriff step, and the skirt section placed after the list.
        SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            ' Strapless is named here, whereas the blouse procedure sends it through the generic
            ' path. Its front uses a list of UClosure values that give two pieces, so UClosure 4
            ' gives two fronts in the generic path but a front on the fold here.
            Case "Strapless"
                Select Case udtStyle.UClosure
                    Case 1, 2, 3, 7, 8, 15
                        Call AppendBulletItemArrow("blue", "Front: Cut 2; Cut 2 for lining", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold; Cut 1 on fold for lining", sBodyText)
                End Select
                ' The back uses the 1, 2, 3, 4, 100 list. Side front and side back are always
                ' added with lining, so Strapless always lists four body items plus the straps
                ' line from the second Select.
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 100
                        Call AppendBulletItemArrow("blue", "Back: Cut 2; Cut 2 lining", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold; Cut 1 on fold for lining", sBodyText)
                End Select
                Call AppendBulletItemArrow("blue", "Side Front: Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Back: Cut 2; Cut 2 lining", sBodyText)

            Case "Twist"
                Call AppendBulletItemArrow("blue", "Front:  Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemArrow("blue", "Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back:  Cut 2", sBodyText)
                End Select

            ' Unlike the blouse Yoked style, the dress front and front yoke are always two pieces
            ' each, with no UClosure test.
            Case "Yoked"
                Call AppendBulletItemArrow("blue", "Front:  Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Yoke Front:  Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Yoke Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                End Select

            ' One Shoulder is fixed at a single front and a single back, neither on the fold, with
            ' no closure test.
            Case "One Shoulder"
                Call AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 1", sBodyText)

            ' Asian lists the same front pieces as the blouse Mock Wrap, but its back uses the
            ' BClosure = 0 test rather than the value list.
            Case "Asian"
                Call AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Upper Front: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                End Select

            ' Victorian lists the same eight panels as the blouse version, but only the Center
            ' Front line includes lining.
            Case "Victorian"
                Call AppendBulletItemArrow("blue", "Center Front:  Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Mid Side Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Center Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Mid Side Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)

            Case "Criss Cross"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                End Select

            ' Generic path. Compared with blouses, necklines 13 and 14 also give two fronts,
            ' FDarts 14 or 15 give a single front, and no lining items are added.
            Case Else
                'front
                Select Case udtStyle.FNeckline
                    Case 20, 21         'boatneck, tank
                        Call AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                    Case 9, 10, 13, 14, 15, 18, 29, 38, 42, 43, 46, 47, 52, 55, 59
                        Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 7  'open front
                                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                            ' These FDarts codes take effect only when the neckline is in neither
                            ' list above, because FNeckline is tested first.
                            Case 14, 15
                                Call AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                            Case Else
                                Select Case udtStyle.UClosure
                                    Case 0, 5
                                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                                End Select
                        End Select
                End Select

                'side front
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Case 10
                        Call AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                    Case 13
                        Call AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                End Select

                'back
                Select Case udtStyle.BNeckline
                    Case 44     'hood
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Knot: Cut 2", sBodyText)

                    Case 7, 8, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36, 40, 45, 46, 62
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)

                    Case Else
                        ' The back uses its own list here: BClosure 1, 3 or 100 gives two pieces,
                        ' and every other value, including 2 and 4, gives one on the fold. For
                        ' example, BClosure 2 gives "Back: Cut 1 on fold" here but "Midriff Back:
                        ' Cut 2" below.
                        Select Case udtStyle.BClosure
                            Case 1, 3, 100
                                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        End Select
                End Select

                Select Case udtStyle.BDarts
                    Case 5, 6, 7
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case 8
                        Call AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select

                ' Midriff pieces are added only when ULength is 2, after the side back. The front
                ' uses the UClosure 0/5 rule and the back uses the 1, 2, 3, 4, 100 list.
                If udtStyle.ULength = 2 Then    'midriff
                    Select Case udtStyle.UClosure
                        Case 0, 5
                            Call AppendBulletItemArrow("blue", "Midriff Front: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemArrow("blue", "Midriff Front: Cut 2", sBodyText)
                    End Select
                    Select Case udtStyle.BClosure
                        Case 1, 2, 3, 4, 100
                            Call AppendBulletItemArrow("blue", "Midriff Back: Cut 2", sBodyText)
                        Case Else
                            Call AppendBulletItemArrow("blue", "Midriff Back: Cut 1 on fold", sBodyText)
                    End Select

                End If
        End Select

        'special openings
        Select Case udtStyleText.UStyle
            ' This runs for every style. Strapless is both named above and listed here, so it gets
            ' its body pieces first and then the straps line.
            Case "Sundress", "Strapped", "Strapless", "Bib Top"
                Call AppendBulletItemArrow("blue", "Straps: Cut 2 or Cut 4", sBodyText)

            Case "Halter"
                Call AppendBulletItemArrow("blue", "Ties: Cut 4", sBodyText)

        End Select

        CreateBulletList(sBodyText)

        ' Skirt pieces come first among the sections, ahead of sleeves, collars, pockets and
        ' hemlines, all on the same ByRef text.
        GetPMBDressSkirtsNumToCut(sBodyText)
        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)
    End Sub

#End Region


End Module
