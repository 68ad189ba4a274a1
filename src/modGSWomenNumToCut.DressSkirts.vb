' Builds the cut-count section for women's dress and skirt styles by appending piece lines to a
' text buffer passed by reference. The routine takes its inputs from shared style state
' (udtStyleText and udtStyle), not from parameters, so that state must be filled before the call.
' It runs in four passes: an optional style note, a piece list chosen by style name with closure
' and train rules, an inset-hem addition and a gown-train addition. Every piece line is appended
' between SetBulletListCounter and CreateBulletList, which bracket the list.
Partial Module modGSWomenNumToCut

#Region "Main"
    ''' <summary>
    ''' When LStyle matches no case and the train is not a gown train, no piece line is appended,
    ''' but SetBulletListCounter and CreateBulletList still run.
    ''' </summary>
    Friend Sub GetPMBDressSkirtsNumToCut(ByRef sBodyText As String)

        ' The chevron note is inserted before the bullet counter is set, so it comes ahead of
        ' every piece line instead of among them.
        Select Case udtStyleText.LStyle
            Case "Chevron"
                InsertNote("If fabric is spread flat (not folded), " & "cut right and left chevrons.", sBodyText)
            Case Else
        End Select

        ' Opens the list that CreateBulletList finishes at the end; every AppendBulletItemArrow
        ' call in this routine falls between the two.
        SetBulletListCounter(sColSpan, sBodyText)

        ' Picks pieces by style name, mostly through one shared rule. A front is cut 1 on fold for
        ' a FRONT or NONE front closure and cut 2 otherwise. A back is cut 2 for TIES2,
        ' CENTER_BACK, BACK_OPEN, SIDE_ZIPPER or FULL; otherwise it is cut 2 only for a skirt
        ' train, else 1 on fold. Inset Hem has no case here, so it gets only the inset lines added
        ' further down.
        Select Case udtStyleText.LStyle
                ' Skirts
            Case "Classic", "Pleated", "Gathered", "Scarf Hem"

                ' Example: a Classic skirt with NONE front closure and a CENTER_BACK back closure
                ' gives "Skirt Front: Cut 1 on fold", then "Skirt Back: Cut 2".
                Select Case udtStyle.UClosure
                    Case U_CLOSURE.FRONT, U_CLOSURE.NONE
                        AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.BClosure
                    Case B_CLOSURE.TIES2, B_CLOSURE.CENTER_BACK, B_CLOSURE.BACK_OPEN, B_CLOSURE.SIDE_ZIPPER, B_CLOSURE.FULL
                        AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        ' A skirt train splits the back even when the back closure alone would let
                        ' it be cut on the fold.
                        If udtStyle.TrainStyle = TRAIN_STYLE.SKIRT_TRAIN Then
                            AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                        Else
                            AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                        End If
                End Select

                ' Dresses
            Case "Wrap Dress"
                ' The wrap dress front is cut 2 whatever UClosure holds.
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)

                Select Case udtStyle.BClosure
                    Case B_CLOSURE.TIES2, B_CLOSURE.CENTER_BACK, B_CLOSURE.BACK_OPEN, B_CLOSURE.SIDE_ZIPPER, B_CLOSURE.FULL
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        If udtStyle.TrainStyle = TRAIN_STYLE.SKIRT_TRAIN Then
                            AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                        Else
                            AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                        End If
                End Select

                ' The belt line is appended after the back in every back-closure branch.
                AppendBulletItemArrow("blue", "Belt: Cut 2 or Cut 2 Optional Ties", sBodyText)

                ' Fully Lined Skirt
            Case "Yoked"

                ' Yoked lists two layers: the yoke front and back first, then the skirt pieces for
                ' the yoke skirt style in LYoke. The yoke back checks only BClosure and ignores
                ' TrainStyle.
                Select Case udtStyle.UClosure
                    Case U_CLOSURE.FRONT, U_CLOSURE.NONE
                        AppendBulletItemArrow("blue", "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Skirt Yoke Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.BClosure
                    Case B_CLOSURE.TIES2, B_CLOSURE.CENTER_BACK, B_CLOSURE.BACK_OPEN, B_CLOSURE.SIDE_ZIPPER, B_CLOSURE.FULL
                        AppendBulletItemArrow("blue", "Skirt Yoke Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Skirt Yoke Back: Cut 1 on fold", sBodyText)
                End Select

                ' The LYoke text is spliced into each label, so LYoke "Draped" gives "Yoke Skirt
                ' Style Draped Front: Cut 1 on fold". An LYoke value outside these cases leaves
                ' only the two yoke lines.
                Select Case udtStyleText.LYoke

                    Case "Straight", "Gathered", "Draped"

                        Select Case udtStyle.UClosure
                            Case U_CLOSURE.FRONT, U_CLOSURE.NONE
                                AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                        End Select

                        ' The same back closures that split the yoke back above also split the
                        ' yoke skirt back.
                        Select Case udtStyle.BClosure
                            Case B_CLOSURE.TIES2, B_CLOSURE.CENTER_BACK, B_CLOSURE.BACK_OPEN, B_CLOSURE.SIDE_ZIPPER, B_CLOSURE.FULL
                                AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                        End Select

                    Case "Gored"

                        ' NumGores 1 gives four pieces (front, side front, back, side back).
                        ' NumGores 2 adds a center front and a center back, for six. Any other
                        ' value adds no gored pieces.
                        Select Case udtStyle.NumGores
                            Case 1
                                Select Case udtStyle.UClosure
                                    Case U_CLOSURE.FRONT, U_CLOSURE.NONE
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                Select Case udtStyle.BClosure
                                    Case B_CLOSURE.TIES2, B_CLOSURE.CENTER_BACK, B_CLOSURE.BACK_OPEN, B_CLOSURE.SIDE_ZIPPER, B_CLOSURE.FULL
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)

                            ' Front and back still follow the closure rules; the added center and
                            ' side pieces are always cut 2.
                            Case 2
                                Select Case udtStyle.UClosure
                                    Case U_CLOSURE.FRONT, U_CLOSURE.NONE
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Center Front: Cut 2", sBodyText)
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                Select Case udtStyle.BClosure
                                    Case B_CLOSURE.TIES2, B_CLOSURE.CENTER_BACK, B_CLOSURE.BACK_OPEN, B_CLOSURE.SIDE_ZIPPER, B_CLOSURE.FULL
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Center Back: Cut 2", sBodyText)
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                        End Select

                    ' Pleated and Handkerchief yoke skirts get the same single line, with no
                    ' closure check.
                    Case "Pleated"
                        AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & ": Cut 4 or " & "Cut 2 on fold", sBodyText)

                    Case "Handkerchief"
                        AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & ": Cut 4 or " & "Cut 2 on fold", sBodyText)
                End Select

            ' Slinky and Circle use fixed counts that ignore closures and train.
            Case "Slinky"
                AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)

            Case "Circle"
                AppendBulletItemArrow("blue", "Skirt: Cut 2", sBodyText)

            Case "Gored"
                ' Uses the same gore counts as the yoked gored case, but here the backs also
                ' follow the skirt-train rule. NumGores outside 1 and 2 lists no pieces for this
                ' style.
                Select Case udtStyle.NumGores
                    Case 1
                        Select Case udtStyle.UClosure
                            Case U_CLOSURE.FRONT, U_CLOSURE.NONE
                                AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                        End Select
                        AppendBulletItemArrow("blue", "Skirt Side Front: Cut 2", sBodyText)

                        Select Case udtStyle.BClosure
                            Case B_CLOSURE.TIES2, B_CLOSURE.CENTER_BACK, B_CLOSURE.BACK_OPEN, B_CLOSURE.SIDE_ZIPPER, B_CLOSURE.FULL
                                AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                            Case Else
                                If udtStyle.TrainStyle = TRAIN_STYLE.SKIRT_TRAIN Then
                                    AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                                End If
                        End Select
                        AppendBulletItemArrow("blue", "Skirt Side Back: Cut 2", sBodyText)

                    Case 2
                        Select Case udtStyle.UClosure
                            Case U_CLOSURE.FRONT, U_CLOSURE.NONE
                                AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                        End Select
                        AppendBulletItemArrow("blue", "Skirt Center Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Skirt Side Front: Cut 2", sBodyText)

                        Select Case udtStyle.BClosure
                            Case B_CLOSURE.TIES2, B_CLOSURE.CENTER_BACK, B_CLOSURE.BACK_OPEN, B_CLOSURE.SIDE_ZIPPER, B_CLOSURE.FULL
                                AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                            Case Else
                                If udtStyle.TrainStyle = TRAIN_STYLE.SKIRT_TRAIN Then
                                    AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                                End If
                        End Select
                        AppendBulletItemArrow("blue", "Skirt Center Back: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Skirt Side Back: Cut 2", sBodyText)
                End Select

            ' Knife Pleats and Handkerchief have fixed single lines with no closure or train
            ' checks.
            Case "Knife Pleats"
                AppendBulletItemArrow("blue", "Skirt: Cut 4 or Cut 2 on fold", sBodyText)

            Case "Handkerchief"
                AppendBulletItemArrow("blue", "Skirt: Cut 2", sBodyText)
            ' The yoke and the first two tiers are listed for any NumTiers value; only tiers 3 and
            ' 4 depend on it.
            Case "Tiered"
                AppendBulletItemArrow("blue", "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Yoke Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Tier 1 Front: Cut 2", sBodyText)

                AppendBulletItemArrow("blue", "Skirt Tier 1 Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Tier 2 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Tier 2 Back: Cut 2", sBodyText)
                ' Tier 3 is added for 4 or 5 tiers and tier 4 only for 5, so NumTiers 5 lists
                ' tiers 1 to 4 and NumTiers 4 lists tiers 1 to 3. Values above 5 add no further
                ' tiers.
                If udtStyle.NumTiers = 4 Or udtStyle.NumTiers = 5 Then
                    AppendBulletItemArrow("blue", "Skirt Tier 3 Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Skirt Tier 3 Back: Cut 2", sBodyText)
                End If
                If udtStyle.NumTiers = 5 Then
                    AppendBulletItemArrow("blue", "Skirt Tier 4 Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Skirt Tier 4 Back: Cut 2", sBodyText)
                End If

            ' Asymmetrical lists separate left and right fronts, a godet and yoke facings, all at
            ' fixed counts with no closure or train checks.
            Case "Asymmetrical"
                AppendBulletItemArrow("blue", "Left Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Right Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 and Cut 1 for Facing", sBodyText)

                AppendBulletItemArrow("blue", "Godet: Cut 1", sBodyText)

                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Back: Cut 2 and Cut 2 for Facing", sBodyText)

            Case "Flounced"

                ' Front and back counts here are fixed and do not follow the closure rules.
                AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)

                ' The flounce count comes from NumTiers. A plain "Flounce" cuts NumTiers pieces.
                ' The shaped variants cut (NumTiers + 2) * 2, so NumTiers 3 gives 10. Any other
                ' SkirtFlounce value adds no flounce line.
                Select Case udtStyleText.SkirtFlounce
                    Case "Flounce"
                        AppendBulletItemArrow("blue", "Flounce: Cut " & udtStyle.NumTiers, sBodyText)
                    Case "Gathered", "Pleated", "Handkerchief", "Petal"
                        AppendBulletItemArrow("blue", "Flounce: Cut " & (udtStyle.NumTiers + 2) * 2, sBodyText)
                End Select

            ' Draped uses fixed counts for front, back and right back, regardless of closures.
            Case "Draped"
                AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Right Back: Cut 2", sBodyText)

            ' Wrap skirt: the front is always cut 2, and the back follows the shared closure and
            ' skirt-train rule.
            Case "Wrap"
                AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)

                Select Case udtStyle.BClosure
                    Case B_CLOSURE.TIES2, B_CLOSURE.CENTER_BACK, B_CLOSURE.BACK_OPEN, B_CLOSURE.SIDE_ZIPPER, B_CLOSURE.FULL
                        AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        If udtStyle.TrainStyle = TRAIN_STYLE.SKIRT_TRAIN Then
                            AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                        Else
                            AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                        End If
                End Select

            ' Eight Panel always lists 8 panels and 8 facings.
            Case "Eight Panel"
                AppendBulletItemArrow("blue", "Skirt: Cut 8", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Facing: Cut 8", sBodyText)

            ' Chevron multiplies the skirt pieces by NumTiers. The yoke front is always on fold
            ' here, whatever UClosure holds.
            Case "Chevron"
                AppendBulletItemArrow("blue", "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Skirt Front: Cut " & udtStyle.NumTiers & " on fold", sBodyText)

                ' With a split back closure the back count drops "on fold". NumTiers 3 with
                ' SIDE_ZIPPER gives "Cut 3" for the skirt back; any other closure gives "Cut 3 on
                ' fold".
                Select Case udtStyle.BClosure
                    Case B_CLOSURE.TIES2, B_CLOSURE.CENTER_BACK, B_CLOSURE.BACK_OPEN, B_CLOSURE.SIDE_ZIPPER, B_CLOSURE.FULL
                        AppendBulletItemArrow("blue", "Skirt Yoke Back: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Skirt Skirt Backt: Cut " & udtStyle.NumTiers, sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Skirt Yoke Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemArrow("blue", "Skirt Skirt Back: Cut " & udtStyle.NumTiers & " on fold", sBodyText)
                End Select
        End Select

        ' Kept apart from the main Select so that Inset Hem, which has no case there, still gets
        ' its panel line.
        Select Case udtStyleText.LStyle
                ' For Inset Hem Options (6)
            Case "Inset Hem"
                ' InsetPleats 1 cuts two panels, 2 cuts one, and any other value adds nothing.
                Select Case udtStyle.InsetPleats

                    ' --------------------------------------------------------------------------------
                    ' Single
                    ' --------------------------------------------------------------------------------
                    Case 1
                        AppendBulletItemArrow("blue", "Skirt Inset Panel: Cut 2", sBodyText)

                        ' --------------------------------------------------------------------------------
                        ' Half
                        ' --------------------------------------------------------------------------------
                    Case 2
                        AppendBulletItemArrow("blue", "Skirt Inset Panel: Cut 1", sBodyText)
                End Select
        End Select

        '=================================================================
        ' GOWN TRAIN INFO
        '=================================================================
        If udtStyle.TrainStyle = TRAIN_STYLE.GOWN_TRAIN Then

            ' For 108in wide flat lining fabric
            AppendBulletItemArrow("blue", " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)

            ' The train, lining and template lines are added whenever the train is a gown train,
            ' after the style pieces and for any LStyle, including unmatched ones. A skirt train
            ' only changes the back counts above.
            AppendBulletItemArrow("blue", " Template: Cut 1 from grosgrain", sBodyText)

        End If
        ' Closes the list opened by SetBulletListCounter; it also runs when no items were
        ' appended.
        CreateBulletList(sBodyText)
    End Sub
#End Region

End Module
