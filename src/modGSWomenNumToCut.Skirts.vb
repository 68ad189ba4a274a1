' Builds the cutting list for skirt pattern pieces by appending one bullet line per piece to
' sBodyText, which is passed ByRef so the caller's text grows. The lines are chosen from the
' module-level udtStyleText and udtStyle records. The skirt body comes first, chosen by style
' name, gore count, closure code and train style, then fly, waistband or facing, yoke, gusset and
' train pieces. The closure code recurs throughout and decides whether front and back pieces are
' cut on the fold or in two. All piece lines sit between SetBulletListCounter and
' CreateBulletList, after which the pocket and hemline routines add their own instructions to the
' same text.
Option Explicit On

Partial Module modGSWomenNumToCut

#Region "Garment Sizing Number to Cut"
    ''------------------------------------------------------------
    ''' <summary>
    ''' Body of text with instructions to cut for each piece.
    ''' </summary>
    ''' <param name="sBodyText">Text passed from the main routine.</param>
    ''------------------------------------------------------------
    Friend Sub GetPMBSkirtsNumToCut(ByRef sBodyText As String)

        ' Starts the bullet list before any piece is added; every AppendBulletItemArrow call below
        ' must stay between this call and CreateBulletList.
        SetBulletListCounter(sColSpan, sBodyText)

        'Check if front, back, or center, then show that extra text
        Select Case udtStyleText.LStyle

            Case "Gored"
                ' Only gore counts 1 and 2 are handled; any other NumGores adds no body pieces for
                ' a gored style, though the fly, waist and later sections still run.
                Select Case udtStyle.NumGores

                    Case 1

                        Select Case udtStyle.LClosure
                            ' The front is one piece cut on the fold for closure codes 0, 4 and 5;
                            ' any other code, for example 1, cuts the front in two.
                            Case 0, 4, 5 'No closure, Side Zipper, Back Zipper
                                AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                        End Select

                        AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)

                        Select Case udtStyle.LClosure
                            ' The back is cut in two for closure code 4 or for TrainStyle 2. For
                            ' example, LClosure 1 with TrainStyle 0 gives "Back: Cut 1 on fold",
                            ' while LClosure 5 with TrainStyle 2 gives "Back: Cut 2".
                            Case 4 'Back Zipper
                                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            Case Else
                                If udtStyle.TrainStyle = 2 Then '2.9.4 Open front train
                                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                                End If
                        End Select

                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)

                    ' Two gores add Center Front and Center Back pieces and keep the same front
                    ' and back rules as one gore.
                    Case 2

                        Select Case udtStyle.LClosure
                            Case 0, 4, 5 'No closure, Side Zipper, Back Zipper
                                AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                        End Select

                        AppendBulletItemArrow("blue", "Center Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)

                        Select Case udtStyle.LClosure
                            Case 4 'Back Zipper
                                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            Case Else
                                If udtStyle.TrainStyle = 2 Then '2.9.4 Open front train
                                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                                End If
                        End Select

                        AppendBulletItemArrow("blue", "Center Back: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select

            ' Crossover fronts are always two pieces whatever the closure, and the back stays on
            ' the fold.
            Case "Crossover"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)

            ' Flounced ignores the closure code for the body: the front is on the fold and the
            ' back is always two pieces.
            Case "Flounced"
                AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Select Case udtStyleText.SkirtFlounce
                    Case "Flounce"
                        ' Concatenation binds looser than addition in VB, so the tier count plus
                        ' two is computed first: NumTiers 3 gives "Flounce: Cut 5".
                        AppendBulletItemArrow("blue", "Flounce: Cut " & udtStyle.NumTiers + 2, sBodyText)
                    Case "Gathered", "Pleated", "Handkerchief", "Petal"
                        ' These variants double that count: NumTiers 3 gives (3 + 2) * 2 = 10. Any
                        ' other SkirtFlounce text adds no flounce line.
                        AppendBulletItemArrow("blue", "Flounce: Cut " & (udtStyle.NumTiers + 2) * 2, sBodyText)
                End Select

            ' Four panel pairs are listed, fixed regardless of closure or train style.
            Case "Curved Panel" 'V7
                AppendBulletItemArrow("blue", "Right: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Mid Right: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Mid Left: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Left: Cut 2", sBodyText)

            Case "Peplum"
                AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)

                Select Case udtStyleText.PeplumStyle
                    Case "Flounce", "Knife Pleats", "Handkerchief"
                        ' The peplum style text itself becomes the label, so "Knife Pleats" yields
                        ' "Knife Pleats: Cut 2".
                        AppendBulletItemArrow("blue", udtStyleText.PeplumStyle & ": Cut 2", sBodyText)
                    Case "Gathered"
                        AppendBulletItemArrow("blue", "Peplum Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Peplum Back: Cut 2", sBodyText)
                    ' Any other peplum text, including an empty one, cuts the peplum back on the
                    ' fold.
                    Case Else
                        AppendBulletItemArrow("blue", "Peplum Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Peplum Back: Cut 1 on fold", sBodyText)
                End Select

            ' Any style not named above, including an empty LStyle, gets only a plain front and
            ' back under the same closure and train rules as the gored branch.
            Case Else
                Select Case udtStyle.LClosure
                    Case 0, 4, 5 'No closure, Side Zipper, Back Zipper
                        AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.LClosure
                    Case 4 'Back Zipper
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        If udtStyle.TrainStyle = 2 Then '2.9.4 Open front train
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        End If
                End Select
        End Select


        ' Fly pieces are added in red for closure codes 9 and 10 only, after the body pieces
        ' whatever the style.
        Select Case udtStyle.LClosure
            Case 9 'Fly lc7Type1
                AppendBulletItemArrow("red", "Fly: Cut 1; Cut 1 interfacing, if desired; Cut 1 lining (can be fashion fabric or lining, as desired)", sBodyText)
            Case 10 'Fly lc7 Type2
                AppendBulletItemArrow("red", "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
        End Select

        ' The waist treatment is keyed on LWaist; values not listed here add no waist piece.
        Select Case udtStyle.LWaist
            Case 1
                AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            ' Waist codes 2 and 5 produce identical facing lines. The front facing is on the fold
            ' for closures 0, 4 and 5, and the back facing is split only for closure 4.
            Case 2
                Select Case udtStyle.LClosure
                    Case 0, 4, 5 'No closure, Side Zipper, Back Zipper
                        AppendBulletItemArrow("blue", "Front Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

                Select Case udtStyle.LClosure
                    Case 4 'Back Zipper
                        AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Back Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                End Select
            Case 3
                ' Waist code 3 adds a waistband only for the "Pull On" style text; other styles
                ' get nothing here.
                If udtStyleText.LStyle = "Pull On" Then
                    AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                End If
            Case 7
                Select Case udtStyle.LClosure
                    Case 0, 4, 5 'No closure, Side Zipper, Back Zipper
                        AppendBulletItemArrow("blue", "Front Waistband: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Front Waistband: Cut 2", sBodyText)
                End Select
                ' The back waistband is always two pieces with one interfacing, whatever the
                ' closure.
                AppendBulletItemArrow("blue", "Back Waistband: Cut 2; Cut 1 interfacing", sBodyText)
            Case 4
                ' Closure 4 splits the back band instead of folding it. Closures other than 0, 4
                ' and 5 split the front band and use two interfacings. The back band line is red
                ' in every case.
                Select Case udtStyle.LClosure
                    Case 0, 5 'None or Button closure
                        AppendBulletItemArrow("blue", "Front Waistband: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                        AppendBulletItemArrow("red", "Back Waistband: Cut 1 on fold", sBodyText)
                    Case 4 'Back Zipper
                        AppendBulletItemArrow("blue", "Front Waistband: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                        AppendBulletItemArrow("red", "Back Waistband: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("red", "Back Waistband: Cut 1 on fold", sBodyText)
                End Select
            Case 8 '2.9.8  Wrap
                AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            Case 5 'Contoured
                Select Case udtStyle.LClosure
                    Case 0, 4, 5 'No closure, Side Zipper or Back zipper
                        AppendBulletItemArrow("blue", "Front Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

                Select Case udtStyle.LClosure
                    Case 4 'Back zipper
                        AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Back Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                End Select
            Case 6 'Attahed Faux 2.10.6
                AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            Case 9 'Yoke 2.10.7
                ' The yoke branch matches closure text rather than the numeric code, so a closure
                ' name not listed here adds no yoke lines. Front-opening names double the front
                ' yoke to four pieces.
                Select Case udtStyleText.LClosure
                    Case "No Closure", "Side Zipper"
                        AppendBulletItemArrow("blue", "Front Yoke: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                        AppendBulletItemArrow("blue", "Back Yoke: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    Case "Back Zipper"
                        AppendBulletItemArrow("blue", "Front Yoke: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                        AppendBulletItemArrow("blue", "Back Yoke: Cut 4; Cut 2 interfacing", sBodyText)
                    Case "Button Front", "Wrap Front", "Front Zipper", "Zipper Fly", "Button Fly"
                        AppendBulletItemArrow("blue", "Front Yoke: Cut 4; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Back Yoke: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                End Select
            Case 12
                AppendBulletItemArrow("blue", "Waistband: Cut 2; Cut 2 interfacing", sBodyText)
        End Select

        ' The gusset depends only on closure code 22, independent of style and waist.
        If udtStyle.LClosure = 22 Then '2.10.8
            AppendBulletItemArrow("blue", "Gusset: Cut 1", sBodyText)
        End If

        ' TrainStyle 100 adds the train, lining and template pieces, while TrainStyle 2 acts only
        ' through the back-piece choice above.
        If udtStyle.TrainStyle = 100 Then
            AppendBulletItemArrow("blue", " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
            AppendBulletItemArrow("blue", " Template: Cut 1 from grosgrain", sBodyText)
        End If

        ' Finishes the bullet list once all piece lines are in; the pocket and hemline routines
        ' run after it, so their text follows the list in sBodyText.
        CreateBulletList(sBodyText)

        GetPocketsNumToCut(sBodyText)

        GetHemlinesNumToCut(sBodyText) '2.6.4

    End Sub
#End Region

End Module
