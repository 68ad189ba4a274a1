''' <summary>
''' Builds the sewing-instruction steps for one collection's bodice styles. Each Friend Sub adds a
''' titled, numbered list of sewing directions to the caller's body text and then places one or more
''' illustrations. Every routine uses the same call order: raise the global step counter, insert an
''' image divider, insert the step title, open a list with SetListCounter, append the items, close
''' the list with CreateNumberedList, then place images. Image paths are built from
''' udtImagePath.GuideSheets plus a relative path. The module-level name and title fields are
''' scratch values that each routine assigns before it reads them, so no routine depends on another
''' having run first.
''' </summary>
Module modGSPMB05

    ''' <summary>
    ''' Scratch fields shared by every routine here. Each routine assigns sImageName and sStepTitle
    ''' before reading them, so a value left over from an earlier call is never used. sImageName1
    ''' and sImageName2 are set only in SewKimonoYokeWithPleats, which places two images side by
    ''' side. The read-only sColSpan below is the fixed "3" passed to every SetListCounter call.
    ''' </summary>
    Private sImageName As String = ""
    Private sImageName1 As String = ""
    Private sImageName2 As String = ""
    ''' <summary>
    ''' Holds the heading passed to InsertStepTitle. Most routines set it to "Sew " followed by
    ''' udtStyleText.UStyle, so a UStyle of "X Yoke" gives "Sew X Yoke". SewFringedSheath uses a
    ''' fixed title instead.
    ''' </summary>
    Private sStepTitle As String = ""

    'used for all HTML tables
    Private ReadOnly sColSpan As String = "3"

    ' - BODICE BASICS STYLES -
    Friend Sub SewChevron(ByRef sBodyText As String)
        ' The counter goes up once per call, before any output, so each routine counts as one step
        ' no matter how many lists or images it emits. A new routine added to this module should
        ' keep this increment as its first line.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        ' The divider comes first and is not given sBodyText. The title and list calls that follow
        ' all receive this routine's ByRef sBodyText, so any replacement of the string made
        ' through them reaches the caller.
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' Opens the numbered list. True and the shared column span are passed the same way in
        ' every routine, and each SetListCounter call is paired with one later CreateNumberedList.
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Stitch reinforcement stitches 1 inch (2.5cm) on each side of the corners on each chevron as shown.", sBodyText)
        AppendListItem("Clip diagonally into each corner just to the stitching.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the chevron sections together matching the marking symbols and stitch along the seam lines.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        ' Every AppendListItem for this step sits between SetListCounter and this call, and each
        ' routine keeps that bracket.
        CreateNumberedList(sBodyText)

        ' The relative path has no leading separator, so udtImagePath.GuideSheets must end with
        ' its own separator for the concatenation to form a usable path; for example, a root
        ' without a trailing backslash would run straight into "COLLECTIONS". An empty caption is
        ' passed here and for every other single image in this module.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\Chevron.png"
        ' PlaceImageWithCaptionAbove is not handed sBodyText, unlike the title and list helpers.
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' Same step pattern with a five-item list. The staystitch and clip items come before the
    ''' pinning items because the clips are made to that staystitching before the yoke sections are
    ''' joined, so the item order should be kept if the text is edited.
    ''' </summary>
    Friend Sub SewCurvedYokes(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Staystitch just to the inside of each curved seam as shown on the garment front And back.", sBodyText)
        AppendListItem("Clip carefully to the staystitching at the center point of each curved yoke as shown.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the curved yoke sections together matching the marking symbols And stitch along the seam lines.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the lower back to the upper back And stitch along the seam lines.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\CurvedYokes.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' The longest list in the module, at sixteen items, covering the shell seams, lining seams,
    ''' joining and turning, then the shoulder closure. It places three images in a row with no
    ''' InsertImageDivider between them, unlike SewDiamondInsets, SewOversizedKimono,
    ''' SewSquareHemlineTop and SewYokedWithPlacket, which put a divider between their two images.
    ''' </summary>
    Friend Sub SewDeepPlunge(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT SIDES together, stitch the center front seam from the hemline to the diamond marking.", sBodyText)
        AppendListItem("Clip the seam allowance to the diamond marking.", sBodyText)
        AppendListItem("Repeat to stitch the lining center front.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, stitch the sideseams.", sBodyText)
        AppendListItem("Repeat to stitch the lining sideseams.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the lining to the garment as shown.", sBodyText)
        ' This item tells the sewer to leave the shoulders open. Items 13 to 16 close them later,
        ' so these two groups must stay in this order.
        AppendListItem("Stitch along the seam lines as shown between the diamond markings at center back.  DO NOT sew the shoulder seams.", sBodyText)
        AppendListItem("Clip the seam allowance to the diamond markings.", sBodyText)
        AppendListItem("Trim the seam allowances, cut the corners diagonally, and clip the curves.", sBodyText)
        AppendListItem("Turn right side out and press.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the garment shoulder seams folding the lining seam allowances out of the way.", sBodyText)
        AppendListItem("Stitch the shoulder seams.", sBodyText)
        AppendListItem("Trim the seam allowances.", sBodyText)
        AppendListItem("Fold the lining shoulder seam allowances in to cover the seams and stitch to close.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DeepPlunge1.png"
        PlaceImageWithCaptionAbove(sImageName, "")

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DeepPlunge2.png"
        PlaceImageWithCaptionAbove(sImageName, "")

        ' The third image comes from the NECKLINES\MAKE folder rather than this collection's
        ' folder. It reuses a shared illustration for the shoulder closure described by the last
        ' four items.
        sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\CombinationShoulderFacingFinish.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' A ten-item list: reinforce and clip the corners, build the basted pleat, join sections 1, 2
    ''' and 3, then remove the basting. The last item undoes the BASTE direction in the third item,
    ''' so the two depend on each other if items are edited or removed.
    ''' </summary>
    Friend Sub SewDeepVee(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Stitch reinforcement stitches 1 inch (2.5cm) on each side of the corner on the skirt pleat And the bottom point of the front as shown.", sBodyText)
        AppendListItem("Clip diagonally into the corners just to the stitching.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the two skirt sections And stitch the center seam of the pleat And BASTE along the gray pleat marking as shown.", sBodyText)
        AppendListItem("Open the skirt out And match the basted seam to the stitched center seam And press.", sBodyText)
        AppendListItem("Stitch along the top seam of the pleat to secure.", sBodyText)
        ' Sections are named by number here, matching the numbering printed on the illustration
        ' placed below, not the list numbering.
        AppendListItem("With RIGHT SIDES together, pin each section 1 to the skirt section 2 matching the marking symbols And stitch along the seam lines.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin section 3 to section 1 matching the marking symbols as shown And stitch along the seam lines pivoting at the corner of the vee.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("Carefully remove the basting stitches along the center of the pleat.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DeepVee.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' A six-item list with one image. The closing "Repeat to complete the back" item refers to all
    ''' of the front directions before it, so new front-only items belong above it.
    ''' </summary>
    Friend Sub SewDiamondChemise(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        ' The basting rows are listed first because gathering along them only makes sense before
        ' the sections are pinned and stitched.
        AppendListItem("Stitch two rows of basting stitches between the circle markings on each front shoulder seam.", sBodyText)
        AppendListItem("Stitch reinforcement stitches 1 inch (2.5cm) on each side of the corners as shown.", sBodyText)
        AppendListItem("Clip diagonally into each corner just to the stitching.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin and stitch sections together matching the marking symbols.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("Repeat to complete the back.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DiamondChemise.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' A seven-item list followed by two images with a divider between them. The reinforcement and
    ''' clip items precede the seams on both sides of the inset because the inset is later pinned
    ''' into the clipped corners.
    ''' </summary>
    Friend Sub SewDiamondInsets(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Stitch reinforcement stitches 1 inch (2.5cm) on each side of each corner as shown.", sBodyText)
        AppendListItem("Clip diagonally into each corner just to the stitching.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the FRONT to the BACK as the sideseams.", sBodyText)
        AppendListItem("Stitch along the seam lines on each side of the diamond inset as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the diamond sections to the front And sides And stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DiamondInsets1.png"
        PlaceImageWithCaptionAbove(sImageName, "")
        ' A divider separates the two illustrations here. Routines that place a single image add
        ' none after it, so the next step's leading divider is the only break.
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DiamondInsets2.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' The only routine whose title does not use udtStyleText.UStyle. Whatever style is selected,
    ''' this step is headed "Sew Trim". Its three-item list is the shortest in the module.
    ''' </summary>
    Friend Sub SewFringedSheath(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Trim"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Pin fringe or other trim sections to front and back along markings or space as needed for the length of the trim.", sBodyText)
        ' The 1/8 inch (0.3 cm) stop keeps the trim out of the center back seam line, giving both
        ' units in the same style as the other measurements here.
        AppendListItem("Pin trim stopping 1/8 inch (0.3 cm) from the center back seam line.", sBodyText)
        AppendListItem("Stitch to secure.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\Fringed.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' The only routine with a note, a blank row, labelled sub-steps and three separate numbered
    ''' lists. Each list has its own SetListCounter and CreateNumberedList pair, with a label
    ''' inserted before each pair.
    ''' </summary>
    Friend Sub SewKimonoYokeWithPleats(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' The note and blank row come after the title and before the first label, so the choice of
        ' pleat styles is read before the pleat directions.
        InsertNote("Pleats can be sewn and pressed as knife pleats, box pleats, or inverted pleats.", sBodyText)
        InsertBlankRow(sBodyText)

        ' InsertStepLabel is given sBodyText like the title, and it runs before SetListCounter so
        ' the label precedes its list.
        InsertStepLabel("Stitch Pleats", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Fold, baste, and press the pleats as desired.", sBodyText)
        AppendListItem("Baste pleats along top seam or topstitch, as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The two side-by-side pictures come from the GLOSSARY folder and use sImageName1 and
        ' sImageName2 rather than sImageName. The paths are given in the same order as the two
        ' captions: knife pleats first, then box or inverted pleats.
        sImageName1 = udtImagePath.GuideSheets & "GLOSSARY\KnifePleats.png"
        sImageName2 = udtImagePath.GuideSheets & "GLOSSARY\BoxPleats.png"
        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Knife Pleats", "Box or Inverted Pleats")
        ' This divider sits between the pleat pictures and the yoke list. The second and third
        ' lists follow each other with no image between them, and the single garment image comes
        ' only after the last list.
        InsertImageDivider()

        InsertStepLabel("Stitch Yoke to Skirt", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the yoke front to the skirt front matching the marking symbols and stitch.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the yoke back to the skirt back matching the marking symbols and stitch.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Stitch Shoulders and Sideseams", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the FRONT to the BACK along the shoulder seams and stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("Open out the front and back and finish the sleeve hems as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the FRONT to the BACK along the sideseams seams and stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Reinforce the corners at the underarms and clip diagonally just to the stitching.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\KimonoYokedPleats.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' A thirteen-item list followed by two images with a divider. The rectangle markings tie the
    ''' items together: they are reinforced and clipped first, the waistline is stitched only to
    ''' them, and the skirt is later matched at them. For that reason the clip items must stay ahead
    ''' of the waistline items.
    ''' </summary>
    Friend Sub SewOversizedKimono(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Stitch reinforcement stitches 1 inch (2.5cm) on each side of the rectangle markings on the hemline of the front and back as shown.", sBodyText)
        AppendListItem("Clip carefully just to the stitching at each rectangle marking.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the front and back together at the shoulder and waistline seams and stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Stitch the waistline seams from the sideseams to the rectangle markings and backstitch.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("Open out the front and back and clean finish the front and back sideseams.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the front and back skirt together at the side seams and stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the skirt front and back to the top front and back along the waistline seam matching the rectangle markings.", sBodyText)
        AppendListItem("Stitch along the seam lines between the rectangle markings as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("Turn the garment right side out and align the front and back sideseams.", sBodyText)
        AppendListItem("Stitch along the marking line to create the armhole opening.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\OversizedKimono1.png"
        PlaceImageWithCaptionAbove(sImageName, "")
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\OversizedKimono2.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' A seven-item list with one image. The four wedge sections are joined first and set in last,
    ''' because the circle opening they fill is created only by the center front seam stitched above
    ''' and below it in the middle items.
    ''' </summary>
    Friend Sub SewPieWedgeTop(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT SIDES together, pin the four pie wedge sections together And stitch along the seamlines.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the upper front to the lower front And stitch along the seam lines.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the front sections together along the center front seam And stitch along the seam lines above And below the circle opening.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together pin the pie wedge sections into the center front circle opening And stitch around the seam as shown. ", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\PieWedge.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' A fourteen-item list with one image. The first pleat is folded, basted and pressed before
    ''' the right front is joined. The seam joining them becomes the center of the second pleat,
    ''' which is why the later fold and basting items follow that seam. The basting from both pleats
    ''' is removed only near the end.
    ''' </summary>
    Friend Sub SewPleatedCrossover(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT SIDES together, fold the pleat section along the marked center pleat line.  Baste along the marked outside pleat lines.", sBodyText)
        AppendListItem("Open the pleat out and press the pleat toward the edge without the circle marking.", sBodyText)
        AppendListItem("Stitch reinforcement stitches 1 inch (2.5cm) on each side of the corner at the circle marking symbol on the right front as shown.", sBodyText)
        AppendListItem("Clip diagonally into the corner just to the stitching at the circle marking symbol.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the pleat section to the right front matching the raw edges and circle markings.", sBodyText)
        AppendListItem("Stitch along the seam line as shown.  This seam line becomes the center of the second pleat.", sBodyText)
        AppendListItem("Finish the seam as desired.", sBodyText)
        AppendListItem("Open the pleat section and fold along the seam line just sewn matching the outer pleat markings and circle symbols.", sBodyText)
        AppendListItem("Baste along the pleat markings.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the top seam line of the pleat section to the lower seam line of the right front matching the marking symbols.", sBodyText)
        AppendListItem("Stitch along the seam line.", sBodyText)
        AppendListItem("Finish the seam as desired.", sBodyText)
        AppendListItem("Remove the basting stitches from both pleats.", sBodyText)
        AppendListItem("Press the pleat toward the sideseam.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\PleatedCrossover.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' An eleven-item list with one image. The pleats are formed and basted while the front and
    ''' back are still separate, and the side seams are joined only in the last two items.
    ''' </summary>
    Friend Sub SewPrincessPleats(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Stitch reinforcement stitches 1 inch (2.5cm) on each side of the corner of each front and back pleat as shown.", sBodyText)
        AppendListItem("Clip diagonally into the corners just to the stitching.", sBodyText)
        AppendListItem("With RIGHT SIDES together, fold along the center of each front and back pleat matching the raw edges above the pleat.", sBodyText)
        AppendListItem("Stitch along the seam lines above the pleats to the corner markings.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("Baste each pleat from the corner marking to hemline as shown.", sBodyText)
        AppendListItem("Open out the front and back on each side.", sBodyText)
        ' Pressing from the wrong side lines up the center fold with the basted seam from the
        ' earlier item, so this item depends on that basting being in place.
        AppendListItem("From the WRONG side, press the center fold of each pleat to match the basted seam.", sBodyText)
        AppendListItem("Stitch along the top of each pleat from fold to fold.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the front and back at the sideseams. Stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\PrincessPleats.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' A four-item list with one image. The upper and lower side fronts are joined before the side
    ''' fronts go to the front, since the second seam needs the combined piece.
    ''' </summary>
    Friend Sub SewPrincessWithInsetPanel(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT SIDES together, pin the upper and lower side fronts together and stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the side fronts to the front and stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\PrincessInsetPanel.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' A four-item list with one image. The stay stitch comes before the clips because the curves
    ''' are clipped only up to that stitching.
    ''' </summary>
    Friend Sub SewScoopAndSwoop(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Stay stitch along the upper and lower curved seams as shown.", sBodyText)
        AppendListItem("Clip the curves just to the stay stitching as shown.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the upper and lower sections together and stitch along the seam line as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\ScoopSwoop.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' A nine-item list followed by two images with a divider. The shoulders are joined and the
    ''' hems finished while the garment is still open flat, before the side seams close it.
    ''' </summary>
    Friend Sub SewSquareHemlineTop(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Staystitch the front back curved underarm seams as shown.", sBodyText)
        AppendListItem("Clip the curves carefully just to the stay stitching as shown.", sBodyText)
        AppendListItem("Stitch reinforcement stitches 1 inch (2.5cm) on each side of the hemline corners as shown.", sBodyText)
        AppendListItem("Clip diagonally into the corners just to the stitching.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the FRONT to the BACK matching the shoulder seams and stitch along the shoulder seam lines as shown.", sBodyText)
        ' The "(not shown)" note refers to the illustrations placed below, which leave out the hem
        ' finishing.
        AppendListItem("Open out the front and the back clean finish the sleeve hems and square hemlines (not shown).", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the FRONT to the BACK match the sideseams and stitch along the sideseams as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("Clean finish the front and back bottom hemlines.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\SquareHemline1.png"
        PlaceImageWithCaptionAbove(sImageName, "")
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\SquareHemline2.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' An eight-item list with one image. It follows the same sequence as SewDiamondInsets, with an
    ''' extra staystitch-and-clip item for the curved teardrop seams.
    ''' </summary>
    Friend Sub SewTeardropInsets(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Stitch reinforcement stitches 1 inch (2.5cm) on each side of each corner as shown.", sBodyText)
        AppendListItem("Clip diagonally into each corner just to the stitching.", sBodyText)
        AppendListItem("Staystitch the curved seams and clip carefully just to the stay stitching.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the FRONT to the BACK as the sideseams.", sBodyText)
        AppendListItem("Stitch along the seam lines on each side of the teardrop inset as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the teardrop sections to the front and sides and stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\TeardropInset.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' A six-item list with one image. The yoke sections are joined to the front before the center
    ''' front section is set between the front sections.
    ''' </summary>
    Friend Sub SewXYoke(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Stitch reinforcement stitches 1 inch (2.5cm) on each side of each corner as shown.", sBodyText)
        AppendListItem("Clip diagonally into each corner just to the stitching.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin each yoke section to the front and stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the center front section to the front sections and stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\XYoke.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' An eight-item list with one image. Two basting rows are added first so the front can later
    ''' be gathered to match the yoke at the circle markings. Staystitching and clipping prepare the
    ''' yoke edges before the pieces are pinned together.
    ''' </summary>
    Friend Sub SewYokedWithShirring(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Stitch two rows of basting stitches between the circle markings on each front yoke seam.", sBodyText)
        AppendListItem("Stay stitch along the front yoke opening and the bottom seam of the yoke as shown.", sBodyText)
        AppendListItem("Clip carefully along the curved edges just to the stay stitching.", sBodyText)
        AppendListItem("Clip diagonally into each corner of the yoke just to the stitching as shown.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the yoke to the front matching the marking symbols.", sBodyText)
        ' Gathering comes after the yoke is pinned and before it is stitched, because the basting
        ' is pulled to fit the front to the yoke between the circle markings.
        AppendListItem("Pull the basting stitches to gather the front yoke seams to match the yoke at the circle markings.", sBodyText)
        AppendListItem("Pin and stitch the yoke to the front as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\YokedShirring.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' The last routine in the module, with a twelve-item list and two images separated by a
    ''' divider. The faced yokes are finished and turned first, the godet and skirt are joined next,
    ''' then the right yoke is lapped over the left and basted so both can be stitched to the front
    ''' as one piece.
    ''' </summary>
    Friend Sub SewYokedWithPlacket(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT SIDES together, pin the left yoke facing to the left yoke and the right yoke facing to the right yoke.", sBodyText)
        AppendListItem("Stitching along the seam lines leaving the shoulder seams and bottom edges open as shown.", sBodyText)
        AppendListItem("Trim the seam allowances, clip the curves, and turn right side out and press.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin one side of the godet the left skirt front and the other side of the godet to the right skirt front and stitch along the seam lines as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the front to the skirt front and stitch along the seam line as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        ' The center front basting holds the lapped yokes together only until the yoke seam is
        ' stitched. A later item removes it, so these two items must stay in that order.
        AppendListItem("Overlap the right yoke over the left yoke matching the center front marking.  Baste along the center front marking.", sBodyText)
        AppendListItem("With RIGHT SIDES together, pin the right and left yokes to the front and stitch along the seam line as shown.", sBodyText)
        AppendListItem("Finish the seams as desired.", sBodyText)
        AppendListItem("Remove the center front basting.", sBodyText)
        AppendListItem("Attach buttons and buttonholes, as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\YokedPlacket1.png"
        PlaceImageWithCaptionAbove(sImageName, "")
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\YokedPlacket2.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

End Module
