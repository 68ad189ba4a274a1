''' <summary>
''' Builds the written sewing steps for historic petticoats, hoops, farthingales, paniers and
''' bustles, with one Friend Sub per garment that appends text to the caller's sBodyText string,
''' which is passed ByRef. Apart from the small-pattern branch of SewInseamPlacket, every method
''' runs in the same order. It raises the shared giStepCounter, emits a divider and the step title,
''' then writes one or more groups in which SetListCounter opens a list, AppendListItem adds items
''' and CreateNumberedList closes it. Last come the illustrations, each preceded by
''' InsertImageDivider except the first. The module-level sStepTitle and sImageName are scratch
''' values that each method overwrites before reading. sColSpan is the single column-span value
''' handed to every list. SewInseamPlacket and HistoricSewRuffledBustle are the only methods whose
''' output depends on udtStyleText.UStyle or gbSmallPatterns.
''' </summary>
Module modGSHistoricPetticoats
    ''' <summary>
    ''' Scratch holder for the current step title. Every method assigns it immediately before
    ''' passing it to InsertStepTitle, so no earlier value is ever read and a new method must set it
    ''' before its own title call.
    ''' </summary>
    Dim sStepTitle As String = ""
    ''' <summary>
    ''' Scratch holder for the full path of the next illustration. It is reassigned right before
    ''' each PlaceImageWithCaptionAbove call, so a path from one image or method never reaches
    ''' another.
    ''' </summary>
    Dim sImageName As String = ""
    ''' <summary>
    ''' Column span given, as a string, to every SetListCounter call in the module. Changing this
    ''' value changes what every list in every method receives, and ReadOnly stops a method from
    ''' altering it for the others.
    ''' </summary>
    ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Appends the crinoline step: six labelled groups (plackets, seams, bias tape, center back
    ''' seam, boning, waistline) followed by six crinoline illustrations from HISTORIC\COLLECTION3.
    ''' Because sBodyText is ByRef, each call below extends the caller's own string rather than a
    ''' copy.
    ''' </summary>
    Friend Sub SewCrinoline(ByRef sBodyText As String)
        ' The counter is raised before the title is inserted, so anything reading giStepCounter
        ' while the title is built sees this step's number. For example, a previous value of 4
        ' makes this step 5.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Crinoline"
        ' The divider goes in before the title so it separates this step from the previous one. It
        ' is not passed sBodyText, so its output does not travel through this parameter.
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        InsertStepLabel("Make Plackets", sBodyText)
        ' Each group is bracketed the same way: a label, SetListCounter with True and sColSpan,
        ' the items, then CreateNumberedList before the next label. Items are numbered in the
        ' order they are appended, so moving a call renumbers the printed instructions.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Stitch reinforcement stitches for 1 inch (2.5 cm) on each side of the rectangle marking below the placket on the side panels and the front.", sBodyText)
        AppendListItem("Clip the seam allowance just to the stitching at the rectangle markings.", sBodyText)
        AppendListItem("Clean finish the placket on both sides of the side panel and both sides of the front.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Stitch Seams", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the side to the front matching the rectangle markings and stitch from the hem to the rectangle marking.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the side to the back along the seam lines and stitch.", sBodyText)
        AppendListItem("Trim the seam allowances and press all seams toward the back and top stitch or zig zag stitch the seam allowances down.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Apply Bias Tape", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Clean finish the hemline.", sBodyText)
        AppendListItem("Starting and ending at the center back seam, pin the bias tape along each of the marked boning lines", sBodyText)
        AppendListItem("On one side of center back pin the short end of the tape about 1/8 inch (.3 cm) from the center back seam line and stitch the top and bottom of the tape only to the end of the tape.  Do not stitch the tape into the seam allowance.", sBodyText)
        AppendListItem("On the other side of center back, the extra tape length will overlap.  Stop the top and bottom stitching about 1.5 inches (3 cm) from the center back seam line.", sBodyText)
        ' The hem tape is held back here because the next group folds up the hem allowance and
        ' stitches that tape only after the center back seam is closed.
        AppendListItem("DO NOT stitch the tape for the bottom hem at this time.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Complete Center Back Seam", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the center back seam being careful not to catch the tape ends in the seam.", sBodyText)
        AppendListItem("Trim the seam allowances and press both together toward the tapes with the overlap and zig zag or top stitch in place.", sBodyText)
        AppendListItem("Fold up the bottom hem allowance and cover with the tape and stitch the top and bottom of the tape in place leaving an opening for the boning.", sBodyText)
        CreateNumberedList(sBodyText)
        ' This label follows CreateNumberedList with no gap. The SetListCounter call after it is
        ' what opens the boning list, so the two must stay in this order.
        InsertStepLabel("Insert the Boning", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        ' Boning is cut 5 inches (10 cm) longer than its tape line. For example, a 40 inch line
        ' takes 45 inches of boning, and that excess is what overlaps at center back in the next
        ' item.
        AppendListItem("Cut the boning to the marked length of each tape plus about 5 inches (10 cm).", sBodyText)
        AppendListItem("Insert the boning into each casing until they overlap.", sBodyText)
        AppendListItem("Once all of the boning has been inserted, finish the tapes at each overlap stitching through the tape at the center back.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Complete the Waistline", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The waistline group comes last in this method, after the boning is in, so the waistband
        ' instructions are read once the hoop structure is finished.
        AppendListItem("With the RIGHT sides together, pin the front waistband to the crinoline front matching the centers and stitch.", sBodyText)
        AppendListItem("Trim the seam allowances and press them up toward the waistband.", sBodyText)
        AppendListItem("With RIGHT sides together, fold the waistband in half lengthwise matching the remaining raw edges and short ends.", sBodyText)
        AppendListItem("Stitch around the raw edges along the seamline between the circle markings.", sBodyText)
        AppendListItem("Clip the corners to the circle markings, trim the seam allowances, turn the waistband right side out and press.", sBodyText)
        AppendListItem("Fold the remaining raw edge to the inside and pin along the front seamline and stitch closed.", sBodyText)
        AppendListItem("Repeat to attach the back waistband to the crinoline back matching the center back and circle markings.", sBodyText)
        AppendListItem("Gather and/or pleat the back to match the waistband between the circle markings.", sBodyText)
        AppendListItem("Attach a buckle or other closure to the crinoline back waistband.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Each image path is GuideSheets joined to a relative backslash path with no separator
        ' added, so GuideSheets must already end with one for the joined path to be valid.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline1.png"
        ' The first illustration follows the last list directly. Every caption argument in this
        ' module is an empty string.
        Call PlaceImageWithCaptionAbove(sImageName, "")

        ' From the second image onward, a divider precedes each image, so the six crinoline images
        ' come out as separated panels in numeric order.
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline3.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline4.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline5.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline6.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Appends a hoop skirt step with a center back placket, horizontal tapes only and two
    ''' illustrations from the SKIRTS folder. Its title is the same "Sew Hoop Skirt" literal as
    ''' HistoricSewHoopSkirt, so the title alone does not distinguish the two in the output.
    ''' </summary>
    Friend Sub SewHoopPetticoat(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Hoop Skirt"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        InsertStepLabel("Make Plackets", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The placket here sits on center back, unlike SewCrinoline where it is cut below the
        ' markings on the side panels and front.
        AppendListItem("Stitch reinforcement stitches for 1 inch (2.5 cm) on each side of the rectangle marking on center back.", sBodyText)
        AppendListItem("Clip the seam allowance just to the stitching at the rectangle markings.", sBodyText)
        AppendListItem("Clean finish the placket on both sides of the center back seam.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Stitch Seams", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at the sideseams and stitch.", sBodyText)
        AppendListItem("Trim the seam allowances and press all seams toward the back and top stitch or zig zag stitch the seam allowances down.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Apply Horizontal Bias Tape", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Clean finish the hemline.", sBodyText)
        ' Tapes are cut 1 inch (2.5 cm) over the measured line. For example, a 60 inch line gets
        ' 61 inches of tape, and with the short end set 1/8 inch off one side of the seam, the
        ' extra length overlaps on the other side as the following items describe.
        AppendListItem("Cut bias tape for each of the horizontal marked boning lines and the bottom at the hemline.  Cut the tapes 1 inch (2.5 cm) longer than the measured boning line.  The tape should be slightly wider than the boning and should run continuously across the entire width of the skirt.", sBodyText)
        AppendListItem("Starting and ending at the center back seam, pin the bias tape along each of the marked boning lines", sBodyText)
        AppendListItem("On one side of center back pin the short end of the tape about 1/8 inch (.3 cm) from the center back seam line and stitch the top and bottom of the tape only to the end of the tape.  Do not stitch the tape into the seam allowance.", sBodyText)
        AppendListItem("On the other side of center back, the extra tape length will overlap.  Stop the top and bottom stitching about 1.5 inches (3 cm) from the center back seam line.", sBodyText)
        AppendListItem("DO NOT stitch the tape for the bottom hem at this time.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Here the waistline casing group comes before the center back seam group, the reverse of
        ' SewCrinoline. The order of these blocks is the order in which the sewer reads them.
        InsertStepLabel("Complete the Waistline", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Turn in both short ends of the waistline casing and top stitch in place.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the waist casing along the the waistline seam matching the short ends with the clean finished placket at center back and stitch.", sBodyText)
        AppendListItem("Trim the seam allowances and press both toward the bias casing.", sBodyText)
        AppendListItem("Fold the casing to the inside along the seam line and press.", sBodyText)
        AppendListItem("Top stitch in place.", sBodyText)
        AppendListItem("Insert a drawstring.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Complete Center Back Seam", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The center back seam stops at the rectangle marking, which leaves the placket from the
        ' first group open.
        AppendListItem("With RIGHT sides together, stitch the center back seam to the rectangle marking being careful not to catch the tape ends in the seam.", sBodyText)
        AppendListItem("Trim the seam allowances and press both together toward the tapes with the overlap and zig zag or top stitch in place.", sBodyText)
        AppendListItem("Fold up the bottom hem allowance and cover with the tape and stitch the top and bottom of the tape in place leaving an opening for the boning.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Insert Horizontal Boning", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Cut the boning to the marked length of each tape plus about 5 inches (10 cm).", sBodyText)
        AppendListItem("Insert the boning into each casing until they overlap.", sBodyText)
        AppendListItem("Once all of the boning has been inserted, finish the tapes at each overlap stitching through the tape at the center back.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Both hoop images come from SKIRTS rather than HISTORIC\COLLECTION3, unlike the other
        ' garments in this module.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\HoopSkirtPMC1.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "SKIRTS\HoopSkirtPMC2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Appends the frilled petticoat step: back ruffles are attached before any seams, then the
    ''' seam group, then two illustrations. The first illustration, MakeRuffles.png, is the same
    ''' file used by the bustle methods below.
    ''' </summary>
    Friend Sub SewFrilledPetticoat(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Frilled Petticoat"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        ' Ruffles go onto the back first so that their short ends lie at the sideseam raw edges
        ' and are caught when the seams in the next group are sewn.
        InsertStepLabel("Attach Center Back Ruffles", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With WRONG sides together, fold  each ruffle in half lengthwise matching the raw edges and press.", sBodyText)
        ' The two basting rows are 1/8 inch (0.3 cm) apart. Pulling them in the second item after
        ' this one gathers each ruffle to the length of its marked line.
        AppendListItem("Baste two rows of ease stitches along one long seamline through both thicknesses.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the ruffles to the petticoat back along the marked ruffle lines with the folded edge of the ruffle pointing up toward the top of the bustle and the short ends of each ruffle matching the raw edges of the sideseams.", sBodyText)
        AppendListItem("Pull the basting stitches to gather the ruffle fullness to match the marked ruffle line and pin and stitch.", sBodyText)
        AppendListItem("Apply desired seam finish and press the ruffle down.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Stitch Seams", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the side front to the front along the center seams and stitch.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the side back to the back along the center seams catching the raw edges of each ruffle and stitch.", sBodyText)
        ' The left seam stops at the placket's rectangle marking while the right seam runs from
        ' hem to waistline, so only the left side keeps an opening.
        AppendListItem("With RIGHT sides together, pin the FRONT to the BACK along the sideseams and stitch from the hemline to the rectangle marking at the placket on the LEFT sideseam.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the FRONT to the BACK along the sideseams and stitch from the hemline to the waistline on the RIGHT sideseam.", sBodyText)
        AppendListItem("Finish all seam allowances as desired and press.", sBodyText)
        ' Ease stitching at the back waistline is the last item of the group. Nothing in this
        ' method gathers it up afterwards.
        AppendListItem("Baste two rows of ease stitches along the waistline seam of the back and side back.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The shared ruffle diagram is placed without a preceding divider because it is the first
        ' image after the lists.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\MakeRuffles.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Petticoat.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub
    ''' <summary>
    ''' Appends the inseam placket step. When gbSmallPatterns is set, the method instead hands
    ''' sBodyText to WTDCleanFinishCenterPlacket and does nothing else itself: on that path there is
    ''' no counter increment, title, list or image from this method.
    ''' </summary>
    Friend Sub SewInseamPlacket(ByRef sBodyText As String)

        If gbSmallPatterns Then
            ' The same ByRef string is passed on, so whatever that routine appends lands in the
            ' caller's text in this step's place.
            Call WTDCleanFinishCenterPlacket(sBodyText)
        Else
            giStepCounter = giStepCounter + 1
            sStepTitle = "Sew Placket"
            InsertImageDivider()
            InsertStepTitle(sStepTitle, sBodyText)

            ' This method has no InsertStepLabel, so the single list follows the title directly.
            SetListCounter(True, sColSpan, sBodyText)

            ' UStyle is compared with the literal "Petticoat Bustle". Only that value adds the
            ' fourth item, which covers the bustle's left sideseam. Any other value, including one
            ' that differs only in spacing, falls to Case Else and gets the three shared items.
            Select Case udtStyleText.UStyle
                Case "Petticoat Bustle"
                    AppendListItem("Stitch reinforcement stitches for 1 inch (2.5 cm) above and below the markings on the LEFT front and back sideseams.", sBodyText)
                    AppendListItem("Clip the seam allowance just to the stitching at the markings.", sBodyText)
                    AppendListItem("Clean finish the seam above the markings on both the left front and back sideseams.", sBodyText)
                    AppendListItem("Repeat the above steps on the LEFT sideseam of the bustle.", sBodyText)
                ' These three items repeat the first three of the bustle case word for word, so a
                ' wording change has to be made in both branches to keep the two outputs matching.
                Case Else
                    AppendListItem("Stitch reinforcement stitches for 1 inch (2.5 cm) above and below the markings on the LEFT front and back sideseams.", sBodyText)
                    AppendListItem("Clip the seam allowance just to the stitching at the markings.", sBodyText)
                    AppendListItem("Clean finish the seam above the markings on both the left front and back sideseams.", sBodyText)
            End Select
            CreateNumberedList(sBodyText)

            ' The single image is placed regardless of which style branch ran.
            sImageName = udtImagePath.GuideSheets & "CLOSURES\InseamPlacket.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")
        End If

    End Sub
    ''' <summary>
    ''' Appends the dirndl step: two notes about tucks, then one unlabelled list covering tucks and
    ''' sideseams, then two illustrations. The two images come from different folders, SKIRTS and
    ''' HISTORIC\SKIRTS.
    ''' </summary>
    Friend Sub SewDirndlSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Dirndl Skirt"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' Both notes are inserted after the title and before SetListCounter opens the list, so
        ' they are not part of its numbering.
        InsertNote("Tucks are sewn around the petticoat on after the sideseams are sewn to allow for ease of lengthening or shortening when necessary.", sBodyText)
        InsertNote("If you are planning to lengthen or shorten petticoat using the tucks, stitch the tucks with a longer stitch length to faciliate removal of the stitches.", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("On the RIGHT side of the garment, fold along the solid line markings, matching the dashed line markings and press.", sBodyText)
        AppendListItem("Stitch along the dashed lines to create the tuck.", sBodyText)
        AppendListItem("Press the tuck down toward the hemline of the garment.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the skirt sections along the sideseams from the hem to the waistline.", sBodyText)
        AppendListItem("Finish the seam allowances as desired and press.", sBodyText)
        ' One CreateNumberedList closes all five items, so the tuck and sideseam instructions
        ' share a single numbering from 1 to 5.
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SKIRTS\DirndlSkirt.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\DirndlSideseams.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Appends the wheel farthingale step: a note and a blank row, then three labelled groups
    ''' (center front and hem, casings, finishing), then one illustration.
    ''' </summary>
    Friend Sub HistoricSewWheelFarthingale(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Wheel Farthingale"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        InsertNote("Instructions below illustrate a bias tape waistline casing with a drawstring.  The waistline can also be finished by gathering or pleating the waistline to the waistband cut on the straight grain (not shown).", sBodyText)
        ' InsertBlankRow separates the note from the first label. HistoricSewPocketHoop is the
        ' only other method here that uses the same note and blank row.
        InsertBlankRow(sBodyText)

        InsertStepLabel("Finish Center Front and Hem", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Fold the center front seam allowances to the inside along the seamlines and press.", sBodyText)
        AppendListItem("Fold the center fronts along the marked foldlines and press.", sBodyText)
        AppendListItem("Top stitch in place.", sBodyText)
        AppendListItem("Fold the bottom edge to the inside along the seamline and press.", sBodyText)
        ' The second hem fold is the boning width plus 1/8 inch (.3 cm). For example, 1/2 inch
        ' boning gives a 5/8 inch fold, which forms the casing that the bottom boning goes into in
        ' the last group.
        AppendListItem("Fold the bottom edge to the inside again the width of the boning plus 1/8 inch (.3 cm) and press.", sBodyText)
        AppendListItem("Top stitch in place.", sBodyText)
        CreateNumberedList(sBodyText)
        ' This label follows the previous list's CreateNumberedList directly, and SetListCounter
        ' below opens the casings list.
        InsertStepLabel("Attach Center and Waistline Casings", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Turn in both short ends of the center casing and top stitch in place.", sBodyText)
        ' The center casing ends stop 1/8 inch (.3 cm) short of the center front markings, inside
        ' the folded fronts finished in the first group.
        AppendListItem("Top stitch bias tape along the center marking placing the short ends about 1/8 inch (.3 cm) in from the center front markings.", sBodyText)
        AppendListItem("Turn in both short ends of the waistline casing and top stitch in place.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the waist casing along the the waistline seam.", sBodyText)
        AppendListItem("Trim the seam allowances and press both toward the bias casing.", sBodyText)
        AppendListItem("Fold the casing to the inside along the seam line and press.", sBodyText)
        AppendListItem("Top stitch in place.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Finish Farthingale", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Attach snaps or hooks at the center front.", sBodyText)
        AppendListItem("Insert a drawstring into the waistline casing.", sBodyText)
        ' The bottom boning goes in before the fitting item and the center boning after it,
        ' because the center piece is cut to fit once the waist is drawn up.
        AppendListItem("Insert boning into the bottom casing and stitch along the short ends to hold it in place.", sBodyText)
        AppendListItem("Try on the farthingale drawing up the waist with the drawstring to the desired circumference.", sBodyText)
        AppendListItem("Insert the boning into the center casing cutting to fit the desired length.", sBodyText)
        AppendListItem("Stitch along the short ends to hold it in place.", sBodyText)
        AppendListItem("Cover 5 to 7 pieces of boning with bias tape measuring the needed length as you go across the farthingale.", sBodyText)
        ' The variable boning count is stated as its own numbered item, so the list for this group
        ' always has nine entries whatever size is made.
        AppendListItem("The number of boning pieces will be determined by the size of the farthingale.", sBodyText)
        AppendListItem("Stitch the covered boning to the underside of the farthingale between the top casing and bottom casing as shown.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\WheelFarthingale.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Appends the panier step: six labelled groups (panier, yokes, bias tape, center back seam,
    ''' waistline, boning) followed by five illustrations. One of the illustrations comes from
    ''' HISTORIC\GENERAL rather than the collection folder.
    ''' </summary>
    Friend Sub HistoricSewPanier(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Panier"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        InsertStepLabel("Make the Panier", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch two panier sections together along the center front seam.", sBodyText)
        AppendListItem("Trim the seam allowances, press to one side and top stitch or zig zag in place.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the front panier section to the back along the sideseams.", sBodyText)
        AppendListItem("Trim the seam allowances, press the sideseams toward the back and top stitch or zig zag in place.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Attach Yokes", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch two panier yoke sections together along the center front seam.", sBodyText)
        AppendListItem("Trim the seam allowances, press to one side and top stitch or zig zag in place.", sBodyText)
        ' Four yoke sections are clean finished here, two per side after the center front seam of
        ' the item before. The yoke group follows the panier seams so the yokes go onto an already
        ' joined panier.
        AppendListItem("Clean finish the long side edge on each of the four yoke sections.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the yoke sections to the panier matching centers and markings and stitch.", sBodyText)
        AppendListItem("Zig zag or serge to finish the long raw edge of the seam allowances just stitched and press the seams down.", sBodyText)
        AppendListItem("Zig zag or top stitch the seam allowances in place.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Apply Bias Tape", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' Tapes are 1 inch (2.5 cm) longer than the measured line. A 50 inch line takes 51 inches,
        ' and that extra becomes the center back overlap set in the next items.
        AppendListItem("Cut bias tape for each of the marked boning lines and the bottom at the hemline.  Cut the tapes 1 inch (2.5 cm) longer than the measured boning line.  The tape should be slightly wider than the boning and should run continuously across the entire width of the skirt.", sBodyText)
        AppendListItem("Starting and ending at the center back seam, pin the bias tape along each of the marked boning lines", sBodyText)
        AppendListItem("On one side of center back pin the short end of the tape about 1/8 inch (.3 cm) from the center back seam line and stitch the top and bottom of the tape only to the end of the tape.  Do not stitch the tape into the seam allowance.", sBodyText)
        AppendListItem("On the other side of center back, the extra tape length will overlap.  Stop the top and bottom stitching about 1.5 inches (3 cm) from the center back seam line.", sBodyText)
        AppendListItem("DO NOT stitch the tape for the bottom hem at this time.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The center back seam is sewn after the tapes are stitched short of it, so their ends
        ' stay out of the seam as the first item of this group requires.
        InsertStepLabel("Complete Center Back Seam", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the center back seam being careful not to catch the tape ends in the seam.", sBodyText)
        AppendListItem("Trim the seam allowances and press both together toward the tapes with the overlap and zig zag or top stitch in place.", sBodyText)
        AppendListItem("Fold up the bottom hem allowance and cover with the tape and stitch the top and bottom of the tape in place leaving an opening for the boning.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Complete the Waistline", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Clean finish the two short ends of the casing.", sBodyText)
        ' Only one side of the casing is butted at the circle marking. The other side is left open
        ' so the drawstring in the last item of this group can be inserted.
        AppendListItem("With the RIGHT sides together, pin one long raw edge of the casing to the panier waistline matching the circle markings.  Butt the front and back yoke sections together at the circle marking on side.  The other side is left open for the drawstring", sBodyText)
        AppendListItem("Stitch the casing to the panier waistline.", sBodyText)
        AppendListItem("Trim the seam allowances and press them up toward the casing.", sBodyText)

        AppendListItem("Fold in the remaining raw edge along the seam line and press.", sBodyText)
        AppendListItem("Pin the folded edge along the waistline stitching and stitch in place.", sBodyText)
        AppendListItem("Insert a drawstring into the casing.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Boning goes in last, after the hem tape is closed in the center back group, using the
        ' same 5 inch (10 cm) allowance as SewCrinoline.
        InsertStepLabel("Insert the Boning", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Cut the boning to the marked length of each tape plus about 5 inches (10 cm).", sBodyText)
        AppendListItem("Insert the boning into each casing until they overlap.", sBodyText)
        AppendListItem("Once all of the boning has been inserted, finish the tapes at each overlap stitching through the tape at the center back.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Panier1.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Panier2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Panier3.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        ' The general center-back tape diagram sits between the third and fourth panier images, so
        ' the order of these calls fixes where it appears.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\GENERAL\BiasTapeCB.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Panier4.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub


    ''' <summary>
    ''' Appends the pocket hoop step: a note and a blank row, four labelled groups and two
    ''' illustrations. Unlike the hoop and panier methods, this one finishes the waistline casing
    ''' before applying tapes and boning.
    ''' </summary>
    Friend Sub HistoricSewPocketHoop(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Pocket Hoop"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        InsertNote("Instructions below illustrate a bias tape waistline casing with a drawstring.  The waistline can also be finished by gathering or pleating the waistline to the waistband cut on the straight grain (not shown).", sBodyText)
        InsertBlankRow(sBodyText)

        InsertStepLabel("Clean Finish Sides and Pocket", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The reinforcement stitching and clipping at the rectangle markings set the placket edges
        ' that the third item clean finishes above the markings.
        AppendListItem("Stitch reinforcement stitches for 1 inch (2.5 cm) on each side of the rectangle markings on both side of the pocket hoop.", sBodyText)
        AppendListItem("Clip the seam allowance just to the stitching at the rectangle markings.", sBodyText)
        AppendListItem("Clean finish the placket on both sides of the pocket hoop above the rectangle markings.", sBodyText)
        AppendListItem("Clean finish the top of the pocket.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Complete the Waistline", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Clean finish the two short ends of the casing.", sBodyText)
        ' The casing is pinned on both sides of the slit opening, which is why the drawstring item
        ' below goes through "the casings" in the plural.
        AppendListItem("With the RIGHT sides together, pin one long raw edge of the casing to the pocket hoop waistline on both sides of the slit opening.", sBodyText)
        AppendListItem("Stitch the casing to the waistline seams.", sBodyText)
        AppendListItem("Trim the seam allowances and press them up toward the casing.", sBodyText)
        AppendListItem("Fold in the remaining raw edge along the seam line and press.", sBodyText)
        AppendListItem("Pin the folded edge along the waistline stitching and stitch in place.", sBodyText)
        AppendListItem("Insert a drawstring through the casings.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Apply Bias Tapes", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Turn under one short end on each tape along the seam line, press, and top stitch in place.", sBodyText)
        AppendListItem("Pin the bias tape along each of the marked boning lines placing the finished short end at the edge of the pocket section shown.", sBodyText)
        ' The bottom tape sits 1/8 inch (.3 cm) above the bottom seam line, which keeps it clear
        ' of the pocket base seam sewn in the last group.
        AppendListItem("Pin the bottom tape along bottom seam line about 1/8 inches (.3 cm) above the seam line.", sBodyText)
        AppendListItem("Stitch the tapes in place.", sBodyText)
        ' The boning is inserted before the pocket is folded and seamed, which is why the next
        ' group warns against catching it in the stitching.
        AppendListItem("Insert the boning into each casing as far as it will go.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Complete the Pocket", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Wit RIGHT sides together, fold the pocket hoop in half matching the sideseam with the side of the pocket as shown and stitch being certain not to catch the boning in the stitching.", sBodyText)
        AppendListItem("Finish the seam allowance as desired.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the pocket base to the bottom of the pocket hoop matching the marking symbols as shown.", sBodyText)
        AppendListItem("Finish the seam allowances as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PocketHoop1.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PocketHoop2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Appends the petticoat bustle step: four labelled groups covering the bustle, its ruffles,
    ''' attaching the ruffles and final assembly with the petticoat back, then four illustrations
    ''' starting with the shared MakeRuffles.png. SewInseamPlacket adds a bustle-specific placket
    ''' item when udtStyleText.UStyle is "Petticoat Bustle".
    ''' </summary>
    Friend Sub HistoricSewPetticoatBustle(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Peticoat Bustle"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        InsertStepLabel("Make the Bustle", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the bustle center back seam.", sBodyText)
        AppendListItem("Finish the seam allowances and press the seam to one side.", sBodyText)
        AppendListItem("Clean finish the hem of the bustle.", sBodyText)
        AppendListItem("Baste two rows of ease stitches along the waistline of the bustle.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
        ' Only the top three marked boning lines get tape here. The bottom two marked lines take
        ' the BACK ruffles in the Attach Ruffles group.
        AppendListItem("Pin the bias tape along each of the top three marked boning lines.", sBodyText)
        AppendListItem("Stitch along the top and bottom of each tape to secure", sBodyText)
        AppendListItem("Insert the boning into each casing.", sBodyText)
        AppendListItem("Stitch across each tape end to secure.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Make Ruffles", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch two ruflle sections along one short end.", sBodyText)
        ' The three ruffles made here are used as two BACK ruffles on the bustle and one FRONT
        ' ruffle on the petticoat front in the next group.
        AppendListItem("Repeat for the other 2 ruffle sections to make 3 ruffles.", sBodyText)
        AppendListItem("With RIGHT sides together, fold each ruffle in half lengthwise matching the short ends.", sBodyText)
        AppendListItem("Stitch along both short ends.", sBodyText)
        AppendListItem("Trim the seams, turn the ruffle right side out, and press.", sBodyText)
        ' Only the two BACK ruffles get their top edge serged. The front ruffle's edge is not
        ' finished in this group.
        AppendListItem("Serge or zig zag along the top edge of two BACK ruffles to finish the raw edges.", sBodyText)
        AppendListItem("Baste two rows of ease stitches along one long seamline through both thicknesses on each ruffle.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Attach Ruffles", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the two BACK ruffles to the bustle along the two bottom marked ruffle lines with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendListItem("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendListItem("Apply desired seam finish and press the ruffles down toward the hem.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the FRONT ruffle to the petticoat front hemline with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendListItem("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendListItem("Apply desired seam finish and press the ruffle down.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Finish the Petticoat Bustle", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Clean finish the hemline of the petticoat back.", sBodyText)
        ' The bustle is basted onto the back at the waist and sides before the sideseams are sewn,
        ' so the sideseam items that follow can sandwich it between front and back.
        AppendListItem("With the WRONG side of the bustle against the RIGHT side of the petticoat back, pin the bustle to the back matching the sideseams and rectangle markings.", sBodyText)
        AppendListItem("Pull up the basting stitches on the bustle waistline to match the petticoat back waistline and pin.", sBodyText)
        AppendListItem("Baste along the waistline seam to secure.", sBodyText)
        AppendListItem("Baste along the sideseams to secure.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the petticoat front to the petticoat back along the sideseams sandwiching the bustle in between and matching the rectangle markings and catching the ruffle ends in the sideseams.", sBodyText)
        ' The left sideseam stops at the placket marking and the right one runs full length,
        ' matching the opening handled in SewInseamPlacket's bustle case.
        AppendListItem("Stitch the LEFT sideseam to the rectangle marking at the placket.", sBodyText)
        AppendListItem("Stitch the RIGHT sideseam from the hemline to the waistline.", sBodyText)
        AppendListItem("Finish the seams as desired and press.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\MakeRuffles.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PetticoatBustle1.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PetticoatBustle2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PetticoatBustle3.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Appends the ruched bustle step as one unlabelled ten-item list followed by a single
    ''' illustration.
    ''' </summary>
    Friend Sub HistoricSewRuchedBustle(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Ruched Bustle"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Apply interfacing or other stiffener to the wrong side of one bustle base.", sBodyText)
        AppendListItem("With WRONG sides together, pin both bustle base sections together matching raw edges and baste around the seam lines to secure.", sBodyText)
        ' Basting stops at the side seam lines of the bustle top so that drawing up the gathers in
        ' the next item shapes the top to the base without pulling the side edges.
        AppendListItem("Baste two rows of ease stitches along the top and bottom seamlines on the bustle top and the two marked internal lines as shown ending the basting at the seam lines on the right and left sides of the bustle top.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
        AppendListItem("Lay the bustle top on top of the bustle base and pull up the gathering stitches to match the base shape.", sBodyText)
        AppendListItem("Pin the bustle top to the base as shown and stitch along the four basting lines to secure.", sBodyText)
        ' Stuffing comes after the four stitched lines divide the bustle into sections and before
        ' the raw edges are pleated and closed in the next item.
        AppendListItem("Stuff each section with scraps of netting as firmly as possible to create the desired shape.", sBodyText)
        AppendListItem("Pleat the raw edges of the bustle top to match the raw edges of the bustle base and stitch around the entire shape to secure.", sBodyText)
        AppendListItem("Trim the raw edges to neaten.", sBodyText)
        AppendListItem("Apply bias binding around the curve of the bustle and along the top.", sBodyText)
        AppendListItem("Attach a ruffle around the outside edge, if desired.", sBodyText)
        CreateNumberedList(sBodyText)


        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RuchedBustle.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Appends the half bustle step: five labelled groups (prepare, tapes, ruffle, finish,
    ''' waistband) and five illustrations. The shared MakeRuffles.png is placed second, after
    ''' HalfBustle1.
    ''' </summary>
    Friend Sub HistoricSewHalfBustle(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Half Bustle"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        InsertStepLabel("Prepare the Bustle", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the center back seam on the bustle.", sBodyText)
        AppendListItem("Apply desired seam finish and press the seam allowance to one side.", sBodyText)
        AppendListItem("Clean finish the slanted seamline of the bustle side.", sBodyText)
        AppendListItem("Clean finish the bustle stay hemline.", sBodyText)
        AppendListItem("Baste two rows of ease stitches along the waistline seam of the bustle.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
        AppendListItem("Apply interfacing to the waistband, if desired.", sBodyText)
        ' One long waistband edge is pressed in this first group, ahead of the last group that
        ' stitches that folded edge along the waistline seam.
        AppendListItem("Press up one long edge of the waistband.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Apply Bias Tapes", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Pin the bias tape along each of the marked boning lines as shown.", sBodyText)
        AppendListItem("Stitch along the top and bottom of each tape to secure", sBodyText)
        AppendListItem("Insert the boning into each casing.", sBodyText)
        AppendListItem("Stitch across each tape end to secure.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Attach Ruffles", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The half bustle uses a single ruffle, made and attached within this one group rather
        ' than in separate make and attach groups as in the petticoat bustle.
        AppendListItem("With RIGHT sides together, fold the ruffle in half lengthwise matching the short ends.", sBodyText)
        AppendListItem("Stitch along both short ends.", sBodyText)
        AppendListItem("Trim the seams, turn the ruffle right side out, and press.", sBodyText)
        AppendListItem("Baste two rows of ease stitches along one long seamline through both thicknesses.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the ruffle to the bustle along bustle hemline with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendListItem("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendListItem("Apply desired seam finish and press the ruffle down.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Finish the Bustle", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The bustle SIDE is basted to the BUSTLE first so that it is held in place when the
        ' BUSTLE and STAY are joined around it in the next item.
        AppendListItem("With the RIGHT sides together, pin the sideseams of the bustle SIDE to the sideseams of the BUSTLE and baste in place.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the BUSTLE to the bustle STAY along the sideseams sandwiching the bustle SIDE in between.", sBodyText)
        AppendListItem("Stitch the sideseams.", sBodyText)
        AppendListItem("Finish the seams as desired, press, and turn right side out.", sBodyText)
        AppendListItem("Pull up the basting stitches on the bustle waistline to match the bustle back waistline and pin.", sBodyText)
        AppendListItem("Baste along the waistline seam to secure.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Attach the Waistband", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Pin and stitch the waistband to the waistline along the seamline.", sBodyText)
        AppendListItem("With RIGHT sides together, fold the waistband in half lengthwise with the folded edge matched to the seamline and stitch the two short ends.", sBodyText)
        AppendListItem("Trim the seam allowances and turn the waistband right side out.", sBodyText)
        AppendListItem("Stitch the folded edge of the waistband along the waistline seam.", sBodyText)
        AppendListItem("Attach a hooke and eye or button and buttonhole to close the waistband.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HalfBustle1.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        ' The shared ruffle diagram sits between HalfBustle1 and HalfBustle2, with a divider
        ' before it like any later image.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\MakeRuffles.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HalfBustle2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HalfBustle3.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HalfBustle4.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Appends a ruffled bustle step whose title is built from udtStyleText.UStyle rather than a
    ''' literal, so the heading follows whichever style is selected. Five labelled groups follow,
    ''' then five illustrations: the shared MakeRuffles.png and then RuffledBustle2 to
    ''' RuffledBustle5.
    ''' </summary>
    Friend Sub HistoricSewRuffledBustle(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        ' The title concatenates the style text after "Sew ". For example, a UStyle of "Ruffled
        ' Bustle" yields "Sew Ruffled Bustle".
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        InsertStepLabel("Apply Bias Tapes", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' Horizontal tapes are placed and boned before the vertical sideseam tapes, and the lowest
        ' horizontal tape sits just above where the hemline ruffle is attached in the next group.
        AppendListItem("Pin the bias tape along each of the marked horizontal boning lines as shown.  The lowest tape will be just above the ruffle.", sBodyText)
        AppendListItem("Stitch along the top and bottom of each tape to secure.", sBodyText)
        AppendListItem("Insert the boning into each casing.", sBodyText)
        AppendListItem("Stitch across each tape end to secure.", sBodyText)
        AppendListItem("Pin the bias tape along each of the marked vertical boning lines at the sideseams as shown.", sBodyText)
        AppendListItem("Stitch along the left and right sides of each tape to secure.", sBodyText)
        AppendListItem("Insert the boning into each casing.", sBodyText)
        AppendListItem("Stitch across each tape end to secure.", sBodyText)
        CreateNumberedList(sBodyText)


        InsertStepLabel("Make Ruffles", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch two ruflle sections along one short end.", sBodyText)
        ' Four ruffles are used in order: one at the hemline in this group, two between the tapes
        ' after the lining, and the last with the waistband in the final group.
        AppendListItem("Repeat for the other 6 ruffle sections to make 4 ruffles.", sBodyText)
        AppendListItem("With RIGHT sides together, fold each ruffle in half lengthwise matching the short ends.", sBodyText)
        AppendListItem("Stitch along both short ends.", sBodyText)
        AppendListItem("Trim the seams, turn the ruffle right side out, and press.", sBodyText)
        AppendListItem("Serge or zig zag along the top edge of two ruffles to finish the raw edges.", sBodyText)
        AppendListItem("Baste two rows of ease stitches along one long seamline through both thicknesses on each ruffle.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
        AppendListItem("With RIGHT sides together, pin one ruffle to the bustle hemline between the circle markings with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendListItem("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        ' The hem ruffle is left unpressed until the lining is turned, and the last item of the
        ' lining group presses it down.
        AppendListItem("DO NOT press the ruffle down at this time.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Attach the Lining", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the bustle lining to the bustle matching raw edges and markings.", sBodyText)
        ' The waistline is left open so the bustle can be turned right side out and later closed
        ' by the waistband.
        AppendListItem("Stitch around seamline as shown leaving the waistline seam open.", sBodyText)
        AppendListItem("Clip the corners, trim the seam allowances and turn the bustle right side out.", sBodyText)
        AppendListItem("Press around the bustle pressing the hemline ruffle down.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Attach Middle Two Ruffles", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin one ruffle to the bustle between the bottom two bias tapes with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendListItem("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendListItem("With RIGHT sides together, pin one ruffle to the bustle between the top two bias tapes with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendListItem("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendListItem("Press both ruffles down toward the hemline.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Finish the Bustle", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Baste two rows of ease stitches along the waistline seam of the bustle through both thickenesses.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the first stitching line.", sBodyText)
        AppendListItem("With WRONG sides together, press up one long edge on the waistband.", sBodyText)
        ' The remaining fourth ruffle is gathered together with the waistline and sandwiched into
        ' the waistband seam.
        AppendListItem("With RIGHT sides together, pin the remaining ruffle and the waistband along the waistline seam.", sBodyText)
        AppendListItem("Pull up the ruffle basting and the waistline basting to gather the ruffle and waistline to match the waistband between the markings.", sBodyText)
        AppendListItem("Pin and stitch the waistband to the waistline with the ruffle sandwiched between the bustle and the waistband.", sBodyText)
        AppendListItem("With RIGHT sides together, fold the waistband in half lengthwise with the folded edge matched to the seamline and stitch the two short ends.", sBodyText)
        AppendListItem("Trim the seam allowances and turn the waistband right side out.", sBodyText)
        AppendListItem("Stitch the folded edge of the waistband along the waistline seam.", sBodyText)
        AppendListItem("Attach eyelets along each of the side flaps as shown.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\MakeRuffles.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RuffledBustle2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RuffledBustle3.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RuffledBustle4.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RuffledBustle5.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Appends the collection hoop skirt step: left-side plackets, center seams, vertical tapes
    ''' with boning, horizontal tapes, sideseams and finishing, then four illustrations. It shares
    ''' its title with SewHoopPetticoat but draws its images from HISTORIC\COLLECTION3.
    ''' </summary>
    Friend Sub HistoricSewHoopSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Hoop Skirt"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        InsertStepLabel("Make Plackets", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Stitch reinforcement stitches for 1 inch (2.5 cm) on each side of the rectangle marking on the LEFT front and back sideseams.", sBodyText)
        AppendListItem("Clip the seam allowance just to the stitching at the rectangle markings.", sBodyText)
        AppendListItem("Clean finish the placket on the front and the back.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Stitch Center Seams", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the center front and center back seams.", sBodyText)
        AppendListItem("Finish the raw edges as desired, press the seam allowances to one side and top stitch or zig zag in place.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Apply Vertical Bias Tapes", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' Vertical tapes get 1 inch (2.5 cm) extra and lose 1/2 inch (1 cm) at each turned end, so
        ' they finish at the marked length. For example, a 20 inch mark gives 21 inches of tape,
        ' which is 20 inches after turning.
        AppendListItem("Cut the bias tape to the length of each vertical boning mark plus 1 inch (2.5 cm).", sBodyText)
        AppendListItem("Turn under each short end 1/2 inch (1 cm) and press.", sBodyText)
        AppendListItem("Place the tape along each vertical boning mark with the short ends match the bottom of the waistline casing and the top of the hemline and stitch in place.", sBodyText)
        ' Vertical boning gets the same 5 inch (10 cm) allowance as the horizontal boning
        ' elsewhere in this module. Its ends are then stitched closed in the items that follow.
        AppendListItem("Cut the boning to the marked length of each vertical tape plus about 5 inches (10 cm).", sBodyText)
        AppendListItem("Insert the boning into each casing.", sBodyText)
        AppendListItem("Stitch each end closed.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Apply Horizontal Bias Tapes", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Cut bias tape for each of the horizontal marked boning lines and the bottom at the hemline.  Cut the tapes 1 inch (2.5 cm) longer than the measured boning line.  The tape should be slightly wider than the boning and should run continuously across the entire width of the skirt.", sBodyText)
        AppendListItem("Starting and ending at the center back seam, pin the bias tape along each of the marked boning lines", sBodyText)
        AppendListItem("On one side of center back pin the short end of the tape about 1/8 inch (.3 cm) from the center back seam line and stitch the top and bottom of the tape only to the end of the tape.  Do not stitch the tape into the seam allowance.", sBodyText)
        AppendListItem("On the other side of center back, the extra tape length will overlap.  Stop the top and bottom stitching about 1.5 inches (3 cm) from the center back seam line.", sBodyText)
        AppendListItem("DO NOT stitch the tape for the bottom hem at this time.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Sideseams are sewn only after both sets of tapes are applied flat, and their seam
        ' allowances are pressed toward the tapes at the overlap.
        InsertStepLabel("Stitch the Sideseams", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the sideseams.", sBodyText)
        AppendListItem("Trim the seam allowances and press both together toward the tapes with the overlap and zig zag or top stitch in place.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Finish the Skirt", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Turn in both short ends of the waistline casing and top stitch in place.", sBodyText)
        AppendListItem("Fold the casing to the inside along the seam allowance and press.", sBodyText)
        AppendListItem("Fold the casing to the inside again along the foldline and press.", sBodyText)
        AppendListItem("Top stitch in place.", sBodyText)
        AppendListItem("Insert a drawstring.", sBodyText)
        ' The hem tape is stitched last, after the waistline casing, and its boning is inserted
        ' and closed in the final item of the group.
        AppendListItem("Fold up the bottom hem allowance and cover with the tape and stitch the top and bottom of the tape in place leaving an opening for the boning.", sBodyText)
        AppendListItem("Insert the boning and stitch across to close the tape.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The four collection images follow the lists, with only the first placed without a
        ' divider.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HoopSkirt1.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HoopSkirt2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HoopSkirt3.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HoopSkirt4.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub
End Module
