''' <summary>
''' Builds the sleeve part of a sewing guide sheet by appending steps to a caller-supplied text
''' string. SleeveGuideSheet is the entry point. It sends three sleeve styles to their own routines,
''' then handles sleeve treatments, some of which end the section early. After that come cap
''' markings, the placket, and finally SewSleeves. SewSleeves writes any flat-sleeve hem work, one
''' numbered step for the chosen sleeve style, and the pictures, then picks hem or cuff steps. Each
''' step raises the global giStepCounter and follows the same order: divider, title, list opened,
''' items, list closed, picture. The module-level title and image-name fields are scratch values
''' that are overwritten right before each use.
''' </summary>
Module modGSSleeves
    ''' <summary>
    ''' Scratch title shared by every step in this module. Each method sets it just before
    ''' InsertStepTitle, so no method depends on a value left behind by another.
    ''' </summary>
    Dim sStepTitle As String = ""
    ''' <summary>
    ''' Scratch path for single-picture placements. It is reassigned before each
    ''' PlaceImageWithCaptionAbove call.
    ''' </summary>
    Dim sImageName As String = ""
    ''' <summary>
    ''' Used together with sImageName2 only for the two-picture ease and set-in layout in
    ''' SetInSleevePics.
    ''' </summary>
    Dim sImageName1 As String = ""
    Dim sImageName2 As String = ""
    Dim sImageName3 As String = ""

    ''' <summary>
    ''' Every list opened in this module (numbered or bullet) gets this same span value, so all
    ''' sleeve steps share one layout width.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    '*************************************************************************************
    ' FIRST SECTION: SLEEVE CONSTRUCTION SEWING INSTRUCTIONS
    '******************************************************************************
    Friend Sub SewSleeves(ByRef sBodyText As String)
        ' The detachable path replaces everything else in this method. It writes the convertible
        ' sleeve, then hem or cuff steps, and exits. So no hem facing or godet work, style title,
        ' ease note, style steps or pictures are written for it.
        If udtStyle.SleeveDetachable = True Then
            ' Sew sleeve seam first so sleeve can be attached to body without second sleeve on arm
            SewConvertibleSleeve(sBodyText)
            ' Only a cuff code of exactly zero gets hem-shape steps. Any other value, negative
            ' ones included, goes to SewSleeveCuffs.
            If udtStyle.SleeveCuff = 0 Then
                SewSleeveHemShape(sBodyText)
            Else
                SewSleeveCuffs(sBodyText)
            End If
            Exit Sub
        End If
        '   Sew sleeve hem  treatment first
        Select Case udtStyle.SleeveHemShape
            ' Hem shapes 5, 6 and 8 (facing) and 7 (godets) are written before the sleeve is
            ' assembled. Their steps are done on the flat sleeve. The hem selection at the end
            ' skips shapes 5 to 8, so these hems are never written twice.
            Case 5, 6, 8
                SewSleeveHemFacing(sBodyText)
            Case 7
                SleeveHemShapeGodet(sBodyText)
        End Select

        ' One step number covers the whole sleeve-style block, however many list items it ends up
        ' holding.
        giStepCounter += 1
        ' The title comes from the style's display text. A style text X gives the title "X
        ' Sleeve".
        sStepTitle = udtStyleText.SleeveStyle & " Sleeve"
        'insert a divider to designate start of sleeve stitching
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' The ease-distribution note is left out for styles 1, 12, 13, 27, 28, 39 and 42. Every
        ' other code gets it, including codes that have no construction case below.
        Select Case udtStyle.SleeveStyle
            Case 1, 12, 13, 27, 28, 39, 42
                'do nothing for these styles
            Case Else
                InsertNote("You MAY need to move the shoulder notch on the sleeve forward or backward slightly to get the best distribution of ease.  It is perfectly fine to do so and will not affect the fit of your garment.", sBodyText)
        End Select

        ' The doll notes come after the title and ease note but before the numbered list opens, so
        ' they are not numbered with the steps.
        If gbSmallPatterns = True Then
            ' special case for creating small sizes of 'resize pattern' in this program ....
            DollsConstructionNotes("Sleeves", sBodyText)
        End If
        ' Opens the numbered list that the style cases fill; CreateNumberedList closes it after
        ' the Select. A style with no case here, such as 27 or 38, still opens and closes the list
        ' but adds no items to it.
        SetListCounter(True, sColSpan, sBodyText)
        Select Case udtStyle.SleeveStyle
            ' Style 0 is the only case that finishes the armhole alone, with a single item and no
            ' cap or underarm steps.
            Case 0 'turn-of-the-cap sleeves 
                AppendListItem("Clean finish the armholes or apply bias binding or decorative serging.", sBodyText)
            Case 5 ' kimono Sleeve
                ' The kimono order is: ease basting, underarm seam, then the hem, all before the
                ' cap is set in. The hem is finished while the sleeve is still a tube. Style 5 is
                ' in the no-hem list at the end, so no later hem step follows.
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)
                AppendListItem("Finish raw edge of sleeve hem as desired.", sBodyText)
                AppendListItem("Turn sleeve hem to inside of sleeve along foldline and press.", sBodyText)
                AppendListItem("Stitch permanently in place using appropriate technique.", sBodyText)
                SewSmoothSleeveCap(sBodyText)

            Case 26 'LAYERED SLEEVE STYLE
                ' baste ease at sleeve cap adjust for hemline (if not final hemline)

                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
               & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                ' With a cuff, the hemline is gathered too so it can be eased to the cuff. Without
                ' one (code 0), the hem is finished here instead. Style 26 is in the no-hem list
                ' at the end, so either way no second hem or cuff step is added.
                If udtStyle.SleeveCuff > 0 Then
                    AppendListItem("Baste two rows of ease stitches along the sleeve hemline between the seam allowances.  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                End If
                SewSleeveUnderarmSeam(sBodyText)
                If udtStyle.SleeveCuff = 0 Then
                    AppendListItem("Finish raw edge of sleeve hem as desired.", sBodyText)
                    AppendListItem("Turn sleeve hem to inside of sleeve along foldline and press.", sBodyText)
                    AppendListItem("Stitch permanently in place using appropriate technique.", sBodyText)
                End If
                SewSmoothSleeveCap(sBodyText)


            ' The facing is stitched along the bottom edge before the underarm seam, so that seam
            ' runs through facing and sleeve together. For this reason the underarm seam is
            ' written inline rather than through SewSleeveUnderarmSeam.
            Case 7 ' Facing Sleeve
                AppendListItem("With RIGHT sides together, stitch sleeve facings to sleeve along the bottom edge.", sBodyText)
                AppendListItem("Trim and clip the seam.", sBodyText)
                AppendListItem("Open the facing out and, with RIGHT sides together, stitch and trim the the underarm seams.", sBodyText)
                AppendListItem("Apply any desired seam finish and press the underarm seam.", sBodyText)
                AppendListItem("Turn the facing to the inside matching the facing sleeve cap with the fashion fabric sleeve cap.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
               & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSmoothSleeveCap(sBodyText)

            ' The placket closure is finished and basted at the hem before the underarm seam.
            ' After that seam the center opening can no longer lie flat.
            Case 44 ' hoodie sleeves
                AppendListItem("Press under the seam allowance on each center seam.", sBodyText)
                AppendListItem("Fold under each placket along the foldline and stitch.", sBodyText)
                AppendListItem("Overlap the front sleeve over the back sleeve.", sBodyText)
                AppendListItem("Baste the center placket at the hemline.", sBodyText)
                AppendListItem("Stitch buttonholes and attach buttons or attach snaps or other closures as desired.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)

            ' Circle styles 12 and 13 write no underarm seam step. They are also in the no-hem
            ' list at the end, so "Hem the sleeve as desired" is their only hem instruction.
            Case 12, 13 'circle sleeves with wide circle neck only 12 with cuff
                SewCircleSleeveCap(sBodyText)
                AppendListItem("Hem the sleeve as desired.", sBodyText)

            ' The cowl fold seam is sewn before the ease basting and underarm seam, because the
            ' shoulder marks it matches lie on the flat sleeve.
            Case 10 'cowl sleeves
                AppendListItem("With RIGHT sides together, fold the sleeve in half matching the two shoulder marks.", sBodyText)
                AppendListItem("Stitch along the cowl seam line from the fold to the shoulder notch and back stitch.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)
            ' The cap darts are stitched first so that the ease basting between the markings runs
            ' across an already shaped cap.
            Case 3 'dart sleeve(down end of sleeve)
                AppendListItem("Stitch the darts at the sleeve cap and press to one side.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)

            ' Style 9 writes the vertical seam only when the treatment text is not one of the two
            ' dart-seam treatments.
            Case 9 'one piece sleeve with dart opening
                '   VERTICAL DART-STANDARD construction(sleeve treatment does not affect sleeve shape or instructions)
                Select Case udtStyleText.SleeveTreatment
                    ' Intentionally empty. For these two treatments, SleeveGuideSheet has already
                    ' written SewSleeveTrtBackInsets earlier in the same output, so no
                    ' vertical-seam items are added here.
                    Case "Dart Seam Flounce", "Dart Seam Ruffle"
                    Case Else
                        AppendListItem("With RIGHT sides together, stitch sleeve back to sleeve front along the vertical seam.", sBodyText)
                        AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                End Select
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)

            ' Only two items and no cap or underarm routine. Style 40 is not in the no-hem list at
            ' the end, so hem or cuff steps still follow according to the hem shape.
            Case 40 ' draped back sleeve

                AppendListItem("With WRONG sides together, fold the draped sleeve in half lengthwise along the marked foldline and press.", sBodyText)
                AppendListItem("Pin one short end of the sleeve to the lower front armhole and the other short end to the lower back armhole and stitch.", sBodyText)


            ' Style 1 writes armhole facing steps only. It is skipped both for the ease note above
            ' and for the hem selection at the end.
            Case 1 'facings - forward half armhole sleeve
                ' this is the sleeve with extra fabic across the top of the sleeve with darts
                ' and two weight armhole facings


                AppendListItem("Apply interfacing to the WRONG side of the front and back armhole facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the front armhole facing to back armhole facing at the shoulder seams and sideseam.", sBodyText)
                AppendListItem("Finish the seam allowances, if desired, and press.", sBodyText)
                AppendListItem("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
                AppendListItem("With RIGHT sides together, pin and stitch the armhole facing to the garment matching the shoulder seams and sideseams.", sBodyText)
                AppendListItem("Trim and grade the facing seam allowance keeping the garment seam wider than the facing seam.", sBodyText)
                AppendListItem("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
                AppendListItem("Press the facing to the inside of the garment along the seamline of the facing and tack in place.", sBodyText)

            ' The underarm seam is written inline here rather than through SewSleeveUnderarmSeam,
            ' and it comes after the lower and upper sleeves are joined.
            Case 30 'snap on sleeve
                AppendListItem("With RIGHT sides together, stitch the lower sleeve to upper sleeve.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                   & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the sleeve underarm seam.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                SewSmoothSleeveCap(sBodyText)
            ' Both flanges are formed and basted to the cap before the ease basting, which is why
            ' the next items warn against catching the flange in those stitches.
            Case 29 ' front flanged sleeve cap
                AppendListItem("With WRONG sides together, fold the back side of the sleeve matching the flange lines.", sBodyText)
                AppendListItem("Stitch from the sleeve hemline to the sleeve cap stitching line as shown.", sBodyText)
                AppendListItem("Repeat for the sleeve front.", sBodyText)
                AppendListItem("Open out the top of each flange and with RIGHT sides together, match the flange top seam lines and stitch.", sBodyText)
                AppendListItem("Trim the seam and press open.", sBodyText)
                AppendListItem("Fold the flange with WRONG sides together along the center matching the seam line just sewn.", sBodyText)
                AppendListItem("Match the remaining flange seam to the sleeve cap at the shoulder notch and baste in place.", sBodyText)
                AppendListItem("Baste two rows of ease stitches between the ease stitch markings (small empty circles).  " _
                   & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                AppendListItem("Be careful not to catch the flange in the basting stitches.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)

                SewSmoothSleeveCap(sBodyText)

            ' The center piece is joined to the back (circle marks) and then to the front
            ' (rectangle marks) before any basting, so the cap is basted as one piece.
            Case 34 'two piece sleeve with midsleeve band
                AppendListItem("With RIGHT sides together, stitch sleeve back to the center sleeve matching circle markings.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("With RIGHT sides together, pin and stitch sleeve front to center sleeve matching rectangle markings.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                   & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)

            ' Style 42 writes its own set-in steps, including the second stitching row and
            ' trimming, instead of calling SewSmoothSleeveCap. It is not in the no-hem list, so
            ' hem or cuff steps follow.
            Case 42 'one piece sleeve with binding at sleeve cap 10a
                AppendListItem("Baste two rows of ease stitches along the top of the sleeve.  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                AppendListItem("Pull up the basting stitches to evenly gather the sleeve to the sleeve binding matching the raw edges of one long side of the binding to the top of the sleeve.", sBodyText)
                AppendListItem("Stitch securely and remove the basting stitches.", sBodyText)
                AppendListItem("Trim the seam allowances and press the binding up.", sBodyText)
                AppendListItem("Fold the binding over the seam allowances and stitch to secure.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the underarm seam.", sBodyText)
                AppendListItem("With RIGHT sides together insert the sleeve into the armhole matching the marking symbols and underarm seam to the sideseam.", sBodyText)
                AppendListItem("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
                AppendListItem("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
                AppendListItem("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
            ' Unlike 12 and 13, style 28 writes the underarm seam before the circle cap. Like
            ' them, it is in the no-hem list at the end.
            Case 28 'circle sleeves
                AppendListItem("With RIGHT sides together, stitch the sleeve along underarm seam.", sBodyText)
                AppendListItem("Apply desired seam finish and press the seams.", sBodyText)
                SewCircleSleeveCap(sBodyText)

                AppendListItem("Hem the sleeve as desired.", sBodyText)
            ' Every style that calls SewGatheredSleeveCap here (8, 14, 18, 35, 43) is also in the
            ' gathered-picture list in SetInSleevePics, so the picture matches the set-in method.
            Case 14 'petal sleeve
                '  upper sleeve with flounce 
                AppendListItem("With RIGHT sides together, stitch upper sleeve to lower sleeve.", sBodyText)
                AppendListItem("Apply any desired seam finishes and press the seam allowances down.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the top of the sleeve.  " _
                      & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewGatheredSleeveCap(sBodyText)
            ' The elbow dart is sewn after the upper and lower pieces are joined but before the
            ' underarm seam, which is written inline. Once the sleeve is closed, the dart cannot
            ' be stitched flat.
            Case 35 ' Legging Sleeve gathered lower arm
                AppendListItem("With RIGHT sides together, stitch upper sleeve to lower sleeve, pivoting at the point.", sBodyText)
                ' elbow dart
                AppendListItem("Apply any desired seam finishes and press the seam allowances down.", sBodyText)

                AppendListItem("Baste two rows of ease stitches along the top of the sleeve.  " _
                     & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                AppendListItem("Fold and stitch the elbow dart and press down.", sBodyText)
                AppendListItem("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
                AppendListItem("Stitch the underarm seam along the seam line.", sBodyText)
                AppendListItem("Apply desired seam finish and press the underarm seam flat.", sBodyText)
                SewGatheredSleeveCap(sBodyText)
            ' Style 19 adds no ease basting item of its own before the underarm seam and the
            ' smooth cap set-in.
            Case 19 'LANTERN (continue for all possible inserts)
                AppendListItem("With right sides together, pin and stitch the longer edge of lantern lower sleeve to bottom of lantern upper sleeve.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)

            Case 18 'gathered sleeve
                AppendListItem("Baste two rows of ease stitches along the top of the sleeve.  " _
                      & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)
                SewGatheredSleeveCap(sBodyText)
            Case 47 'paneled sleeve
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)


                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)
            Case 52 '2 part face sleeve
                AppendListItem("With RIGHT SIDES together, stitch section 1 to section 2.", sBodyText)
                AppendListItem("With RIGHT SIDES together, stitch section 3 to section 4.", sBodyText)
                AppendListItem("With RIGHT SIDES together, stitch section 1/2 to section 3/4.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)


            ' Style 39 writes its own set-in steps after finishing the top edge. It is excluded
            ' from the ease note above, but it still reaches the hem selection at the end.
            Case 39 'bell sleeve art
                AppendListItem("Clean finish or bind the top seam line of the sleeve or line the sleeve, as desired.", sBodyText)

                AppendListItem("With RIGHT sides together, stitch the underarm seam.", sBodyText)
                AppendListItem("With RIGHT sides together insert the sleeve into the armhole matching the marking symbols and underarm seam to the sideseam.", sBodyText)
                AppendListItem("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
                AppendListItem("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
                AppendListItem("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)

            Case 17 '2 PIECE SLEEVE
                AppendListItem("With RIGHT sides together, sew back sleeve to front sleeve along the vertical seam line, matching marking symbols.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)

            ' Style 4 ends with the basting step; no set-in routine is called for it. It is also
            ' in the no-hem list, so nothing else follows in this method for it.
            Case 4 'Horizontal Dart
                AppendListItem("With RIGHT sides together, stitch right and left sleeve facings to right and left sleeves along the bottom edge.", sBodyText)
                AppendListItem("Trim and clip the seams.", sBodyText)
                AppendListItem("Open the facings out and, with RIGHT sides together, match, pin, and stitch the right and left underarm seams. Trim the underarm seam.", sBodyText)
                AppendListItem("Apply any desired seam finish and press the underarm seam.", sBodyText)
                AppendListItem("Turn the facing to the inside matching the facing sleeve cap with the fashion fabric sleeve cap.", sBodyText)
                AppendListItem("Place the FRONT sleeve section over the BACK sleeve section matching shoulder notches and sleeve caps.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)


            ' The pleat is folded and basted at both the cap and the hem first, so that the ease
            ' basting and underarm seam hold it in place.
            Case 11 'pleat sleeve
                AppendListItem("From the RIGHT side of the fabric, fold and press each outside pleat line to match the center pleat line.", sBodyText)
                AppendListItem("Baste the pleat along the sleeve cap at shoulder and across the hemline to hold it in place.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)

            Case 8 'sleeve with pleats
                AppendListItem("Baste two rows of ease stitches along the top of the sleeve.  " _
                      & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)
                SewGatheredSleeveCap(sBodyText)

            ' Style 43 shares the gathered cap path with 8 and 18, but it is in the no-hem list at
            ' the end, so no hem or cuff steps follow it here.
            Case 43 'gathered sleeve and drawstring.
                ' basting stitches both sides
                ' both gathered ease allowance
                AppendListItem("Baste two rows of ease stitches along the top of the sleeve.  " _
                                  & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewGatheredSleeveCap(sBodyText)
            ' The first basting item is what the later "pull the basting stitches" item gathers to
            ' fit the center panel. The cap is basted again after the three sections are joined,
            ' before the underarm seam.
            Case 41 '3-part sleeve lower flowing
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                AppendListItem("Pin the center section to the front and back sleeve sections matching the sleeve cap and hemline.", sBodyText)
                AppendListItem("Pull the basting stitches on both sides to evenly gather the center panel to match the front and back sections and pin.", sBodyText)
                AppendListItem("Stitch the center section to the front and back sections.", sBodyText)
                AppendListItem("Apply any desired seam finish and press the seam allowances in toward the center section.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)
            ' Style 25 gathers the sleeve straight into the armhole and binds it, with no cap
            ' routine. It is in the no-hem list at the end.
            Case 25 'lord nelson - stitch and turn
                AppendListItem("With WRONG sides together fold the ruffle along foldline matching sleeve cap center marks and press.", sBodyText)
                AppendListItem("Baste two rows of ease stitches between the front and back armhole markings.  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                AppendListItem("With RIGHT sides together, baste the sleeve along the armhole seam matching the sleeve markings and pulling up the basting stitches to gather.", sBodyText)

                AppendListItem("With RIGHT sides together, stitch the armhole binding along the armhole seam.", sBodyText)
                AppendListItem("Trim the seam and clip the curves.", sBodyText)
                AppendListItem("Turn the binding to the inside and press.", sBodyText)
                AppendListItem("Stitch to secure the binding in place.", sBodyText)

            Case 2 'Square Topped
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                   & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)

            Case 46 ' two piece with stepped cap

                AppendListItem("With RIGHT sides together, stitch sleeve back to sleeve front along the vertical seam.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                   & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)

            ' The shirred section is gathered and joined before the cap basting. No
            ' SewSleeveUnderarmSeam call follows, only the smooth cap set-in.
            Case 15 'shirred sleeve
                AppendListItem("Stitch basting stitches on each side of the shirred section.", sBodyText)
                AppendListItem("With RIGHT sides together, fold the sleeve in half.", sBodyText)
                AppendListItem("Pull up threads to gather the sleeve edge to match the marking symbols.", sBodyText)
                AppendListItem("Stitch the shirred section to the flat sleeve section.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                   & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSmoothSleeveCap(sBodyText)
            Case 36 'slashed sleeve
                AppendListItem("Stitch reinforcement stitches on each side of each circle marking, as shown and clip just to the stitching.", sBodyText)
                AppendListItem("Clean finish the seam allowances between the circle markings, as desired.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch sleeve back to sleeve front above and below the circle markings as shown.", sBodyText)
                AppendListItem("Apply any desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                    & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)
            ' The cuff code decides how far the vertical seam runs. With cuff 2, the seam stops at
            ' the circles and the part below is finished as the cuff opening. With cuff 0, the
            ' full seam is stitched.
            Case 6 'sleeve Opening
                '   NO DART construction 
                If udtStyle.SleeveCuff > 0 Then
                    AppendListItem("With RIGHT sides together, stitch sleeve back to sleeve front along the vertical seam to the circle markings.", sBodyText)
                    AppendListItem("Clean finish the seam allowances below the circle markings to create the sleeve cuff opening.", sBodyText)
                Else
                    AppendListItem("With RIGHT sides together, stitch sleeve back to sleeve front along the vertical seam.", sBodyText)
                End If
                AppendListItem("Apply any desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                   & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)
            ' Styles 31 and 37 both finish the armhole with binding and no cap routine, and both
            ' are in the no-hem list at the end.
            Case 31 'snap on sleeve
                AppendListItem("With RIGHT sides together, stitch sleeve facing to sleeve along the bottom edge.", sBodyText)
                AppendListItem("Trim and clip the seam and apply desired seam finish.", sBodyText)
                AppendListItem("Turn the facing to the inside matching the facing sleeve cap with the fashion fabric sleeve cap.", sBodyText)
                AppendListItem("With RIGHT sides together, baste the sleeve along the armhole seam matching the sleeve markings.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the armhole binding along the armhole seam.", sBodyText)
                AppendListItem("Trim the seam and clip the curves.", sBodyText)
                AppendListItem("Turn the binding to the inside and press.", sBodyText)
                AppendListItem("Stitch to secure the binding in place.", sBodyText)
            Case 37 ' sleeve binding
                AppendListItem("Fold sleeve WRONG sides together along foldline, matching sleeve cap center marks and press.", sBodyText)
                AppendListItem("With RIGHT sides together, baste the sleeve along the armhole seam matching the sleeve markings.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the armhole binding along the armhole seam.", sBodyText)
                AppendListItem("Trim the seam and clip the curves.", sBodyText)
                AppendListItem("Turn the binding to the inside and press.", sBodyText)
                AppendListItem("Stitch to secure the binding in place.", sBodyText)

            ' The vent is folded and interfaced before the pieces are joined. The hem is written
            ' here, after the set-in, because style 16 is in the no-hem list at the end.
            Case 16 'vented sleeve
                AppendListItem("Fold and press the front and back hemlines and vent as shown..", sBodyText)
                AppendListItem("Apply interfacing to the hem allowance and vent of the upper and under sleeves.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the under sleeve to upper sleeve matching the circle markings and vents.", sBodyText)
                AppendListItem("Stitch the seam pivoting and the vent as shown.", sBodyText)
                AppendListItem("Clip the corner at the vent as shown.", sBodyText)
                AppendListItem("Apply desired seam finish and press the seam.", sBodyText)
                AppendListItem("With RIGHT sides together, pin and stitch the undersleeve to the upper sleeve matching the rectangle markings.", sBodyText)
                AppendListItem("Apply desired seam finish and press the seam.", sBodyText)
                SewSmoothSleeveCap(sBodyText)
                ' Only a lining code of exactly 2 reduces the hem to pressing. Any other value
                ' gets both the raw-edge finish and the stitched hem.
                If udtStyle.Lining = 2 Then
                    AppendListItem("Press under hem allowance.", sBodyText)
                Else
                    AppendListItem("Finish raw edge of hemline.", sBodyText)
                    AppendListItem("Press under hem allowance and stitch to secure", sBodyText)
                End If

            Case 32 'cap/underarm 
                ' BANDED UNDERARM SERMENT
                AppendListItem("With RIGHT sides together, pin and stitch sleeve back to sleeve front matching the marking symbols.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                   & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)
            ' The back and midsleeve are joined first, then that assembly is joined to the front,
            ' so the cap is basted across all three pieces at once.
            Case 33 'midsleeve hsppes
                AppendListItem("With RIGHT sides together, pin and stitch sleeve back to midsleeve, matching marking symbols. ", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("With RIGHT sides together, pin and stitch sleeve back/midsleeve assembly to sleeve front matching the marking symbols.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
                   & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)

                SewSleeveUnderarmSeam(sBodyText)
                SewSmoothSleeveCap(sBodyText)

        End Select
        ' Closes the numbered list opened before the Select. The pictures are placed only after
        ' the list is complete and only when gbPrintImages is set.
        CreateNumberedList(sBodyText)
        If gbPrintImages = True Then
            SetInSleevePics(sBodyText)
        End If

        ' NEED ALL AND JUST THE 1-PIECE SLEEVE WITH NO DRESS CUFF OR CUP) & NOT SLEEVE OPENING
        Select Case udtStyle.SleeveStyle
            ' These styles get no hem or cuff steps from this method. Some of them (4, 5, 16, 26)
            ' already wrote their hem inside their construction case above.
            Case 1, 4, 5, 7, 12, 13, 16, 25, 26, 27, 28, 31, 37, 38, 43, 45, 50, 51
                'do NOTHING if sleeve doesn not need hem 
            Case Else
                ' The hem shape and cuff code together decide what follows. For example, hem shape
                ' 2 with cuff 0 gives hem-shape steps, and with cuff 3 gives cuff steps. A
                ' negative cuff code writes neither.
                Select Case udtStyle.SleeveHemShape
                    Case 2 'fold-back facings
                        If udtStyle.SleeveCuff = 0 Then
                            SewSleeveHemShape(sBodyText)
                        End If
                        If udtStyle.SleeveCuff > 0 Then
                            SewSleeveCuffs(sBodyText)
                        End If
                    ' Wide hems 3 and 4 always get hem-shape steps, and also cuff steps when the
                    ' cuff code is positive. For example, hem 3 with cuff 2 writes both, hem
                    ' first.
                    Case 3, 4 'wide hem
                        SewSleeveHemShape(sBodyText)
                        If udtStyle.SleeveCuff > 0 Then
                            SewSleeveCuffs(sBodyText)
                        End If
                    Case 5, 6, 7, 8 'circle, facing 
                        '   with facing already applied - do not sew hem shape
                    Case Else
                        If udtStyle.SleeveCuff = 0 Then
                            SewSleeveHemShape(sBodyText)
                        End If
                        If udtStyle.SleeveCuff > 0 Then
                            SewSleeveCuffs(sBodyText)
                        End If
                End Select
        End Select
    End Sub
    '   THIRD SECTION' SLEEVES  -  SLEEVE Guide Sheet
    '*****************************************************************
    Friend Sub SleeveGuideSheet(ByRef sBodyText As String)
        ' Styles 45, 51 and 50 replace the whole guide with their own routine and exit. They get
        ' no treatments, markings, placket or SewSleeves output from here.
        Select Case udtStyle.SleeveStyle
            Case 45
                SewCapeSleeve(sBodyText)
                Exit Sub
            Case 51
                SewShoulderCapeletSleeve(sBodyText)
                Exit Sub
            Case 50
                SewCrescentSleeve(sBodyText)
                Exit Sub
        End Select
        '   SLEEVE TREATMENTS
        '******************************************************************
        Select Case udtStyleText.SleeveTreatment
            ' These treatments write their steps and then fall through to markings, placket and
            ' construction. The treatment is matched on its stored text rather than a numeric
            ' code, so these strings must equal the text held in udtStyleText.SleeveTreatment.
            Case "Back Flounce Inset", "Back Ruffle Inset", "Back Wing Inset", "Dart Seam Flounce", "Dart Seam Ruffle"


                SewSleeveTrtBackInsets(sBodyText)

            Case "Chevron"
                SewSleeveTrtChevron(sBodyText)

            Case "Diamond Inset", "Teardrop Inset"

                SewSleeveTrtDiamondInsets(sBodyText)

            Case "Inset Gathers", "Inset Pleats"

                SewSleeveTrtFrontInsets(sBodyText)

            Case "Pointed", "Rounded", "Stepped"

                SewSleeveTrtPointed(sBodyText)

            ' "Tie Opening", the band treatments, "Flared Slit" and "Low Puff" exit after their
            ' own steps. For these, no markings, placket or SewSleeves output is produced here.
            Case "Tie Opening"

                SewSleeveTrtTieOpening(sBodyText)
                Exit Sub

            Case "Band with Flounce", "Band with Ruffle"

                SewSleeveTrtBands(sBodyText)
                Exit Sub

            Case "Flared Slit"

                SewSleeveTrtFlaredSlit(sBodyText)
                Exit Sub

            Case "Low Puff"

                SewSleeveTrtLowPuff(sBodyText)
                Exit Sub
        End Select
        '   SLEEVECAP MARKINGS
        ' *****************************************************************
        If gbShirtSleeve = False Then 'shirt sleeve has no cap
            ' Sleeve markings are written only when gbShirtSleeve is False.
            SleeveMarkings(sBodyText)
        End If
        '   SLEEVE PLACKET
        '********************************************************
        Select Case udtStyle.SleeveCuff
            ' A listed cuff code suppresses the placket even when SleevePlacket is set. For
            ' example, cuff 3 with placket 1 gives no placket, while cuff 0 with placket 1 does
            ' write one.
            Case 3, 5, 6, 7, 8, 9, 10, 11, 15, 16, 18, 20, 21, 22, 25
                '      no cuffs but cuff opening by other methods or no cuff at all
            Case Else
                ' Outside the listed codes, a placket is written when either code is positive.
                ' Cuff 0 with placket 0 writes nothing.
                If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
                    SewSleevePlacket(sBodyText)
                End If
        End Select
        '   SLEEVE CONSTRUCTION  
        '   ******************************************************************
        SewSleeves(sBodyText)
    End Sub
    ''' <summary>
    ''' Writes no text. It places only a divider and the set-in cap picture, and sBodyText is
    ''' received but left unchanged.
    ''' </summary>
    Friend Sub SetInSleeveTreatments(ByRef sBodyText As String)
        InsertImageDivider()
        ' The subfolder path is joined directly onto udtImagePath.GuideSheets, so that value must
        ' already end with a path separator.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' One step on the sleeve cap markings, written ahead of the sleeve construction.
    ''' </summary>
    Friend Sub SleeveMarkings(ByRef sBodyText As String)
        ' Markings take their own step number ahead of every construction step, because
        ' SleeveGuideSheet calls this before SewSleeves.
        giStepCounter += 1
        sStepTitle = "Sleeve Markings"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' These notes use the bullet-list pair SetBulletListCounter and CreateBulletList rather
        ' than the numbered list, so the items carry colored arrows instead of step numbers.
        SetBulletListCounter(sColSpan, sBodyText)
        ' Each arrow color names a marking type that later steps refer to: rectangle for the
        ' front, circle for the back, notch for the shoulder, small circles for the ease ends.
        AppendBulletItemArrow("blue", "Transfer all sleeve markings to the WRONG side of the fabric before removing the pattern.", sBodyText)
        AppendBulletItemArrow("red", "The rectangle marks the FRONT of the sleeve and matches the rectangle on the front armhole.", sBodyText)
        AppendBulletItemArrow("green", "The circle marks the BACK of the sleeve and matches the circle on the back armhole.", sBodyText)
        AppendBulletItemArrow("gold", "The shoulder notch at the top of the sleeve cap matches the shoulder seam.", sBodyText)
        AppendBulletItemArrow("gray", "The small empty circles mark the ends of the ease stitching.", sBodyText)
        CreateBulletList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveMarkings.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Places pictures only. Gathered and circle sleeves get their own cap picture; every other
    ''' sleeve gets the ease and set-in pictures side by side.
    ''' </summary>
    Friend Sub SetInSleevePics(ByRef sBodyText As String)
        ' The style lists here match the styles that call SewGatheredSleeveCap (8, 14, 18, 35, 43)
        ' or SewCircleSleeveCap (12, 13, 28) in SewSleeves. Styles that set in no cap there, such
        ' as 1 or 37, still fall to the default pair.
        Select Case udtStyle.SleeveStyle
            Case 8, 14, 18, 35, 43
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapGathered.png"
                PlaceImageWithCaptionAbove(sImageName, "")
            Case 12, 13, 28
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapCircle.png"
                PlaceImageWithCaptionAbove(sImageName, "")
            Case Else
                sImageName1 = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
                sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                ' Both captions are empty, so the two pictures are placed without caption text.
                PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
        End Select
    End Sub
    ''' <summary>
    ''' The cuff picture is named by the cuff code, for example cuff 4 gives "SLEEVES\CUFFS\Cuff4.png".
    ''' </summary>
    Friend Sub SleeveCuffPics(ByRef sBodyText As String)
        ' The cuff code is converted to text without padding. For example, cuff 12 gives
        ' "SLEEVES\CUFFS\Cuff12.png", and cuff 0 would give "Cuff0.png".
        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\Cuff" & CStr(udtStyle.SleeveCuff) & ".png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Hem shape 7: the godets go into the sleeve while it is still flat, ahead of the sleeve
    ''' construction.
    ''' </summary>
    Friend Sub SleeveHemShapeGodet(ByRef sBodyText As String)
        ' SewSleeves calls this for hem shape 7 before the sleeve-style step, so the godet step
        ' always gets the lower step number.
        giStepCounter += 1
        sStepTitle = "Sew Sleeve Godets"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The slash point is reinforced before cutting so the godet can be stitched right up to
        ' the point without the slash spreading past it.
        AppendListItem("Reinforce the point of each godet slash with small stitches along the marked lines and slash to the point.", sBodyText)
        AppendListItem("With RIGHT sides together, pin one side of the godet to one side of the slash and stitch from the hemline to the point.", sBodyText)
        AppendListItem("Stitch the other side of the godet from the point to the hemline.", sBodyText)
        AppendListItem("Press the seam allowances toward the sleeve.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\HEMS\SleeveGodets.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Cuff 21: the sleeve hem is bound instead of cuffed.
    ''' </summary>
    Friend Sub BoundSleeveHem(ByRef sBodyText As String)
        ' Cuff code 21 is in SleeveGuideSheet's no-placket list, so this binding step is not
        ' preceded by a placket step.
        giStepCounter += 1
        sStepTitle = "Bind Sleeve Hem"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The binding is first closed into a ring to fit the hem. Its seam is then matched to the
        ' underarm seam, so the two seams line up at the bottom of the sleeve.
        AppendListItem("With RIGHT sides together, stitch the short ends of the binding together to fit the sleeve hem.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the binding to the sleeve hem matching the binding seam to the underarm seam and stitch.", sBodyText)
        AppendListItem("Trim the seam allowances and press the binding away from the sleeve.", sBodyText)
        ' The binding is first stitched to the right side, then folded over the seam allowances
        ' and slip stitched inside, so no machine stitching shows on the outside.
        AppendListItem("Fold the binding over the seam allowances to the inside, turn under the raw edge and slip stitch over the seam.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\BoundSleeveHem.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
End Module
