' Builds the women's "number to cut" instructions for jacket and jumpsuit patterns by appending
' one blue arrow bullet per pattern piece to a body text string passed ByRef. Each procedure
' brackets its items between SetBulletListCounter and CreateBulletList. Pieces are picked from the
' style name in udtStyleText and from the numeric codes in udtStyle. The jacket and jumpsuit
' routines then pass the same string to the sleeve, collar, pocket and hemline routines, so the
' call order fixes the order of the lists in the output. The jumpsuit routine inserts the pants
' list first, but only when ULength is nonzero.
Partial Module modGSWomenNumToCut

    ''' <summary>
    ''' Named capes, wraps and coats get fixed piece lists. Peplum and every unlisted style work out
    ''' front and back pieces from neckline, dart, closure and lining codes. A second match then
    ''' adds hood, slit facing or shrug lining pieces, and the four shared detail routines append
    ''' their own output last.
    ''' </summary>
    Friend Sub GetPMBJacketsNumToCut(ByRef sBodyText As String)

        ' Every bullet in this routine is appended between this call and the CreateBulletList call
        ' below, so any new piece must be added inside that span to land in this list.
        SetBulletListCounter(sColSpan, sBodyText)

        ' Style names are matched exactly as written. A name not listed here, such as Hoodie, Cape
        ' or Shrug, falls to Case Else and gets its bodice pieces from the numeric codes.
        Select Case udtStyleText.UStyle

            Case "Layered Cape"
                AppendBulletItemArrow("blue", "Cape Layer 1: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Cape Layer 2: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Cape Layer 3: Cut 1 on fold in fashion fabric; cut 1 on fold in lining", sBodyText)
                AppendBulletItemArrow("blue", "Collar: Cut 2 on fold in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Neck Bow: Cut 1 on fold in fashion fabric or complimentary ribbon", sBodyText)

            Case "Deco Cape"
                AppendBulletItemArrow("blue", "Cape Layer 1: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Cape Layer 2: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Neck Bow: Cut 1 on fold in fashion fabric or complimentary ribbon", sBodyText)

            Case "Pleated Capelet"
                AppendBulletItemArrow("blue", "Capelet: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bands 1, 2, 3, 4, 5 and Neck: Cut 1 each on BIAS fold in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Neck Bow: Cut 2 on fold in fashion fabric or cut from ribbon, if desired.", sBodyText)

            Case "Petal Capelet"
                AppendBulletItemArrow("blue", "Capelet: Cut 4 layers on fold in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Facing: Cut 1 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Neck Binding: Cut 1 on bias in fashion fabric or complimentary trim", sBodyText)

            Case "Evening Cloak"
                AppendBulletItemArrow("blue", "Cloak Front/Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Neck Binding: Cut 1 on bias in fashion fabric or complimentary trim", sBodyText)

            Case "Crossover Wrap"
                AppendBulletItemArrow("blue", "Wrap Front: Cut 2 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Wrap Back: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Optional Collar: Cut 1 on fold in fashion fabric", sBodyText)

            ' Hooded Wrap also matches the second style Select, so its list ends with a Hood entry
            ' after Front and Back.
            Case "Scarf Wrap", "Hooded Wrap"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)

            Case "Bolero"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Lining Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Lining Back: Cut 1 on fold", sBodyText)

            Case "Yoked Swing"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
                ' Only Lining = 2 adds lining pieces; any other value leaves the list at the three
                ' shell pieces.
                If udtStyle.Lining = 2 Then
                    AppendBulletItemArrow("blue", "Lining Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Lining Back: Cut 2", sBodyText)
                End If

            Case "Panel"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                If udtStyle.Lining = 2 Then
                    AppendBulletItemArrow("blue", "Lining Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Lining Side Panel: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Lining Back: Cut 2", sBodyText)
                End If

            Case "Jeans"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Center Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Front Yoke: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back Yoke: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Waistband: Cut 1", sBodyText)

            Case "Trench Coat"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                ' Back closure codes 1, 2, 3, 4 and 100 give a two-piece back, and any other code
                ' cuts the back on the fold. For example, BClosure 3 gives "Back: Cut 2" and
                ' BClosure 0 gives "Back: Cut 1 on fold".
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 100
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                End Select
                AppendBulletItemArrow("blue", "Epaulettes: Cut 4", sBodyText)
                AppendBulletItemArrow("blue", "Belt: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Belt Loops: Cut 2", sBodyText)
                ' Sleeve straps are listed only when SleeveCuff is 0; any cuff code leaves them
                ' out.
                If udtStyle.SleeveCuff = 0 Then AppendBulletItemArrow("blue", "Sleeve Straps: Cut 2", sBodyText)
                If udtStyle.Lining = 2 Then
                    AppendBulletItemArrow("blue", "Lining Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Lining Side Panel: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Lining Back: Cut 2", sBodyText)
                End If

            ' The front, side panel, back and back dart logic here repeats the Case Else branch
            ' line for line, then adds peplum and belt pieces, so a change to either copy has to
            ' be made in both.
            Case "Peplum"
                ' The front is decided in order: neckline first, then dart code 7, then closure.
                ' For example, FNeckline 12 with FDarts 7 gives "Front: Cut 2". FNeckline 12 with
                ' FDarts 3 and UClosure 5 gives "Front: Cut 1 on fold". A lining front is listed
                ' only on the innermost closure branch, not on the neckline or dart branches.
                Select Case udtStyle.FNeckline
                    Case 20, 21
                        AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                    Case 9, 10, 15, 18, 29, 38, 42, 43, 46, 47, 52, 55, 59
                        AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 7
                                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                            Case Else
                                Select Case udtStyle.UClosure
                                    Case 0, 5
                                        AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                                        If udtStyle.Lining = 2 Then AppendBulletItemArrow("blue", "Lining Front: Cut 2", sBodyText)
                                End Select
                        End Select
                End Select

                ' Extra front panels depend only on FDarts, apart from the front choice above.
                ' Codes 8, 9 and 12 add a side front, 10 adds a side panel, 13 adds both a center
                ' panel and a side front, and any other code adds nothing.
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Case 10
                        AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                    Case 13
                        AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                End Select

                ' The back also checks neckline first and closure second. Neckline 44 adds a Knot
                ' piece to a two-piece back. For example, BNeckline 10 with BClosure 100 gives
                ' "Back: Cut 2". BNeckline 10 with BClosure 0 gives "Back: Cut 1 on fold", plus a
                ' lining back when Lining is 2.
                Select Case udtStyle.BNeckline
                    Case 44
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Knot: Cut 2", sBodyText)
                    Case 7, 8, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36, 40, 45, 46, 62
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case 1, 2, 3, 4, 100
                                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                                If udtStyle.Lining = 2 Then AppendBulletItemArrow("blue", "Lining Back: Cut 2", sBodyText)
                        End Select
                End Select

                ' BDarts 5, 6 or 7 add one side back piece. BDarts 8 adds a back center panel and
                ' a side back. Other codes add nothing.
                Select Case udtStyle.BDarts
                    Case 5, 6, 7
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case 8
                        AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select

                ' For Circle, Knife Pleats and Handkerchief the label is built from UStyle, which
                ' is always "Peplum" in this branch, so the item reads "Peplum: Cut 2". Every
                ' other peplum style is listed as separate front and back pieces.
                Select Case udtStyleText.PeplumStyle
                    Case "Circle", "Knife Pleats", "Handkerchief"
                        AppendBulletItemArrow("blue", udtStyleText.UStyle & ": Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Peplum Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Peplum Back: Cut 1 on fold", sBodyText)
                End Select

                ' The two belt flags are tested separately, so a style can list a front belt, a
                ' back belt, both or neither.
                If udtStyle.BeltedFront Then AppendBulletItemArrow("blue", "Belt Front: Cut 2", sBodyText)
                If udtStyle.BeltedBack Then AppendBulletItemArrow("blue", "Belt Back: Cut 1 on fold", sBodyText)

            ' Every unlisted style name reaches this branch. It gives the same front, panel and
            ' back pieces as Peplum but has no peplum or belt items.
            Case Else
                Select Case udtStyle.FNeckline
                    Case 20, 21
                        AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                    Case 9, 10, 15, 18, 29, 38, 42, 43, 46, 47, 52, 55, 59
                        AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 7
                                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                            Case Else
                                Select Case udtStyle.UClosure
                                    Case 0, 5
                                        AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                                        If udtStyle.Lining = 2 Then AppendBulletItemArrow("blue", "Lining Front: Cut 2", sBodyText)
                                End Select
                        End Select
                End Select

                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Case 10
                        AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                    Case 13
                        AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.BNeckline
                    Case 44
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Knot: Cut 2", sBodyText)
                    Case 7, 8, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36, 40, 45, 46, 62
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case 1, 2, 3, 4, 100
                                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                                If udtStyle.Lining = 2 Then AppendBulletItemArrow("blue", "Lining Back: Cut 2", sBodyText)
                        End Select
                End Select

                Select Case udtStyle.BDarts
                    Case 5, 6, 7
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case 8
                        AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select

        End Select

        ' This match runs after whichever branch above was taken. It only adds pieces, so Hooded
        ' Wrap gets Front, Back and Hood, and Hoodie, Cape or Shrug get their extras on top of the
        ' code-derived bodice.
        Select Case udtStyleText.UStyle
            Case "Hoodie", "Hooded Wrap"
                AppendBulletItemArrow("blue", "Hood: Cut 2", sBodyText)
            Case "Cape"
                AppendBulletItemArrow("blue", "Slit Facing: Cut 2", sBodyText)
            Case "Shrug"
                AppendBulletItemArrow("blue", "Lining Front: Cut 2, if desired", sBodyText)
                AppendBulletItemArrow("blue", "Lining Back: Cut 2, if desired", sBodyText)
        End Select

        ' The list is finished here, before the detail routines append their own content to the
        ' same string.
        CreateBulletList(sBodyText)

        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)

    End Sub

    ''' <summary>
    ''' Lists the bodice pieces by style and adds straps or ties for some styles. When ULength is
    ''' nonzero it appends a separate pants list, then the same sleeve, collar, pocket and hemline
    ''' output as jackets.
    ''' </summary>
    Friend Sub GetPMBJumpsuitsNumToCut(ByRef sBodyText As String)

        SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "One Shoulder"
                AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1", sBodyText)
            ' The Asian style uses a single front with an upper front overlay and a two-piece
            ' back. It skips the dart and midriff checks.
            Case "Asian"
                AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Upper Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
            ' Unlike jackets, the default jumpsuit front and back are always cut in two, whatever
            ' the neckline, closure or lining codes are.
            Case Else
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Case 10
                        AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                    Case 13
                        AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Select Case udtStyle.BDarts
                    Case 5, 6, 7
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case 8
                        AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select
                ' ULength 2 adds midriff pieces. The same field also gates the pants list further
                ' down, so ULength 2 gives both midriff pieces and pants, while ULength 0 gives
                ' neither.
                Select Case udtStyle.ULength
                    Case 2
                        AppendBulletItemArrow("blue", "Midriff Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Midriff Back: Cut 2", sBodyText)
                End Select
        End Select

        Select Case udtStyleText.UStyle
            ' Straps and ties are added after the bodice pieces, inside the same list. Styles not
            ' named here, including One Shoulder and Asian, get neither.
            Case "Sundress", "Strapped", "Strapless", "Overalls"
                AppendBulletItemArrow("blue", "Straps: Cut 4", sBodyText)
            Case "Halter"
                AppendBulletItemArrow("blue", "Ties: Cut 4", sBodyText)
        End Select

        CreateBulletList(sBodyText)

        ' The pants list is placed before the sleeve and other detail lists, and it is skipped
        ' when ULength is 0.
        If udtStyle.ULength <> 0 Then GetPMBJumpsuitPantsNumToCut(sBodyText)
        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)

    End Sub

    ''' <summary>
    ''' Emits the jumpsuit's lower-half pieces as a list of their own, bracketed by its own counter
    ''' and CreateBulletList calls, so it can be called apart from the bodice list.
    ''' </summary>
    Friend Sub GetPMBJumpsuitPantsNumToCut(ByRef sBodyText As String)

        SetBulletListCounter(sColSpan, sBodyText)

        ' A Princess lower style adds side front and side back pieces, giving four pants entries.
        ' Every other LStyle, including an unmatched name, lists only front and back.
        Select Case udtStyleText.LStyle
            Case "Princess"
                AppendBulletItemArrow("blue", "Pants Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Pants Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Pants Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Pants Side Back: Cut 2", sBodyText)
            Case Else
                AppendBulletItemArrow("blue", "Pants Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Pants Back: Cut 2", sBodyText)
        End Select

        CreateBulletList(sBodyText)

    End Sub

End Module
