' Builds the sleeve part of a women's cut-count list from the current style's numeric codes and
' display text in modStructures, and appends bullet lines to the caller's text. A single piece
' count, nSelector, is chosen first from the sleeve style and the "One Shoulder" body style. The
' cuff, placket and treatment lines that follow reuse that count. Sleeve piece lines come first,
' then cuff, placket and treatment lines, all appended after SetBulletListCounter and before the
' single closing CreateBulletList call.
Partial Module modGSWomenNumToCut
   ' String constants
   ''' <summary>
   ''' Appends the cut-count bullet lines for sleeve, cuff, placket and sleeve treatment to
   ''' sBodyText, which is passed ByRef so the lines build up in the caller's text.
   ''' </summary>
   Friend Sub GetSleevesNumToCut(ByRef sBodyText As String)
      ' Piece count shared by all later lines: 1 for a lone one-shoulder sleeve, 4 for styles 4,
      ' 7, 31 and 43 on other bodies, otherwise 2.
      Dim nSelector As Integer

      ' Sleeve section
      If (modStructures.udtStyle.SleeveStyle = 1 And modGlobals.gbComboFacing) Then
         ' Sleeve style 1 (the armhole facing pieces) combined with gbComboFacing leaves out the
         ' whole section, cuff and treatment included, and no list is started or closed.
         Exit Sub
      End If

      ' If turned off or if making sleeved, print any information
      If (modStructures.udtStyle.SleeveStyle > 0 Or modStructures.udtStyle.SleeveCuff > 0) Then
         ' *** HOW MANY PIECES? ***
         If (modStructures.udtStyleText.UStyle = "One Shoulder") Then
            ' On a One Shoulder body the count drops to 1, except style 4, which keeps 2.
            If (modStructures.udtStyle.SleeveStyle = 4) Then
               nSelector = 2
            Else
               nSelector = 1
            End If
         Else
            ' For example, style 31 on a regular body gives 4, while style 6 gives 2, so its lines
            ' read "Front Sleeve: Cut 2".
            Select Case modStructures.udtStyle.SleeveStyle
               Case 4, 7, 31, 43
                  nSelector = 4
               Case Else
                  nSelector = 2
            End Select
         End If

         ' *** Output... ***
         Select Case modStructures.udtStyle.SleeveStyle
            'NEWSLEEVESTYLE - replicate this case for each of your new sleeve styles
            Case 22, 23, 27
               ' Styles 22, 23 and 27 list no sleeve pieces; the list counter is set only when a
               ' cuff value is present.
               If modStructures.udtStyle.SleeveCuff > 0 Then SetBulletListCounter(sColSpan, sBodyText)

            Case Else
               ' Every other style sets the list counter before any of its piece lines are
               ' appended.
               SetBulletListCounter(sColSpan, sBodyText)

               'NEWSLEEVESTYLE - complete this case statement for new sleeve styles if they're custom vs. for 1u1b graded sleeves
               Select Case modStructures.udtStyle.SleeveStyle
                  Case 52
                     ' Style 52 is cut as four panels, upper and lower, front and back, each
                     ' prefixed with the style's display name and cut nSelector times.
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Upper Front Sleeve: Cut " & CStr(nSelector), sBodyText)
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Lower Front Sleeve: Cut " & CStr(nSelector), sBodyText)
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Upper Back Sleeve: Cut " & CStr(nSelector), sBodyText)
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Lower Back Sleeve: Cut " & CStr(nSelector), sBodyText)

                  ' Styles 38, 45, 1, 42, 37 and 25 print fixed counts that do not use nSelector,
                  ' so a One Shoulder body does not change them.
                  Case 38
                     AppendBulletItemArrow("green", "Armhole Binding: Cut 2 on bias", sBodyText)

                  Case 45
                     AppendBulletItemArrow("green", "Cape Sleeve: Cut 2 on fold", sBodyText)

                  Case 1
                     AppendBulletItemArrow("green", "Armhole Facing Front: Cut 2; Cut 2 interfacing", sBodyText)
                     AppendBulletItemArrow("green", "Armhole Facing Back: Cut 2; Cut 2 interfacing", sBodyText)

                  Case 42
                     AppendBulletItemArrow("green", "Full Off Shoulder Sleeve: Cut 2", sBodyText)
                     AppendBulletItemArrow("green", "Sleeve Binding: Cut 2", sBodyText)

                  Case 37
                     AppendBulletItemArrow("green", "Short Flange Sleeve: Cut 2", sBodyText)
                     AppendBulletItemArrow("green", "Armhole Binding: Cut 2", sBodyText)

                  Case 25
                     AppendBulletItemArrow("green", "Ruffle Sleeve: Cut 2", sBodyText)
                     AppendBulletItemArrow("green", "Armhole Binding: Cut 2", sBodyText)

                  Case 7, 31
                     ' This count is fixed at 4 rather than taken from nSelector.
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Sleeve: Cut 4", sBodyText)

                  Case 46 'Shaped Two Piece
                     AppendBulletItemArrow("green", "Shaped Two Piece Left Sleeve: Cut " & CStr(nSelector), sBodyText)
                     AppendBulletItemArrow("green", "Shaped Two Piece Right Sleeve: Cut " & CStr(nSelector), sBodyText)

                  ' The two-piece style lists upper and under pieces at nSelector. Its lining
                  ' lines, like those of the other multi-piece cases below, appear only when
                  ' Lining is 2 and always say Cut 2.
                  Case 16 'Two Piece
                     AppendBulletItemArrow("green", "Two Piece Upper Sleeve: Cut " & CStr(nSelector), sBodyText)
                     AppendBulletItemArrow("green", "Two Piece Under Sleeve: Cut " & CStr(nSelector), sBodyText)

                     ' *** Any lining? ***
                     If (modStructures.udtStyle.Lining = 2) Then AppendBulletItemArrow("green", "Upper Sleeve: Cut 2 in lining", sBodyText)
                     If (modStructures.udtStyle.Lining = 2) Then AppendBulletItemArrow("green", "Under Sleeve: Cut 2 in lining", sBodyText)

                  ' Styles 33 and 34 use three panels (front, mid and back), each named with the
                  ' style's display text.
                  Case 33, 34
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Front Sleeve: Cut " & CStr(nSelector), sBodyText)
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Mid Sleeve: Cut " & CStr(nSelector), sBodyText)
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Back Sleeve: Cut " & CStr(nSelector), sBodyText)

                     ' *** Any lining? ***
                     If (modStructures.udtStyle.Lining = 2) Then AppendBulletItemArrow("green", "Front Sleeve: Cut 2 in lining", sBodyText)
                     If (modStructures.udtStyle.Lining = 2) Then AppendBulletItemArrow("green", "Mid Sleeve: Cut 2 in lining", sBodyText)
                     If (modStructures.udtStyle.Lining = 2) Then AppendBulletItemArrow("green", "Back Sleeve: Cut 2 in lining", sBodyText)

                  Case 4, 6, 9, 17, 32
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Front Sleeve: Cut " & CStr(nSelector), sBodyText)
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Back Sleeve: Cut " & CStr(nSelector), sBodyText)

                     ' *** Any lining? ***
                     If (modStructures.udtStyle.Lining = 2) Then AppendBulletItemArrow("green", "Front Sleeve: Cut 2 in lining", sBodyText)
                     If (modStructures.udtStyle.Lining = 2) Then AppendBulletItemArrow("green", "Back Sleeve: Cut 2 in lining", sBodyText)

                  ' Styles 14, 19, 30 and 35 split into upper and lower pieces.
                  Case 14, 19, 30, 35
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Upper Sleeve: Cut " & CStr(nSelector), sBodyText)
                     AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveStyle & " Lower Sleeve: Cut " & CStr(nSelector), sBodyText)

                     ' *** Any lining? ***
                     If (modStructures.udtStyle.Lining = 2) Then AppendBulletItemArrow("green", "Upper Sleeve: Cut 2 in lining", sBodyText)
                     If (modStructures.udtStyle.Lining = 2) Then AppendBulletItemArrow("green", "Lower Sleeve: Cut 2 in lining", sBodyText)

                  Case 21  'raglan
                     ' RaglanStyle 1 or 3 gives one raglan piece and 2 gives front and back
                     ' pieces. Any other value appends no raglan line, although the list was
                     ' already started.
                     Select Case modStructures.udtStyle.RaglanStyle
                        Case 1, 3
                           AppendBulletItemArrow("green", "Raglan Sleeve: Cut " & CStr(nSelector), sBodyText)
                        Case 2
                           AppendBulletItemArrow("green", "Raglan Sleeve Front: Cut " & CStr(nSelector), sBodyText)
                           AppendBulletItemArrow("green", "Raglan Sleeve Back: Cut " & CStr(nSelector), sBodyText)
                     End Select

                  Case Else
                     ' In the default case, the lining line repeats nSelector instead of a fixed
                     ' 2. For example, style 43 on a regular body gives "Cut 4 in lining".
                     AppendBulletItemArrow("green", (modStructures.udtStyleText.SleeveStyle & " Sleeve: Cut ") & nSelector, sBodyText)
                     If (modStructures.udtStyle.Lining = 2) Then AppendBulletItemArrow("green", (modStructures.udtStyleText.SleeveStyle & " Sleeve: Cut ") & CStr(nSelector) & " in lining", sBodyText)
               End Select
         End Select

         ' SLEEVE CUFF
         If (modStructures.udtStyle.SleeveCuff > 0) Then
            ' Cuffs can print even when SleeveStyle is 0, because the outer test also accepts a
            ' cuff alone. nSelector is then 2, or 1 on a One Shoulder body. The first group of
            ' codes adds facing and interfacing at the same count, the second group lists the cuff
            ' only, and code 7 or any unlisted code appends nothing.
            Select Case modStructures.udtStyle.SleeveCuff
               Case 1, 2, 4, 9, 11, 12, 13, 14, 15, 19, 22
                  AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveCuff & " Sleeve Cuff: Cut " & CStr(nSelector) & "; Sleeve Cuff Facing: Cut " & CStr(nSelector) & "; Cut " & CStr(nSelector) & " interfacing", sBodyText)
               Case 3, 5, 6, 8, 10, 16, 17, 18
                  AppendBulletItemArrow("green", modStructures.udtStyleText.SleeveCuff & " Sleeve Cuff: Cut " & CStr(nSelector), sBodyText)
               Case 7
               Case Else
            End Select
         End If

         ' SLEEVE PLACKET
         If (modStructures.udtStyle.SleevePlacket > 0) Then AppendBulletItemArrow("green", modStructures.udtStyleText.SleevePlacket & " Sleeve Placket: Cut " & CStr(nSelector), sBodyText)

         'SLEEVE TREATMENT
         Select Case modStructures.udtStyleText.SleeveTreatment
            ' Treatments are matched by their display text, not a code, so the spelling must match
            ' exactly. Unmatched text appends nothing.
            Case "Back Flounce Inset", "Back Ruffle Inset", "Inset Gathers", "Inset Pleats", "Dart Seam Flounce", "Dart Seam Ruffle"
               AppendBulletItemArrow("green", " Inset: Cut " & CStr(nSelector), sBodyText)
            Case "Back Wing Inset"
               ' Back Wing Inset doubles the count: nSelector 2 gives "Inset: Cut 4", and 1 on a
               ' One Shoulder body gives 2.
               AppendBulletItemArrow("green", " Inset: Cut " & CStr(nSelector * 2), sBodyText)
            Case "Band with Flounce"
               AppendBulletItemArrow("green", " Lower Sleeve: Cut " & CStr(nSelector), sBodyText)
               AppendBulletItemArrow("green", " Flounce: Cut " & CStr(nSelector), sBodyText)
            Case "Band with Ruffle"
               AppendBulletItemArrow("green", " Lower Sleeve: Cut " & CStr(nSelector), sBodyText)
               AppendBulletItemArrow("green", " Ruffle: Cut " & CStr(nSelector), sBodyText)
            Case "Chevron"
               ' Chevron gives a single line covering all five sections at nSelector.
               AppendBulletItemArrow("green", "Sections 1 - 5  Cut " & CStr(nSelector), sBodyText)
            Case "Diamond Inset", "Teardrop Inset"
               AppendBulletItemArrow("green", " Lower Sleeve: Cut " & CStr(nSelector), sBodyText)
               AppendBulletItemArrow("green", " Inset: Cut " & CStr(nSelector), sBodyText)
            Case "Flared Slit", "Pointed", "Rounded", "Stepped"
               AppendBulletItemArrow("green", " Lower Sleeve: Cut " & CStr(nSelector), sBodyText)
            Case "Low Puff"
               AppendBulletItemArrow("green", " Lower Sleeve: Cut " & CStr(nSelector), sBodyText)
               AppendBulletItemArrow("green", " Band: Cut " & CStr(nSelector), sBodyText)
            Case "Tie Opening"
               AppendBulletItemArrow("green", " Tie: Cut " & CStr(nSelector), sBodyText)
         End Select

         ' The list is closed once, after the sleeve, cuff, placket and treatment lines have all
         ' been appended.
         CreateBulletList(sBodyText)
      End If
   End Sub
End Module
