' Builds the list of pattern pieces to cut for a pants style by appending bullet items to a body
' text string passed by reference. The style name and dart text pick the body pieces. Flags and
' numeric codes on the style record then add a skort side panel, fly pieces, waist finish pieces
' and a gusset, in that fixed order. Every item is appended after the bullet counter is reset and
' before the list is created, so they all land in one list. Pocket and hemline pieces are added
' afterwards by their own routines, which receive the same string.
Partial Module modGSWomenNumToCut

    '************************************************************************************************************
    'sub to insert pattern pieces to cut for pants
    '************************************************************************************************************
    Friend Sub GetPMBPantsNumToCut(ByRef sBodyText As String)

        'reset the bullet list counter
        SetBulletListCounter(sColSpan, sBodyText)

        'for each item
        Select Case udtStyleText.LStyle

            ' Styles are matched on the exact text in udtStyleText.LStyle, so a name that differs
            ' in spelling falls to Case Else and gets the plain front and back pieces.
            Case "Stretch Yoke"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Yoke: Cut 1 on fold: in stretch fabric such as rib knit", sBodyText)

            Case "Princess with Inset Panel"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Inset Panel: Cut 1 on fold", sBodyText)

            ' Sailor always gets a front and a side front. Its back pieces are chosen by the dart
            ' text, not by the numeric dart code that Case Else uses.
            Case "Sailor"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                ' Dart text other than "Darts" or "Princess" matches neither case, so no back
                ' piece is listed for a Sailor style.
                Select Case udtStyleText.LDarts
                    Case "Darts"
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    ' Example: Sailor with "Princess" lists Front, Side Front, Back and Side Back,
                    ' each Cut 2, four items in all.
                    Case "Princess"
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select

            ' Both no-sideseam variants share one combined front/back piece instead of separate
            ' fronts and backs.
            Case "No Sideseam", "No Ss Boyfriend"
                AppendBulletItemArrow("blue", "Front/Back: Cut 2", sBodyText)

            Case "Convertible"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Lower Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Lower Back: Cut 2", sBodyText)

            Case "Contoured"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)

            Case "Side Panel"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)

            Case "Classic Jeans"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back Yoke: Cut 2", sBodyText)

            ' This default covers every style name not matched above, including an empty one, and
            ' always lists a front and a back.
            Case Else
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                ' A numeric dart code of exactly 100 adds side front and side back pieces. Any
                ' other value leaves only the two main pieces.
                If udtStyle.LDarts = 100 Then
                    AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End If

        End Select

        'skort panel
        If udtStyle.SkortPanel Then AppendBulletItemArrow("blue", "Side Panel: Cut 1", sBodyText)

        'for each item
        Select Case udtStyle.LClosure
            ' Closure code 9 lists one fly set and code 10 lists two. These are the only items
            ' appended in red, and other closure codes add no fly line here.
            Case 9
                AppendBulletItemArrow("red", "Fly: Cut 1; Cut 1 interfacing, if desired; Cut 1 lining (can be fashion fabric or lining, as desired)", sBodyText)
            Case 10
                AppendBulletItemArrow("red", "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
        End Select

        'for each item
        Select Case udtStyle.LWaist

            ' The waist finish is chosen by the numeric waist code. Codes without a case here, and
            ' code 11, append nothing.
            Case 1
                Select Case udtStyleText.LStyle
                    ' Wrap pants take waist ties instead of a waistband and never get belt loops.
                    Case "Wrap Pants"
                        AppendBulletItemArrow("blue", "Waist Tie: Cut 4", sBodyText)
                    Case "Sailor"
                        AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)

                        ' Inside the Sailor waistband, closure code 4 splits the back waistband
                        ' into two pieces. Any other closure cuts it as one piece on the fold.
                        Select Case udtStyle.LClosure
                            Case 4
                                AppendBulletItemArrow("blue", "Back Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        End Select
                    ' In waist code 1, only this branch offers belt loops, and only when the belt
                    ' loops flag is set.
                    Case Else
                        AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        If udtStyle.BeltLoops Then AppendBulletItemArrow("blue", "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)
                End Select

            ' Waist code 2 is a facing finish, and Sailor adds a side front facing to match its
            ' side front body piece. Example: a Sailor "Princess" style with waist code 2 ends
            ' with seven items, four body pieces and then three facings.
            Case 2
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

            Case 7
                AppendBulletItemArrow("blue", "Front Waistband: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back Waistband: Cut 2; Cut 1 interfacing", sBodyText)

            ' Sailor under waist code 4 lists the same five pieces as under code 1, with the same
            ' closure-dependent back waistband.
            Case 4
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)

                        Select Case udtStyle.LClosure
                            Case 4
                                AppendBulletItemArrow("blue", "Back Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        End Select
                    Case Else
                        AppendBulletItemArrow("blue", "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Back Waistband: Cut 2", sBodyText)
                End Select

            Case 8
                AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)

            Case 5
                AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)

            ' Waist codes 1, 6 and 12 are the only ones that can add belt loops, each gated by the
            ' same flag.
            Case 6
                AppendBulletItemArrow("blue", "Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                If udtStyle.BeltLoops Then AppendBulletItemArrow("blue", "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)

            ' Waist code 9 combines yoke and facing, so each line is Cut 4 with 2 interfacing.
            Case 9
                AppendBulletItemArrow("blue", "Yoke and Front Facing: Cut 4; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Yoke and Back Facing: Cut 4; Cut 2 interfacing", sBodyText)

            Case 12
                AppendBulletItemArrow("blue", "Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                If udtStyle.BeltLoops Then AppendBulletItemArrow("blue", "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)

            ' Code 11 is matched on its own so that it appends nothing. The gusset check that
            ' follows depends only on closure code 22, not on the waist code.
            Case 11
                'not required 

        End Select

        'gusset
        If udtStyle.LClosure = 22 Then AppendBulletItemArrow("blue", "Gusset: Cut 1", sBodyText)

        'create the bulleted list 
        CreateBulletList(sBodyText)

        'pocket pieces to cut
        GetPocketsNumToCut(sBodyText)

        'hemline pieces to cut
        GetHemlinesNumToCut(sBodyText)

    End Sub

End Module
