''' <summary>
''' Builds the collar section of a sewing guide sheet for collars sewn without a separate neck
''' facing, appending numbered instruction lists, notes and picture placements to the caller's body
''' text. NoFacingCollarGuideSheet chooses a path from the global style record: crossover collars go
''' to SewCrossoverCollar, two closure codes go to SewBPCollars, a set of back-neckline codes goes
''' to SewOpenNeckCollars, and every other style gets a titled step with style-specific instructions
''' followed by NoFacingCollarPics. SewNoFacingCollarBinding writes a separate neckline-binding step
''' with its own pictures. The routines share module-level fields for the step title, image paths
''' and file-name fragments, assigning each before it is read, and they read udtStyle, udtStyleText
''' and udtImagePath throughout.
''' </summary>
Module modGSCollarsNoFacings
    ''' <summary>
    ''' Shared by every step-writing routine here; each one assigns it immediately before passing it
    ''' to InsertStepTitle, so no value carries meaning from one call to the next.
    ''' </summary>
    Dim sStepTitle As String = ""
    ''' <summary>
    ''' Holds the path for a single PlaceImageWithCaptionAbove call and is reassigned before each
    ''' placement, so a sequence of pictures in one routine reuses this one field in turn.
    ''' </summary>
    Dim sImageName As String = ""
    ''' <summary>
    ''' sImageName1 and sImageName2 form the pair handed together to PlaceImagesTwoWithCaption; the
    ''' first always comes from the MAKE folder and the second from a closure folder in this file.
    ''' </summary>
    Dim sImageName1 As String = ""
    ''' <summary>
    ''' Second half of the image pair; for the V-neck branch its file name carries "VNeck" between
    ''' the closure prefix and the collar name.
    ''' </summary>
    Dim sImageName2 As String = ""
    ''' <summary>
    ''' Passed as the column-span argument to every SetListCounter call in this module; being
    ''' ReadOnly, all numbered lists here share the same span of "3".
    ''' </summary>
    ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' File-name fragment built from the collar style text; NoFacingCollarPics recomputes it before
    ''' building any path, substituting "BowTie" for style 32.
    ''' </summary>
    Dim sCollarStyle As String = ""
    ''' <summary>
    ''' Front-closure abbreviation from GetGSFrontClosureAbbr; picture paths use it twice, once as
    ''' the folder name under COLLARS and once as the file-name prefix.
    ''' </summary>
    Dim sFClosure As String = ""
    Dim sFNeck As String = ""

    ''' <summary>
    ''' Entry point for the collar step: decides which routine writes the instructions, and for
    ''' ordinary styles writes the title, a style-specific numbered list and then the matching
    ''' pictures. sBodyText is passed ByRef to every helper so each one appends to the same text in
    ''' call order.
    ''' </summary>
    Friend Sub NoFacingCollarGuideSheet(ByRef sBodyText As String)
        ' This value is replaced again inside NoFacingCollarPics before any picture path is built,
        ' so the pictures never depend on this assignment.
        sCollarStyle = RemoveSpaces(udtStyleText.CollarStyle)
        ' The collar-style test comes first, so a crossover collar (41) is handled by
        ' SewCrossoverCollar whatever its closure or back neckline; the closure and neckline
        ' checks below are reached only for other styles.
        If udtStyle.CollarStyle = 41 Then
            SewCrossoverCollar(sBodyText)
        ElseIf udtStyle.UClosure = 8 Or udtStyle.UClosure = 7 Then
            SewBPCollars(sBodyText)
        Else
            ' This choice uses the back neckline, while NoFacingCollarPics later picks pictures by
            ' the front neckline; a style can therefore reach the generic path here yet get V-neck
            ' pictures there when its front neckline is 3.
            Select Case udtStyle.BNeckline
                Case 2, 3, 5, 6, 34, 37, 38, 62
                    SewOpenNeckCollars(sBodyText)
                Case Else
                    ' The title comes from the style's display text, not from the numeric code, so
                    ' the heading reads as the text plus " Collar".
                    sStepTitle = udtStyleText.CollarStyle & " Collar"
                    ' The counter is raised before the divider and title are written, so
                    ' InsertStepTitle sees the new step number; moving this line after the title
                    ' would number the step with the previous value.
                    giStepCounter = giStepCounter + 1
                    InsertImageDivider()
                    InsertStepTitle(sStepTitle, sBodyText)
                    ' Styles not listed here, such as 8 and 32, get the title and then go straight
                    ' to NoFacingCollarPics with no numbered list, since the pictures routine does
                    ' have cases for them.
                    Select Case udtStyle.CollarStyle
                        Case 5
                            ' Every list in this file opens with SetListCounter(True, sColSpan,
                            ' ...) and closes with CreateNumberedList; the AppendListItem calls in
                            ' between form one numbered list, so a new item must be placed between
                            ' that pair.
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam.", sBodyText)
                            AppendListItem("Apply interfacing to the WRONG side of the collar facing.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                            AppendListItem("Turn the collar right side out and press.", sBodyText)
                            AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                            ' With closure 0 or 5, style 5 ends after the topstitching step and leaves
                            ' out the three attach-to-neck steps. Every other closure gets them.
                            Select Case udtStyle.UClosure
                                Case 0, 5
                                Case Else
                                    AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
                                    AppendListItem("Clip the garment neck seam where needed.", sBodyText)
                                    AppendListItem("Stitch the collar to the neck seam.", sBodyText)
                            End Select
                            ' Closes the list opened above; with closure 5 the list holds five
                            ' items, and with closure 1 it holds eight, the last three being the
                            ' attach-to-neck steps.
                            CreateNumberedList(sBodyText)
                        Case 12
                            ' Both notes are written before SetListCounter, so they appear above
                            ' the numbered list and are not counted as numbered steps.
                            InsertNote("Depending upon the selected collar width, this collar may be pressed so that it stands up around the neck or it may fold over at the neck seam.", sBodyText)
                            InsertNote("This collar can be sewn with the RIGHT side of the collar against the WRONG side of the garment.  Serge the seam allowances and flip the collar to the outside to cover the seam.  The collar binding would be omitted", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
                            AppendListItem("Trim the seams, turn the collar right side out and press.", sBodyText)
                            AppendListItem("Baste two rows of gathering stitches along the neck seam of the collar.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                            AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts and center backs.", sBodyText)
                            AppendListItem("Pull up the gathering stitches to gather the collar evenly between each pinned section.", sBodyText)
                            AppendListItem("Clip the garment neck seam where needed.", sBodyText)
                            AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                            CreateNumberedList(sBodyText)
                        ' Styles 4 and 6 and the 13, 14, 15 group below append identical text in
                        ' the same order; a wording change meant for both groups has to be made in
                        ' both places.
                        Case 4, 6
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam.", sBodyText)
                            AppendListItem("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                            AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                            AppendListItem("Turn the collar right side out and press.", sBodyText)
                            ' Pinning and clipping share one item here, whereas style 5 splits
                            ' them into separate steps.
                            AppendListItem("Pin each collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and the rectangle markings to the garment shoulder seams.  Clip the garment neck seam where needed.", sBodyText)
                            AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                            CreateNumberedList(sBodyText)
                        Case 13, 14, 15
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam.", sBodyText)
                            AppendListItem("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                            AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                            AppendListItem("Turn the collar right side out and press.", sBodyText)
                            AppendListItem("Pin each collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and the rectangle markings to the garment shoulder seams.  Clip the garment neck seam where needed.", sBodyText)
                            AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                            CreateNumberedList(sBodyText)
                        Case 22
                            InsertNote("This collar can be sewn with the RIGHT side of the collar against the WRONG side of the garment.  Serge the seam allowances and flip the collar to the outside to cover the seam.  The collar binding would be omitted", sBodyText)
                            ' Both branches open the list themselves, so the shared items after
                            ' End Select always land in an open list; closure 0 or 5 yields four
                            ' numbered items and any other closure yields five, with the flounce
                            ' cut as step two.
                            Select Case udtStyle.UClosure
                                Case 0, 5
                                    SetListCounter(True, sColSpan, sBodyText)
                                    AppendListItem("Staystitch the neck seam.", sBodyText)
                                Case Else
                                    SetListCounter(True, sColSpan, sBodyText)
                                    AppendListItem("Staystitch the neck seam.", sBodyText)
                                    AppendListItem("Cut the flounce apart along the marked cut line.", sBodyText)
                            End Select
                            ' These three steps follow either branch, so they are numbered after
                            ' the staystitch step or after the flounce-cut step depending on
                            ' closure.
                            AppendListItem("Finish the outside raw edges, as desired.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin the flounce collar to the neck seam matching the center fronts and center backs and baste in place.", sBodyText)
                            AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances.", sBodyText)
                            CreateNumberedList(sBodyText)
                        ' Styles 37 and 63 share one list; the picture routine also groups them
                        ' together, so both use the same MAKE and closure image names built from
                        ' their own style text.
                        Case 37, 63
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam.", sBodyText)
                            AppendListItem("Apply interfacing to the WRONG side of one half of the collar as shown.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise along the foldline.", sBodyText)
                            AppendListItem("Stitch the two short ends.", sBodyText)
                            AppendListItem("Trim the seam allowances and clip the corners diagonally.", sBodyText)
                            AppendListItem("Turn the collar right side out and press.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, stitch the collar to the neck seam matching the marking symbols, center fronts and center backs.", sBodyText)
                            AppendListItem("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                            AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            CreateNumberedList(sBodyText)
                        ' Styles 9 and 45 share these steps, but NoFacingCollarPics has a case
                        ' only for 9, so style 45 gets this list and the staystitching picture
                        ' with no collar images.
                        Case 9, 45
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, fold collar in half matching short ends and stitch short ends.", sBodyText)
                            AppendListItem("Trim the seam, apply desired seam finish, and press the seam.", sBodyText)
                            AppendListItem("With WRONG sides together, fold collar in lengthwise along the foldline matching the raw edges and press.", sBodyText)
                            AppendListItem("Fold the collar in half along the seam line and press.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols.  Match the diamond marking symbols to garment center front.", sBodyText)
                            AppendListItem("Stitch the collar along the neck seam.", sBodyText)
                            AppendListItem("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                            AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            CreateNumberedList(sBodyText)
                        ' Unlike most styles, this list has no staystitch step, which matches
                        ' NoFacingCollarPics skipping PlaceStaystitching for style 29.
                        Case 29
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("With RIGHT SIDES together, fold collar in half matching short ends and stitch short ends.", sBodyText)
                            AppendListItem("Trim the seam, apply desired seam finish, and press the seam.", sBodyText)
                            AppendListItem("With WRONG sides together, fold collar in half lengthwise along the foldline matching the raw edges and press.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols.  The diamond symbols mark center front.", sBodyText)
                            AppendListItem("Stretch the collar to fit the neck seam between the markings and stitch the collar.", sBodyText)
                            AppendListItem("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                            AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            CreateNumberedList(sBodyText)
                        ' Like style 29, this list starts without staystitching and
                        ' NoFacingCollarPics also skips the staystitching picture for 43; here the
                        ' collar is only folded, with no short-end seam step.
                        Case 43
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("With WRONG sides together, fold collar in half lengthwise along the foldline matching the raw edges and press.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols and center front.", sBodyText)
                            AppendListItem("Stretch the collar to fit the neck seam between the markings and stitch the collar.", sBodyText)
                            AppendListItem("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                            AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            CreateNumberedList(sBodyText)
                        ' Styles 10 and 100 share these steps; NoFacingCollarPics has a case for
                        ' 10 only, so style 100 gets no collar images beyond staystitching.
                        Case 10, 100
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam.", sBodyText)
                            AppendListItem("Stitch reinforcement stitches 1 inch (2.5 cm) along the seam line on each side of the center front markings.", sBodyText)
                            AppendListItem("Clip to the reinforcement stitches at the diamond center front markings.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin the collar facing to the collar and stitch around the collar as shown leaving the section open between the diamond center front markings.", sBodyText)
                            AppendListItem("Trim the seam allowances and clip the corners.", sBodyText)
                            AppendListItem("Turn the collar right side out and press.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the rectangle marking symbols to the shoulder seams, the diamond center front markings and center back.", sBodyText)
                            AppendListItem("Stitch the collar in place along the neck seam between the diamond center front markings.", sBodyText)
                            AppendListItem("DO NOT trim the seam allowance at this time.", sBodyText)
                            CreateNumberedList(sBodyText)
                        ' The Henley is written as four consecutive numbered lists, each
                        ' introduced by InsertStepLabel and each opened with SetListCounter(True,
                        ' ...) and closed with CreateNumberedList, giving separately labelled
                        ' groups of steps.
                        Case 47
                            InsertNote("If you have not sewn the Henley before, we highly recommend that you practice on scrap fabric first.", sBodyText)
                            ' Separates the introductory note from the first step label.
                            InsertBlankRow(sBodyText)
                            InsertStepLabel("Stitch the Tab", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the placket opening at the center front of the garment.", sBodyText)
                            AppendListItem("Clip diagonally into each corner to the staystitching.", sBodyText)
                            AppendListItem("Apply interfacing on one half of the each placket.", sBodyText)
                            AppendListItem("With WRONG sides together, fold under one long edge of each placket and press.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin each placket to the placket opening matching the seam lines with the staystitching.", sBodyText)
                            AppendListItem("Stitch in place just to the bottom seam line of the placket and back stitch.", sBodyText)
                            AppendListItem("Trim the seam allowances carefully and press all seam allowances of both plackets toward the center front.", sBodyText)
                            CreateNumberedList(sBodyText)
                            InsertStepLabel("Make the Binding", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam.", sBodyText)
                            AppendListItem("Turn under one long seam allowance on the binding and press.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, fold the binding in half lengthwise and stitch the short ends. Trim and clip the seam.  Cut corners diagonally.", sBodyText)
                            AppendListItem("Turn the binding right side out and press.", sBodyText)
                            CreateNumberedList(sBodyText)
                            InsertStepLabel("Attach the Binding", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Pin the binding to the RIGHT side of the garment along the neck seam, matching center fronts.  The center front edge of the collar will end at the center of each placket.  Be sure to keep the fold edge of the binding facing free of the neck seam.  Clip the garment neck seam where needed. ", sBodyText)
                            AppendListItem("Fold each tab section back on itself along the placket fold line and over the binding RIGHT SIDES together.  The folded edge of each placket should line along the staystitching of the placket opening.", sBodyText)
                            AppendListItem("Stitch the binding along the neck seam and across each tab section.", sBodyText)
                            AppendListItem("Trim and grade the neck seam allowances.", sBodyText)
                            AppendListItem("Turn the plackets right side out and press along the neck edge.", sBodyText)
                            AppendListItem("Slip stitch the folded edge of the collar facing to the neck seam.", sBodyText)
                            CreateNumberedList(sBodyText)
                            InsertStepLabel("Finish the Tab", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("On the inside of the garment, slip stitch each placket along its folded edge over the stitching line.", sBodyText)
                            ' Gender codes 1 and 5 lap the LEFT placket over the RIGHT; every
                            ' other code, including any unexpected value, gets the mirror-image
                            ' wording with RIGHT over LEFT.
                            Select Case udtStyle.Gender
                                Case 1, 5
                                    AppendListItem("On the outside of the garment, lap the LEFT placket over the RIGHT placket and push the bottom raw edges of the RIGHT placket to the inside of the garment.", sBodyText)
                                    AppendListItem("Pull the garment out of the way and match the bottom raw edges of the RIGHT placket with the remaining raw edge of the placket opening.", sBodyText)
                                    AppendListItem("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                    AppendListItem("On the outside of the garment, fold the bottom raw edges of the LEFT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                                    AppendListItem("Press the plackets carefully and top stitch, if desired.", sBodyText)
                                Case Else
                                    AppendListItem("On the outside of the garment, lap the RIGHT placket over the LEFT placket and push the bottom raw edges of the LEFT placket to the inside of the garment.", sBodyText)
                                    AppendListItem("Pull the garment out of the way and match the bottom raw edges of the LEFT placket with the remaining raw edge of the placket opening.", sBodyText)
                                    AppendListItem("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                    AppendListItem("On the outside of the garment, fold the bottom raw edges of the RIGHT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                                    AppendListItem("Press the plackets carefully and top stitch, if desired.", sBodyText)
                            End Select
                            CreateNumberedList(sBodyText)
                        ' The tab collar follows the same four-list layout as the Henley above,
                        ' but its first list makes a collar with a facing instead of a binding,
                        ' and the later lists refer to the collar rather than the binding.
                        Case 11
                            InsertNote("If you have not sewn the tab collar before, we highly recommend that you practice on scrap fabric first.", sBodyText)
                            InsertBlankRow(sBodyText)
                            InsertStepLabel("Make the Collar", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam.", sBodyText)
                            AppendListItem("Apply interfacing to the WRONG side of the collar facing, if desired.  If using ribbing for collar, omit this step.", sBodyText)
                            AppendListItem("Turn under neck edge of the collar facing along the seam line and press.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open. Trim and clip the seam.  Cut corners diagonally.", sBodyText)
                            AppendListItem("Turn the collar right side out and press.", sBodyText)
                            AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                            CreateNumberedList(sBodyText)
                            InsertStepLabel("Stitch the Tab", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the placket opening at the center front of the garment.", sBodyText)
                            AppendListItem("Clip diagonally into each corner to the staystitching.", sBodyText)
                            AppendListItem("Baste or iron on interfacing on one half of the each placket.  If using iron on interfacing, trim the seam allowances prior to application.", sBodyText)
                            AppendListItem("With WRONG sides together, fold under one long edge of each placket and press.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin each placket to the placket opening matching the seam lines with the staystitching.", sBodyText)
                            AppendListItem("Stitch in place just to the bottom seam line of the placket and back stitch.", sBodyText)
                            AppendListItem("Trim the seam allowances carefully and press all seam allowances of both plackets toward the center front.", sBodyText)
                            CreateNumberedList(sBodyText)
                            InsertStepLabel("Attach the Collar", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and marking symbols.  Clip the garment neck seam where needed. The center front edge of the collar will end at the center of each placket.  Be sure to keep the fold edge of the collar facing free of the neck seam.", sBodyText)
                            AppendListItem("Fold each tab section back on itself along the placket fold line and over the collar RIGHT SIDES together.  The folded edge of each placket should line along the staystitching of the placket opening.", sBodyText)
                            AppendListItem("Stitch the collar along the neck seam and across each tab section.", sBodyText)
                            AppendListItem("Trim and grade the neck seam allowances.", sBodyText)
                            AppendListItem("Turn the plackets right side out and press along the neck edge.", sBodyText)
                            AppendListItem("Slip stitch the folded edge of the collar facing to the neck seam.", sBodyText)
                            CreateNumberedList(sBodyText)
                            InsertStepLabel("Finish the Tab", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("On the inside of the garment, slip stitch each placket along its folded edge over the stitching line.", sBodyText)
                            ' Same gender split as the Henley: codes 1 and 5 lap LEFT over RIGHT
                            ' and all others lap RIGHT over LEFT, so edits to this wording usually
                            ' belong in both styles.
                            Select Case udtStyle.Gender
                                Case 1, 5
                                    AppendListItem("On the outside of the garment, lap the LEFT placket over the RIGHT placket and push the bottom raw edges of the RIGHT placket to the inside of the garment.", sBodyText)
                                    AppendListItem("Pull the garment out of the way and match the bottom raw edges of the RIGHT placket with the remaining raw edge of the placket opening.", sBodyText)
                                    AppendListItem("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                    AppendListItem("On the outside of the garment, fold the bottom raw edges of the LEFT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                                    AppendListItem("Press the plackets carefully and top stitch, if desired.", sBodyText)
                                Case Else
                                    AppendListItem("On the outside of the garment, lap the RIGHT placket over the LEFT placket and push the bottom raw edges of the LEFT placket to the inside of the garment.", sBodyText)
                                    AppendListItem("Pull the garment out of the way and match the bottom raw edges of the LEFT placket with the remaining raw edge of the placket opening.", sBodyText)
                                    AppendListItem("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                    AppendListItem("On the outside of the garment, fold the bottom raw edges of the RIGHT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                                    AppendListItem("Press the plackets carefully and top stitch, if desired.", sBodyText)
                            End Select
                            CreateNumberedList(sBodyText)
                        ' Styles 16 and 17 share their steps except that 17 adds a step to pull up
                        ' basting stitches before stitching the hood to the neck.
                        Case 16
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, stitch the two hood sections along the center back and over head seam.", sBodyText)
                            AppendListItem("Apply any desired seam finish and press.", sBodyText)
                            AppendListItem("Make worked buttonholes or apply grommets at circle markings for drawstring openings.", sBodyText)
                            AppendListItem("Open the hood out and press the seam allowance along the front edge that goes around the head to the inside WRONG sides together.", sBodyText)
                            AppendListItem("Press under the front edge again along the foldline to create the drawstring casing.  Stitch close to the folded edge.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin the hood to the neck seam matching the rectangle markings with the shoulder seams and the center front and center backs.", sBodyText)
                            AppendListItem("Stitch the hood to the neck seam.", sBodyText)
                            AppendListItem("Serge or overcast the seam allowances and press the hood up and the seam allowances down.", sBodyText)
                            AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            CreateNumberedList(sBodyText)
                        ' The lined hood with optional visor has the longest single list in this
                        ' module, sixteen steps, all within one SetListCounter and
                        ' CreateNumberedList pair.
                        Case 46
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, stitch the hood center sections to the left and RIGHT SIDES of the hood.", sBodyText)
                            AppendListItem("Repeat for hood lining.", sBodyText)
                            AppendListItem("Attach grommets or buttonholes in the lining where marked for the drawstring.", sBodyText)
                            AppendListItem("Apply any desired seam finish and press.", sBodyText)
                            AppendListItem("Open the hood out and press the seam allowance along the front edge that goes around the head to the inside WRONG sides together.", sBodyText)
                            AppendListItem("Apply interfacing to the optional visor.", sBodyText)
                            AppendListItem("With RIGHT SIDES together stitch the visor to the visor facing.", sBodyText)
                            AppendListItem("Trim and clip the seam allowances.  Turn right side out and press.", sBodyText)
                            AppendListItem("Baste the visor to the hood matching the marking symbols.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin the hood lining to the hood matching the marking symbols.", sBodyText)
                            AppendListItem("Stitch around the lining leaving the neck edge open.", sBodyText)
                            AppendListItem("Stitch around the hood opening to create the drawstring casing.", sBodyText)
                            AppendListItem("Stitch the hood to the neck seam.", sBodyText)
                            AppendListItem("Serge or overcast the seam allowances and press the hood up and the seam allowances down.", sBodyText)
                            AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            CreateNumberedList(sBodyText)
                        Case 17
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, stitch the two hood sections along the center back and over head seam.", sBodyText)
                            AppendListItem("Apply any desired seam finish and press.", sBodyText)
                            AppendListItem("Make worked buttonholes or apply grommets at circle markings for drawstring openings.", sBodyText)
                            AppendListItem("Open the hood out and press the seam allowance along the front edge that goes around the head to the inside WRONG sides together.", sBodyText)
                            AppendListItem("Press under the front edge again along the foldline to create the drawstring casing.  Stitch close to the folded edge.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin the hood to the neck seam matching the rectangle markings with the shoulder seams and the center front and center backs.", sBodyText)
                            ' The only step that differs from style 16; it sits between pinning
                            ' and stitching so the hood is gathered before it is sewn.
                            AppendListItem("Pull the basting stitches up to gather the hood to fit the neck seam.", sBodyText)
                            AppendListItem("Stitch the hood to the neck seam.", sBodyText)
                            AppendListItem("Serge or overcast the seam allowances and press the hood up and the seam allowances down.", sBodyText)
                            AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            CreateNumberedList(sBodyText)
                        ' Style 19 gets pictures only when the front neckline is 3; at any other
                        ' front neckline NoFacingCollarPics places the staystitching picture and
                        ' no collar images.
                        Case 19
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Staystitch the neck seam along the seam line.  If the center front seam is cut on the fold, clip to the staystitching at the point of the vee.", sBodyText)
                            AppendListItem("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                            AppendListItem("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                            AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                            AppendListItem("Turn the collar right side out and press.", sBodyText)
                            AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and the rectangle markings to the garment shoulder seams.  Clip the garment neck seam where needed.", sBodyText)
                            AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                            CreateNumberedList(sBodyText)
                    End Select
                    ' Runs after every inner case, including styles with no case above, and adds
                    ' the staystitching and collar pictures after the numbered lists.
                    NoFacingCollarPics(sBodyText)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes a separate "Neckline Binding" step whose first items depend on the closure, then
    ''' places a generic make-binding picture and a closure-specific picture; its wording names the
    ''' collar through the style's display text.
    ''' </summary>
    Friend Sub SewNoFacingCollarBinding(ByRef sBodyText As String)
        ' Fetched before any paths are built, because the second picture below takes both its
        ' folder and file prefix from this abbreviation.
        sFClosure = GetGSFrontClosureAbbr()
        giStepCounter = giStepCounter + 1
        sStepTitle = "Neckline Binding"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' The list opens before the closure choice so both branches and the shared steps form one
        ' list: closure 0 or 5 gives three plus four, seven items; any other closure gives two
        ' plus four, six items.
        SetListCounter(True, sColSpan, sBodyText)

        ' Closure 0 or 5 joins the binding into a loop and folds it wrong sides together; other
        ' closures stitch the short ends of a flat folded strip and turn it right side out.
        Select Case udtStyle.UClosure
            Case 0, 5
                AppendListItem("With RIGHT SIDES together, fold the binding in half and stitch the short ends together.", sBodyText)
                AppendListItem("Trim the seams and press open.", sBodyText)
                AppendListItem("With WRONG sides together, fold the neckline binding in half lengthwise matching the long raw edges and press.", sBodyText)
            Case Else
                AppendListItem("With RIGHT SIDES together, fold the binding in half lengthwise and stitch both short ends.", sBodyText)
                AppendListItem("Trim the seams, press open, and turn the binding right side out and press.", sBodyText)
        End Select


        ' The collar text is lowercased to fit mid-sentence; the resulting wording reads "over the
        ' " followed by the lowercased style text and " collar and stitch."
        AppendListItem("With RIGHT SIDES together, pin the neckline binding to the neckline over the " & LCase(udtStyleText.CollarStyle) & " collar and stitch.", sBodyText)
        AppendListItem("Trim and grade the seam allowances clipping the curves, if necessary.", sBodyText)
        AppendListItem("Turn the binding to the inside and press.", sBodyText)
        AppendListItem("The binding can be slip stitched, blind stitched or top stitched, as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The make picture follows the same closure split as the steps above, with the NC variant
        ' for closure 0 or 5.
        Select Case udtStyle.UClosure
            Case 0, 5
                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNCBindingCollar.png"
            Case Else
                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBindingCollar.png"
        End Select
        PlaceImageWithCaptionAbove(sImageName, "")
        ' The closure abbreviation is used as the folder name and again as the file prefix, so the
        ' path reads COLLARS\, then the abbreviation, a backslash, the abbreviation again and
        ' BindingCollar.png.
        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "BindingCollar.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub


    ''' <summary>
    ''' Writes the crossover collar as its own numbered step and places two fixed pictures; unlike
    ''' the other routines, neither image path depends on the closure.
    ''' </summary>
    Friend Sub SewCrossoverCollar(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Crossover Collar"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        ' Reached through NoFacingCollarGuideSheet the collar style is 41, so the list there
        ' starts with the fold step; with style 38 or 0 a staystitch step is numbered first.
        If udtStyle.CollarStyle = 38 Or udtStyle.CollarStyle = 0 Then
            AppendListItem("Staystitch the neckline seam.", sBodyText)
        End If
        AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
        AppendListItem("Trim the seams, press open, and turn the binding right side out and press.", sBodyText)
        ' The collar is left unstitched for the last 2 inches (5 cm) at the neck point so the left
        ' side can be lapped over the right in the next steps before the seam is finished.
        AppendListItem("With RIGHT SIDES together, pin the neckline binding to the neckline and stitch the back and left and right sides of the collar to within 2 inches (5 cm) of the neck point.", sBodyText)
        AppendListItem("Trim and grade the seam allowances.", sBodyText)
        AppendListItem("Press the collar up and the seam allowances down.", sBodyText)
        AppendListItem("Pin the left side over the right side at the point.", sBodyText)
        AppendListItem("On the inside, finish stitching the collar pivoting at the point.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Reuses the same make-binding picture that SewNoFacingCollarBinding places for closures
        ' other than 0 and 5, followed by a crossover picture from the NC folder.
        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBindingCollar.png"
        PlaceImageWithCaptionAbove(sImageName, "")

        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NCCrossoverCollar.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' Places the pictures that follow a collar step: a staystitching picture for most styles, then
    ''' collar images chosen first by front neckline and then by collar style. Style codes without a
    ''' case under the chosen neckline get no collar images, and nothing is added to sBodyText here
    ''' directly.
    ''' </summary>
    Friend Sub NoFacingCollarPics(ByRef sBodyText As String)
        sFClosure = GetGSFrontClosureAbbr()
        sFNeck = GetGSFNeckAbbr()

        ' Style 32 uses the fixed name "BowTie" instead of its display text, so its files are
        ' named MakeBowTieCollar.png and the closure prefix plus BowTieCollar.png.
        Select Case udtStyle.CollarStyle
            Case 32
                sCollarStyle = "BowTie"
            Case Else
                sCollarStyle = RemoveSpaces(udtStyleText.CollarStyle)
        End Select

        ' Styles 29, 38 and 43 skip the staystitching picture; every other style, including ones
        ' with no collar-image case below, still gets it.
        Select Case udtStyle.CollarStyle
            Case 29, 38, 43
            Case Else
                PlaceStaystitching()
        End Select

        ' Front neckline 3 selects the V-neck picture set, whose closure image names carry
        ' "VNeck"; all other front necklines use the plain closure names.
        Select Case udtStyle.FNeckline
            Case 3
                Select Case udtStyle.CollarStyle
                    ' These styles show the make picture and the V-neck closure picture as one
                    ' pair, with no closure-dependent make variant.
                    Case 4, 6, 8, 19
                        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "VNeck" & sCollarStyle & "Collar.png"
                        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
                    ' For closure 0 or 5 the make picture switches to the MakeNC name; the V-neck
                    ' closure picture is built the same way for every closure.
                    Case 12, 22, 29
                        Select Case udtStyle.UClosure
                            Case 0, 5
                                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                            Case Else
                                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        End Select
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "VNeck" & sCollarStyle & "Collar.png"
                        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
                End Select
            Case Else
                ' At any front neckline other than 3, the style decides how many pictures are
                ' placed and whether they are placed singly with dividers or as a pair.
                Select Case udtStyle.CollarStyle
                    ' Styles 10 and 32 place the make and closure pictures one at a time with a
                    ' divider between them, rather than as a pair.
                    Case 10, 32
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                    ' These styles pass the make picture and the closure picture together in one
                    ' PlaceImagesTwoWithCaption call, with no divider.
                    Case 4, 6, 8, 13, 14, 16, 17, 37, 63
                        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
                    ' Same pairing as the group above, except that closure 0 or 5 picks the MakeNC
                    ' make picture; for example style 12 with closure 0 uses COLLARS\MAKE\MakeNC
                    ' plus the style name plus Collar.png.
                    Case 12, 15, 22
                        Select Case udtStyle.UClosure
                            Case 0, 5
                                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                            Case Else
                                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        End Select
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
                    ' Styles 11 and 47 place four pictures separated by dividers: the make picture
                    ' and three numbered pictures from the NC folder, suffixed 1, 2 and 3,
                    ' whatever the closure.
                    Case 11, 47
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar1.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar2.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar3.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                    ' The make picture follows the closure split, MakeNC for 0 or 5, and is placed
                    ' singly, then a divider and the closure picture.
                    Case 5, 9, 29
                        Select Case udtStyle.UClosure
                            Case 0, 5
                                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                            Case Else
                                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        End Select
                        PlaceImageWithCaptionAbove(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                    ' Style 43 always uses the MakeNC make picture and an image from the NC
                    ' folder, so its pictures do not depend on the closure abbreviation.
                    Case 43
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                    ' The hood with visor places two numbered make pictures, suffixed 1 and 2,
                    ' before the closure picture, each separated by a divider.
                    Case 46
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar1.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar2.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                End Select
        End Select
    End Sub

End Module
