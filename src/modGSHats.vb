''' <summary>
''' Writes the sewing-guide step for four hat styles, each as one titled, fixed numbered list
''' appended to the caller's sBodyText. Every routine follows the same order: increment
''' giStepCounter, build the title from "Sew " and udtStyleText.UStyle, insert the divider and
''' title, open the list with SetListCounter, append items, then close it with CreateNumberedList.
''' No routine branches on settings or places an image, so the output depends only on which routine
''' is called and the current style name. The module-level sStepTitle is overwritten by each call,
''' and sColSpan is only read.
''' </summary>
Module modGSHats
    Private sStepTitle As String
    ''' <summary>
    ''' Span value given to SetListCounter by all four hat routines.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Emits twelve fixed items for the ruched sun hat. Several items refer to earlier ones, so
    ''' their order matters when editing.
    ''' </summary>
    Friend Sub RuchedSunHatGuide(ByRef sBodyText As String)

        giStepCounter += 1
        ' The title follows the style text, not the routine: a UStyle of "Ruched Sun Hat" gives
        ' "Sew Ruched Sun Hat".
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem(" Open out the two ruched sun hat sections and with RIGHT sides together, stitch the two sections together along one sideseam matching the filled circle markings.", sBodyText)
        AppendListItem("Run basting stitches across the entire top and bottom between the small circle markings.", sBodyText)
        AppendListItem("Run basting stitches between the six sets of small circle markings across both hat sections.", sBodyText)
        AppendListItem("On the RIGHT or WRONG side of the sun hat, as desired, pin the short end of each binding to the left and right sides of the sun hat at the small circle markings at the bottom of the hat and the six sets of stitching lines.  Do not attach a binding to the top of the hat.", sBodyText)
        ' This item pulls the basting rows created by the two basting items above, and a later
        ' item removes them, so all three must stay in this order.
        AppendListItem("Pull each line of basting gathering the sun hat to the same length as the binding and pin.", sBodyText)
        AppendListItem("Stitch the binding to the sun hat just above or below the basting to secure.", sBodyText)
        AppendListItem("Remove the basting stitches when all binding have been attached.", sBodyText)
        ' "Remaining sideseam" refers to the single sideseam joined in the first item; these two
        ' items describe the hat's only two side seams.
        AppendListItem("With RIGHT sides together, stitch the remaining sideseam.  Trim and press the seam open.", sBodyText)
        AppendListItem("Turn the hat inside out.  At the top of the hat, pull the gathering stitches tight into the center of the hat to form the crown and secure.", sBodyText)
        AppendListItem("At the bottom of the hat, fold the brim up inside the hat matching the bottom binding with the last binding in the row of six bindings and slip stitch in place.", sBodyText)
        AppendListItem("On the outside of the hat, stitch a decorative button to the crown at the center.", sBodyText)
        AppendListItem("Attach bow or ribbon trim to the outside, if desired.", sBodyText)

        CreateNumberedList(sBodyText)

    End Sub

    ''' <summary>
    ''' Emits thirteen fixed items for the pillbox, moving from band and crown to lining, then
    ''' joining, turning and closing.
    ''' </summary>
    Friend Sub PillboxGuide(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Apply interfacing to lining and crown lining.", sBodyText)
        AppendListItem("With RIGHT sides together, fold the band in half crosswise matching the short ends and notches.", sBodyText)
        AppendListItem("Stitch the short end of the band together and press the seam open.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the top of the band to the crown matching the raw edges and stitch together around the crown and trim the seams.", sBodyText)
        AppendListItem("With RIGHT sides together, fold the lining in half crosswise matching the short ends and notches.", sBodyText)
        AppendListItem("Stitch the lining short ends together.", sBodyText)
        AppendListItem("Press the seam open.", sBodyText)
        AppendListItem("With RIGHT together, pin the lining to the crown lining matching raw edges and stitch around the crown.", sBodyText)
        AppendListItem("Trim and press the seams.", sBodyText)
        ' The turning opening left here is closed by the final slip-stitch item, so the two must
        ' stay paired.
        AppendListItem("With RIGHT sides together, pin the bottom edge of the lining to the bottom edge of the band matching the raw edges and stitch around the bottom edge leaving a small opening for turning.", sBodyText)
        AppendListItem("Trim the seam and turn the hat right side out.", sBodyText)
        AppendListItem("Press the lining up inside the hat.", sBodyText)
        AppendListItem("Slip stitch the opening closed.", sBodyText)

        CreateNumberedList(sBodyText)

    End Sub

    ''' <summary>
    ''' Emits seventeen fixed items for the shaped beret. Two items say "Repeat" and depend on the
    ''' items directly before them.
    ''' </summary>
    Friend Sub ShapedBeretGuide(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Apply interfacing to WRONG side of crown, lower crown, and band.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the two crown sections together along the center seam matching the filled rectangle markings and stitch.", sBodyText)
        AppendListItem("With RIGHT sides together, the two crown lining sections together along the center seam matching the rectangle markings.", sBodyText)
        AppendListItem("Trim the seams and press open.", sBodyText)
        AppendListItem("Run a row of basting stitches around the perimeter of the crown and crown lining.", sBodyText)
        AppendListItem("With RIGHT together, stitch the two short ends of the lower crown matching the rectangle markings.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the larger outside edge of the lower crown to the crown matching the small circle marking at center front and the small rectangle markings at center back.", sBodyText)
        AppendListItem("Pull the basting stitches to gather the crown evenly to fit the lower crown.  Pin and stitch.", sBodyText)
        ' "Repeat" refers to the two preceding items that pin and gather the crown onto the lower
        ' crown; moving either breaks the meaning.
        AppendListItem("Repeat to join the crown lining to the lower crown lining.", sBodyText)
        AppendListItem("With WRONG sides together, insert the crown lining into the crown matching the lower raw edges and seams and baste around the lower raw edge.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the two short ends of the band matching the notches.", sBodyText)
        ' "Repeat" refers only to the band-joining item directly above.
        AppendListItem("Repeat for the band facing.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the band facing to the band along the larger outside edge.", sBodyText)
        AppendListItem("Trim the seam and turn the band right side out.", sBodyText)
        AppendListItem("Pin the RIGHT side of the band to the WRONG side of the lower crown matching the marking symbols and stitch through all thickness.", sBodyText)
        AppendListItem("Trim and clean finish the seam.", sBodyText)
        AppendListItem("Turn the band to right side of the hat covering the seam.", sBodyText)

        CreateNumberedList(sBodyText)

    End Sub

    ''' <summary>
    ''' Emits eleven fixed items for the darted beret. Two "Repeat" items mirror the band steps
    ''' before them for the lining, and the turning opening is closed later in the list.
    ''' </summary>
    Friend Sub DartedBeretGuide(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Apply interfacing to crown and band.", sBodyText)
        AppendListItem("Stitch darts in the crown and crown lining tapering to a point at end of center line as marked.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the band together at the short ends matching the notches and stitch the short ends together.  Trim and press the seam open.", sBodyText)
        AppendListItem("Repeat to sew the band lining together at the short ends.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the outer edge of the band to crown matching the circle markings and stitch the band to the crown.", sBodyText)
        AppendListItem("Repeat to join the band lining to the crown lining.", sBodyText)
        AppendListItem("With RIGHT sides together, pin lower edge of lining to lower edge of beret matching the raw edges, rectangle markings, and seam lines.", sBodyText)
        ' The opening left here is closed by the slip-stitch item two steps later, after the hat
        ' is turned.
        AppendListItem("Stitch to join leaving a small opening for turning the hat right side out.", sBodyText)
        AppendListItem("Trim the seams and clip the curves and turn the hat right side out.", sBodyText)
        AppendListItem("Slip stitch the opening closed.", sBodyText)
        ' The final fold lines up with the rectangle markings on the lower edge named in the
        ' lining-join item above.
        AppendListItem("On the RIGHT side of the beret, fold the beret down at the top two rectangle markings to match the rectangle markings on the lower edge and slip stitch firmly in place.", sBodyText)

        CreateNumberedList(sBodyText)

    End Sub

End Module
