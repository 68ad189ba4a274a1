''' <summary>
''' Builds the neckline, facing, clean-finish and jacket-lining steps of a generated sewing guide
''' sheet. NecklineGuideSheet reads the style globals (udtStyleText, udtStyle, gbComboFacing) and
''' chooses a step writer. Each step writer bumps giStepCounter, inserts a divider and title, and
''' appends labelled numbered lists to the ByRef body text. It then places pictures whose paths join
''' udtImagePath.GuideSheets with folders and file prefixes built from closure, neckline, style and
''' waist abbreviations. The module-level strings are scratch shared by every routine, so each
''' routine sets the fields it reads before building a path.
''' </summary>
Module modGSNecklines

    ''' <summary>
    ''' Picture paths built just before each placement call. sImageName holds single pictures, and
    ''' the numbered three are filled in order for the two- and three-picture placements. Every
    ''' routine assigns them before reading them, so no value is carried from one routine to the
    ''' next.
    ''' </summary>
    Private sImageName As String = ""
    Private sImageName1 As String = ""
    Private sImageName2 As String = ""
    Private sImageName3 As String = ""
    ''' <summary>
    ''' Title of the step being written, passed to InsertStepTitle. Every step writer assigns it
    ''' before that call, and the shawl writer builds it from the neckline's display text.
    ''' </summary>
    Private sStepTitle As String = ""
    ''' <summary>
    ''' Column span passed to every SetListCounter and SetBulletListCounter call in the module, so
    ''' all numbered and bullet lists here use the same span value.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Closure abbreviation used as both folder name and file prefix for front pictures. Each
    ''' routine that builds a path from it refills it from GetGSFrontClosureAbbr first. The classic
    ''' lining writer may overwrite it with a zipper code, and that code stays in place until the
    ''' next refetch.
    ''' </summary>
    Private sFClosure As String = ""
    ''' <summary>
    ''' Back closure abbreviation, refilled from GetGSBackClosureAbbr before the back clean-finish
    ''' picture and the back facing picture use it as folder and prefix.
    ''' </summary>
    Private sBClosure As String = ""
    ''' <summary>
    ''' Front neckline abbreviation. It is joined after the closure prefix in facing picture names
    ''' and placed before "KnitFacing" in knit picture names.
    ''' </summary>
    Private sFNeck As String = ""
    ''' <summary>
    ''' Hem shape lookups stored by the lapel and shawl writers (front) and by the lapel, shawl and
    ''' cowl writers (back).
    ''' </summary>
    Private sFHemShape As String = ""
    Private sBHemShape As String = ""
    ''' <summary>
    ''' Becomes "Hem" when gbGSIsSeamHem is set. The general and knit writers clear it to empty
    ''' first, while the shawl writer only sets it, without clearing it beforehand.
    ''' </summary>
    Private sFacingHem As String = ""
    ''' <summary>
    ''' Front style name chosen in CleanFinishNeckline. It selects which clean-finish picture is
    ''' placed.
    ''' </summary>
    Private sFStyle As String = ""
    '=======================================================================================
    Friend Sub NecklineGuideSheet(ByRef sBodyText As String)

        '===================================================================================
        ' This will try a specialized necklines first
        ' basic garments that don't repeat  - ln 1700
        Select Case udtStyleText.UStyle

            ' Routing runs in a fixed priority: style name first, then the combination-facing
            ' flag, then the front neckline code, then the back neckline code, and finally the
            ' general facing step. Each match writes its step and leaves with Exit Sub, so an
            ' earlier test wins. For example, a Peasant style gets the elastic step even when
            ' gbComboFacing is set.
            Case "Empire Peasant", "Peasant"

                Call NecklineGuideSheetElastic(sBodyText)
                Exit Sub

            ' These strap and shoulder styles, sari blouse variants included, face the neckline
            ' and armholes together, so they take the combination-facing step. The gbComboFacing
            ' test below sends any other style that needs it to the same writer.
            Case "Off Shoulder", "Strapped", "Sundress", "Halter", "Sari Blouse Off Shoulder", "Sari Blouse Halter", "Sari Blouse Sundress"

                Call NecklineGuideSheetCombinationFacings(sBodyText)
                Exit Sub

            ' Ballet is the only style this dispatcher sends to the knit facing, whose facings
            ' join at the side seams rather than the shoulders.
            Case "Ballet"

                Call NecklineGuideSheetGeneralKNIT(sBodyText)
                Exit Sub

        End Select
        '======================================================================
        ' Work your way through the specialized necklines second.
        If gbComboFacing Then

            ' Checked only after the style names, so a style listed above never gets here. Any
            ' other style with the flag set skips the front and back neckline codes entirely.
            NecklineGuideSheetCombinationFacings(sBodyText)

            Exit Sub

        End If

        ' Special necklines first 
        Select Case udtStyle.FNeckline

            ' Front neckline codes are checked next. Code 20 shares the cowl step with back
            ' neckline 8 further down.
            Case 20

                Call NecklineGuideSheetCowls(sBodyText)

                Exit Sub

            ' Code 61 takes the same elastic casing step as the peasant styles.
            Case 61

                NecklineGuideSheetElastic(sBodyText)
                Exit Sub

            ' These front codes use the diamond step only when UClosure is 0 or 5. Any other
            ' closure drops out of this Select without exiting, so the back neckline tests still
            ' run. For example, code 10 with UClosure 2 moves on to the back-neckline checks.
            Case 9,
                 10,
                 18,
                 42,
                 43,
                 46,
                 47,
                 52,
                 55

                Select Case udtStyle.UClosure

                    Case 0, 5

                        Call SewDiamondNeckline(sBodyText)
                        Exit Sub

                End Select

            ' Codes 12, 38, 39 and 57, and code 14 further down, go to the shawl-collar step. That
            ' step adds front darts only for code 12.
            Case 12, 38, 39, 57

                Call NecklineGuideSheetShawl(sBodyText)
                Exit Sub

            ' Code 11 gets the notched-collar lapel step unless CollarStyle is 28, which falls
            ' back to the general facing step. Both branches exit, so the back neckline is never
            ' examined for code 11.
            Case 11

                If udtStyle.CollarStyle <> 28 Then
                    Call NecklineGuideSheetLapels(sBodyText)
                    Exit Sub

                Else

                    Call NecklineGuideSheetGeneral(sBodyText)
                    Exit Sub

                End If

            ' A separate Case, but it leads to the same shawl writer as the group above, so code
            ' 14 gets the shawl title and steps without darts.
            Case 14
                Call NecklineGuideSheetShawl(sBodyText)
                Exit Sub

            ' Code 56 gets the tunic step, in which the facing is turned to the outside and
            ' topstitched.
            Case 56

                Call SewTunicNeckline(sBodyText)

                Exit Sub

        End Select
        '====================================================================
        ' Specialized back necklines last 
        Select Case udtStyle.BNeckline

            ' Back neckline codes are checked last and are reached only when no front case exited.
            ' Back code 8 then gets the cowl step whatever the front code was.
            Case 8

                Call NecklineGuideSheetCowls(sBodyText)

                Exit Sub

            ' Back code 44 ends by writing the knotted step and exiting, whatever the inner front
            ' and closure tests find, because the inner call has no Exit Sub.
            Case 44

                Select Case udtStyle.FNeckline

                    Case 9,
                         10,
                         18,
                         42,
                         43,
                         46,
                         47,
                         52,
                         55

                        Select Case udtStyle.UClosure

                            Case 0, 5

                                Call SewDiamondNeckline(sBodyText)

                        End Select

                End Select

                ' The knotted writer repeats the diamond construction groups and always adds the
                ' knot group, so no back code 44 reaches the general step.
                Call SewKnottedNeckline(sBodyText)
                Exit Sub

            ' For these back codes, the diamond step is used only when the front code is in the
            ' diamond group, UClosure is neither 0 nor 5, and BClosure is 0. Example: front 10,
            ' UClosure 2, back 22, BClosure 0 gives the diamond step. The same settings with
            ' BClosure 1 fall through to the general step.
            Case 7,
                 14,
                 22,
                 23,
                 24,
                 25,
                 26,
                 27,
                 29,
                 30,
                 32,
                 35,
                 36,
                 40,
                 45,
                 46

                Select Case udtStyle.FNeckline

                    Case 9,
                         10,
                         18,
                         42,
                         43,
                         46,
                         47,
                         52,
                         55

                        Select Case udtStyle.UClosure
                            ' Closures 0 and 5 do nothing here. With a diamond front code, those
                            ' closures already produced the diamond step in the front-neckline
                            ' Select and exited.
                            Case 0, 5
                            Case Else

                                Select Case udtStyle.BClosure

                                    Case 0
                                        Call SewDiamondNeckline(sBodyText)
                                        Exit Sub

                                End Select

                        End Select

                End Select

                ' Standard this does it 
                ' Neckline Facing - standars necklines

        End Select

        ' Reached by every combination not claimed above, including listed back codes whose
        ' diamond conditions fail.
        Call NecklineGuideSheetGeneral(sBodyText)

    End Sub
    '================================================================================================
    Friend Sub NecklineGuideSheetGeneral(ByRef sBodyText As String)

        ' Treat as a general step
        sFClosure = GetGSFrontClosureAbbr()
        ' These abbreviations are fetched here, but NecklinePics refetches both closures and the
        ' front neckline before it builds its picture paths.
        sFNeck = GetGSFNeckAbbr()

        ' Cleared before the test, so a "Hem" left by an earlier step writer does not carry into
        ' this one.
        sFacingHem = ""
        If gbGSIsSeamHem Then
            sFacingHem = "Hem"
        End If
        ' Start of step
        sStepTitle = "Sew Neckline and Facing"

        ' Start a new page 
        giStepCounter += 1

        Call InsertImageDivider()

        Call InsertStepTitle(sStepTitle, sBodyText)

        Call InsertNote("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)

        Call InsertBlankRow(sBodyText)

        ' Fronts 25 and 37 are gathered necklines. The garment front gets two basting rows instead
        ' of staystitching, and the facing staystitch line appears only when CollarStyle is 0 or
        ' NeckFinish is 1.
        Select Case udtStyle.FNeckline

            Case 25, 37

            Call InsertStepLabel("Prepare Necklines", sBodyText)
            Call SetListCounter(True, sColSpan, sBodyText)
            Call AppendListItem("Stitch two rows of basting along the front neckline between the marking symbols.", sBodyText)
            Call AppendListItem("Staystitch just inside the seam line along the neck edge of the back neckline.", sBodyText)
            ' Or evaluates both comparisons, and either one alone adds the line. For example,
            ' CollarStyle 3 with NeckFinish 1 still adds the facing staystitch.
            If udtStyle.CollarStyle = 0 Or udtStyle.NeckFinish = 1 Then
                Call AppendListItem("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
            End If
            Call CreateNumberedList(sBodyText)

            Case Else

            Call InsertStepLabel("Staystitch Necklines", sBodyText)
            Call SetListCounter(True, sColSpan, sBodyText)

            ' Front 24 replaces the garment staystitch line with four pleat-folding lines. The
            ' facing staystitch line after this Select is added for every front in this branch.
            Select Case udtStyle.FNeckline

                Case 24
                    Call AppendListItem("Fold the neckline pleats along the center line of each pleat matching the two outside lines.", sBodyText)
                    Call AppendListItem("Stitch each pleat, if desired, along the outside line.", sBodyText)
                    Call AppendListItem("Press each pleat.  Pleats can be pressed toward the center front or shoulder seam, as desired.", sBodyText)
                    Call AppendListItem("Baste the pleats in place along the neckline seam.", sBodyText)

                Case Else

                    Call AppendListItem("Staystitch just inside the seam line along the neck edge of the garment front and back.", sBodyText)

            End Select

            Call AppendListItem("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
            Call CreateNumberedList(sBodyText)


        End Select

        ' Prepare Facing 
        Call InsertStepLabel("Make Facings", sBodyText)

        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)

        Call AppendListItem("With RIGHT SIDES together, stitch the front neck facing to back neck facing at the shoulder seams.", sBodyText)
        Call AppendListItem("Finish the seam allowances, if desired and press.", sBodyText)

        ' Lining value 2 omits the instruction to finish the facings' outer edges. Any other
        ' value, including 0, adds it.
        If udtStyle.Lining <> 2 Then
            Call AppendListItem("Finish the outside raw edges of the front and back facings as desired.", sBodyText)

        End If

        Call CreateNumberedList(sBodyText)

        ' Atach Facing
        Call InsertStepLabel("Attach Facings", sBodyText)

        Call SetListCounter(True, sColSpan, sBodyText)

        ' The attach wording must agree with the preparation group. Fronts 25 and 37, which were
        ' basted, are pinned first and then gathered to fit the facing before stitching.
        Select Case udtStyle.FNeckline

            Case 25, 37

            Call AppendListItem("With RIGHT SIDES together, pin the neckline facing to the garment matching shoulder seams, center front, center, back and matching symbols.", sBodyText)

            Call AppendListItem("Pull the basting stitches to gather the garment neckline to fit the facing neckline and pin and stitch in place.", sBodyText)

            Case Else

            Call AppendListItem("With RIGHT SIDES together, pin and stitch the neckline facing to the garment matching shoulder seams and center front and center back.", sBodyText)

        End Select

        ' Only upper closures 1 and 2 get a facing-hem line. Peplum, Tail Coat and Jeans get none,
        ' and Tie Front and Weskit always get the shaped-hem line. Other styles choose by
        ' HemShape, where 3, 4, 6 and 7 count as shaped. Example: UClosure 2, a style not named
        ' here and HemShape 1 give the stitch-across-and-trim line.
        Select Case udtStyle.UClosure

            Case 1, 2

                Select Case udtStyleText.UStyle

                    Case "Peplum", "Tail Coat", "Jeans"

                    Case "Tie Front", "Weskit"

                        Call AppendListItem("Stitch along the shaped hemline to the sideseam.", sBodyText)

                    Case Else

                        Select Case udtStyle.HemShape

                            Case 3, 4, 6, 7

                                Call AppendListItem("Stitch along the shaped hemline to the sideseam.", sBodyText)

                            Case Else

                                Call AppendListItem("Stitch across the bottom of the front facing along the seam line.  Trim the hem allowance just to facing seam line, as shown.", sBodyText)

                        End Select

                End Select

        End Select

        ' Closes the attach list even when the closure test added nothing, so this group holds one
        ' item (two for fronts 25 and 37) plus any hem line.
        Call CreateNumberedList(sBodyText)

        ' Finish Facings
        Call InsertStepLabel("Finish Facings", sBodyText)

        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        Call AppendListItem("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        Call AppendListItem("Press the facing to the inside of the garment and tack in place.", sBodyText)

        ' These closure checks are independent Ifs, so one garment can collect several lines. For
        ' example, UClosure 3 with BClosure 2 adds both the zipper-tape line and the hook-and-eye
        ' line.
        If udtStyle.UClosure = 3 Or udtStyle.BClosure = 1 Then
            Call AppendListItem("Turn the short ends of the facings to the inside along the zipper tape and stitch to secure.", sBodyText)

        End If

        If udtStyle.BClosure = 4 Then
            Call AppendListItem("Attach buttons and buttonholes, snaps, or hook and loop tape along the back shoulder lines.", sBodyText)

        End If

        If udtStyle.BClosure = 2 Then
            Call AppendListItem("Attach a hook and eye or button and loop to the back neck facing at the center back.", sBodyText)

        End If

        ' Checked after all the closure lines, so when back neckline 28 applies, its eyelet line
        ' is the last item of the finishing list.
        Select Case udtStyle.BNeckline

            Case 28

                ' this is for lacings 
                Call AppendListItem("Attach eyelets or stitch buttonholes for the lacings.", sBodyText)

        End Select

        Call CreateNumberedList(sBodyText)

        ' Styles named here take the single style-named picture. Every other style, including the
        ' general-step fallbacks from the dispatcher, gets the front and back facing pair.
        Select Case udtStyleText.UStyle

            Case "Criss Cross", "One Shoulder", "Tie Front", "Tie Top", "Kaftan One Shoulder", "Sari Blouse One Shoulder"
                Call StyleNecklinePics()
            Case Else
                Call NecklinePics()

        End Select

    End Sub

    '====================================================================================================================
    Friend Sub NecklineGuideSheetGeneralKNIT(ByRef sBodyText As String)

        sFClosure = GetGSFrontClosureAbbr()

        sFacingHem = ""
        If gbGSIsSeamHem Then
            sFacingHem = "Hem"
        End If
        ' Start of step
        sStepTitle = "Sew Neckline and Facing"
        ' Start a new page 
        giStepCounter += 1

        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        Call InsertNote("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)

        Call InsertBlankRow(sBodyText)

        ' Unlike the general writer, the knit writer has no front-neckline variants. It always
        ' staystitches both garment and facing, joins the facings at the side seams, and adds the
        ' edge-finish line without checking Lining.
        Call InsertStepLabel("Staystitch Necklines", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the neck edge of the garment front and back.", sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
        Call CreateNumberedList(sBodyText)

        ' Atach Facing
        Call InsertStepLabel("Make Facings", sBodyText)

        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        Call AppendListItem("With RIGHT SIDES together, stitch the front neck facing to back neck facing at the side seams.", sBodyText)
        Call AppendListItem("Finish the seam allowances, if desired and press.", sBodyText)
        Call AppendListItem("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Attach Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("With RIGHT SIDES together, pin and stitch the neckline facing to the garment matching the neckline edges and center front and center back.", sBodyText)

        ' The same hem rule as the general writer for closures 1 and 2, but decided by HemShape
        ' alone, with no style-name exceptions.
        Select Case udtStyle.UClosure

            Case 1, 2
                Select Case udtStyle.HemShape
                    Case 3, 4, 6, 7
                        Call AppendListItem("Stitch along the shaped hemline to the sideseam.", sBodyText)

                    Case Else
                        Call AppendListItem("Stitch across the bottom of the front facing along the seam line.  Trim the hem allowance just to facing seam line, as shown.", sBodyText)


                End Select

        End Select

        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Finish Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        Call AppendListItem("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        Call AppendListItem("Press the facing to the inside of the garment and tack in place.", sBodyText)

        ' Only the zipper-tape line is conditional here. The shoulder-fastening, hook-and-eye and
        ' lacing lines of the general writer have no counterpart in this writer.
        If udtStyle.UClosure = 3 Or udtStyle.BClosure = 1 Then
            Call AppendListItem("Turn the short ends of the facings to the inside along the zipper tape and stitch to secure.", sBodyText)

        End If
        Call CreateNumberedList(sBodyText)

        ' The knit picture is keyed by the front neckline abbreviation only, with no closure
        ' folder or prefix.
        Call KnitFacingNecklinePics()

    End Sub
    '=========================================================================================================================
    Friend Sub NecklineGuideSheetCowls(ByRef sBodyText As String)

        ' Back closure and back hem shape are looked up first, although the cowl pictures placed
        ' at the end use fixed file names.
        sBClosure = GetGSBackClosureAbbr()
        sBHemShape = GetGSBHemShape()

        sStepTitle = "Sew Neckline and Facing"
        ' Start a new page 
        giStepCounter += 1
        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        Call InsertNote("The neckline facings consist of a cut on facing and a separate facing.  The cut on facing is not usually interfaced as it will change the hang of draped or cowl neckline. ", sBodyText)
        Call InsertNote("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)
        Call InsertBlankRow(sBodyText)

        ' Front 21 adds a shoulder-pleat group first, because the pleats are basted into the
        ' shoulder seam that the third group stitches.
        Select Case udtStyle.FNeckline

            Case 21
                Call InsertStepLabel("Make the Pleats", sBodyText)
                Call SetListCounter(True, sColSpan, sBodyText)
                Call AppendListItem("Fold the shoulder pleats matching the marking symbols.", sBodyText)
                Call AppendListItem("Press each pleat up.", sBodyText)
                Call AppendListItem("Baste the pleats in place along the shoulder seam.", sBodyText)
                Call CreateNumberedList(sBodyText)

        End Select

        ' Only the back gets a separate facing, which is interfaced, stitched and understitched
        ' before the shoulders are joined. The front facing is cut on and is later folded along
        ' its foldline.
        Call InsertStepLabel("Make and Stitch the Back Neck Facing", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Apply interfacing to the WRONG side of the BACK neckline facing. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the neck edge of the BACK bodice and BACK neckline facing stopping at the shoulder seamlines.", sBodyText)
        Call AppendListItem("With RIGHT SIDES together, stitch the back neckline facing to the back neckline.", sBodyText)
        Call AppendListItem("Trim, clip, and finish the seam allowances, as desired, and press.", sBodyText)
        Call AppendListItem("Press both seam allowances toward the back facing and understitch close to the seam line though the back neckline facing and both seam allowances.", sBodyText)
        Call AppendListItem("Finish the outside raw edges of the front and back neckline facings, as desired.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Stitch Shoulder Seams and Finish Facing", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Reinforce the front shoulder seams and clip to the corners of the stitching.", sBodyText)
        Call AppendListItem("With RIGHT sides together, stitch the garment front to the garment back along the shoulder seams.", sBodyText)
        Call AppendListItem("Trim and clip the seams.", sBodyText)
        Call AppendListItem("Press the front facing to the inside along the foldline and tack in place.", sBodyText)

        ' Only BClosure 1 adds the line that tacks the back facing ends to the zipper tape. Other
        ' back closures leave the list at four items.
        Select Case udtStyle.BClosure

            Case 1
                Call AppendListItem("Fold in each end of the back neckline facing at center back, pin and tack to the zipper tape.", sBodyText)

        End Select

        Call CreateNumberedList(sBodyText)
        Call CowlNecklinePics()

    End Sub
    '========================================================================================================
    Friend Sub NecklineGuideSheetLapels(ByRef sBodyText As String)

        sFClosure = GetGSFrontClosureAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()

        sStepTitle = "Lapel Neckline with Notched Collar and Facing"
        ' Start a new page 
        giStepCounter += 1

        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        Call InsertNote("These instructions present a simplified method for constructing a notched collar.  There are no tailoring techniques presented here.  Please consult alternate sources for tailoring methods.", sBodyText)

        Call InsertNote("The lapel neckline and notched collar have many settings that will drastically vary the appearance of the lapel and notched collar.  Your notched collar and lapel may look quite different from the drawings illustrated as a result.  The steps to complete the lapel neckline and notched collar are identical regardless of the outside style lines.  Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)

        Call InsertBlankRow(sBodyText)

        ' The lapel step writes one fixed sequence for every lapel and collar setting. Only Lining
        ' and gbGSStitchFFacingHem add or drop lines.
        Call InsertStepLabel("Staystitch and Make Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the garment front neckline and lapel. Clip to the corner formed by the stitching.", sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the garment back neckline.", sBodyText)
        Call AppendListItem("Apply interfacing to the WRONG side of the front and back neckline facings and the under collars. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        Call AppendListItem("With RIGHT SIDES together, pin and stitch the front neck facing to the back neck facing at the shoulder seams.", sBodyText)
        Call AppendListItem("Finish the seam allowances, if desired and press.", sBodyText)

        If udtStyle.Lining <> 2 Then
            Call AppendListItem("Finish the outside raw edges of the front and back facings as desired.", sBodyText)

        End If

        Call AppendListItem("Stay stitch just inside the neck seam line of the front and back neckline facings and the garment front and back.", sBodyText)
        Call AppendListItem("Clip to the staystitching at the circle marking on the lapel.", sBodyText)
        Call CreateNumberedList(sBodyText)

        ' The under collar goes on the garment and the upper collar on the facing before the two
        ' are joined. This is why the next group pins the facing to the garment matching the
        ' collar sections.
        Call InsertStepLabel("Attach Collars", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("With RIGHT SIDES together, stitch the UNDER collar to the garment neckline.", sBodyText)
        Call AppendListItem("With RIGHT SIDES together, stitch the UPPER collar to the facing neckline.", sBodyText)
        Call AppendListItem("Trim and grade the seam allowances and press the seams open.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Attach Facing", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("With RIGHT SIDES together, pin the neckline facing to the garment matching shoulder seams, center front and center back, and collar sections.", sBodyText)
        Call AppendListItem("Stitch the facing to the garment.", sBodyText)
        ' Whether the front facing is stitched across its hem end is decided here by
        ' gbGSStitchFFacingHem, not by UClosure and HemShape as in the general writer.
        If gbGSStitchFFacingHem Then
            Call AppendListItem("Stitch across the bottom of the front facing along the seam line.  Trim the hem allowance as shown.", sBodyText)

        End If
        Call AppendListItem("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        Call AppendListItem("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        Call AppendListItem("Press the facing to the inside of the garment.", sBodyText)
        Call AppendListItem("Press the collar and lapel along the roll line.", sBodyText)
        Call AppendListItem("Slip stitch the back neck facing to the back neck of the garment.", sBodyText)

        ' lapel rolls are fussy to drape so loops removed it
        Call CreateNumberedList(sBodyText)

        Call LapelNeckPics()

    End Sub
    '========================================================================================================
    Friend Sub NecklineGuideSheetShawl(ByRef sBodyText As String)

        sFClosure = GetGSFrontClosureAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()
        If gbGSIsSeamHem Then
            sFacingHem = "Hem"
        End If
        ' Start of step
        sStepTitle = udtStyleText.FNeckline & " Collar and Facing"
        ' Start a new page 
        giStepCounter += 1

        ' The title comes from the front neckline's display text, so each shawl-group code gets
        ' its own heading. For example, a display text of "Shawl" gives "Shawl Collar and Facing".
        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        Call InsertNote("The back neck facing is optional.  To eliminate the back neck facing, stitch the front facing along the back neckline turning under the raw edges.", sBodyText)

        Call InsertBlankRow(sBodyText)

        ' The garment front carries its own center back seam, stitched before the shoulder and
        ' back neckline seams join it to the back.
        Call InsertStepLabel("Stitch Center Back and Shoulder Seams", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the front shoulder seams. Clip to the corner formed by the stitching.", sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the back neckline.", sBodyText)
        ' Only front 12 has darts. The same test repeats in the facing group, so the garment and
        ' facing stay matched.
        If udtStyle.FNeckline = 12 Then
            Call AppendListItem("Stitch the darts in the garment front near the neck edge. Press the darts toward the center. ", sBodyText)

        End If
        Call AppendListItem("With RIGHT sides together, stitch the center back seam on the garment front.", sBodyText)
        Call AppendListItem("With RIGHT sides together, stitch the front to the back along the shoulders seams and back neckline clipping curves as needed.", sBodyText)
        Call AppendListItem("Appy desired seam finish and press seams toward neckline.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Make the Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        Call AppendListItem("Staystitch just inside the seam line at the back neck edge and shoulder of the front facing. Clip to the corners formed by stitching.", sBodyText)
        Call AppendListItem("Stitch the center back seam on the front neckline facing.", sBodyText)
        Call AppendListItem("Apply desired seam finish and press the seam open.", sBodyText)
        If udtStyle.FNeckline = 12 Then
            Call AppendListItem("Stitch the darts in the facing front near the neck edge. Press the darts toward the center. ", sBodyText)

        End If
        Call AppendListItem("With RIGHT SIDES together, pin and stitch the facing front neck to the facing back neck at the shoulder seams and along the back neckline clipping curves as needed.", sBodyText)
        Call AppendListItem("Finish the seam allowances, if desired, and press the seams toward the neckline.", sBodyText)

        If udtStyle.Lining <> 2 Then
            Call AppendListItem("Finish the outside raw edges of the front and back facings as desired.", sBodyText)

        End If

        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Attach the Facing", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("With RIGHT SIDES together, pin and stitch the neckline facing to the garment along the center front seams and neckline.", sBodyText)
        If gbGSStitchFFacingHem Then
            Call AppendListItem("Stitch across the bottom of the front facing along the seam line.  Trim the hem allowance as shown.", sBodyText)
        End If
        Call AppendListItem("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        Call AppendListItem("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        Call AppendListItem("Press the facing to the inside of the garment.", sBodyText)
        ' The back neck facing is only basted to the garment, consistent with the opening note
        ' that it can be left out.
        Call AppendListItem("Lift up the back neck facing and baste to the back neck seamline on the garment.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call NecklinePics()

    End Sub
    '===============================================================================================================================================================
    Friend Sub NecklineGuideSheetCombinationFacings(ByRef sBodyText As String)

        ' This writer adds no seam-finish note and no blank row, going straight from the title to
        ' the first label.
        sStepTitle = "Sew Neckline and Facing"
        ' Start a new page 
        giStepCounter += 1
        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)
        '--------------------------------------------------

        Call InsertStepLabel("Make Facings", sBodyText)

        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Apply interfacing to the WRONG side front and back facing. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        Call AppendListItem("With RIGHT sides together, stitch the front facing to the back facing along the shoulder seams.", sBodyText)

        ' UClosure 5 joins only the right facing side seam. Every other closure value joins both
        ' side seams.
        Select Case udtStyle.UClosure

            Case 5
                Call AppendListItem("With RIGHT sides together, stitch the front facing to the back facing along the RIGHT side seam only.", sBodyText)
            Case Else
                Call AppendListItem("With RIGHT sides together, stitch the front facing to the back facing along the side seams.", sBodyText)

        End Select

        Call AppendListItem("Finish the seam allowances, if desired, and press.", sBodyText)
        Call AppendListItem("Finish the raw outside edges, if desired.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Attach the Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("With RIGHT sides together, pin the facings to the bodice front and back necklines and armholes, as shown.", sBodyText)
        Call AppendListItem("Stitch the facings along the neckline seams and armholes, as shown.", sBodyText)
        Call AppendListItem("Clip to the stitching line in each corner of the armholes as shown.", sBodyText)
        Call AppendListItem("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        Call AppendListItem("Press both seam allowances toward the facing and understitch close to the seam line where possible though the facing and both seam allowances.", sBodyText)
        Call AppendListItem("Turn the garment the garment right side out.", sBodyText)
        Call CreateNumberedList(sBodyText)

        ' Always uses the style-named picture, so a style that reaches this writer through
        ' gbComboFacing looks for a picture file named after that style with its spaces removed.
        Call StyleNecklinePics()

    End Sub

    Friend Sub NecklineGuideSheetElastic(ByRef sBodyText As String)

        sStepTitle = "Elastic Neckline"
        ' Start a new page 
        giStepCounter += 1
        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)
        '--------------------------------------------------

        Call SetListCounter(True, sColSpan, sBodyText)
        ' A single unlabelled numbered list covers the whole casing, from joining the bias tape to
        ' closing the opening.
        Call AppendListItem("With RIGHT sides together, stitch the short ends of a piece of single fold bias tape cut to the length of the neckline seam.", sBodyText)
        Call AppendListItem("Press the seam open.", sBodyText)
        Call AppendListItem("With RIGHT sides together, stitch the bias tape to the neckline seam.", sBodyText)
        Call AppendListItem("Trim the seam allowances and clip the curves.", sBodyText)
        Call AppendListItem("Press the bias tape to the inside of the garment and stitch close to the folded edge leaving an opening for inserting the elastic.", sBodyText)
        Call AppendListItem("Cut a piece of elastic to the desired length.", sBodyText)
        Call AppendListItem("Insert the elastic through the opening in the tape.", sBodyText)
        Call AppendListItem("Adjust the elastic to fit.", sBodyText)
        Call AppendListItem("Overlap the ends of the elastic and stitch to secure.", sBodyText)
        Call AppendListItem("Stitch the opening closed.", sBodyText)
        Call CreateNumberedList(sBodyText)

        ' Both elastic pictures come from the NC front folder, whatever the garment's closure.
        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCElasticNeckline1.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCElasticNeckline2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    Friend Sub CleanFinishNeckline(ByRef sBodyText As String)

        ' Scarf Wrap is tested on the style text itself, so that style reaches its own picture
        ' case without depending on what GetGSFrontStyle returns.
        If udtStyleText.UStyle = "Scarf Wrap" Then
            sFStyle = "Scarf Wrap"

        Else
            sFStyle = GetGSFrontStyle()

        End If
        ' This is finishing the general closures 
        ' specialized front necklines had their own clean finish shown

        sFClosure = GetGSFrontClosureAbbr()
        sStepTitle = "Finish Neckline"
        ' Start a new page 
        giStepCounter += 1

        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        ' note on long step 
        Call SetListCounter(True, sColSpan, sBodyText)
        ' One instruction line serves every style. Only the picture placed afterwards differs.
        Call AppendListItem("Clean finish, apply bias binding, or decorative serging to finish the front and back neckline.", sBodyText)
        Call CreateNumberedList(sBodyText)

        ' handles neckline specialized finishes
        Select Case sFStyle

            ' Paths here mix + and &, and with String operands both concatenate. For front closure
            ' "NC", Playsuit and BibTop give
            ' "NECKLINES\FRONT\NC\NCStraightCleanFinishNeckline.png".
            Case "Playsuit", "BibTop"
                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" + sFClosure + "\" + sFClosure & "StraightCleanFinishNeckline.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")


            ' The Bandeau, OneShoulder and Scarf Wrap pictures have fixed paths that ignore the
            ' closure abbreviation.
            Case "Bandeau"
                sImageName = udtImagePath.GuideSheets & "NECKLINES\KNITS\BandeauNeckline.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")

            Case "OneShoulder"
                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCOneShoulderCleanFinish.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")

            Case "Scarf Wrap"
                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\SNG\SNGScarfWrap.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")

            ' Sundress uses the straight picture only for giGarmentType 9. Other garment types get
            ' the same picture as Case Else, for example "NCCleanFinishNeckline.png" in the NC
            ' folder.
            Case "Sundress"
                Select Case giGarmentType
                    Case Is = 9
                        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" + sFClosure + "\" + sFClosure & "StraightCleanFinishNeckline.png"
                        Call PlaceImageWithCaptionAbove(sImageName, "")

                    Case Else
                        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" + sFClosure + "\" + sFClosure & "CleanFinishNeckline.png"
                        Call PlaceImageWithCaptionAbove(sImageName, "")

                End Select
            Case Else

                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" + sFClosure + "\" + sFClosure & "CleanFinishNeckline.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")

        End Select

    End Sub
    '==================================================================================================================
    Friend Sub CleanFinishBackNeckline(ByRef sBodyText As String)

        ' This is finishing the general closures 
        ' specialized front necklines had their own clean finish shown
        sBClosure = GetGSBackClosureAbbr()

        sStepTitle = "Finish Back Neckline"
        ' Start a new page 
        giStepCounter += 1

        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        ' note on long step 
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Clean finish or apply bias binding or decorative serging to finish the back neckline.", sBodyText)
        Call CreateNumberedList(sBodyText)

        ' For back closure "NC" this gives "NECKLINES\BACK\NC\NCBackNeckline.png". There is no
        ' style-specific choice for the back picture.
        sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\" + sBClosure + "\" + sBClosure & "BackNeckline.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub
    '=========================================================================================================================================================

    Friend Sub SewDiamondNeckline(ByRef sBodyText As String)

        ' The step counter is bumped after the closure lookup and before the title here, which
        ' leaves the output order the same as in the other writers.
        sFClosure = GetGSFrontClosureAbbr()
        giStepCounter += 1
        sStepTitle = "Sew Neckline and Facing"

        ' Start a new page 
        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        Call InsertNote("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)
        Call InsertBlankRow(sBodyText)

        Call InsertStepLabel("Staystitch Necklines", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        ' The diamond neckline has a cut-out section and a center seam, so staystitching covers
        ' the neck edge, the center seam and the cut-out on both garment and facing.
        Call AppendListItem("Staystitch just inside the seam line along the neck edge, center seam, and cut out section of the garment front and back.", sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the neck edge, center seam, and cut out section of the front and back facing.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Make Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        Call AppendListItem("With RIGHT SIDES together, stitch the front neck facing to back neck facing at the shoulder seams.", sBodyText)
        Call AppendListItem("Finish the seam allowances, if desired and press.", sBodyText)
        If udtStyle.Lining <> 2 Then
            Call AppendListItem("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
        End If
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Attach Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("With RIGHT SIDES together, pin the neckline facing to the garment matching shoulder seams and center front and center back.", sBodyText)
        ' Stitching stops at the circle markings and the cut-outs are stitched separately, leaving
        ' the center seams open. The finishing group closes those seams later.
        Call AppendListItem("Stitch the facing to the garment along the neck edge and center seam to the circle marking.", sBodyText)
        Call AppendListItem("Stitch the cut out sections between the circle markings leaving the center seams open.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Finish Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        Call AppendListItem("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        Call AppendListItem("Press the facing to the inside of the garment.", sBodyText)
        Call AppendListItem("With RIGHT SIDES together, pin the center seam of the garment between the circle markings as shown and stitch being careful not to catch the facing.", sBodyText)
        Call AppendListItem("Trim the seams and press open.", sBodyText)
        Call AppendListItem("Press the facing center seams to the inside and align with the garment center seams.", sBodyText)
        Call AppendListItem("Slip stitch the facings closed.", sBodyText)

        Call CreateNumberedList(sBodyText)

        ' Attach any ties or other objects 
        Select Case udtStyle.BNeckline

            ' The knot group is appended only for back neckline 44. The same four lines form the
            ' unconditional last group of SewKnottedNeckline.
            Case 44
                Call InsertStepLabel("Attach Knot", sBodyText)
                Call SetListCounter(True, sColSpan, sBodyText)
                Call AppendListItem("With RIGHT SIDES together, fold the knot in half lengthwise and stitch the two short ends.", sBodyText)
                Call AppendListItem("Trim the seams, turn right side out and press.", sBodyText)
                Call AppendListItem("Fold the remaining seam allowances to the inside and press.", sBodyText)
                Call AppendListItem("Wrap the knot around the neckline as shown and slip stitch along the back side of the knot to secure in place.", sBodyText)
                Call CreateNumberedList(sBodyText)

        End Select

        Call NecklinePics()

    End Sub
    '===========================================================================================================================================
    Friend Sub SewKnottedNeckline(ByRef sBodyText As String)

        ' Repeats the diamond writer's staystitch, facing, attach and finishing groups line for
        ' line, then always adds the knot group. It fetches no abbreviation itself, because
        ' NecklinePics fetches its own.
        giStepCounter += 1
        sStepTitle = "Sew Neckline and Facing"

        ' Start a new page 
        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        Call InsertNote("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)
        Call InsertBlankRow(sBodyText)

        Call InsertStepLabel("Staystitch Necklines", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the neck edge, center seam, and cut out section of the garment front and back.", sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the neck edge, center seam, and cut out section of the front and back facing.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Make Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        Call AppendListItem("With RIGHT SIDES together, stitch the front neck facing to back neck facing at the shoulder seams.", sBodyText)
        Call AppendListItem("Finish the seam allowances, if desired and press.", sBodyText)

        If udtStyle.Lining <> 2 Then
            Call AppendListItem("Finish the outside raw edges of the front and back facings as desired.", sBodyText)

        End If

        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Attach Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("With RIGHT SIDES together, pin the neckline facing to the garment matching shoulder seams and center front and center back.", sBodyText)
        Call AppendListItem("Stitch the facing to the garment along the neck edge and center seam to the circle marking.", sBodyText)
        Call AppendListItem("Stitch the cut out sections between the circle markings leaving the center seams open.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Finish Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        Call AppendListItem("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        Call AppendListItem("Press the facing to the inside of the garment.", sBodyText)
        Call AppendListItem("With RIGHT SIDES together, pin the center seam of the garment between the circle markings as shown and stitch being careful not to catch the facing.", sBodyText)
        Call AppendListItem("Trim the seams and press open.", sBodyText)
        Call AppendListItem("Press the facing center seams to the inside and align with the garment center seams.", sBodyText)
        Call AppendListItem("Slip stitch the facings closed.", sBodyText)

        Call CreateNumberedList(sBodyText)

        ' Attach any ties or other objects 

        Call InsertStepLabel("Attach Knot", sBodyText)
        ' Unlike in the diamond writer, the knot group here is written for every call.
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("With RIGHT SIDES together, fold the knot in half lengthwise and stitch the two short ends.", sBodyText)
        Call AppendListItem("Trim the seams, turn right side out and press.", sBodyText)
        Call AppendListItem("Fold the remaining seam allowances to the inside and press.", sBodyText)
        Call AppendListItem("Wrap the knot around the neckline as shown and slip stitch along the back side of the knot to secure in place.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call NecklinePics()


    End Sub

    Friend Sub SewTunicNeckline(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Neckline and Facing"

        ' Start a new page 
        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        Call InsertNote("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)
        Call InsertBlankRow(sBodyText)

        Call InsertStepLabel("Make Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        Call AppendListItem("With RIGHT SIDES together, stitch the front neck facing to back neck facing at the shoulder seams.", sBodyText)
        Call AppendListItem("Finish the shoulder seam allowances, if desired and press.", sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the neck edge of the garment front and back.", sBodyText)
        Call AppendListItem("Staystitch just inside the seam line along the neck edge and the outside edges of the front and back facing.", sBodyText)
        ' The facing's outer edges are turned under here because this facing ends up on the
        ' outside of the garment, where raw edges would show.
        Call AppendListItem("Clip the curves, corners, and point just to the staystitching on the outside edge, turn seam allowances to the inside and press as shown.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call InsertStepLabel("Attach and Finish Facings", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        ' Reversed from the other facings: the facing right side goes to the garment wrong side,
        ' so after pressing it lies on the outside and is topstitched.
        Call AppendListItem("Pin FACING RIGHT SIDE to GARMENT WRONG SIDE and stitch the neckline facing to the garment matching shoulder seams and center front and center back.", sBodyText)
        Call AppendListItem("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        Call AppendListItem("Clip the curves and the point of the neckline.", sBodyText)
        Call AppendListItem("Press the facing to the OUTSIDE of the garment and topstitch in place.", sBodyText)
        Call CreateNumberedList(sBodyText)
        Call NecklinePics()

    End Sub

    '==================================================================================================
    Friend Sub SewNecklineCasing(ByRef sBodyText As String)

        ' Writes one short list and a fixed picture, with no step label or note. The casing is
        ' left open at the armholes for the finishing steps that follow it.
        giStepCounter += 1
        sStepTitle = "Sew Neckline Casing"


        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Clean finish the raw edges of the front and back neckline.", sBodyText)
        Call AppendListItem("Fold the neckline casing to the inside along the foldline and press.", sBodyText)
        Call AppendListItem("Top stitch close to the clean finished edge leaving the casing open at the armholes.", sBodyText)
        Call CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCNecklineCasing.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub
    '=============================================================================================================================
    Friend Sub SewClassicJacketLining(ByRef sBodyText As String)

        ' The waist fit abbreviation selects the lining picture variant and is joined after
        ' "LiningClassic" in the second picture name.
        Dim sWaist As String = GetGSWaistFit()
        sFClosure = GetGSFrontClosureAbbr()

        giStepCounter += 1
        sStepTitle = "Sew Classic Lining"

        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        ' The introductory notes use the bullet sequence, SetBulletListCounter through
        ' CreateBulletList, separate from the numbered lists that follow.
        Call SetBulletListCounter(sColSpan, sBodyText)
        Call AppendBulletItem("There are many methods for constructing and inserting linings.  This document does not include specialized tailoring techniques.  Consult other sewing references for more advanced tailoring methods.", sBodyText)
        Call AppendBulletItem("The lining for the classic jacket is depicted in the following illustrations.  Steps to complete the lining for other styles is essentially the same.", sBodyText)
        Call AppendBulletItem("Linings are generally constructed in the same manner as the outer garment and should be completed prior to insertion into the garment.", sBodyText)
        Call AppendBulletItem("Lining seam allowances are usually pressed open.  Seam finishes are not necessary unless the lining fabric ravels.", sBodyText)
        Call AppendBulletItem("The garment and sleeve linings should be hemmed shorter than the main garment to prevent them from peeking out.", sBodyText)
        Call CreateBulletList(sBodyText)

        Call InsertStepLabel("Sew Center Back Pleat", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Baste along marked pleat line as shown.", sBodyText)
        Call AppendListItem("Pull the pleat apart and press flat with the fold line directly on top of the basted pleat line.", sBodyText)
        Call AppendListItem("Baste across the top of the pleat to hold in place.", sBodyText)
        Call AppendListItem("Remove the basting stitches prior to hemming the garment.", sBodyText)
        Call AppendListItem("Repeat the above steps to complete the action pleat in the back lining.", sBodyText)
        Call CreateNumberedList(sBodyText)

        ' The pleat pictures come from the darts folders and are placed as a pair with empty
        ' captions.
        sImageName1 = udtImagePath.GuideSheets & "\DARTS\DRESS\BACK\TopCBPleat.png"
        sImageName2 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCenterPleats.png"
        Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")


        ' A divider separates each group's pictures from the next step label.
        Call InsertImageDivider()

        Call InsertStepLabel("Make the Lining", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("If the back shoulder line is longer than the front shoulder line, two small circles will be drawn on the back shoulder line.", sBodyText)
        Call AppendListItem("Bring the two circles together to form a small tuck and baste. Press the tuck toward the center back seam.", sBodyText)
        Call AppendListItem("With RIGHT sides together, stitch the front lining to the back lining at the shoulder seams.", sBodyText)
        Call AppendListItem("Apply any desired seam finishes and press the seams.", sBodyText)

        Select Case udtStyle.UClosure

            Case 5
        '================================================================================
        ' This needs a more complex solution
                Select Case udtSetting.ZipperType

                    ' For UClosure 5, sFClosure is replaced by a zipper code that names the lining
                    ' picture: ZipperType 3 gives "SEP", 2 gives "INV", and any other value gives
                    ' "ZIP". Because sFClosure is a module field, the code stays until the next
                    ' routine refetches the closure.
                    Case 3
                        sFClosure = "SEP"

                    Case 2
                        sFClosure = "INV"

                    Case Else
                        sFClosure = "ZIP"

                End Select
                '================================================

                Select Case udtSetting.ZipperType

                    ' ZipperType 3 joins only the right side seam. The other types also join the
                    ' left side from the hemline up to the zipper marking.
                    Case 3
                        Call AppendListItem("With RIGHT sides together, stitch the lining front to the lining back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                        Call AppendListItem("Apply desired seam finish.", sBodyText)
                        Call AppendListItem("Press the sideseam.", sBodyText)

                    Case Else
                        Call AppendListItem("With RIGHT sides together, stitch the lining front to the lining back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                        Call AppendListItem("With RIGHT sides together, stitch the front to the back along the LEFT sideseam from the hemline to the zipper marking.", sBodyText)
                        Call AppendListItem("Apply desired seam finish.", sBodyText)
                        Call AppendListItem("Press the sideseams open.", sBodyText)

                End Select

            Case Else
                ' Closures other than 5 join both side seams in one pass, matching the marking
                ' symbols.
                Call AppendListItem("With RIGHT sides together, pin the lining front to the lining back at sideseams matching marking symbols.", sBodyText)
                Call AppendListItem("Stitch along the seamline from the hemline to the armhole.", sBodyText)
                Call AppendListItem("Apply desired seam finish.", sBodyText)
                Call AppendListItem("Press the sideseams.", sBodyText)

        End Select

        ' Any positive SleeveStyle counts as sleeved. A value of 0 or less gives the armhole
        ' clean-finish line in the attach group and leaves out the third picture.
        If udtStyle.SleeveStyle > 0 Then
            Call AppendListItem("Insert the sleeve into the lining armholes in the same manner as the sleeves for the main garment.", sBodyText)
        End If
        Call AppendListItem("Apply any desired seam finishes and press the seams.", sBodyText)
        Call CreateNumberedList(sBodyText)

        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningShoulderTuck.png"
        ' Example: UClosure 5 with ZipperType 2 gives "NECKLINES\LININGS\INVLiningClassic"
        ' followed by the waist abbreviation and ".png". Other closures use the front closure
        ' abbreviation as the prefix.
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\LININGS\" & sFClosure & "LiningClassic" & sWaist & ".png"
        Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

        Call InsertImageDivider()

        Call InsertStepLabel("Attach the Lining", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("With RIGHT sides together, pin the front and back lining to the front and back neckline facings and stitch to the markings near the hemline.", sBodyText)
        Call AppendListItem("Fold the garment up, press, and baste along the hemline.", sBodyText)
        Call AppendListItem("Slipstitch the garment hemline to the garment tucking the side of the hemline inside the facing, as shown.", sBodyText)
        Call AppendListItem("Remove the basting stitches.", sBodyText)
        Call AppendListItem("Lay the garment out and smooth the lining along the hemline.", sBodyText)
        Call AppendListItem("Trim the lining hem allowance along the bottom of the garment hemline.", sBodyText)
        Call AppendListItem("Press the lining hemline up twice such that the lining hemline is about 1/2 inch to 1 inch (1.25 to 2.5 cm) shorter than the garment.", sBodyText)
        Call AppendListItem("Slipstitch or clean finish the lining hemline.", sBodyText)
        Call AppendListItem("Tack the lining to the garment at the seams.", sBodyText)

        If udtStyle.SleeveStyle > 0 Then
            Call AppendListItem("Hem the sleeve and smooth the lining down over the sleeve along the hemline.", sBodyText)
            Call AppendListItem("Trim the sleeve lining along the sleeve hemline.", sBodyText)
            Call AppendListItem("Press the sleeve lining up twice and stitch to secure.", sBodyText)
            Call AppendListItem("Slipstitch or tack the sleeve lining to the sleeve.", sBodyText)
        Else
            Call AppendListItem("Clean finish the lining armholes in the same manner as the main garment.", sBodyText)
        End If
        Call CreateNumberedList(sBodyText)


        sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic1.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        Call InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        If udtStyle.SleeveStyle > 0 Then
            Call InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic3.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")
        End If

    End Sub
    Friend Sub SewCasualJacketLining(ByRef sBodyText As String)

        ' Follows the classic lining layout, but the side seams are always joined in one line and
        ' no closure abbreviation is used. The second picture name ends in "Seams", as
        ' "LiningClassic" plus the waist abbreviation plus "Seams.png".
        Dim sWaist As String = GetGSWaistFit()

        giStepCounter += 1
        sStepTitle = "Sew Lining"

        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        Call SetBulletListCounter(sColSpan, sBodyText)
        Call AppendBulletItem("There are many methods for constructing and inserting linings.  This document does not include specialized tailoring techniques.  Consult other sewing references for more advanced tailoring methods.", sBodyText)
        Call AppendBulletItem("The lining for the classic jacket is depicted in the following illustrations.  Steps to complete the lining for other styles is essentially the same.", sBodyText)
        Call AppendBulletItem("Linings are generally constructed in the same manner as the outer garment and should be completed prior to insertion into the garment.", sBodyText)
        Call AppendBulletItem("Lining seam allowances are usually pressed open.  Seam finishes are not necessary unless the lining fabric ravels.", sBodyText)
        Call AppendBulletItem("The garment and sleeve linings should be hemmed shorter than the main garment to prevent them from peeking out.", sBodyText)
        Call CreateBulletList(sBodyText)

        Call InsertStepLabel("Sew Center Back Pleat", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Baste along marked pleat line as shown.", sBodyText)
        Call AppendListItem("Pull the pleat apart and press flat with the fold line directly on top of the basted pleat line.", sBodyText)
        Call AppendListItem("Baste across the top of the pleat to hold in place.", sBodyText)
        Call AppendListItem("Remove the basting stitches prior to hemming the garment.", sBodyText)
        Call AppendListItem("Repeat the above steps to complete the action pleat in the back lining.", sBodyText)
        Call CreateNumberedList(sBodyText)

        sImageName1 = udtImagePath.GuideSheets & "\DARTS\DRESS\BACK\TopCBPleat.png"
        sImageName2 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCenterPleats.png"
        Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

        Call InsertImageDivider()

        Call InsertStepLabel("Make the Lining", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("If the back shoulder line is longer than the front shoulder line, two small circles will be drawn on the back shoulder line.", sBodyText)
        Call AppendListItem("Bring the two circles together to form a small tuck and baste. Press the tuck toward the center back seam.", sBodyText)
        Call AppendListItem("With RIGHT sides together, stitch the front lining to the back lining at the shoulder seams.", sBodyText)
        Call AppendListItem("Apply any desired seam finishes and press the seams.", sBodyText)
        Call AppendListItem("With RIGHT sides together, stitch the front lining to the back lining at the sideseams.", sBodyText)
        If udtStyle.SleeveStyle > 0 Then
            Call AppendListItem("Insert the sleeve into the lining armholes in the same manner as the sleeves for the main garment.", sBodyText)
        End If
        Call AppendListItem("Apply any desired seam finishes and press the seams.", sBodyText)
        Call CreateNumberedList(sBodyText)

        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningShoulderTuck.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic" & sWaist & "Seams.png"
        Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

        Call InsertImageDivider()

        Call InsertStepLabel("Attach the Lining", sBodyText)
        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("With RIGHT sides together, pin the front and back lining to the front and back neckline facings and stitch to the markings near the hemline.", sBodyText)
        Call AppendListItem("Fold the garment up, press, and baste along the hemline.", sBodyText)
        Call AppendListItem("Slipstitch the garment hemline to the garment tucking the side of the hemline inside the facing, as shown.", sBodyText)
        Call AppendListItem("Remove the basting stitches.", sBodyText)
        Call AppendListItem("Lay the garment out and smooth the lining along the hemline.", sBodyText)
        Call AppendListItem("Trim the lining hem allowance along the bottom of the garment hemline.", sBodyText)
        Call AppendListItem("Press the lining hemline up twice such that the lining hemline is about 1/2 inch to 1 inch (1.25 to 2.5 cm) shorter than the garment.", sBodyText)
        Call AppendListItem("Slipstitch or clean finish the lining hemline.", sBodyText)
        Call AppendListItem("Tack the lining to the garment at the seams.", sBodyText)
        If udtStyle.SleeveStyle > 0 Then
            Call AppendListItem("Hem the sleeve and smooth the lining down over the sleeve along the hemline.", sBodyText)
            Call AppendListItem("Trim the sleeve lining along the sleeve hemline.", sBodyText)
            Call AppendListItem("Press the sleeve lining up twice and stitch to secure.", sBodyText)
            Call AppendListItem("Slipstitch or tack the sleeve lining to the sleeve.", sBodyText)
        Else
            Call AppendListItem("Clean finish the lining armholes in the same manner as the main garment.", sBodyText)
        End If
        Call CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic1.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")
        Call InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        ' The sleeve picture uses the same SleeveStyle > 0 test as the sleeve lines, so the text
        ' and pictures stay in step.
        If udtStyle.SleeveStyle > 0 Then
            Call InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic3.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")
        End If

    End Sub
    Friend Sub SewSlitNecklineFacing(ByRef sBodyText As String)

        ' Written as one numbered list with no step labels. The pictures are placed afterwards in
        ' three groups separated by dividers.
        giStepCounter += 1
        sStepTitle = "Slit Neckline Facing"

        ' Start a new page 
        Call InsertImageDivider()
        Call InsertStepTitle(sStepTitle, sBodyText)

        Call InsertNote("Trim the lower part of one neckline facing section along the markings as shown before cutting the pattern on the fabric.", sBodyText)

        Call InsertNote("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)



        Call SetListCounter(True, sColSpan, sBodyText)
        Call AppendListItem("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        ' Front 37 is gathered: ease stitches on the garment replace its staystitching, and the
        ' attach lines pull them up before stitching. Both Selects must therefore test the same
        ' code.
        Select Case udtStyle.FNeckline
            Case 37
                Call AppendListItem("Baste two rows of ease stitches along the neck seamline on the garment.", sBodyText)
                Call AppendListItem("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
            Case Else
                Call AppendListItem("Staystitch just inside the seam line along the neck edge of the garment front and back.", sBodyText)
                Call AppendListItem("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
        End Select
        Call AppendListItem("Reinforce the slash opening as shown.", sBodyText)
        Call AppendListItem("With RIGHT sides together, stitch the front neck facing to back neck facing at the shoulder seams.", sBodyText)
        Call AppendListItem("Finish the seam allowances, if desired and press.", sBodyText)
        Call AppendListItem("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
        Select Case udtStyle.FNeckline
            Case 37
                Call AppendListItem("With RIGHT sides together, pin the neckline facing to the garment matching shoulder seams and centers.", sBodyText)
                Call AppendListItem("Pull up the basting threads to gather the neckline evenly distributing the fullness and pinning as you go.", sBodyText)
                Call AppendListItem("Stitch the facing to the garment along the neck seam.", sBodyText)
            Case Else
                Call AppendListItem("With RIGHT sides together, pin and stitch the neckline facing to the garment matching shoulder seams and center front and center back.", sBodyText)
        End Select

        Call AppendListItem("Stitch along the slash opening as marked.", sBodyText)
        Call AppendListItem("Slash down through the slit opening to but not through the stitching at the point, as shown.", sBodyText)
        Call AppendListItem("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        Call AppendListItem("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        Call AppendListItem("Press the facing to the inside of the garment and tack in place.", sBodyText)
        Call CreateNumberedList(sBodyText)

        Call PlaceStaystitching()

        ' The front pictures come from the NC slit files and the back pictures from the NC jewel
        ' files, whatever the garment's closures.
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\NC\NCSlitINT.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\NC\NCJewelINT.png"
        sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\NC\NCMakeSlitFacing.png"
        Call PlaceImagesThreeWithCaption(sImageName1, sImageName2, sImageName3, "Front", "Back", "")


        Call InsertImageDivider()
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCSlitFacing.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\NC\NCJewelFacing.png"
        Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Front", "Back")

        Call InsertImageDivider()
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCSlitFacingTrim.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\NC\NCJewelFacingTrim.png"
        sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
        Call PlaceImagesThreeWithCaption(sImageName1, sImageName2, sImageName3, "Front", "Back", "")

    End Sub
    '=======================================================================================
    ''' <summary>
    ''' The neckline picture routines place pictures only, through the guide sheet's own text. The
    ''' closure abbreviation is both the folder and the file prefix, as for the clean finish
    ''' pictures: front closure "NC" and neckline "Jewel" give "NECKLINES\FRONT\NC\NCJewelFacing.png".
    ''' </summary>
    Friend Sub NecklinePics()
        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()
        sFNeck = GetGSFNeckAbbr()
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Facing.png"
        ' The back neckline abbreviation comes straight from GetGSBNeckAbbr rather than a field.
        ' For example, back closure "NC" with back neckline "Jewel" gives
        ' "NECKLINES\BACK\NC\NCJewelFacing.png".
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & GetGSBNeckAbbr() & "Facing.png"
        Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Front", "Back")
    End Sub
    ''' <summary>
    ''' Styles whose neckline belongs to the style itself take the picture named by the style, for
    ''' example "Tie Front" gives "NECKLINES\STYLES\TieFrontNeckline.png".
    ''' </summary>
    Friend Sub StyleNecklinePics()
        sImageName = udtImagePath.GuideSheets & "NECKLINES\STYLES\" & RemoveSpaces(udtStyleText.UStyle) & "Neckline.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Places one knit facing picture named by the front neckline alone; for example, "Jewel" gives
    ''' "NECKLINES\KNITS\JewelKnitFacing.png".
    ''' </summary>
    Friend Sub KnitFacingNecklinePics()
        sFNeck = GetGSFNeckAbbr()
        sImageName = udtImagePath.GuideSheets & "NECKLINES\KNITS\" & sFNeck & "KnitFacing.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Places the same fixed cowl facing and shoulder seam pair for every cowl, with empty
    ''' captions.
    ''' </summary>
    Friend Sub CowlNecklinePics()
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\COWLS\CowlFacing.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\COWLS\CowlShoulderSeams.png"
        Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
    End Sub
    ''' <summary>
    ''' Places the lapel facing and collar pictures, both prefixed with a freshly fetched front
    ''' closure abbreviation; for example, "NC" gives "NCLapelFacing.png" and "NCLapelCollar.png" in
    ''' the LAPELS folder.
    ''' </summary>
    Friend Sub LapelNeckPics()
        sFClosure = GetGSFrontClosureAbbr()
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\LAPELS\" & sFClosure & "LapelFacing.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\LAPELS\" & sFClosure & "LapelCollar.png"
        Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Facing", "Collar")
    End Sub
End Module
