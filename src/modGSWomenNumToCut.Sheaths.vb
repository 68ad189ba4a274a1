' Builds the cutting list for one garment style by appending arrow bullet lines to sBodyText,
' which the caller passes by reference and which grows in place. The style name in
' udtStyleText.UStyle and numeric codes in udtStyle (closures, necklines, darts, train) decide
' which lines are added. Named styles get fixed piece lists, while any other name takes a staged
' path that adds front, side front, back and side back pieces in turn. A second pass checks every
' style for straps, ties, belt or train lines. The list is then ended with CreateBulletList before
' the sleeve, collar, pocket and hemline routines add their own text to the same string.
Partial Module modGSWomenNumToCut

    Friend Sub GetPMBSheathsNumToCut(ByRef sBodyText As String)

        ' Runs once with sColSpan before the first item; every line below is appended after it and
        ' before the CreateBulletList call, so new pieces must be added between the two.
        modGSHTML.SetBulletListCounter(sColSpan, sBodyText)

        ' Only one Case runs, matched on the exact style name; any name not listed here, such as
        ' "Sundress", "Halter" or "Strapless", goes to Case Else and its staged build.
        Select Case udtStyleText.UStyle

            ' Uses a fixed list with no code checks, and is the only branch in this Select that
            ' uses red and green arrows (collar and sleeves).
            Case "Kimono Robe"
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                modGSHTML.AppendBulletItemArrow("red", "Collar: Cut 4; Cut 2 interfacing", sBodyText)
                modGSHTML.AppendBulletItemArrow("green", "Sleeves: Cut 4", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Sash: Cut rectangle to desired length and width", sBodyText)

            Case "Wrap Dress"
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)

                ' BClosure 1 to 4 or 100 gives two back pieces; any other value, including 0,
                ' gives one on the fold. The same test repeats in the Asian, Yoked, Inset Yoke,
                ' Belted and Pleated branches and in Case Else, so keep them in step if the code
                ' set changes.
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 100
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                End Select
                modGSHTML.AppendBulletItemArrow("blue", "Belt: Cut 2 or Cut 2 Optional Ties", sBodyText)

            Case "Asian"
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Upper Front: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 100
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                End Select

            Case "Yoked"
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Yoke Front: Cut 2", sBodyText)
                ' The yoke back follows the back's choice, so both are cut 2 or both are cut on
                ' the fold.
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 100
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        modGSHTML.AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                    Case Else
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        modGSHTML.AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
                End Select

            ' Both empire styles get the same four fold pieces without any closure test; Empire
            ' Sundress also gets a straps line in the second Select further down.
            Case "Empire Sundress", "Empire Peasant"
                modGSHTML.AppendBulletItemArrow("blue", "Bodice Front: Cut 1 on fold", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Bodice Back: Cut 1 on fold", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)

            Case "Inset Yoke"
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 100
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                End Select

            ' The belt pieces for Belted are added in the second Select further down, not here.
            Case "Belted"
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 100
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                End Select

            Case "Pleated"
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 100
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                End Select

            Case "Bias Cut Slip"  '***updated 12/15/16
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Upper Front: Cut 2; Cut 2 Lining: optional", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Upper Back: Cut 2; Cut 2 Lining: optional", sBodyText)

            Case "Camisole"                    '*****Added 2/27/13
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Lace Panel: Cut 2", sBodyText)

            ' Tests BClosure the other way round: only 0 gives a fold back. For example, BClosure
            ' 5 gives "Back: Cut 2" here but "Back: Cut 1 on fold" for Wrap Dress.
            Case "Criss Cross"
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        modGSHTML.AppendBulletItemArrow("blue", "Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        modGSHTML.AppendBulletItemArrow("blue", "Back:  Cut 2", sBodyText)
                End Select

            Case "One Shoulder"
                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1", sBodyText)

            ' Each stage below is a separate Select, so one style can collect lines from several
            ' stages, always in this order: front, side front, strapless side front, back, side
            ' back, then the Sundress extra.
            Case Else
                ' FNeckline is checked first: 20 or 21 gives a single front and the listed codes
                ' give two fronts. Dart and closure codes decide only when neither list matches.
                Select Case udtStyle.FNeckline

                    Case 20, 21
                        modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)

                    Case 9, 10, 15, 18, 29, 38, 42, 43, 46, 47, 52, 55, 59   '***Updated 5/18/15
                        modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)

                    Case Else

                        ' FDarts 7 forces two fronts before the closure is looked at. Front lining
                        ' lines appear only on the UClosure path, with the same count as the
                        ' front, so a front chosen by FNeckline or FDarts 7 gets no lining line.
                        Select Case udtStyle.FDarts
                            Case 7
                                modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                            Case Else
                                '***Updated 1/27/15
                                Select Case udtStyle.UClosure
                                    ' Example: a Halter with FNeckline 1, FDarts 0 and UClosure 3
                                    ' lands in Case Else, giving "Front: Cut 2" and then "Front
                                    ' Lining: Cut 2".
                                    Case 0, 5
                                        modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                                        Select Case udtStyleText.UStyle
                                            Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder", "Strapless"
                                                modGSHTML.AppendBulletItemArrow("blue", "Front Lining: Cut 1 on fold", sBodyText)
                                        End Select
                                    Case Else
                                        modGSHTML.AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                                        Select Case udtStyleText.UStyle
                                            Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder", "Strapless"
                                                modGSHTML.AppendBulletItemArrow("blue", "Front Lining: Cut 2", sBodyText)
                                        End Select
                                End Select
                                '****End Update 1/27/10
                        End Select

                End Select

                ' Runs whatever the front choice was; FDarts 7 has no case here, so it changes
                ' only the front count. The lining list leaves out Strapless, which gets its own
                ' side front and lining just below.
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        modGSHTML.AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                        Select Case udtStyleText.UStyle
                            Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder"
                                modGSHTML.AppendBulletItemArrow("blue", "Side Front Lining: Cut 2", sBodyText)
                        End Select

                    Case 10
                        modGSHTML.AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)

                    Case 13
                        modGSHTML.AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                        modGSHTML.AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                End Select

                ' Strapless gets the side front pair whatever its FDarts value.
                Select Case udtStyleText.UStyle
                    Case "Strapless"
                        modGSHTML.AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                        modGSHTML.AppendBulletItemArrow("blue", "Side Front Lining: Cut 2", sBodyText)
                End Select

                ' BNeckline picks the back the same way FNeckline picks the front: 44 gives two
                ' backs plus a knot, and the listed codes give two backs. Only other values fall
                ' through to the closure test, which is the one path that adds a back lining.
                Select Case udtStyle.BNeckline
                    Case 44
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        modGSHTML.AppendBulletItemArrow("blue", "Knot: Cut 2", sBodyText)

                    Case 7, 8, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36, 40, 45, 46, 62 '1/15/16
                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)

                    Case Else

                        Select Case udtStyle.BClosure
                            Case 1, 2, 3, 4, 100
                                modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                                Select Case udtStyleText.UStyle
                                    Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder", "Strapless"     '10/29/14
                                        modGSHTML.AppendBulletItemArrow("blue", "Back Lining: Cut 2", sBodyText)
                                End Select
                            Case Else

                                ' With no split closure, TrainStyle 2 still cuts the back in two
                                ' while the lining stays on the fold. For example, a Halter with
                                ' BNeckline 0, BClosure 0 and TrainStyle 2 gives "Back: Cut 2" and
                                ' then "Back Lining: Cut 1 on fold".
                                Select Case udtStyle.TrainStyle     'Train
                                    Case 2
                                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                                    Case Else
                                        modGSHTML.AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                                End Select
                                Select Case udtStyleText.UStyle
                                    Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder", "Strapless"     '10/29/14
                                        modGSHTML.AppendBulletItemArrow("blue", "Back Lining: Cut 1 on fold", sBodyText)
                                End Select
                        End Select

                End Select

                ' Strapless gets its side back pair here whatever its BDarts value, placed after
                ' the back lines.
                Select Case udtStyleText.UStyle
                    Case "Strapless"

                        '2/23/2014   This information will go immediately AFTER (Side Front) or "Dress (PMB/SSS)" for bodyice info

                        modGSHTML.AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                        modGSHTML.AppendBulletItemArrow("blue", "Side Back Lining: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.BDarts
                    Case 5, 6, 7
                        ' Strapless is skipped because it already has its side back and lining
                        ' from the Select above, so the lines are not listed twice.
                        If udtStyleText.UStyle <> "Strapless" Then
                            modGSHTML.AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)

                            Select Case udtStyleText.UStyle
                                Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder", "Strapless"
                                    modGSHTML.AppendBulletItemArrow("blue", "Side Back Lining: Cut 2", sBodyText)
                            End Select
                        End If

                    ' BDarts 8 adds the center panel and side back for any style, with no lining
                    ' line.
                    Case 8     '1/7/14
                        modGSHTML.AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                        modGSHTML.AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select

                ' For Sundress this side back lining is keyed on the front dart code FDarts, not
                ' on BDarts, so it is added even when BDarts adds no side back.
                Select Case udtStyleText.UStyle
                    Case "Sundress" '***added 1/26/16
                        Select Case udtStyle.FDarts
                            Case 8
                                modGSHTML.AppendBulletItemArrow("blue", "Side Back Lining: Cut 2", sBodyText)
                        End Select
                End Select

        End Select

        ' Runs after the body Select for every style, named or not, so strap, tie and belt lines
        ' always follow the body pieces.
        Select Case udtStyleText.UStyle

            Case "Sundress", "Empire Sundress", "Strapped", "Strapless", "Bias Cut Slip", "Camisole"  '***Updated 12/15/15
                modGSHTML.AppendBulletItemArrow("blue", "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)

            Case "Halter"
                modGSHTML.AppendBulletItemArrow("blue", "Ties: Cut 4", sBodyText)

            Case "Belted"
                modGSHTML.AppendBulletItemArrow("blue", "Belt Front: Cut 2 on fold", sBodyText)
                modGSHTML.AppendBulletItemArrow("blue", "Belt Back: Cut 4", sBodyText)
        End Select

        ' TrainStyle 100 is the only value checked here, and it adds the train, lining and
        ' template lines to any style; TrainStyle 2 affects only the back piece above.
        If udtStyle.TrainStyle = 100 Then
            modGSHTML.AppendBulletItemArrow("blue", " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
            modGSHTML.AppendBulletItemArrow("blue", " Template: Cut 1 from grosgrain", sBodyText)
        End If

        ' Ends the body list. The four calls below get the same sBodyText after it and run in this
        ' order, so sleeve text comes first and hemline text last.
        modGSHTML.CreateBulletList(sBodyText)

        'don't need new bulletting for sleeved, pockets, collars, hemline

        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)


    End Sub


End Module
