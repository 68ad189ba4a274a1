''' <summary>
''' Appends the infant-wear and baby-accessory steps of a sewing guide sheet to a body text string
''' passed by reference, with one routine per garment or item. The routines that write content
''' follow the same sequence. They advance the global step counter and insert a divider and the step
''' title. They then build one or more numbered instruction lists, some preceded by a sub-label, and
''' some finish by placing illustrations from the guide sheet image folder. A list is always opened
''' with SetListCounter and closed with CreateNumberedList before the next label or image. The step
''' title and image path are module-level fields that each routine overwrites before use, so they
''' only ever reflect the most recent call.
''' </summary>
Module modGSInfants

    ''' <summary>
    ''' Title of the step being built. Every routine assigns it near its start, and the writing
    ''' routines assign it before InsertStepTitle reads it.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Full path of the next image to place, formed from the guide sheet root plus a subfolder and
    ''' file name. It is reassigned before every PlaceImageWithCaptionAbove call rather than cleared
    ''' afterwards.
    ''' </summary>
    Private sImageName As String = ""
    ''' <summary>
    ''' Column span handed to every SetListCounter call in this module, so all instruction lists
    ''' here share the same layout setting.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the kimono step as a single seven-item numbered list followed by three illustrations
    ''' separated by dividers. sBodyText is ByRef so the helpers that receive it can extend the
    ''' caller's text in place.
    ''' </summary>
    Friend Sub SewInfantKimono(ByRef sBodyText As String)
        sStepTitle = "Sew Kimono"

        ' Advanced before the divider and title are inserted, so anything those helpers take from
        ' the counter already refers to this new step.
        giStepCounter += 1

        ' insert a divider to show we are on a new step
        InsertImageDivider()

        ' create the step label
        InsertStepTitle(sStepTitle, sBodyText)

        ' Passing True with the column span starts a fresh list. The items appended below belong
        ' to it until CreateNumberedList runs, so adding an instruction means adding one
        ' AppendListItem line between these two calls.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the front to the back along the shoulder seams.", sBodyText)
        AppendListItem("Apply desired seam finish and press the seams.", sBodyText)
        AppendListItem(" Open out the kimono and clean finish the center front and front and back necklines.", sBodyText)
        AppendListItem("Clean finish the sleeve hem.", sBodyText)
        AppendListItem("Stitch the front to the back along the sideseams.", sBodyText)
        AppendListItem("Trim the seams and clip the curves.", sBodyText)
        AppendListItem("Apply desired seam finish and press the seams.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The path is the guide sheet root joined directly to the relative name with no separator
        ' added, so the root value must already end with one.
        sImageName = udtImagePath.GuideSheets & "SHIRTS\InfantKimono1.png"
        ' No caption text is supplied for any image in this module.
        PlaceImageWithCaptionAbove(sImageName, "")

        ' A divider between images keeps the three kimono drawings apart; the two diaper images
        ' further down are placed back to back without one.
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SHIRTS\InfantKimono2.png"
        PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SHIRTS\InfantKimono3.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub
    ''' <summary>
    ''' Writes the crawler step as two labelled lists, elastic casings and then snaps, each opened
    ''' and closed on its own, followed by one leg-opening illustration from the general folder.
    ''' </summary>
    Friend Sub SewInfantCrawler(ByRef sBodyText As String)
        sStepTitle = "Sew Crawler"

        giStepCounter += 1

        ' insert a divider to show we are on a new step
        InsertImageDivider()

        ' create the step label
        InsertStepTitle(sStepTitle, sBodyText)

        ' Each sub-label is followed by its own SetListCounter and CreateNumberedList pair,
        ' keeping the elastic and snap instructions as separate lists.
        InsertStepLabel("Attach Elastic to Leg Openings", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Cut 2 pieces of elastic slightly shorter than front and back leg openings.", sBodyText)
        AppendListItem("Fold up 1/4 inch (0.6 cm) along bottom of front and back crotch and press.", sBodyText)
        AppendListItem("Press front and back crotch up along foldline and stitch in place.", sBodyText)
        AppendListItem("Press leg openings up 1/8 inch (0.3 cm).", sBodyText)
        ' The two presses, 1/8 in and then 3/8 in, make the folded casing that the elastic is
        ' threaded through in the next item.
        AppendListItem("Press leg openings up 3/8 inches (1 cm) and stitch in place.", sBodyText)
        AppendListItem("Insert elastic into each casing and stitch across the ends to secure.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Attach Snaps", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Attach snaps to the WRONG side of the front.", sBodyText)
        AppendListItem("Attach snaps to the RIGHT side of the back.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "GENERAL\CrawlerLegOpenings.png"
        PlaceImageWithCaptionAbove(sImageName, "")


    End Sub
    ''' <summary>
    ''' Writes the booties step as one six-item list with no sub-label and no image.
    ''' </summary>
    Friend Sub SewBooties(ByRef sBodyText As String)
        sStepTitle = "Sew Booties"

        giStepCounter += 1

        ' insert a divider to show we are on a new step
        InsertImageDivider()

        ' create the step label
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Cut 2 pieces of elastic to comfortably fit around the ankle.", sBodyText)
        AppendListItem("Topstitch the elastic to the booty top along the elastic placement markings and matching the raw edges of the elastic with the raw edges of the piece.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin and stitch the center back seam on each of the booty top pieces.", sBodyText)
        AppendListItem("Turn down the top hem 1 in (2.5 cm) and topstitch in place.", sBodyText)
        AppendListItem("Open out each booty top section and with RIGHT SIDES together, pin the top sections to the booty bottoms matching the center front and center back.", sBodyText)
        AppendListItem("Stitch the booty tops to the booty bottoms. Trim the seams and turn the booties right side out.", sBodyText)

        CreateNumberedList(sBodyText)
    End Sub
    ''' <summary>
    ''' Writes two alternative bib constructions, fold-up pocket and permanent pocket, as separately
    ''' labelled lists, then one illustration from the accessories folder.
    ''' </summary>
    Friend Sub SewBib(ByRef sBodyText As String)
        sStepTitle = "Sew Bib"

        giStepCounter += 1

        ' insert a divider to show we are on a new step
        InsertImageDivider()

        ' create the step label
        InsertStepTitle(sStepTitle, sBodyText)

        InsertStepLabel("Bib with Fold Up Pocket", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Lay bib pieces wrong sides together. Bind or serge layers together.", sBodyText)
        AppendListItem("Stitch hook section of velcro to left wing of neck opening on front side of bib.", sBodyText)
        AppendListItem("Stitch matching section of loop to right wing of neck opening on the back side of bib (FIg. 1).", sBodyText)
        AppendListItem("Stitch hook section of velcro above fold line on lower section of bib.", sBodyText)
        AppendListItem("Stitch matching loop section of velcro below fold line on lower section of bib.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Bib with Permanent Pocket", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Lay bib pieces wrong sides together. Bind or serger lower edges together.", sBodyText)
        AppendListItem("Fold bib along fold line to form pocket. Bind or serge around all bib edges.", sBodyText)
        AppendListItem("Stitch hook section of velcro to left wing of neck opening on front side of bib.", sBodyText)
        AppendListItem("Stitch matching section of loop to right wing of neck opening on the back side of bib.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The single image is placed after both lists are closed, so it follows both variants
        ' rather than either one.
        sImageName = udtImagePath.GuideSheets & "Accessories\bib1.jpg"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub
    ''' <summary>
    ''' Writes two diaper variants, sewn-in soaker with nine items and pocket diaper with seven,
    ''' then places two accessory images one after the other.
    ''' </summary>
    Friend Sub SewDiapers(ByRef sBodyText As String)
        sStepTitle = "Sew Diapers"

        giStepCounter += 1

        ' insert a divider to show we are on a new step
        InsertImageDivider()

        ' create the step label
        InsertStepTitle(sStepTitle, sBodyText)

        InsertStepLabel("Diaper with Sewn-In Soaker", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Stack soaker layers and center them on wrong side of inner diaper layer.", sBodyText)
        AppendListItem("Stitch around all four sides through all layers.", sBodyText)
        AppendListItem("Stitch long piece of velcro loop to right side of diaper outer layer 1 in (2.5 cm) below the edge of diaper.", sBodyText)
        AppendListItem("Lay diaper inner layer and diaper outer layer right sides together. Stitch all around leaving an opening at the center front to turn.", sBodyText)
        AppendListItem("While diaper is still right sides together, stitch elastic to seam allowances only on each leg section between the circles and across diaper back edge where indicated.", sBodyText)
        AppendListItem("Turn diaper right side out and close opening.", sBodyText)
        AppendListItem("If desired, topstitch all around diaper, being sure to stitch around elastic at legs and back.", sBodyText)
        AppendListItem("Stitch a piece of 2 in (5 cm) velcro hook to each wing (through all layers) on the inside of diaper.", sBodyText)
        AppendListItem("Stitch a piece of 1 in (2.5 cm) velcro loop next to the hook to create a laundry fold back.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Pocket Diaper", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Stack soakers layers and stitch together around all edges.", sBodyText)
        AppendListItem("Stitch elastic to wrong side of outer layer along back where indicated and on leg openings between circle markings 1/4 in (.6 cm) from edges. Finish back edge on inner and outer layers just above elastic marking.", sBodyText)
        AppendListItem("Stitch long piece of velcro loop to right side of diaper outer layer 1 in (2.5 cm) below the edge of diaper.", sBodyText)
        AppendListItem("Lay diaper inner and diaper outer right sides together. Stitch all around, leaving an opening at center back to insert soaker.", sBodyText)
        AppendListItem("Turn diaper right sides out. If desired, topstitch all around diaper, being sure to stitch around elastic at legs.", sBodyText)
        AppendListItem("Stitch a piece of 2 in (5 cm) velcro hook to each wing (thru all layers) on the inside of diaper.", sBodyText)
        AppendListItem("Stitch a piece of 1 in (2.5 cm) velcro loop next to the hook to create a laundry fold back.", sBodyText)

        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "Accessories\diaper1.jpg"
        PlaceImageWithCaptionAbove(sImageName, "")


        ' sImageName is simply overwritten here because the first path has already been handed to
        ' the previous placement call.
        sImageName = udtImagePath.GuideSheets & "Accessories\diaper2.jpg"
        PlaceImageWithCaptionAbove(sImageName, "")


    End Sub
    ''' <summary>
    ''' Writes the disposal cover step as a single thirteen-item list covering the elastic casing
    ''' first and then the gathered ruffle, with no image.
    ''' </summary>
    Friend Sub SewDisposalCover(ByRef sBodyText As String)
        sStepTitle = "Sew Disposal Cover"

        giStepCounter += 1

        ' insert a divider to show we are on a new step
        InsertImageDivider()

        ' create the step label
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Stitch center back seam of cover and press.", sBodyText)
        AppendListItem("Press under 1/4 in (.6 cm) on upper edge.", sBodyText)
        AppendListItem("Press upper edge to the inside along casing foldline.", sBodyText)
        AppendListItem("Stitch close to the lower edge of the casing leaving an opening for the elastic.", sBodyText)
        ' The elastic is cut to 22 in and its ends overlap by 1 in in the next item, so the joined
        ' band is about 21 in around.
        AppendListItem("Cut a piece of elastic 22 in (54 cm) and insert into the casing.", sBodyText)
        AppendListItem("Overlap the ends 1 in (2.5 cm) and stitch securely.", sBodyText)
        AppendListItem("Stitch the opening closed and distribtute the elastic evenly.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the ruffle ends together along their short ends to form a circle.", sBodyText)
        AppendListItem("With WRONG sides together, fold the ruffle in half matching the long raw edges.", sBodyText)
        AppendListItem("Stitch two rows of basting stitches around the ruffle.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the ruffle to the disposal cover and pull up the basting stitches to gather.", sBodyText)
        AppendListItem("Stitch the ruffle to the cover.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)

        CreateNumberedList(sBodyText)

    End Sub
    ''' <summary>
    ''' Advances the step counter and sets the title to "Sew " followed by the current style text.
    ''' Nothing is added to sBodyText by this routine.
    ''' </summary>
    Friend Sub SewDiaperBag(ByRef sBodyText As String)

        giStepCounter += 1

        ' The title comes from udtStyleText.UStyle rather than a fixed string, so it follows
        ' whichever style text is current when the routine runs.
        sStepTitle = "Sew " & udtStyleText.UStyle

    End Sub
    ''' <summary>
    ''' Follows the same pattern as SewDiaperBag, advancing the counter and building the title from
    ''' the current style text only.
    ''' </summary>
    Friend Sub SewDiaperStacker(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

    End Sub
    ''' <summary>
    ''' Follows the same pattern as SewDiaperBag, advancing the counter and building the title from
    ''' the current style text only.
    ''' </summary>
    Friend Sub SewChangingPad(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

    End Sub
    ''' <summary>
    ''' Follows the same pattern as SewDiaperBag, advancing the counter and building the title from
    ''' the current style text only.
    ''' </summary>
    Friend Sub SewPortableHighChair(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

    End Sub
    ''' <summary>
    ''' Follows the same pattern as SewDiaperBag, advancing the counter and building the title from
    ''' the current style text only.
    ''' </summary>
    Friend Sub SewCarSeatCover(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

    End Sub

End Module
