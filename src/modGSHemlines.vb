''' <summary>
''' Builds the hemline steps of a sewing guide sheet. Each procedure appends one titled step to the
''' caller's sBodyText, made of one or more instruction lists and one or more illustrations from the
''' HEMLINES folder under udtImagePath.GuideSheets. Every step follows the same order: raise the
''' global giStepCounter, insert an image divider, insert the title, then open a list with the
''' module's span, append its items, close it, and place the image. SewHemTreatment dispatches the
''' decorative treatments, branching on garment type, treatment text, lower style and the upper and
''' back closures; its Godets branch chains into CleanFinishHem for a second step. The module-level
''' sStepTitle and sImageName are scratch values shared by all procedures and are set before each
''' use.
''' </summary>
Module modGSHemlines
    ''' <summary>
    ''' Holds the full path of the next illustration. It is assigned right before the image
    ''' placement call and shared across procedures, so after any call it holds the last path
    ''' assigned.
    ''' </summary>
    Dim sImageName As String = ""
    ''' <summary>
    ''' Holds the step heading passed to InsertStepTitle. FoldedHem declares a local of the same
    ''' name, so that procedure leaves this field untouched.
    ''' </summary>
    Dim sStepTitle As String = ""
    ''' <summary>
    ''' Passed as the span argument to every SetListCounter and SetBulletListCounter call, so all
    ''' hem lists share one layout. It is ReadOnly, so no procedure can change it for later steps.
    ''' </summary>
    ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Adds the turned-and-stitched hem step as an arrow bullet list rather than a numbered one,
    ''' then picks one illustration by style. SewHemTreatment also calls it after godets, so it must
    ''' build a complete step on its own, with its own divider, title and counter increment.
    ''' </summary>
    Friend Sub CleanFinishHem(ByRef sBodyText As String)
        sStepTitle = "Hem Garment"
        ' The increment happens before InsertStepTitle and the lists, so anything read during this
        ' step sees the new number. Each call raises the counter by exactly one.
        giStepCounter = giStepCounter + 1
        ' The divider comes before the title, separating this step from the previous one. Like
        ' PlaceImageWithCaptionAbove, it is not passed sBodyText.
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' Set, append, create is the order used for every list in this module. The items appended
        ' between this call and CreateBulletList form this list.
        SetBulletListCounter(sColSpan, sBodyText)
        ' The first argument is the arrow colour for the bullet. Consecutive bullets here use
        ' different colours.
        AppendBulletItemArrow("blue", "If the fabric is bulky, trim the seam allowances prior to turning up the hem.  Serging the raw edges can also be done to eliminate bulk.", sBodyText)
        AppendBulletItemArrow("red", "Fold up 1/2 the hem allowance and press.", sBodyText)
        AppendBulletItemArrow("green", "Fold up again, press and stitch close to the folded edge.", sBodyText)
        CreateBulletList(sBodyText)
        ' Style takes priority over hem shape. A Briefs lower style always gets the briefs image,
        ' even when HemShape is Shirttail. Only other styles are tested for a shirttail hem, and
        ' everything else gets the plain clean-finish image.
        If udtStyleText.LStyle = "Briefs" Then
            sImageName = udtImagePath.GuideSheets & "HEMLINES\HemlineBriefs.png"
        Else
            If udtStyle.HemShape = eHemshape.Shirttail Then
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemShirtTail.png"
            Else
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemCleanFinish.png"
            End If
        End If
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Adds a step of marking advice for a folded hem: six coloured arrow bullets and one fixed
    ''' illustration, with no branching on style, hem shape or garment type.
    ''' </summary>
    Friend Sub FoldedHem(ByRef sBodyText As String)
        ' This local shadows the module-level sStepTitle, so the title assigned below affects only
        ' this call and the shared field keeps its previous value.
        Dim sStepTitle As String = ""

        sStepTitle = "Hem Garment"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetBulletListCounter(sColSpan, sBodyText)
        AppendBulletItemArrow("blue", "Try on the garment after the hem is marked to be certain the location of the hem is flattering.", sBodyText)
        AppendBulletItemArrow("red", "Consider the type of fabric and the shape of the hem before deciding on the width of the hemline.", sBodyText)
        AppendBulletItemArrow("green", "The hemline of garments worn on the upper torso may be marked with the garment laying flat on a table.", sBodyText)
        AppendBulletItemArrow("gold", "For lower torso garments, mark the hem on the body.  Nuances of abdomen and derriere shapes may cause the hem to be marked in a much different manner than they would be marked on a flat surface.", sBodyText)
        AppendBulletItemArrow("gray", "Be certain to wear the undergarments and shoes you will wear with the garment during the marking process.", sBodyText)
        AppendBulletItemArrow("blue", "For flared, bias cut, and circular skirts, allow the garment to hang for 24 hours before marking and hemming.", sBodyText)
        CreateBulletList(sBodyText)
        ' The image is fixed here, unlike CleanFinishHem, which chooses among three files.
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemFolded.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Adds the hybrid hem step, whose contents depend on the upper style. A Tie Front upper gets
    ''' only the two back-hem items and the second image. Every other upper style gets four
    ''' front-and-back items and both images.
    ''' </summary>
    Friend Sub HybridHem(ByRef sBodyText As String)
        sStepTitle = "Hem Garment"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' Only one case is listed, so any other UStyle value falls out of the Select to the
        ' general instructions below.
        Select Case udtStyleText.UStyle
            Case "Tie Front"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("On the garment BACK, finish the raw edge at the bottom of garment.", sBodyText)
                AppendListItem("Fold the back up along the marked hemline and stitch into place.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemHybrid2.png"
                PlaceImageWithCaptionAbove(sImageName, "")
                ' Leaves before the general list. Without it, the four-item list and both hybrid
                ' images would be appended after this one, giving the step two lists and three
                ' images.
                Exit Sub
        End Select
        ' Reached for every upper style except Tie Front. The list gives the front items first,
        ' then the same two back items the Tie Front branch uses.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("On the garment FRONT, fold up 1/2 the hem allowance and press.", sBodyText)
        AppendListItem("Fold up again along the seam line, press, and stitch close to the folded edge.", sBodyText)
        AppendListItem("On the garment BACK, finish the raw edge at the bottom of garment.", sBodyText)
        AppendListItem("Fold the back up along the marked hemline and stitch into place.", sBodyText)
        CreateNumberedList(sBodyText)
        ' Both hybrid images are placed one after the other. HemHybrid2 is the same file the Tie
        ' Front branch places alone.
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemHybrid1.png"
        PlaceImageWithCaptionAbove(sImageName, "")
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemHybrid2.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Adds the round-front hem step: a fixed four-item numbered list and one image. Its list items
    ''' are word for word those of SewWeskitHem; only the image file differs.
    ''' </summary>
    Friend Sub SewRoundFrontHem(ByRef sBodyText As String)
        sStepTitle = "Hem Garment"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' True is the first argument of every SetListCounter call in this module, and each list
        ' opened this way is closed by CreateNumberedList.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the garment and facing sideseams.", sBodyText)
        AppendListItem("Trim the seam allowances and apply desired seam finish.", sBodyText)
        AppendListItem("On the garment BACK, finish the raw edge at the bottom of garment.", sBodyText)
        AppendListItem("Fold the back up along the marked hemline and stitch into place.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemRoundFront.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Adds the round-side hem step: five numbered items for a facing sewn right sides together
    ''' along the hemline and turned inside, plus one image.
    ''' </summary>
    Friend Sub SewRoundSideHem(ByRef sBodyText As String)
        sStepTitle = "Hem Garment"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the facing sideseams to the marking.", sBodyText)
        AppendListItem("Clip the seam allowance to the marking and press the seams open.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the facing to the garment along the hemline.", sBodyText)
        AppendListItem("Trim the seams and clip the curves.", sBodyText)
        AppendListItem("Turn the facing to the inside, press, and stitch to secure.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemRoundSide.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Adds the leg-hem step for tights. Of all the hem steps here, it is the only one titled "Hem
    ''' Pant Legs". It has two items and one image.
    ''' </summary>
    Friend Sub SewTightsHem(ByRef sBodyText As String)
        sStepTitle = "Hem Pant Legs"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, fold the hem allowances to the inside of the garment and press.", sBodyText)
        AppendListItem("Using a stretch stitch, narrow zigzag stitch, or overlock stitch, stitch along the raw edge to secure.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemTights.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Adds the weskit hem step. It uses the same four items as SewRoundFrontHem and its own image.
    ''' </summary>
    Friend Sub SewWeskitHem(ByRef sBodyText As String)
        sStepTitle = "Hem Garment"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the garment and facing sideseams.", sBodyText)
        AppendListItem("Trim the seam allowances and apply desired seam finish.", sBodyText)
        AppendListItem("On the garment BACK, finish the raw edge at the bottom of garment.", sBodyText)
        AppendListItem("Fold the back up along the marked hemline and stitch into place.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemWeskit.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Adds the V-front V-back faced hem step as six numbered items. The trim-and-finish item
    ''' appears twice because it follows both the side-seam stitching and the hemline-seam
    ''' stitching.
    ''' </summary>
    Friend Sub SewVFrontVBackHem(ByRef sBodyText As String)
        sStepTitle = "Hem Garment"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Apply interfacing to the hemline facing, if desired.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the facing sideseams.", sBodyText)
        AppendListItem("Trim the seam allowances and apply desired seam finish.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the hemline facing to the garment along the hemline seam.", sBodyText)
        AppendListItem("Trim the seam allowances and apply desired seam finish.", sBodyText)
        AppendListItem("Turn the facing to the inside and stitch along the top of the facing to secure.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemVFrontVBack.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Adds an elastic-casing hem step as six numbered items. SewHemTreatment's Casing branch uses
    ''' the same image file name, but with different wording and its own "Sew Casing" title.
    ''' </summary>
    Friend Sub SewElasticCasing(ByRef sBodyText As String)
        sStepTitle = "Hem Garment"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("If the fabric is bulky, trim the seam allowances prior to turning up the hem.  Serging the raw edges can also be done to eliminate bulk.", sBodyText)
        AppendListItem("Fold up 1/2 the hem allowance and press.", sBodyText)
        AppendListItem("Fold up again, press and stitch close to the folded edge leaving an opening for inserting the elastic.", sBodyText)
        AppendListItem("Insert the elastic and adjust to fit.", sBodyText)
        AppendListItem("Overlap and stitch the ends of the elatic together.", sBodyText)
        AppendListItem("Stitch the opening closed.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "\HEMLINES\HemElasticCasing.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Adds one step for the decorative hemline treatment chosen for the garment. The treatment
    ''' text is both the title suffix and the key of the Select below, so its exact spelling decides
    ''' which branch runs. Casing returns early after two sub-lists, and Godets is followed by a
    ''' second, separate clean-finish step.
    ''' </summary>
    Friend Sub SewHemTreatment(ByRef sBodyText As String)
        Dim sHemlineTreatment As String = ""

        ' Pants and shorts keep their hem choice in PantsHemline; every other garment type reads
        ' HemlineTreatment. The text chosen here drives the title and every later branch.
        Select Case giGarmentType
            Case eGarmentType.Pants, eGarmentType.Shorts
                sHemlineTreatment = udtStyleText.PantsHemline
            Case Else
                sHemlineTreatment = udtStyleText.HemlineTreatment
        End Select
        ' The title is built from the treatment text. For example, shorts whose PantsHemline is
        ' "Cuffs" get the title "Sew Cuffs".
        sStepTitle = "Sew " & sHemlineTreatment
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' For small patterns, doll-specific notes go after the title and before any treatment
        ' list.
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If
        ' Matching is on the exact strings below. Casing exits early. Every other matched case
        ' only sets sImageName and leaves image placement to the shared call after End Select. A
        ' treatment matching no case adds no list.
        Select Case sHemlineTreatment
            Case "Casing"
                ' Casing produces two labelled sub-sections within one step, each with its own
                ' numbered list and image, so this branch places its own images.
                InsertStepLabel("Elastic Casing", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Fold the hemline seam allowance to the inside and topstitch.", sBodyText)
                AppendListItem("Fold the casing to the inside and stitch leaving an opening for the elastic.", sBodyText)
                AppendListItem("Insert the elastic and pull up to desired fit.", sBodyText)
                AppendListItem("Overlap the ends of the elastic and stitch to secure.", sBodyText)
                AppendListItem("Pull the elastic to the inside and stitch the opening closed.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemElasticCasing.png"
                PlaceImageWithCaptionAbove(sImageName, "")
                ' A second divider separates the elastic illustration from the drawstring
                ' sub-section without raising giStepCounter, so both sub-sections stay under one
                ' step number.
                InsertImageDivider()
                InsertStepLabel("Drawstring Casing", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the opening for the drawstring where desired.  A buttonhole or grommets can be used.", sBodyText)
                AppendListItem("Apply a rectangle of interfacing before inserting the grommet or buttonhole.", sBodyText)
                AppendListItem("Turn the casing to the inside along the lower seamline and press.", sBodyText)
                AppendListItem("Turn the casing to the inside along the foldline.", sBodyText)
                AppendListItem("Stitch along the folded edge to secure the casing.", sBodyText)
                AppendListItem("Stitch along the marked stitching line just below the grommet to create the drawstring casing.", sBodyText)
                AppendListItem("Insert the drawstring.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemDrawstring.png"
                PlaceImageWithCaptionAbove(sImageName, "")
                ' The exit skips the shared image call and the Godets check. Without it,
                ' HemDrawstring.png would be placed a second time by the call after End Select.
                Exit Sub
            Case "Band"
                ' Knickers get two extra items for easing the leg into the band, plus the
                ' gathered-band image. Any other lower style gets the plain band, pinned at the
                ' side seams.
                Select Case udtStyleText.LStyle
                    Case "Knickers"
                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("Baste two rows of ease stitches along the pants hemline.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
                        AppendListItem("Apply interfacing to one half of the band, if desired.", sBodyText)
                        AppendListItem("With RIGHT sides together, fold the band in half width-wise and match and stitch the short ends together.", sBodyText)
                        AppendListItem("Trim and press the seam allowances.", sBodyText)
                        AppendListItem("Open out the band and with WRONG sides together, fold the band in half lengthwise matching the raw edges and press.", sBodyText)
                        AppendListItem("With RIGHT sides together, pin the band to the pants hemline matching the seam of the band to the inseam of the pants.", sBodyText)
                        AppendListItem("Pull up the basting stitches to gather the pants hemline to match the band seam line.", sBodyText)
                        AppendListItem("Stitch the band to the garment.", sBodyText)
                        AppendListItem("Apply any desired seam finishes.", sBodyText)
                        AppendListItem("Press the seam allowances up toward the garment and band down.", sBodyText)
                        CreateNumberedList(sBodyText)
                        ' This only sets the path; the shared call after End Select places the
                        ' image.
                        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemGatheredBand.png"
                    Case Else
                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("Apply interfacing to one half of the band, if desired.", sBodyText)
                        AppendListItem("With RIGHT sides together, fold the band in half width-wise and match and stitch the short ends together.", sBodyText)
                        AppendListItem("Trim and press the seam allowances.", sBodyText)
                        AppendListItem("Open out the band and with WRONG sides together, fold the band in half lengthwise matching the raw edges and press.", sBodyText)
                        AppendListItem("With RIGHT sides together, pin the band to the hemline matching the sideseams.", sBodyText)
                        AppendListItem("Stitch the band to the garment.", sBodyText)
                        AppendListItem("Apply any desired seam finishes.", sBodyText)
                        AppendListItem("Press the seam allowances up toward the garment and band down.", sBodyText)
                        CreateNumberedList(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemBand.png"
                End Select
            ' Cuffs has three items and the roll-up image, with no dependence on garment type or
            ' closure.
            Case "Cuffs"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Finish the bottom raw edge of the pants hemline as desired.", sBodyText)
                AppendListItem("Turn the hem allowance to the WRONG side of the pant along the foldline and stitch in place.", sBodyText)
                AppendListItem("On the outside of the pants, turn the cuff up to the RIGHT side of the pants, press, and tack in place.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\CuffRollUp.png"
            ' Both values share one list and differ only in the image chosen after it.
            Case "Flounce", "Graduated"
                SetListCounter(True, sColSpan, sBodyText)
                ' Pants and shorts skip the closure checks entirely and get two items before the
                ' shared closing items.
                Select Case giGarmentType
                    Case eGarmentType.Pants, eGarmentType.Shorts
                        AppendListItem("Hem or line the flounce as desired.", sBodyText)
                        AppendListItem("With RIGHT sides together, pin the flounce to the bottom seam line of the garment.", sBodyText)
                    Case Else
                        ' For other garments, the upper closure decides whether the flounce is cut
                        ' open. Side zips, drawstring and the right side button opening give four
                        ' items ending at centre front. Back-left-side zip and no closure give
                        ' two. Any other upper closure falls through to the back-closure test.
                        Select Case udtStyle.UClosure
                            Case eUClosure.RightSideZip, eUClosure.Drawstring, eUClosure.RightSideButtonOpening, eUClosure.LeftSideZip
                                AppendListItem("Cut flounce apart along the marked line.", sBodyText)
                                AppendListItem("Hem or line the flounce as desired.  If not lining, the flounce, finish the raw edges of the short ends.", sBodyText)
                                AppendListItem("With RIGHT sides together, pin the flounce to the bottom seam line of the garment.", sBodyText)
                                AppendListItem("Match the finished short ends of the flounce to the finished edges at the center front of the garment.", sBodyText)
                            Case eUClosure.BackLeftSideZip, eUClosure.NoClosure
                                AppendListItem("Hem the flounce as desired.", sBodyText)
                                AppendListItem("With RIGHT sides together, pin the flounce to the bottom seam line of the garment.", sBodyText)
                            Case Else
                                ' This is reached only when UClosure matched neither group. A
                                ' right side zip or drawstring back closure gives the four-item
                                ' version ending at centre back; any other back closure adds
                                ' nothing here.
                                If udtStyle.BClosure = eBClosure.RightSideZip Or udtStyle.BClosure = eBClosure.Drawstring Then
                                    AppendListItem("Cut flounce apart along the marked line.", sBodyText)
                                    AppendListItem("Hem or line the flounce as desired.  If not lining, the flounce, finish the raw edges of the short ends.", sBodyText)
                                    AppendListItem("With RIGHT sides together, pin the flounce to the bottom seam line of the garment.", sBodyText)
                                    AppendListItem("Match the finished short ends of the flounce to the finished edges at the center back of the garment.", sBodyText)
                                End If
                        End Select
                End Select
                ' These two items close every Flounce and Graduated list. When no closure test
                ' matched, they are the list's only two items.
                AppendListItem("Stitch the flounce along the seamline.", sBodyText)
                AppendListItem("Trim the seam allowances and press both towards the garment.", sBodyText)
                CreateNumberedList(sBodyText)
                ' The image is picked from sHemlineTreatment, so the Graduated image appears
                ' whenever the chosen treatment is "Graduated"; any other value gives the flounce image.
                Select Case sHemlineTreatment
                    Case "Graduated"
                        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemGraduated.png"
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemFlounce.png"
                End Select
            ' Footies has two labelled lists under one title. The instructions and image match
            ' SewFooties, which adds them as a separately titled step.
            Case "Footies"
                InsertStepLabel("Make Footies", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, stitch center back seam on each footie.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the sole along the curved seam of each footie and stitch.", sBodyText)
                AppendListItem("Apply desired seam finish and press.", sBodyText)
                CreateNumberedList(sBodyText)
                InsertStepLabel("Attach Footies", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin the top seam of each footie to the hemline of the pant leg and stitch around the pant leg seam.", sBodyText)
                AppendListItem("Apply desired seam finish and press.", sBodyText)
                AppendListItem("Attach elastic around pant hemline, if desired.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemFooties.png"
            ' Godets has two labelled lists, one for centre godets set into a slash and one for
            ' godets set into a seam. The image is placed after End Select, and the check there
            ' then adds the clean-finish hem step.
            Case "Godets"
                InsertStepLabel("Sew Center Godets", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Stitch reinforcement stitches along the godet markings.", sBodyText)
                AppendListItem("Slash the hemline to the circle marking.", sBodyText)
                AppendListItem("Pin the godet to each side of the slash matching the raw edges.", sBodyText)
                AppendListItem("Stitch the godet to the garment along the godet seam pivoting at the point.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                CreateNumberedList(sBodyText)
                InsertStepLabel("Sew Inseam Godets", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location of the godet on the seam line.", sBodyText)
                AppendListItem("Stitch the seam line only to that mark and backstitch.", sBodyText)
                AppendListItem("Clip the seam allowance to the marking.  Do not trim the seam allowance below the backstitching.", sBodyText)
                AppendListItem("Press the seam allowances open.   Apply desired seam finish to each raw edge separately.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the godet to each seam allowance separately and stitch.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemGodets.png"
            ' Handkerchief picks its opening items by garment type and upper closure, then appends
            ' one shared closing item.
            Case "Handkerchief"
                SetListCounter(True, sColSpan, sBodyText)
                Select Case giGarmentType
                    Case eGarmentType.Pants, eGarmentType.Shorts
                        AppendListItem("Stitch the handkerchief two sections together along both short seam lines.  Trim the seam allowances and press.", sBodyText)
                        AppendListItem("Hem or line the handkerchief flounce, as desired.", sBodyText)
                        AppendListItem("With RIGHT sides together, pin the handkerchief flounce to the bottom seam line of the garment matching the flounce seam lines with the sideseams of the garment.", sBodyText)
                    Case Else
                        ' Unlike the flounce branch, there is no back-closure fallback. Upper
                        ' closures outside these two groups add no items, so the list holds only
                        ' the shared closing item.
                        Select Case udtStyle.UClosure
                            Case eUClosure.RightSideZip, eUClosure.Drawstring, eUClosure.RightSideButtonOpening, eUClosure.LeftSideZip
                                AppendListItem("Stitch the two handkerchief sections together along one short seam line.  Trim the seam allowances and press.", sBodyText)
                                AppendListItem("Hem or line the handkerchief flounce, as desired. If not lining the flounce, finish the raw edge of the remaining short ends, as desired.", sBodyText)
                                AppendListItem("With RIGHT sides together, pin the flounce to the bottom seam line of the garment.", sBodyText)
                                AppendListItem("Match the finished short ends of the flounce to the finished edge at the center front of the garment and the flounce seam with the center back of the garment.", sBodyText)
                            Case eUClosure.BackLeftSideZip, eUClosure.NoClosure
                                AppendListItem("Stitch the handkerchief two sections together along both short seam lines.  Trim the seam allowances and press.", sBodyText)
                                AppendListItem("Hem or line the handkerchief flounce, as desired.", sBodyText)
                                AppendListItem("With RIGHT sides together, pin the handkerchief flounce to the bottom seam line of the garment matching the flounce seam lines with the sideseams of the garment.", sBodyText)
                        End Select
                End Select
                AppendListItem("Stitch the flounce to the garment along the seam line.  Trim the seam allowances and press up toward the garment.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemHandkerchief.png"
            ' Pleats joins the short ends into a loop only for pants and shorts, or for
            ' back-left-side zip and no closure. Those lists have seven items; other closures
            ' leave the ends open and get six.
            Case "Pleats"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Clean finish or hem one long edge as desired.", sBodyText)
                AppendListItem("Fold and press pleats as desired.  The red line is the center of each pleat.  Pleats can be folded and pressed as knife, box, or inverted pleats.", sBodyText)
                AppendListItem("Baste long raw edge to hold pleats in place.", sBodyText)
                Select Case giGarmentType
                    Case eGarmentType.Pants, eGarmentType.Shorts
                        AppendListItem("With RIGHT sides together, fold the pleated section in half matching the short ends and stitch the short ends together.", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case eUClosure.BackLeftSideZip, eUClosure.NoClosure
                                AppendListItem("With RIGHT sides together, fold the pleated section in half matching the short ends and stitch the short ends together.", sBodyText)
                        End Select
                End Select
                AppendListItem("With RIGHT sides together, pin the pleated section to the garment hem line.", sBodyText)
                AppendListItem("Stitch the pleated section to the garment.", sBodyText)
                AppendListItem("Apply desired seam finish and press the seam allowances toward the garment.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemPleats.png"
            ' Points and Scallops are near-identical template lists of six items. They differ only
            ' in a few words, such as clipping curves for scallops, and in the image.
            Case "Points"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("The points scallops are meant to be used as templates where desired.", sBodyText)
                AppendListItem("Cut as many as need to fit the desired area.", sBodyText)
                AppendListItem("Stitch the short ends together to join each section.", sBodyText)
                AppendListItem("Stitch around the outside edges of each point leaving the long raw edge open.", sBodyText)
                AppendListItem("Trim the seam allowances and turn and press.", sBodyText)
                AppendListItem("Apply to the garment where desired.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemPoints.png"
            ' Ribbing has eight fixed items, with no dependence on garment type or closure.
            Case "Ribbing"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, fold the ribbing in half matching the short ends and stitch the short ends together.", sBodyText)
                AppendListItem("Trim the seam allowances and press open.", sBodyText)
                AppendListItem("Open out the ribbing and fold in half lengthwise WRONG sides together matching the raw edges and press.", sBodyText)
                AppendListItem("Divide the ribbing into four sections and mark with pins.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the ribbing to the garment matching centers and sideseams.", sBodyText)
                AppendListItem("Stretch the ribbing to fit and stitch to the garment.", sBodyText)
                AppendListItem("Trim the seam allowances and press both towards the garment.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemRibbing.png"
            ' Both the singular and plural spellings are accepted, so either value in the style
            ' text reaches this branch.
            Case "Ruffle", "Ruffles"
                SetListCounter(True, sColSpan, sBodyText)
                ' Pants and shorts join the ruffle into a loop in one item. Other garments first
                ' join the cut sections, and only back-left-side zip and no closure then join the
                ' result into a loop; other closures leave it open.
                Select Case giGarmentType
                    Case eGarmentType.Pants, eGarmentType.Shorts
                        AppendListItem("With RIGHT sides together, fold ruffle in half width-wise matching the short ends and stitch the short ends together.  You should now have a circular ruffle (not shown).", sBodyText)
                    Case Else
                        AppendListItem("With RIGHT sides together, match the short ends and stitch the short ends together.  If 4 ruffle sections were cut, stitch the short ends of the other two sections to the short end of the section just sewn.", sBodyText)
                        AppendListItem("Trim and press the seam allowances.", sBodyText)
                        Select Case udtStyle.UClosure
                            Case eUClosure.BackLeftSideZip, eUClosure.NoClosure
                                AppendListItem("With RIGHT sides together, fold ruffle in half width-wise matching the short ends and stitch the short ends together.  You should now have a circular ruffle (not shown).", sBodyText)
                                AppendListItem("Trim and press the seam allowance.", sBodyText)
                        End Select
                End Select
                ' These five items follow the joining items on every ruffle path.
                AppendListItem("With WRONG sides together, fold the ruffle in half lengthwise matching the raw edges and press.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along one long seamline through both thicknesses.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the ruffle to the garment matching the seam line and raw edges of the garment hemline.", sBodyText)
                AppendListItem("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
                AppendListItem("Apply desired seam finish and press the seam allowances up toward the garment.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemRuffle.png"
            Case "Scallops"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("The  scallops are meant to be used as templates where desired.", sBodyText)
                AppendListItem("Cut as many as needed to fit the desired area.", sBodyText)
                AppendListItem("Stitch the short ends together to join each section.", sBodyText)
                AppendListItem("Stitch around the outside edges of each scallop leaving the long raw edge open.", sBodyText)
                AppendListItem("Trim the seam allowances, clip the curves, and turn and press.", sBodyText)
                AppendListItem("Apply to the garment where desired.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemScallops.png"
            ' Stirrups has six fixed items and is the last listed case.
            Case "Stirrups"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Clean finish the front and back stirrup openings", sBodyText)
                AppendListItem("With RIGHT sides together, pin the sideseam and inseam stirrup seams together matching raw edges and seam lines and baste together.", sBodyText)
                AppendListItem("Try on the pants and adjust the stirrups as needed.", sBodyText)
                AppendListItem("Elastic can be attached to extend the stirrup, if desired.", sBodyText)
                AppendListItem("Permanently stitch the stirrup seam.", sBodyText)
                AppendListItem("Clean finish the raw edges as desired.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemStirrups.png"
        End Select
        ' This is the single image placement for every case except Casing, which exits earlier.
        ' The path comes from whichever branch ran.
        PlaceImageWithCaptionAbove(sImageName, "")
        ' This tests sHemlineTreatment, so for pants and shorts the follow-up depends on
        ' PantsHemline rather than on the general treatment. When it
        ' fires, CleanFinishHem adds a whole second step, raising giStepCounter again and
        ' overwriting the shared sStepTitle and sImageName.
        If sHemlineTreatment = "Godets" Then
            CleanFinishHem(sBodyText)
        End If
    End Sub
    ''' <summary>
    ''' Adds the fishtail step: six items joining the fishtail pieces at centre front and back,
    ''' sewing them to the skirt and pressing the seams toward the fishtail, plus one image.
    ''' </summary>
    Friend Sub SewFishtailHem(ByRef sBodyText As String)
        sStepTitle = "Sew Fishtail Hem"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the fish tail center front seam.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the fish tail center back seam.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the fish tail front to the skirt front.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the fish tail back to the skirt back.", sBodyText)
        AppendListItem("Trim and clip seam allowances and apply any desired seam finish.", sBodyText)
        AppendListItem("Press seams down toward the fishtail.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemFishtail.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Adds footie construction as its own step titled "Sew Footies". Its lists and image repeat
    ''' the Footies branch of SewHemTreatment, so an edit to one set of instructions is not
    ''' reflected in the other.
    ''' </summary>
    Friend Sub SewFooties(ByRef sBodyText As String)
        sStepTitle = "Sew Footies"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' The two labels split the step into making the footies and attaching them. Each label is
        ' followed by its own list opened and closed in the usual order.
        InsertStepLabel("Make Footies", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch center back seam on each footie.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the sole along the curved seam of each footie and stitch.", sBodyText)
        AppendListItem("Apply desired seam finish and press.", sBodyText)
        CreateNumberedList(sBodyText)
        InsertStepLabel("Attach Footies", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the top seam of each footie to the hemline of the pant leg and stitch around the pant leg seam.", sBodyText)
        AppendListItem("Apply desired seam finish and press.", sBodyText)
        AppendListItem("Attach elastic around pant hemline, if desired.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemFooties.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

End Module
