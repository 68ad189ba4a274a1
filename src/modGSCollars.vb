''' <summary>
''' Builds the collar and neckline-finishing section of a sewing guide sheet by appending numbered
''' instruction lists to the caller's sBodyText and assembling illustration file paths for the
''' image-placement helpers. CollarGuideSheet is the entry point. It sends band collars to
''' SewCollarBand, closure codes 7 and 8 to SewBPCollars and open-neck back necklines to
''' SewOpenNeckCollars. Otherwise it writes its own per-style steps and then calls CollarPics.
''' PlaceStaystitching is shared by the picture paths and places a front and back staystitching
''' pair. The routines pass information through module-level strings such as sCollarStyle, sFClosure
''' and sImageName, which each routine sets before reading them.
''' </summary>
Module modGSCollars

    ''' <summary>
    ''' Rebuilt from the display name, or set to fixed text, by every routine that opens a section,
    ''' just before InsertStepTitle. Whatever an earlier call left here is overwritten and never
    ''' read.
    ''' </summary>
    Dim sStepTitle As String = ""
    ''' <summary>
    ''' Scratch path for single-picture placement. Each assignment is consumed by the next
    ''' PlaceImageWithCaptionAbove call, so the value only matters between one assignment and that
    ''' call.
    ''' </summary>
    Dim sImageName As String = ""
    ''' <summary>
    ''' sImageName1 and sImageName2 are filled as a pair and handed together to
    ''' PlaceImagesTwoWithCaption, both in CollarPics and in PlaceStaystitching. PlaceStaystitching
    ''' writes them too, so a pair built before calling it does not survive the call.
    ''' </summary>
    Dim sImageName1 As String = ""
    Dim sImageName2 As String = ""
    Dim sImageName3 As String = ""

    'Make a String variable to hold the colSpan argument required to format the table
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' File-name token for the collar, spliced between a folder prefix and "Collar.png". Each
    ''' routine sets it with its own mapping before building paths. CollarPics therefore replaces
    ''' what CollarGuideSheet set, and SewBPCollars and SewBindingCollar use mappings of their own.
    ''' </summary>
    Private sCollarStyle As String = ""
    ''' <summary>
    ''' Closure abbreviation used both as a folder name and as a file-name prefix in closure
    ''' pictures. It is refreshed from GetGSFrontClosureAbbr, or from the historic variant in
    ''' SewBindingCollar, at the start of each routine that builds such a path.
    ''' </summary>
    Private sFClosure As String = ""
    Private sBClosure As String = ""
    ''' <summary>
    ''' Module-level front-neck abbreviation. Among the paths built here it is read only by the
    ''' lapel staystitch picture in CollarPics. PlaceStaystitching declares a local of the same name
    ''' and neither reads nor changes this field.
    ''' </summary>
    Private sFNeck As String = ""
    Private sBNeck As String = ""
    Private sFHemShape As String = ""
    Private sBHemShape As String = ""
    Private sFNeckINT As String = ""
    Private sBNeckINT As String = ""

    ''' <summary>
    ''' Entry point for the collar section, and the branch order decides which routine writes it. A
    ''' collar band wins even when UClosure is 7 or 8. The open-neck BNeckline test runs only when
    ''' neither of those applies. On the remaining path this routine writes the title, any notes and
    ''' one style-specific numbered list, then calls CollarPics for the pictures. For CollarStyle 47
    ''' it also calls SewBindingCollar, which appends a binding section.
    ''' </summary>
    Friend Sub CollarGuideSheet(ByRef sBodyText As String)

        ' PURPOSE:  Insert directions for making neckline facings and collars

        ' INPUT:    sBodyText

        ' OUTPUT:   sBodyText

        ' CREATED IN VERSION 4.0
        '*****************************************************************************************************
        'Determine what style of collar to apply, then call the correct routine to make the collar.
        'If the style has additional construction steps based on the closure, such as on a jabot collar,
        'skip to CollarPics routine and print the various variations.
        'If style has no additional option with the closure, print the pics for that collar immediately.
        'If the collar shared a pic with other collars, print it.  Otherwise, let it fall to the
        'additional collar picture section.
        '*****************************************************************************************************

        sCollarStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.CollarStyle)

        ' Tested before the closure code, so a style flagged with a collar band always goes to
        ' SewCollarBand. It never reaches SewBPCollars, even for UClosure 7 or 8.
        If modStructures.udtStyle.CollarBand Then

            SewCollarBand(sBodyText)

        ElseIf (modStructures.udtStyle.UClosure = 8) Or (modStructures.udtStyle.UClosure = 7) Then

            ' SewBPCollars writes its own title, notes, steps and pictures, and nothing after this
            ' If block runs for these closures. For example, UClosure 8 with CollarBand False
            ' skips the open-neck test, CollarPics and the binding call.
            SewBPCollars(sBodyText)

        Else

            ' SewOpenNeckCollars repeats this BNeckline list to choose the word "Back" in its
            ' first instruction. A code added here has to be added there too, or the interfacing
            ' step will not name the back neck.
            Select Case modStructures.udtStyle.BNeckline

                Case 2, 3, 5, 6, 28, 31, 33, 34, 37, 38, 39, 41, 42, 43, 62
                    'These necklines create and open neck collar (Peter Pan)
                    SewOpenNeckCollars(sBodyText)
                    ' Leaving here skips the title, notes, style list, CollarPics and the binding
                    ' call below. SewOpenNeckCollars inserts its own title and places its own make
                    ' and neck pictures, so continuing would write a second section.
                    Exit Sub

            End Select

            ' The order here is: set the title, increment giStepCounter, insert the divider, then
            ' insert the title. Every routine in this module that opens a section follows this
            ' order, so a new section needs all four steps.
            sStepTitle = modStructures.udtStyleText.CollarStyle & " Collar"
            giStepCounter = giStepCounter + 1
            modGuideSheets.InsertImageDivider()
            modGSHTML.InsertStepTitle(sStepTitle, sBodyText)

            ' Back closure codes 1 to 4 get a note saying the collar has a center-back opening and
            ' an overlap placket, followed by a blank row. The note embeds udtStyleText.BClosure,
            ' so the closure's display name appears in the sentence. Any other BClosure writes
            ' nothing here.
            Select Case modStructures.udtStyle.BClosure
                Case 1, 2, 3, 4
                    'close fronts
                    Select Case modStructures.udtStyle.CollarStyle
                        ' This empty case suppresses the back-opening note for collar styles 52 to
                        ' 54 and 58 to 61, even when the back is closed. SewCollarBand and
                        ' SewBPCollars repeat the same ranges, and all three copies must be kept
                        ' in step.
                        Case 52 To 54, 58 To 61
                            'Cape, Jabot and V tie necklines have overlap plackets that finish at the waistline
                        Case Else
                            modGSHTML.InsertNote(" This style has a " & modStructures.udtStyleText.BClosure & " closure. The collar has been drafted with an opening at center back and an overlap placket for buttons, snaps or hook and loop tape.  The placket can be trimmed off and the collar left open at the center back, if desired.  Finish the center back seam as desired.", sBodyText)
                            modGSHTML.InsertBlankRow(sBodyText)
                    End Select
            End Select

            ' The no-facing alternative note is written only for these six styles, and only when
            ' UClosure is 0 or 5. Style 7 or 36, which share the main list below, never get this
            ' note.
            Select Case modStructures.udtStyle.CollarStyle
                Case 1, 2, 4, 5, 6, 21 'Tailored, Peter Pan, Mock Turtleneck

                    Select Case modStructures.udtStyle.UClosure
                        Case 0, 5 'neck Opening
                            modGSHTML.InsertNote("This collar can be sewn without a neckline facing by turning up the long edge of the collar facing (not shown) and stitching it over the neck seam.  The neckline facing would then be omitted.", sBodyText)
                    End Select

            End Select

            ' Exactly one case writes the numbered list for the chosen style. Each list is
            ' bracketed: SetListCounter opens it with the shared column span, AppendListItem adds
            ' steps in sewing order, and CreateNumberedList closes it. Some styles write several
            ' brackets, each headed by InsertStepLabel. A CollarStyle with no case here produces
            ' only the title and notes before CollarPics runs.
            Select Case modStructures.udtStyle.CollarStyle

                'Common
                Case 1, 2, 4, 5, 6, 7, 21, 36, 48, 64, 65, 66, 67
                    'Tailored, Peter Pan, V Neckline, Rounded V Neckline, Square V Neckline, Zipped V Neckline, Mock turtleneck, Stand Fall,
                    'Sailor, Manhattan, Transparent, Modern Necklines
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    ' The thirteen styles in this case share one eight-step list. Only style 4
                    ' swaps the third step, so any wording change here reaches all thirteen.
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the collar facing.", sBodyText)
                    Select Case modStructures.udtStyle.CollarStyle
                        ' Style 4 gets a stitching step that mentions following a rounded or
                        ' square center front. Every other style in the group gets the plain
                        ' sentence. The list length is eight steps either way.
                        Case 4
                            modGSHTML.AppendListItem("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open.  Stitch following the rounded or square center front seam as desired. Trim and clip the seam.", sBodyText)
                        Case Else
                            modGSHTML.AppendListItem("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                    End Select
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
                    modGSHTML.AppendListItem("Clip the garment neck seam where needed.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Differs from the common list by a dart-stitching step after interfacing and a
                ' caution not to trim on the final basting step, giving nine steps. Its
                ' interfacing step also asks for iron-on interfacing to be trimmed from inside
                ' each dart.
                Case 30
                    'Mandarin
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the collar facing.  If using iron on interfacing, trim the interfacing from inside each dart.", sBodyText)
                    modGSHTML.AppendListItem("Fold and stitch the darts in the collar and the collar facing.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
                    modGSHTML.AppendListItem("Clip the garment neck seam where needed.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this time.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Same nine-step shape as style 30. The only difference is that the third step
                ' folds and stitches pleats instead of darts.
                Case 100
                    'Sultana
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the collar facing.  If using iron on interfacing, trim the interfacing from inside each dart.", sBodyText)
                    modGSHTML.AppendListItem("Fold and stitch the pleats in the collar and the collar facing.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
                    modGSHTML.AppendListItem("Clip the garment neck seam where needed.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this time.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Two notes come before the list: one on whether the collar stands up or folds
                ' over, and one offering bias binding in place of the facings. The list has no
                ' interfacing step. It folds the collar in half, gathers the neck edge with two
                ' basting rows, and pins only at center fronts and backs.
                Case 12
                    'Ruffle Collar
                    modGSHTML.InsertNote("Depending upon the selected collar width, this collar may be pressed so that it stands up around the neck or it may fold over at the neck seam.", sBodyText)
                    modGSHTML.InsertNote("The neckline seam can be finished with bias binding (not shown).  If binding is used, omit the neckline facings in the next section.", sBodyText)
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seams, turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Baste two rows of gathering stitches along the neck seam of the collar.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                    modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts and center backs.", sBodyText)
                    modGSHTML.AppendListItem("Pull up the gathering stitches to gather the collar evenly between each pinned section.", sBodyText)
                    modGSHTML.AppendListItem("Clip the garment neck seam where needed.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Faced and turned like the common list, but gathered onto the neck instead of
                ' topstitched. Two basting rows and a pull-up step are written, and pinning
                ' matches only center fronts and center backs.
                Case 35
                    'Cowl Neck
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the collar facing.  If using iron on interfacing, trim the interfacing from inside each dart.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Baste two rows of gathering stitches the neck seam of the collar.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                    modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts and center backs.", sBodyText)
                    modGSHTML.AppendListItem("Pull up the gathering stitches to gather the collar evenly between each pinned section.", sBodyText)
                    modGSHTML.AppendListItem("Clip the garment neck seam where needed.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Styles 13 to 15 and the group in the next case write the same eight steps word
                ' for word, using the plural "each collar" wording. They are separate blocks, so a
                ' wording change in one does not reach the other.
                Case 13, 14, 15
                    'necklines with a front facing
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
                    modGSHTML.AppendListItem("Clip the garment neck seam where needed.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                Case 18, 25, 34, 60
                    'Shawl, Shirred, Convertible, Cut-On V Tie Collar
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
                    modGSHTML.AppendListItem("Clip the garment neck seam where needed.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Both closure branches open the list and add the staystitch step. Only closures
                ' other than 0 and 5 add the cut-apart step, so a closed neck gives four steps and
                ' any other closure gives five.
                Case 22
                    'Ruffle, Flounce
                    Select Case modStructures.udtStyle.UClosure
                        Case 0, 5
                            modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                            modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                        Case Else
                            modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                            modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                            modGSHTML.AppendListItem("Cut the flounce apart along the marked cut line.", sBodyText)
                    End Select

                    ' These three steps follow whichever branch opened the list, so they land in
                    ' that same list. The list is closed once, after them.
                    modGSHTML.AppendListItem("Finish the outside raw edges, as desired.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the flounce collar to the neck seam matching the center fronts and center backs and baste in place.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' No interfacing or facing steps are written. The neck is clipped at the vee
                ' before pinning, and the basting step tells the sewer to pivot at the vee point.
                Case 31
                    'Inset Cowl Neck
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam and clip to the staystitch at the point of the vee.", sBodyText)
                    modGSHTML.AppendListItem("With WRONG sides together, fold the inset cowl collar at the marked foldline and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Staystitch along the seam line as shown and clip the vee point just below the stitching.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the garment neckline matching the neck seam and pivoting at the vee point.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam turning to pivot at the vee point.  DO NOT trim the seam allowances at this point.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Four steps. The collar's wrong side is pinned to the garment's right side, and
                ' the rectangle marking goes to the neckline vee instead of a shoulder seam.
                Case 33
                    'Drape
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Clean finish the two outside seams of the collar.  The draped collar can be faced, if desired.  Do no finish the seam with the rectangle marking.", sBodyText)
                    modGSHTML.AppendListItem("Pin the WRONG side of the collar to the RIGHT side of the garment matching the seamlines.  Match the rectangle marking to the vee point on the neckline. ", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Opens with a note and a blank row before the list, the same note-then-blank-row
                ' order used for the back-closure note. The list stitches the collar to the neck
                ' instead of basting it, and its last step is only a caution not to trim.
                Case 8
                    'Shawl Collar
                    modGSHTML.InsertNote("The front zipper closure is shown in the illustrations.  Construction and placement of the collar for other closures will look slightly different.  Be sure to match the center front and center back seams for all closures.", sBodyText)
                    modGSHTML.InsertBlankRow(sBodyText)
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Press one long edge to the inside WRONG sides together.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise along the foldline.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the two short ends.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowances and clip the corners diagonally.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the rectangle marking symbols to the shoulder seam, the diamond marking symbols to center front, and the circle markings with center back and stitch to the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("DO NOT trim the seam allowances at this time.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Styles 37 and 63 share a nine-step list. Its last step is to be done after the
                ' neckline facing has been applied.
                Case 37, 63
                    'Lapel, Binding
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of one half of the collar as shown.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise along the foldline.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the two short ends.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowances and clip the corners diagonally.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, stitch the collar to the neck seam matching the marking symbols, center fronts and center backs.", sBodyText)
                    modGSHTML.AppendListItem("DO NOT trim the seam allowances at this time.", sBodyText)
                    modGSHTML.AppendListItem("After applying the neckline facing, press collar and topstitch close to neck seam.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Styles 9 and 45 join the collar into a loop, fold it lengthwise, stitch it to
                ' the neck, serge the allowances and stitch them down. No basting step is written.
                Case 9, 45
                    'Lapel, Jacket
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, fold collar in half matching short ends and stitch short ends.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam, apply desired seam finish, and press the seam.", sBodyText)
                    modGSHTML.AppendListItem("With WRONG sides together, fold collar in lengthwise along the foldline matching the raw edges and press.", sBodyText)
                    modGSHTML.AppendListItem("Fold the collar in half along the seam line and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols.  Match the diamond marking symbols to garment center front.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the collar along the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' The ribbing steps split first on FNeckline and then on closure. Only FNeckline 3
                ' or 16 with UClosure 0 gets the ten-step list with staystitching and vee
                ' clipping. Every other combination gets the same seven steps, written out in two
                ' separate branches. UClosure 5 falls into the seven-step list here, while most
                ' other tests in this module treat 0 and 5 alike.
                Case 29
                    'Vneck Ribbing
                    'The neckline is stitched with ribbing and then topstitched.
                    'The ribbing collar is folded open once stitched and then interfaced before applying the collar.
                    Select Case modStructures.udtStyle.FNeckline
                        Case 3, 16
                            'Curved Vee, Rounded Vee
                            Select Case modStructures.udtStyle.UClosure
                                Case 0 'NC neckline
                                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                                    modGSHTML.AppendListItem("With RIGHT SIDES together, fold collar in half matching short ends and stitch short ends.", sBodyText)
                                    modGSHTML.AppendListItem("Trim the seam allowances.", sBodyText)
                                    modGSHTML.AppendListItem("With WRONG sides together, fold collar in lengthwise along the foldline matching the raw edges and press.", sBodyText)
                                    modGSHTML.AppendListItem("Staystitch the neckline edge.", sBodyText)
                                    modGSHTML.AppendListItem("Clip the neckline seam to the staystitching at the point of the vee.", sBodyText)
                                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols.", sBodyText)
                                    modGSHTML.AppendListItem("Spread the neckline out flat and pin the point of the collar staystitching to the point of the neckline staystitching.", sBodyText)
                                    modGSHTML.AppendListItem("Stretch the collar to fit the neck seam between the markings and stitch the collar.", sBodyText)
                                    modGSHTML.AppendListItem("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                                    modGSHTML.AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                                    modGSHTML.CreateNumberedList(sBodyText)
                                ' These seven steps are repeated verbatim in the Case Else of the
                                ' FNeckline select just below, and both copies must change
                                ' together.
                                Case Else
                                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                                    modGSHTML.AppendListItem("With RIGHT SIDES together, fold collar in half matching short ends and stitch short ends.", sBodyText)
                                    modGSHTML.AppendListItem("Trim the seam, apply desired seam finish, and press the seam.", sBodyText)
                                    modGSHTML.AppendListItem("With WRONG sides together, fold collar in lengthwise along the foldline matching the raw edges and press.", sBodyText)
                                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols.  The diamond symbols mark center front.", sBodyText)
                                    modGSHTML.AppendListItem("Stretch the collar to fit the neck seam between the markings and stitch the collar.", sBodyText)
                                    modGSHTML.AppendListItem("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                                    modGSHTML.AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                                    modGSHTML.CreateNumberedList(sBodyText)
                            End Select

                        Case Else
                            modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                            modGSHTML.AppendListItem("With RIGHT SIDES together, fold collar in half matching short ends and stitch short ends.", sBodyText)
                            modGSHTML.AppendListItem("Trim the seam, apply desired seam finish, and press the seam.", sBodyText)
                            modGSHTML.AppendListItem("With WRONG sides together, fold collar in lengthwise along the foldline matching the raw edges and press.", sBodyText)
                            modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols.  The diamond symbols mark center front.", sBodyText)
                            modGSHTML.AppendListItem("Stretch the collar to fit the neck seam between the markings and stitch the collar.", sBodyText)
                            modGSHTML.AppendListItem("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                            modGSHTML.AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                            modGSHTML.CreateNumberedList(sBodyText)
                    End Select

                ' Starts directly with the lengthwise fold. No staystitch or interfacing step is
                ' written, and the collar is stretched to fit between the markings.
                Case 43
                    'Zipper Rib Collar
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("With WRONG sides together, fold collar in half lengthwise along the foldline matching the raw edges and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols and center front.", sBodyText)
                    modGSHTML.AppendListItem("Stretch the collar to fit the neck seam between the markings and stitch the collar.", sBodyText)
                    modGSHTML.AppendListItem("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' The collar is stitched to the neck only between the center-front diamonds. For
                ' that reason the list reinforces and clips at those markings first, and leaves
                ' the facing seam open across the same span.
                Case 10
                    'Sweetheart necklines with ties
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Stitch reinforcement stitches 1 inch (2.5 cm) along the seam line on each side of the center front markings.", sBodyText)
                    modGSHTML.AppendListItem("Clip to the reinforcement stitches at the diamond center front markings.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar facing to the collar and stitch around the collar as shown leaving the section open between the diamond center front markings.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowances and clip the corners.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the rectangle marking symbols to the shoulder seams, the diamond center front markings and center back.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the collar in place along the neck seam between the diamond center front markings.", sBodyText)
                    modGSHTML.AppendListItem("DO NOT trim the seam allowance at this time.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Follows the pattern of style 10, moved to the back. Reinforcement and clipping
                ' are at the center-back markings, and the collar is folded lengthwise instead of
                ' faced.
                Case 32
                    'Cross back necklines with ties
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Stitch reinforcement stitches 1 inch (2.5 cm) along the seam line on each side of the center back markings.", sBodyText)
                    modGSHTML.AppendListItem("Clip to the reinforcement stitches at the filled circle markings.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise and stitch around the collar as shown leaving the section open between the filled rectangle center back markings.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowances and clip the corners.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the neck seam matching the rectangle marking symbols to the shoulder seams, the diamond center front markings and center back.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the collar in place along the neck seam between the filled circle markings.", sBodyText)
                    modGSHTML.AppendListItem("DO NOT trim the seam allowance at this time.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Writes a note and a blank row, then four labelled sub-lists in a fixed order:
                ' tab (7 steps), binding preparation (4), binding attachment (6) and tab finish
                ' (6). Each label is inserted before its SetListCounter so the heading comes ahead
                ' of its own numbered steps. For this style, CollarGuideSheet then calls
                ' SewBindingCollar after CollarPics, which appends a further binding section.
                Case 47
                    'Henley
                    modGSHTML.InsertNote("If you have not sewn the Henley before, we highly recommend that you practice on scrap fabric first.", sBodyText)
                    modGSHTML.InsertBlankRow(sBodyText)
                    modGSHTML.InsertStepLabel("Stitch the Tab", sBodyText)
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the placket opening at the center front of the garment.", sBodyText)
                    modGSHTML.AppendListItem("Clip diagonally into each corner to the staystitching.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing on one half of the each placket.", sBodyText)
                    modGSHTML.AppendListItem("With WRONG sides together, fold under one long edge of each placket and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin each placket to the placket opening matching the seam lines with the staystitching.", sBodyText)
                    modGSHTML.AppendListItem("Stitch in place just to the bottom seam line of the placket and back stitch.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowances carefully and press all seam allowances of both plackets toward the center front.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                    modGSHTML.InsertStepLabel("Make the Binding", sBodyText)
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Turn under one long seam allowance on the binding and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, fold the binding in half lengthwise and stitch the short ends. Trim and clip the seam.  Cut corners diagonally.", sBodyText)
                    modGSHTML.AppendListItem("Turn the binding right side out and press.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                    modGSHTML.InsertStepLabel("Attach the Binding", sBodyText)
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Pin the binding to the RIGHT side of the garment along the neck seam, matching center fronts.  The center front edge of the collar will end at the center of each placket.  Be sure to keep the fold edge of the binding facing free of the neck seam.  Clip the garment neck seam where needed. ", sBodyText)
                    modGSHTML.AppendListItem("Fold each tab section back on itself along the placket fold line and over the binding RIGHT SIDES together.  The folded edge of each placket should line along the staystitching of the placket opening.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the binding along the neck seam and across each tab section.", sBodyText)
                    modGSHTML.AppendListItem("Trim and grade the neck seam allowances.", sBodyText)
                    modGSHTML.AppendListItem("Turn the plackets right side out and press along the neck edge.", sBodyText)
                    modGSHTML.AppendListItem("Slip stitch the folded edge of the collar facing to the neck seam.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                    modGSHTML.InsertStepLabel("Finish the Tab", sBodyText)
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("On the inside of the garment, slip stitch each placket along its folded edge over the stitching line.", sBodyText)
                    ' The lap direction depends on udtStyle.Gender. Codes 1 and 5 lap the LEFT
                    ' placket over the RIGHT, and every other code laps RIGHT over LEFT. The two
                    ' five-step branches are otherwise parallel, and the same block appears under
                    ' style 11, so wording changes must be mirrored in all four places.
                    Select Case modStructures.udtStyle.Gender
                        Case 1, 5
                            modGSHTML.AppendListItem("On the outside of the garment, lap the LEFT placket over the RIGHT placket and push the bottom raw edges of the RIGHT placket to the inside of the garment.", sBodyText)
                            modGSHTML.AppendListItem("Pull the garment out of the way and match the bottom raw edges of the RIGHT placket with the remaining raw edge of the placket opening.", sBodyText)
                            modGSHTML.AppendListItem("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                            modGSHTML.AppendListItem("On the outside of the garment, fold the bottom raw edges of the LEFT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                            modGSHTML.AppendListItem("Press the plackets carefully and top stitch, if desired.", sBodyText)
                        Case Else
                            modGSHTML.AppendListItem("On the outside of the garment, lap the RIGHT placket over the LEFT placket and push the bottom raw edges of the LEFT placket to the inside of the garment.", sBodyText)
                            modGSHTML.AppendListItem("Pull the garment out of the way and match the bottom raw edges of the LEFT placket with the remaining raw edge of the placket opening.", sBodyText)
                            modGSHTML.AppendListItem("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                            modGSHTML.AppendListItem("On the outside of the garment, fold the bottom raw edges of the RIGHT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                            modGSHTML.AppendListItem("Press the plackets carefully and top stitch, if desired.", sBodyText)
                    End Select
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Follows the Henley pattern with a collar instead of a binding: a note and a
                ' blank row, then four labelled sub-lists. Its Finish the Tab block is a copy of
                ' the Henley one.
                Case 11
                    'Tab
                    'Sewing a collar with a tab is challenging.  Create a step label for each sub step
                    modGSHTML.InsertNote("If you have not sewn the tab collar before, we highly recommend that you practice on scrap fabric first.", sBodyText)
                    modGSHTML.InsertBlankRow(sBodyText)
                    modGSHTML.InsertStepLabel("Make the Collar", sBodyText)
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the collar facing, if desired.  If using ribbing for collar, omit this step.", sBodyText)
                    modGSHTML.AppendListItem("Turn under neck edge of the collar facing along the seam line and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open. Trim and clip the seam.  Cut corners diagonally.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                    ' The collar is made before the placket is stitched. The Attach the Collar
                    ' list that follows folds each tab back over the finished collar, so these
                    ' three lists must stay in this order.
                    modGSHTML.InsertStepLabel("Stitch the Tab", sBodyText)
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the placket opening at the center front of the garment.", sBodyText)
                    modGSHTML.AppendListItem("Clip diagonally into each corner to the staystitching.", sBodyText)
                    modGSHTML.AppendListItem("Baste or iron on interfacing on one half of the each placket.  If using iron on interfacing, trim the seam allowances prior to application.", sBodyText)
                    modGSHTML.AppendListItem("With WRONG sides together, fold under one long edge of each placket and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin each placket to the placket opening matching the seam lines with the staystitching.", sBodyText)
                    modGSHTML.AppendListItem("Stitch in place just to the bottom seam line of the placket and back stitch.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowances carefully and press all seam allowances of both plackets toward the center front.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                    modGSHTML.InsertStepLabel("Attach the Collar", sBodyText)
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and marking symbols.  Clip the garment neck seam where needed. The center front edge of the collar will end at the center of each placket.  Be sure to keep the fold edge of the collar facing free of the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Fold each tab section back on itself along the placket fold line and over the collar RIGHT SIDES together.  The folded edge of each placket should line along the staystitching of the placket opening.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the collar along the neck seam and across each tab section.", sBodyText)
                    modGSHTML.AppendListItem("Trim and grade the neck seam allowances.", sBodyText)
                    modGSHTML.AppendListItem("Turn the plackets right side out and press along the neck edge.", sBodyText)
                    modGSHTML.AppendListItem("Slip stitch the folded edge of the collar facing to the neck seam.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                    modGSHTML.InsertStepLabel("Finish the Tab", sBodyText)
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("On the inside of the garment, slip stitch each placket along its folded edge over the stitching line.", sBodyText)
                    Select Case modStructures.udtStyle.Gender
                        Case 1, 5
                            modGSHTML.AppendListItem("On the outside of the garment, lap the LEFT placket over the RIGHT placket and push the bottom raw edges of the RIGHT placket to the inside of the garment.", sBodyText)
                            modGSHTML.AppendListItem("Pull the garment out of the way and match the bottom raw edges of the RIGHT placket with the remaining raw edge of the placket opening.", sBodyText)
                            modGSHTML.AppendListItem("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                            modGSHTML.AppendListItem("On the outside of the garment, fold the bottom raw edges of the LEFT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                            modGSHTML.AppendListItem("Press the plackets carefully and top stitch, if desired.", sBodyText)
                        Case Else
                            modGSHTML.AppendListItem("On the outside of the garment, lap the RIGHT placket over the LEFT placket and push the bottom raw edges of the LEFT placket to the inside of the garment.", sBodyText)
                            modGSHTML.AppendListItem("Pull the garment out of the way and match the bottom raw edges of the LEFT placket with the remaining raw edge of the placket opening.", sBodyText)
                            modGSHTML.AppendListItem("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                            modGSHTML.AppendListItem("On the outside of the garment, fold the bottom raw edges of the RIGHT placket to the inside of the placket and press.  Top stitch in place", sBodyText)
                            modGSHTML.AppendListItem("Press the plackets carefully and top stitch, if desired.", sBodyText)
                    End Select
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Styles 16 and 17 write the same eight steps except for the last one. Style 17
                ' pulls up basting to gather the hood to the neck before basting it on.
                Case 16
                    'Hoods
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, stitch the two hood sections along the center back and over head seam.", sBodyText)
                    modGSHTML.AppendListItem("Apply any desired seam finish and press.", sBodyText)
                    modGSHTML.AppendListItem("Make worked buttonholes or apply grommets at circle markings for drawstring openings.", sBodyText)
                    modGSHTML.AppendListItem("Open the hood out and press the seam allowance along the front edge that goes around the head to the inside WRONG sides together.", sBodyText)
                    modGSHTML.AppendListItem("Press under the front edge again along the foldline to create the drawstring casing.  Stitch close to the folded edge.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the hood to the neck seam matching the rectangle markings with the shoulder seams and the center front and center backs.", sBodyText)
                    modGSHTML.AppendListItem("Baste the hood to the neck seam.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' The longest hood list, at fourteen steps. It covers the center panels, a lining
                ' with drawstring openings, and an optional interfaced visor basted on before the
                ' lining is sewn. CollarPics places two numbered make pictures for this style.
                Case 46
                    'Ski 345 Hood
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, stitch the hood center sections to the left and RIGHT SIDES of the hood.", sBodyText)
                    modGSHTML.AppendListItem("Repeat for hood lining.", sBodyText)
                    modGSHTML.AppendListItem("Attach grommets or buttonholes in the lining where marked for the drawstring.", sBodyText)
                    modGSHTML.AppendListItem("Apply any desired seam finish and press.", sBodyText)
                    modGSHTML.AppendListItem("Open the hood out and press the seam allowance along the front edge that goes around the head to the inside WRONG sides together.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the optional visor.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together stitch the visor to the visor facing.", sBodyText)
                    modGSHTML.AppendListItem("Trim and clip the seam allowances.  Turn right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Baste the visor to the hood matching the marking symbols.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the hood lining to the hood matching the marking symbols.", sBodyText)
                    modGSHTML.AppendListItem("Stitch around the lining leaving the neck edge open.", sBodyText)
                    modGSHTML.AppendListItem("Stitch around the hood opening to create the drawstring casing.", sBodyText)
                    modGSHTML.AppendListItem("Baste the hood to the neck seam.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                Case 17
                    'Empire Waist One-Piece Hood
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, stitch the two hood sections along the center back and over head seam.", sBodyText)
                    modGSHTML.AppendListItem("Apply any desired seam finish and press.", sBodyText)
                    modGSHTML.AppendListItem("Make worked buttonholes or apply grommets at circle markings for drawstring openings.", sBodyText)
                    modGSHTML.AppendListItem("Open the hood out and press the seam allowance along the front edge that goes around the head to the inside WRONG sides together.", sBodyText)
                    modGSHTML.AppendListItem("Press under the front edge again along the foldline to create the drawstring casing.  Stitch close to the folded edge.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the hood to the neck seam matching the rectangle markings with the shoulder seams and the center front and center backs.", sBodyText)
                    modGSHTML.AppendListItem("Pull the basting stitches up to gather the hood to fit the neck seam.  Baste the hood to the neck seam.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' The staystitch step adds a vee clip when center front is cut on the fold. Apart
                ' from that step and the pinning sentence, the list matches the eight-step faced
                ' list used for styles 13 to 15.
                Case 19
                    'Stand Fall
                    'The stand fall is folded open at foldline, leaving a corner peak on each end.
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.  If the center front seam is cut on the fold, clip to the staystitching at the point of the vee.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and the rectangle markings to the garment shoulder seams.  Clip the garment neck seam where needed.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' One nineteen-step list covering the collar, the inset and the tie ring. The
                ' inset step is to be done after the neckline facings are applied, so the list
                ' refers to work in a later section.
                Case 20
                    'Sailor Collar with Tie
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam and clip to the staystitching at the point of the vee.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the collar facing.", sBodyText)
                    modGSHTML.AppendListItem("Stitch reinforcement stitches about one inch (2.5 cm) on each side of the circle markings and clip just to the stitching on each collar and collar facing.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open between the circle markings. Trim and clip the seam allowances.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch the outside edge of collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts with the circle markings, center backs, and the rectangle markings to the garment shoulder seams.  Clip the garment neck seam where needed.", sBodyText)
                    modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the collar inset, if desired.", sBodyText)
                    modGSHTML.AppendListItem("With WRONG sides together, fold the inset collar at the marked foldline and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of inset collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Serge or overcast the remaining raw edges to finish them.  DO NOT trim the seam allowances.", sBodyText)
                    modGSHTML.AppendListItem("After the neckline facings have been applied to the neck seam, position the inset collar where desired and stitch snaps in each corner and corresponding snaps on the neckline facings to hold the inset in place.", sBodyText)
                    modGSHTML.AppendListItem("Fold the tie ring in half lengthwise and stitch the long end 1/4 inch (0.6 cm) from the raw edge.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam, turn right side out and press the tie ring such that the seam is in the middle of the tie ring and the folds are to the outside.", sBodyText)
                    modGSHTML.AppendListItem("Fold the tie ring in half with the seam on the outside matching the two short ends.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the short ends with a 1/4 inch (0.6 cm) seam allowance.  Trim and finish the seam allowances.", sBodyText)
                    modGSHTML.AppendListItem("Turn the tie ring right side out.", sBodyText)
                    modGSHTML.AppendListItem("Slip the tie ring over the collar ties and secure in place.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Anorak writes eleven steps and cape twelve, the extra cape step being placket
                ' interfacing. Both build the collar as a closed, faced piece with a turning
                ' opening and add closure hardware at center front. Neither pins nor bastes the
                ' collar to the neck seam.
                Case 53
                    'Anorak Collar
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, stitch the collar front to the collar back along the shoulder and side seams.", sBodyText)
                    modGSHTML.AppendListItem("Apply any desired seam finish and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, stitch the collar front facing to the collar back facing along the shoulder and side seams.", sBodyText)
                    modGSHTML.AppendListItem("Apply any desired seam finish and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar facing to the collar matching the seam lines and centers.", sBodyText)
                    modGSHTML.AppendListItem("Stitch around the front and back collar along the neckline, center front, and hemline seams leaving an opening for turning.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seams and clip the corners diagonally.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Stitch opening closed.", sBodyText)
                    modGSHTML.AppendListItem("Attach a large hook and eye or frog closure at center front.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                Case 52
                    'Cape Collar
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                    modGSHTML.AppendListItem("Apply a strip of interfacing to the front button placket.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, stitch the collar front to the collar back along the shoulder and side seams.", sBodyText)
                    modGSHTML.AppendListItem("Apply any desired seam finish and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, stitch the collar front facing to the collar back facing along the shoulder and side seams.", sBodyText)
                    modGSHTML.AppendListItem("Apply any desired seam finish and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar facing to the collar matching the seam lines and centers.", sBodyText)
                    modGSHTML.AppendListItem("Stitch around the front and back collar along the neckline, center front, and hemline seams leaving an opening for turning.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seams and clip the corners diagonally.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Stitch opening closed.", sBodyText)
                    modGSHTML.AppendListItem("Attach buttons and buttonholes along the button placket at center front.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Only one collar layer is stitched to the neck, between the circle markings. The
                ' other neck edge is then turned in and stitched closed, so the list finishes the
                ' neck seam itself.
                Case 54
                    'Coquille & Side Drape
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                    modGSHTML.AppendListItem("Clean finish the outside edge of the side drape except for the neck seam.", sBodyText)
                    modGSHTML.AppendListItem("Stitch reinforcement stitches 1 inch (2.5 cm) along the seam line on each side of the circle markings.", sBodyText)
                    modGSHTML.AppendListItem("Clip to the reinforcement stitches at the circle markings.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise and stitch around the collar as shown leaving the section open between the circle markings.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowances and clip the corners.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the ONE collar seam to the neck seam matching the circle marking symbols.", sBodyText)
                    modGSHTML.AppendListItem("Stitch along the seam line between the circle markings making certain not to catch the other neck seam allowance.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowance.", sBodyText)
                    modGSHTML.AppendListItem("Turn both neck seam allowances to the inside of the collar and stitch the opening closed.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' No interfacing step is written. The collar and jabot edges are finished, then
                ' the collar is basted on at the diamond and rectangle markings.
                Case 58, 59
                    'Flat Jabot, Vee Jabot
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                    modGSHTML.AppendListItem("Clean finish the outside edge of the collar and jabot or apply decorative serger stitches, as desired.", sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the neckline seam matching the diamond and rectangle markings.", sBodyText)
                    modGSHTML.AppendListItem("Baste along the neckline seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Only the collar facing is interfaced, not the tie ends. The center-front
                ' diamonds are clipped before turning, and both raw neck edges are stitched to the
                ' neck together.
                Case 61
                    'Tie
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the COLLAR facing.  DO NOT interface the tie ends.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar to the collar facing.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the collar along the seam lines leaving the neck seam open.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowances.  Cut the corners diagonally and clip any curves.  Clip to the seam line at the center front diamond markings.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Pin the both raw edges of the COLLAR neck seam to the RIGHT side of the garment along the neck seam matching diamond and rectangle markings. ", sBodyText)
                    modGSHTML.AppendListItem("Stitch the collar along the neck seam.  DO NOT trim the seam allowances at this time.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

                ' Each tie end is joined at center back, one to the collar and one to the facing,
                ' before sewing around. The collar is then stitched only along the right-front
                ' neck seam.
                Case 55, 56, 57
                    'Flat One Stud Tie, One Stud Tie Collar, Flat Self Tied Tie 
                    modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                    modGSHTML.AppendListItem("Staystitch the neck seam along the seam line.", sBodyText)
                    modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the COLLAR facing.  Do not interface the tie end.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar at center back to one tie end at center back and stitch along the short side.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar facing at center back to the other tie end at center back and stitch along the short side.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowances and press.", sBodyText)
                    modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar and tie end to the collar facing.", sBodyText)
                    modGSHTML.AppendListItem("Stitch the collar and tie end along the seam lines from the center front around to the shoulder seam at the neck edge.   Leave the neck seam open.", sBodyText)
                    modGSHTML.AppendListItem("Trim the seam allowances.  Cut the corners diagonally and clip any curves.  The the shoulder seam at neckline to the stitching line.", sBodyText)
                    modGSHTML.AppendListItem("Turn the collar and tie end right side out and press.", sBodyText)
                    modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
                    modGSHTML.AppendListItem("Pin the both raw edges of the COLLAR neck seam to the RIGHT side of the garment along the neck seam on the RIGHT FRONT, matching diamond markings to center front and the shoulder seam markings. ", sBodyText)
                    modGSHTML.AppendListItem("Stitch the collar along the neck seam.  DO NOT trim the seam allowances at this time.", sBodyText)
                    modGSHTML.CreateNumberedList(sBodyText)

            End Select

            'Place the Collar pics
            CollarPics(sBodyText)

            'Make binding for binding collar
            If modStructures.udtStyle.CollarStyle = 47 Then SewBindingCollar(sBodyText)

        End If

    End Sub

    ''' <summary>
    ''' Writes the open-neck collar section: a Prepare list and an attach list, then the
    ''' staystitching pair and two collar pictures. Within this module it is called from
    ''' CollarGuideSheet for the BNeckline codes listed there. The interfacing choice below changes
    ''' both the text and the picture names, so the two must stay consistent.
    ''' </summary>
    Friend Sub SewOpenNeckCollars(ByRef sBodyText As String)

        ' PURPOSE:  Insert instructions for making open neck (Peter Pan) collar styles

        ' Receives:  sBodyText

        ' Returns:   sBodyText

        ' Created in Version 6.0

        ' Calls: InsertStepTitle, SetListCounter, AppendListItem, CreateNumberedList, InsertStepLabel.
        '      PlaceStaystitching.

        Dim sFNeckline As String = ""
        ' True by default, and cleared only when giGarmentType is 10. When False, the section adds
        ' a press-under step, replaces basting with stitch-and-close steps, and picks picture
        ' names ending in NoFacing.
        Dim bInterfaced As Boolean = True

        If giGarmentType = 10 Then bInterfaced = False 'Historic garments don't have collars interfaced

        ' Chooses the word inserted into the first step. The back test runs first and the front
        ' test second, so Front wins when both match. For example, BNeckline 2 with FNeckline 16
        ' gives "the Front neck of the collar facing".
        Select Case modStructures.udtStyle.BNeckline

            Case 2, 3, 5, 6, 28, 31, 33, 34, 37, 38, 39, 41, 42, 43, 62
                'These necklines create and open neck collar (Peter Pan)
                sFNeckline = "Back"

        End Select

        Select Case modStructures.udtStyle.FNeckline

            Case 2, 3, 5, 6, 16, 38, 40, 41, 44, 45, 49, 50, 51, 53, 54, 58
                sFNeckline = "Front"

        End Select

        ' The display style name becomes the file-name token used by both collar picture paths
        ' below.
        sCollarStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.CollarStyle)

        sStepTitle = modStructures.udtStyleText.CollarStyle & " Collar"
        giStepCounter = giStepCounter + 1
        modGuideSheets.InsertImageDivider()
        modGSHTML.InsertStepTitle(sStepTitle, sBodyText)

        modGSHTML.InsertStepLabel("Prepare the Collar", sBodyText)
        modGSHTML.SetListCounter(True, sColSpan, sBodyText)
        modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the " & sFNeckline & " neck of the collar facing.", sBodyText)
        modGSHTML.AppendListItem("With RIGHT SIDES together, stitch the collar facing to the collar leaving the neck seam open between the shoulder markings.", sBodyText)
        modGSHTML.AppendListItem("Trim the seams and cut the corners diagonally.", sBodyText)
        modGSHTML.AppendListItem("Clip the seam allowances at the shoulder markings.", sBodyText)
        ' Only the unfaced variant writes this step. The prepare list therefore has seven steps
        ' without interfacing and six with it.
        If Not bInterfaced Then modGSHTML.AppendListItem("Press under one seam allowance along the neck edge between the shoulder markings.", sBodyText)
        modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
        modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
        modGSHTML.CreateNumberedList(sBodyText)

        modGSHTML.InsertStepLabel("Stitch Collar to Neck Seam", sBodyText)
        modGSHTML.SetListCounter(True, sColSpan, sBodyText)
        modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam matching center back, center front, and shoulder markings.  Clip the garment neck seam where needed.", sBodyText)
        ' Unfaced collars are finished by stitching the folded neck edge over the seam, in three
        ' steps after pinning. Faced collars are only basted here.
        If Not bInterfaced Then
            modGSHTML.AppendListItem("Stitch the collar to the neck seam between the shoulder markings.", sBodyText)
            modGSHTML.AppendListItem("Press the collar up and the seam allowances to the inside.", sBodyText)
            modGSHTML.AppendListItem("Stitch the folded edge of the neck seam over the stitch line to close the collar.", sBodyText)
        Else
            modGSHTML.AppendListItem("Baste the collar to the neck seam between the shoulder markings.", sBodyText)
        End If
        modGSHTML.CreateNumberedList(sBodyText)

        ' The staystitching pictures come after both lists and before the collar pictures.
        ' PlaceStaystitching ends with its own divider, so none is inserted before the first
        ' collar image.
        PlaceStaystitching()

        If Not bInterfaced Then
            ' The names differ from the faced set only by the NoFacing suffix. With token T, the
            ' make picture is COLLARS\MAKE\MakeOpenTCollarNoFacing.png and the neck picture is
            ' COLLARS\NC\NCOpenTCollarNoFacing.png, both under udtImagePath.GuideSheets.
            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeOpen" & sCollarStyle & "CollarNoFacing.png"
            PlaceImageWithCaptionAbove(sImageName, "")

            modGuideSheets.InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NCOpen" & sCollarStyle & "CollarNoFacing.png"
            PlaceImageWithCaptionAbove(sImageName, "")
        Else
            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeOpen" & sCollarStyle & "Collar.png"
            PlaceImageWithCaptionAbove(sImageName, "")

            modGuideSheets.InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NCOpen" & sCollarStyle & "Collar.png"
            PlaceImageWithCaptionAbove(sImageName, "")
        End If

    End Sub

    ''' <summary>
    ''' Writes the collar-band section that CollarGuideSheet chooses whenever udtStyle.CollarBand is
    ''' set, whatever the closure. Text and pictures split on UClosure. Codes 7 and 8 get a
    ''' sandwiched band with an edge-stitched finish and style-named pictures. Every other code gets
    ''' a basted band and the fixed dress-shirt pictures.
    ''' </summary>
    Friend Sub SewCollarBand(ByRef sBodyText As String)

        ' PURPOSE:  Insert instructions for making a collar band for various styles

        ' INPUT:    sBodyText

        ' OUTPUT:   sBodyText

        ' CALLS:    InsertStepTitle, InsertStepLabel, SetListCounter, AppendListItem, CreateNumberedList, 
        '           PlaceImageWithCaptionAbove, InsertImageDivider, GetGSFrontClosureAbbr, GetGSFNeckAbbr,
        '           PlaceStaystitching, InsertNote, InsertBlankRow.

        ' ORIGINAL VERSION
        '*****************************************************************************************************

        sCollarStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.CollarStyle)

        ' The closure abbreviation is used only in the closure picture for codes 7 and 8, as both
        ' folder and prefix. For example, abbreviation A and token T give COLLARS\A\ATCollar.png.
        sFClosure = modGSFunctions.GetGSFrontClosureAbbr()
        sFNeck = modGSFunctions.GetGSFNeckAbbr()

        sStepTitle = modStructures.udtStyleText.CollarStyle & " Collar"
        giStepCounter = giStepCounter + 1
        modGuideSheets.InsertImageDivider()
        modGSHTML.InsertStepTitle(sStepTitle, sBodyText)

        ' Same back-closure note and the same exempt collar ranges as in CollarGuideSheet and
        ' SewBPCollars.
        Select Case modStructures.udtStyle.BClosure
            Case 1, 2, 3, 4
                'close fronts
                Select Case modStructures.udtStyle.CollarStyle
                    Case 52 To 54, 58 To 61
                        'Cape,  Jabot and V tie necklines have overlap plackets that finish at the waistline
                    Case Else
                        modGSHTML.InsertNote(" This style has a " & modStructures.udtStyleText.BClosure & " closure. The collar has been drafted with an opening at center back and an overlap placket for buttons, snaps or hook and loop tape.  The placket can be trimmed off and the collar left open at the center back, if desired.  Finish the center back seam as desired.", sBodyText)
                        modGSHTML.InsertBlankRow(sBodyText)
                End Select
        End Select

        ' The prepare list is shared by all closures. It mitres the interfacing at the collar
        ' points and stitches across the points, then stops before any band work.
        modGSHTML.InsertStepLabel("Prepare the Collar", sBodyText)
        modGSHTML.SetListCounter(True, sColSpan, sBodyText)
        modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
        modGSHTML.AppendListItem("Apply interfacing to the WRONG side of the collar facing.  Miter the corners of the interfacing at the collar points to reduce bulk.", sBodyText)
        modGSHTML.AppendListItem("With RIGHT SIDES together, stitch the collar facing to the collar leaving the neck seam open.  Stitch diagonally across the collar points for a couple of stitches to reduce bulk. Trim the seam and cut the corners diagonally.", sBodyText)
        modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
        modGSHTML.AppendListItem("Topstitch outside edge of collar, if desired.", sBodyText)
        modGSHTML.CreateNumberedList(sBodyText)

        ' Codes 7 and 8 get two lists. First the collar is sandwiched between band pieces, one of
        ' which has its bottom edge pressed up. Then the band is stitched on and its pressed edge
        ' is edge-stitched over the seam.
        Select Case modStructures.udtStyle.UClosure
            Case 7, 8 'BP and No Closure

                modGSHTML.InsertStepLabel("Stitch Collar to Collar Band", sBodyText)
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Apply interfacing to the WRONG side of one collar band section.", sBodyText)
                modGSHTML.AppendListItem("On the other collar band section, turn up the bottom edge along the seam line and press easing in any fullness.  Trim the seam.", sBodyText)
                modGSHTML.AppendListItem("Pin the open edge of the collar to the collar band matching the marking symbols.", sBodyText)
                modGSHTML.AppendListItem("Pin the other collar band section over the collar sandwiching the collar between the two collar bands.", sBodyText)
                modGSHTML.AppendListItem("Stitch around the collar band leaving the neck edge open. Trim and clip the seams.", sBodyText)
                modGSHTML.AppendListItem("Turn the collar band right side out and press.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)

                modGSHTML.InsertStepLabel("Stitch Collar Band to Neck Seam", sBodyText)
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Pin the collar band to the RIGHT side of the garment along the neck seam, matching the marking symbols and clipping the garment neck seam where needed.", sBodyText)
                modGSHTML.AppendListItem("Stitch the collar band to the neck seam keeping the pressed edge free.", sBodyText)
                modGSHTML.AppendListItem("Trim and clip the seam allowances and press seam toward the collar band.", sBodyText)
                modGSHTML.AppendListItem("Pin the pressed edge of the collar band over the neck seam and edge stitch around the collar band.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)

            Case Else

                modGSHTML.InsertStepLabel("Stitch Collar to Collar Band", sBodyText)
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Apply interfacing to the WRONG side of one collar band section.", sBodyText)
                ' A single long step holds the pin, sandwich, stitch and trim instructions, so
                ' this branch's first list has only three items. Its attach list only bastes, with
                ' no pressed-edge finish.
                modGSHTML.AppendListItem("Pin the non-interfaced side of collar to the interfaced side of the collar band matching the center fronts and marking symbols and clipping the neck seam where necessary. Pin the non-interfaced collar band over the collar sandwiching the collar between the two collar bands. Stitch around the collar band leaving neck edge open. Trim and clip the seam.", sBodyText)
                modGSHTML.AppendListItem("Turn the collar band right side out and press.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)

                modGSHTML.InsertStepLabel("Stitch Collar Band to Neck Seam", sBodyText)
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.  Clip the garment neck seam where needed.", sBodyText)
                modGSHTML.AppendListItem("Baste the collar to the neck seam.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)

        End Select

        ' Staystitching sits between the text and the collar pictures, and its trailing divider
        ' separates the two.
        PlaceStaystitching()

        ' For codes 7 and 8 the make picture uses the token; for example, token T gives
        ' COLLARS\MAKE\MakeBPTCollar.png, followed by the closure picture. Every other closure
        ' places MakeDressShirtCollar.png and SNG\SNGDressShirtCollar.png whatever the band style.
        Select Case modStructures.udtStyle.UClosure
            Case 7, 8
                'BP

                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBP" & sCollarStyle & "Collar.png"
                PlaceImageWithCaptionAbove(sImageName, "")

                modGuideSheets.InsertImageDivider()

                sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                PlaceImageWithCaptionAbove(sImageName, "")
            Case Else

                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeDressShirtCollar.png"
                PlaceImageWithCaptionAbove(sImageName, "")

                modGuideSheets.InsertImageDivider()

                sImageName = udtImagePath.GuideSheets & "COLLARS\SNG\" & "SNGDressShirtCollar.png"
                PlaceImageWithCaptionAbove(sImageName, "")
        End Select

    End Sub

    ''' <summary>
    ''' Writes the whole section for closure codes 7 and 8: title, back-closure note, one
    ''' style-specific list, staystitching, then a make picture and a BP-folder picture named from a
    ''' token. SewBindingCollar also hands off here when it sees those codes. A CollarStyle with no
    ''' case below gets a title and pictures but no steps.
    ''' </summary>
    Friend Sub SewBPCollars(ByRef sBodyText As String)

        ' PURPOSE:  Insert instructions for making collars that placket vertically and finish with a placket-like 
        '           fitch such as are used in dress shirts, off shoulder, cape, and dickes

        ' INPUT:    sBodyText

        ' OUTPUT:   sBodyText

        ' CALLS:    InsertStepTitle, InsertStepLabel, SetListCounter, AppendListItem, CreateNumberedList, 
        '           PlaceImageWithCaptionAbove, GetGSFrontClosureAbbr, InsertImageDivider, GetGSFNeckAbbr, 
        '           PlaceStaystitching, InsertNote, InsertBlankRow.

        ' ORIGINAL VERSION
        '*****************************************************************************************************

        sFNeck = modGSFunctions.GetGSFNeckAbbr()
        sFClosure = modGSFunctions.GetGSFrontClosureAbbr()

        ' Maps CollarStyle to the picture token: 1, 2 and 7 become Shirt, 36 becomes CutOnBand,
        ' and all others use the display name. The statement after this select overrides the token
        ' to BindingGathered when FNeckline is 37 and CollarStyle is 38, giving
        ' MakeBPBindingGatheredCollar.png and BP\BPBindingGatheredCollar.png.
        Select Case modStructures.udtStyle.CollarStyle
            Case 1, 2, 7 'dress shirt
                sCollarStyle = "Shirt"
            Case 36
                sCollarStyle = "CutOnBand"
            Case Else
                sCollarStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.CollarStyle)
        End Select


        'Change the sCollar style name on tightly gathered bindings
        If modStructures.udtStyle.FNeckline = 37 And modStructures.udtStyle.CollarStyle = 38 Then sCollarStyle = "BindingGathered"

        ' The title uses the display name, not the token, so the mapped Shirt, CutOnBand or
        ' BindingGathered never appears in the text.
        sStepTitle = modStructures.udtStyleText.CollarStyle & " Collar"

        giStepCounter = giStepCounter + 1
        modGuideSheets.InsertImageDivider()
        modGSHTML.InsertStepTitle(sStepTitle, sBodyText)

        ' Same note block and exempt ranges as in CollarGuideSheet; keep the three copies aligned.
        Select Case modStructures.udtStyle.BClosure
            Case 1, 2, 3, 4
                'close fronts
                Select Case modStructures.udtStyle.CollarStyle
                    Case 52 To 54, 58 To 61
                        'Cape,  Jabot and V tie necklines have overlap plackets that finish at the waistline
                    Case Else
                        modGSHTML.InsertNote(" This style has a " & modStructures.udtStyleText.BClosure & " closure. The collar has been drafted with an opening at center back and an overlap placket for buttons, snaps or hook and loop tape.  The placket can be trimmed off and the collar left open at the center back, if desired.  Finish the center back seam as desired.", sBodyText)
                        modGSHTML.InsertBlankRow(sBodyText)
                End Select
        End Select

        Select Case modStructures.udtStyle.CollarStyle
            ' A single seven-step list with no label. The binding is folded, stitched to the
            ' neckline and turned inside.
            Case 38
                'Binding
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Staystitch the neckline seam.", sBodyText)
                modGSHTML.AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
                modGSHTML.AppendListItem("Trim the seams, press open, and turn the binding right side out and press.", sBodyText)
                modGSHTML.AppendListItem("With RIGHT SIDES together, pin the neckline binding to the neckline and stitch.", sBodyText)
                modGSHTML.AppendListItem("Trim and grade the seam allowances clipping the curves, if necessary.", sBodyText)
                modGSHTML.AppendListItem("Turn the binding to the inside and press.", sBodyText)
                modGSHTML.AppendListItem("The binding can be slip stitched, blind stitched or top stitched, as desired.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)

            ' Styles 3, 5, 36 and 48 and the next case group write the same two labelled lists:
            ' seven prepare steps and four attach steps. They are separate blocks, so a wording
            ' change has to be made in both.
            Case 3, 5, 36, 48
                'Band Collars
                modGSHTML.InsertStepLabel("Prepare the Collar", sBodyText)
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                modGSHTML.AppendListItem("Apply interfacing to the WRONG side of one collar piece.", sBodyText)
                modGSHTML.AppendListItem("On the collar facing, turn up the bottom edge along the seam line and trim the seam.", sBodyText)
                modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar sections matching the marking symbols. ", sBodyText)
                modGSHTML.AppendListItem("Stitch around the collar leaving neck edge open.", sBodyText)
                modGSHTML.AppendListItem("Trim and clip the seam.", sBodyText)
                modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)
                modGSHTML.InsertStepLabel("Stitch Collar to Neck Seam", sBodyText)
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching the marking symbols and center front and center back seams. Clip the garment neck seam where needed.", sBodyText)
                modGSHTML.AppendListItem("Stitch the collar to the neck seam keeping the pressed edge free.", sBodyText)
                modGSHTML.AppendListItem("Trim and clip the seam allowances and press seam toward the collar.", sBodyText)
                modGSHTML.AppendListItem("Pin the pressed edge of the collar over the neck seam and top stitch close to the folded edge.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)

            Case 1, 2, 7, 30, 100
                'Band Collars
                modGSHTML.InsertStepLabel("Prepare the Collar", sBodyText)
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                modGSHTML.AppendListItem("Apply interfacing to the WRONG side of one collar piece.", sBodyText)
                modGSHTML.AppendListItem("On the collar facing, turn up the bottom edge along the seam line and trim the seam.", sBodyText)
                modGSHTML.AppendListItem("With RIGHT SIDES together, pin the collar sections matching the marking symbols. ", sBodyText)
                modGSHTML.AppendListItem("Stitch around the collar leaving neck edge open.", sBodyText)
                modGSHTML.AppendListItem("Trim and clip the seam.", sBodyText)
                modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)
                modGSHTML.InsertStepLabel("Stitch Collar to Neck Seam", sBodyText)
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching the marking symbols and center front and center back seams. Clip the garment neck seam where needed.", sBodyText)
                modGSHTML.AppendListItem("Stitch the collar to the neck seam keeping the pressed edge free.", sBodyText)
                modGSHTML.AppendListItem("Trim and clip the seam allowances and press seam toward the collar.", sBodyText)
                modGSHTML.AppendListItem("Pin the pressed edge of the collar over the neck seam and top stitch close to the folded edge.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)

            ' Like the ruffle list in CollarGuideSheet, but the pinning step names the collar's
            ' wrong side against the garment's right side.
            Case 12
                'Ruffle Collar
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                modGSHTML.AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
                modGSHTML.AppendListItem("Trim the seams, turn the collar right side out and press.", sBodyText)
                modGSHTML.AppendListItem("Baste two rows of gathering stitches along the neck seam of the collar.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                modGSHTML.AppendListItem("Pin the WRONG side of the collar to the RIGHT side of the garment along the neck seam, matching center fronts and center backs.", sBodyText)
                modGSHTML.AppendListItem("Pull up the gathering stitches to gather the collar evenly between each pinned section.", sBodyText)
                modGSHTML.AppendListItem("Clip the garment neck seam where needed.", sBodyText)
                modGSHTML.AppendListItem("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)

            ' The cut-apart step is always written here. Unlike CollarGuideSheet, this list does
            ' not split on closure.
            Case 22
                'Flounce
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                modGSHTML.AppendListItem("Cut the flounce apart along the marked cut line.", sBodyText)
                modGSHTML.AppendListItem("Finish the  short raw edges and the outside edge, as desired.", sBodyText)
                modGSHTML.AppendListItem("With the WRONG side of the flounce against the garment RIGHT SIDE, baste the flounce collar to the neck seam matching the center fronts and center backs.", sBodyText)
                modGSHTML.AppendListItem("Clip the seam allowances but DO NOT trim the seam allowances at this point.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)

            ' Presses one long edge under before folding, stitches on with that edge free, and
            ' then stitches the folded edge over the neckline seam. The collar therefore finishes
            ' the seam itself instead of being basted.
            Case 37
                'Lapel
                modGSHTML.InsertStepLabel("Prepare the Collar", sBodyText)
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Staystitch the neck seam.", sBodyText)
                modGSHTML.AppendListItem("Apply interfacing to the WRONG side of one half of the collar as shown.", sBodyText)
                modGSHTML.AppendListItem("Press one long edge to the inside WRONG sides together.", sBodyText)
                modGSHTML.AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise along the foldline.", sBodyText)
                modGSHTML.AppendListItem("Stitch the two short ends.", sBodyText)
                modGSHTML.AppendListItem("Trim the seam allowances and clip the corners diagonally.", sBodyText)
                modGSHTML.AppendListItem("Turn the collar right side out and press.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)
                modGSHTML.InsertStepLabel("Stitch Collar to Neck Seam", sBodyText)
                modGSHTML.SetListCounter(True, sColSpan, sBodyText)
                modGSHTML.AppendListItem("Pin the collar to the RIGHT side of the garment along the neck seam, matching the marking symbols. Clip the garment neck seam where needed.", sBodyText)
                modGSHTML.AppendListItem("Stitch the collar to the neck seam keeping the pressed edge free.", sBodyText)
                modGSHTML.AppendListItem("Trim and clip the seam allowances.", sBodyText)
                modGSHTML.AppendListItem("Stitch the collar folded edge over the neckline seam.", sBodyText)
                modGSHTML.CreateNumberedList(sBodyText)

        End Select

        ' The staystitching pair goes between the text and the collar pictures. Its trailing
        ' divider separates it from the make picture.
        PlaceStaystitching()

        ' Styles 1, 2 and 7 use a fixed make picture name, and all others build it from the token.
        ' For example, CollarStyle 36 gives MakeBPCutOnBandCollar.png and
        ' BP\BPCutOnBandCollar.png.
        Select Case modStructures.udtStyle.CollarStyle
            Case 1, 2, 7
                'DHS and Bettys

                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBPShirtCollar.png"
                PlaceImageWithCaptionAbove(sImageName, "")

                modGuideSheets.InsertImageDivider()

                sImageName = udtImagePath.GuideSheets & "COLLARS\BP\BP" & sCollarStyle & "Collar.png"
                PlaceImageWithCaptionAbove(sImageName, "")
            Case Else

                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBP" & sCollarStyle & "Collar.png"
                PlaceImageWithCaptionAbove(sImageName, "")

                modGuideSheets.InsertImageDivider()

                sImageName = udtImagePath.GuideSheets & "COLLARS\BP\BP" & sCollarStyle & "Collar.png"
                PlaceImageWithCaptionAbove(sImageName, "")
        End Select


    End Sub


    ''' <summary>
    ''' Writes a Neckline Binding section. Within this module it is called after CollarPics for
    ''' CollarStyle 47, and it hands off to SewBPCollars for closures 7 and 8. The text depends on
    ''' neckline, collar style and closure; the pictures depend on UStyle, closure and neckline.
    ''' </summary>
    Friend Sub SewBindingCollar(ByRef sBodyText As String)
        ' PURPOSE:  Insert instructions for making bound collars with binding that can be pressed with or wothout the collar, finished with 
        '           a single binding, or folded over to create trim along the hem of the collar.  

        ' INPUT:    sBodyText

        ' OUTPUT:   sBodyText

        ' CALLS:    InsertStepTitle, SetListCounter, AppendListItem, CreateNumberedList,
        '           PlaceImageWithCaptionAbove, InsertImageDivider, GetGSHistoricCollarFrontClosureAbbr,
        '           GetGSFrontClosureAbbr, GetGSFNeckAbbr, PlaceStaystitching, SewBPCollars.

        ' Version 5.0 - Complete rewrite.  This collar now only includes the binding and stitching the binding to the garment.  
        '               Staystitching and stitching the collar to the garment is now part of the collar style.
        ' Version 4.0 - Simplified Binding collars to clarify staystitching and stitching steps for collars. 

        If modStructures.udtStyle.UClosure = 8 Or modStructures.udtStyle.UClosure = 7 Then SewBPCollars(sBodyText) : Exit Sub

        ' The token is BindingGathered for FNeckline 37 and Binding otherwise. It feeds the make
        ' picture, and the closure picture for necklines other than 25 and 37.
        If modStructures.udtStyle.FNeckline = 37 Then
            sCollarStyle = "BindingGathered"
        Else
            sCollarStyle = "Binding"
        End If

        ' Garment type 14 takes its closure abbreviation from the historic-collar function, and
        ' every other type uses the general one. The result names the folder and prefix of the
        ' closure picture, including the early-exit pictures below.
        If modGlobals.giGarmentType = 14 Then
            sFClosure = modGSFunctions.GetGSHistoricCollarFrontClosureAbbr()
        Else
            sFClosure = modGSFunctions.GetGSFrontClosureAbbr()
        End If
        sFNeck = modGSFunctions.GetGSFNeckAbbr()

        ' The counter is incremented before the title is set here, but the increment still comes
        ' before the divider and title, as in the other routines. The title is fixed text, not the
        ' collar name.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Neckline Binding"
        modGuideSheets.InsertImageDivider()
        modGSHTML.InsertStepTitle(sStepTitle, sBodyText)

        modGSHTML.SetListCounter(True, sColSpan, sBodyText)
        ' Gathered necklines (37) never get a staystitch step here. Other necklines get one only
        ' when CollarStyle is 38 or 0, so a binding over another collar style starts directly with
        ' the joining steps.
        If modStructures.udtStyle.FNeckline = 37 Then
            'Gathered necklines get no staystitching step here
        Else
            If modStructures.udtStyle.CollarStyle = 38 Or modStructures.udtStyle.CollarStyle = 0 Then modGSHTML.AppendListItem("Staystitch the neckline seam.", sBodyText)
        End If

        'Some bindings have a tab opening the garment to finish the neckline.  These tab sections are folded closed, wrong sides together that the binding pressed leaving a seam allowance turned under.
        Select Case modStructures.udtStyle.UClosure
            ' Closures 0 and 5 join the binding into a ring and fold it wrong sides together, in
            ' three steps. Other closures fold it right sides together, stitch the ends and turn
            ' it, in two steps.
            Case 0, 5
                modGSHTML.AppendListItem("With RIGHT SIDES together, fold the collar in half and stitch the short ends together.", sBodyText)
                modGSHTML.AppendListItem("Trim the seams and press open.", sBodyText)
                modGSHTML.AppendListItem("With WRONG sides together, fold the neckline binding in half lengthwise matching the long raw edges and press.", sBodyText)
            Case Else
                modGSHTML.AppendListItem("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
                modGSHTML.AppendListItem("Trim the seams, press open, and turn the binding right side out and press.", sBodyText)
        End Select

        ' The attach step has three wordings. FNeckline 25 or 37, or the Gathered Partlet style,
        ' get the gathering sentence. CollarStyle 38 or 0 get a plain attach. Any other style gets
        ' an attach over the named collar, which embeds udtStyleText.CollarStyle.
        If modStructures.udtStyle.FNeckline = 25 Or modStructures.udtStyle.FNeckline = 37 Or modStructures.udtStyleText.UStyle = "Gathered Partlet" Then
            modGSHTML.AppendListItem("With RIGHT SIDES together, pin the neckline binding to the neckline pulling up the basting to gather and stitch.", sBodyText)
        Else
            If modStructures.udtStyle.CollarStyle = 38 Or modStructures.udtStyle.CollarStyle = 0 Then
                modGSHTML.AppendListItem("With RIGHT SIDES together, pin the neckline binding to the neckline and stitch.", sBodyText)
            Else
                'this is a binding collar (not a ruffle or standing collar) that is stitched over the collar
                modGSHTML.AppendListItem("With RIGHT SIDES together, pin the neckline binding to the neckline over the " & modStructures.udtStyleText.CollarStyle & " collar and stitch.", sBodyText)
            End If
        End If

        ' The last three steps are shared by every path, so a list has six to eight steps. For
        ' example, FNeckline 37 with UClosure 0 writes 0+3+1+3 = 7 steps, and FNeckline 25 with
        ' CollarStyle 47 and UClosure 1 writes 0+2+1+3 = 6.
        modGSHTML.AppendListItem("Trim and grade the seam allowances clipping the curves, if necessary.", sBodyText)
        modGSHTML.AppendListItem("Turn the binding to the inside and press.", sBodyText)
        modGSHTML.AppendListItem("The binding can be slip stitched, blind stitched or top stitched, as desired.", sBodyText)

        modGSHTML.CreateNumberedList(sBodyText)

        'Assume tightly gathered binding neck
        If modStructures.udtStyleText.UStyle = "Gathered Partlet" Or modStructures.udtStyleText.UStyle = "Raglan Chemise" Then
            'Create their own unique pictures

            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MAKEBindingGatheredCollar.png"
            ' The Gathered Partlet and Raglan Chemise styles get fixed gathered pictures and leave
            ' early. No staystitching pair and no neckline-specific picture is placed; the closure
            ' folder still comes from sFClosure.
            PlaceImageWithCaptionAbove(sImageName, "")

            modGuideSheets.InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "BindingFullGatheredCollar.png"
            PlaceImageWithCaptionAbove(sImageName, "")
            Exit Sub
        End If

        ' Staystitching is placed only on the normal path, between the text and the binding
        ' pictures.
        PlaceStaystitching()

        ' For example, CollarStyle 47, FNeckline 25 and UClosure 0 give the token Binding. The
        ' make picture is then COLLARS\MAKE\MakeNCBindingCollar.png, and the neck picture is
        ' COLLARS\A\ABindingGatheredCollar.png for closure abbreviation A.
        Select Case modStructures.udtStyle.UClosure
            Case 0, 5
                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
            Case Else
                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
        End Select
        PlaceImageWithCaptionAbove(sImageName, "")

        modGuideSheets.InsertImageDivider()

        ' Necklines 25 and 37 both take the BindingGathered neck picture. Any other neckline uses
        ' the token, which can only be Binding here because the token is BindingGathered only for
        ' neckline 37.
        Select Case modStructures.udtStyle.FNeckline
            Case 25
                sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "BindingGatheredCollar.png"
            Case 37
                sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "BindingGatheredCollar.png"
            Case Else
                sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
        End Select
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Places the pictures for CollarGuideSheet's own path: a collar-markings picture, the
    ''' staystitching pair, then construction pictures. These are chosen first by FNeckline 3, which
    ''' uses the VNeck names, and otherwise by CollarStyle. This routine recomputes sCollarStyle
    ''' with its own token map, replacing the value CollarGuideSheet set.
    ''' </summary>
    Friend Sub CollarPics(ByRef sBodyText As String)

        ' Receives:  sBodyText

        ' Returns:   sBodyText

        ' Uses fils for collar pictures from MAKE, NC, and client folders.  Also uses generic images for marking
        '       symbols and neckline staystitching.

        ' Calls: GetGSFrontClosureAbbr, GetGSFNeckAbbr, RemoveSpaces, PlaceImageWithCaptionAbove, InsertImageDivider,
        '       PlaceStaystitching, PlaceImagesTwoWithCaption.

        ' Created in Version 6.0

        sFClosure = modGSFunctions.GetGSFrontClosureAbbr()
        ' sFNeck is read only in the lapel staystitch path below. sFClosure feeds most closure
        ' pictures.
        sFNeck = modGSFunctions.GetGSFNeckAbbr()

        ' Several styles get fixed tokens that differ from their display names, for example 32
        ' becomes BowTie and 61 becomes FlatTies. For styles 1, 2, 7 and 21 the styling line
        ' decides between Scalloped and Shirt. Any other style falls back to the display name.
        Select Case modStructures.udtStyle.CollarStyle

            Case 1, 2, 7, 21 'Tailored, Peter Pan, Mandarin

                ' For example, CollarStyle 2 with the Scalloped line on FNeckline 3 gives
                ' MakeScallopedCollar.png and a closure picture ending in
                ' VNeckScallopedCollar.png.
                If modStructures.udtStyleText.CollarStyleLine = "Scalloped" Then
                    sCollarStyle = "Scalloped"
                Else
                    sCollarStyle = "Shirt"
                End If

            Case 36
                sCollarStyle = "StandFall"
            Case 32
                sCollarStyle = "BowTie"
            Case 58
                sCollarStyle = "FlatJabot"
            Case 61
                sCollarStyle = "FlatTies"
            Case 60
                sCollarStyle = "VeeTies"
            Case 59
                sCollarStyle = "VeeJabot"
            Case Else
                sCollarStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.CollarStyle)
        End Select


        ' Put up the collar markings
        sImageName = udtImagePath.GuideSheets & "GENERAL\CollarMarkings.png"
        ' The markings picture is placed for every CollarStyle, including those whose case below
        ' places nothing. It is the only picture here given a caption by this routine;
        ' PlaceStaystitching supplies Front and Back.
        PlaceImageWithCaptionAbove(sImageName, "Collar Markings")

        ' A divider separates the markings from the staystitching. None is added after
        ' PlaceStaystitching because it ends with its own divider.
        modGuideSheets.InsertImageDivider()

        ' Base neckline staystitching and facing lay plan 
        PlaceStaystitching()

        ' Collar construction
        Select Case modStructures.udtStyle.FNeckline
            ' Only FNeckline 3 uses the VNeck picture names, and every other front neckline goes
            ' to the per-style block. Styles not listed under this case, such as 10 or 52, place
            ' no construction picture on this neckline.
            Case 3
                ' Front V-Neckline - V-neck lay plan

                Select Case modStructures.udtStyle.CollarStyle

                    ' Places two pictures side by side: the make picture and a closure picture
                    ' with VNeck inserted before the token. For example, token Shirt and
                    ' abbreviation A give COLLARS\A\AVNeckShirtCollar.png.
                    Case 1, 2, 4, 6, 7, 8, 18, 19, 21, 36, 59, 60, 64, 65, 66, 67 'Tailored, Peter Pan, V Neckline, Zipped V Neckline, Mock turtleneck, Stand Fall

                        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "VNeck" & sCollarStyle & "Collar.png"

                        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

                    ' Ribbing puts the closure abbreviation inside the make picture name, as in
                    ' MakeAVNeckRibbing.png, and uses no Collar suffix in either name. The two
                    ' pictures are placed one at a time with a divider between them.
                    Case 29 'V Ribbing Collar

                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sFClosure & "VNeckRibbing.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "VNeckRibbing.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                    ' UClosure 0 or 5 adds the NC prefix to the make picture name. The neck
                    ' picture is the VNeck closure picture either way.
                    Case 12, 22 'Ruffle and Flounce Collar
                        Select Case modStructures.udtStyle.UClosure
                            Case 0, 5
                                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                            Case Else
                                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        End Select
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "VNeck" & sCollarStyle & "Collar.png"
                        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

                    ' The sailor inset pictures are fixed names in the NC folder, whatever the
                    ' closure. On other necklines style 20 places nothing.
                    Case 20

                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\SailorInsetCollar1.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\SailorInsetCollar2.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                End Select

            Case Else

                Select Case modStructures.udtStyle.CollarStyle

                    ' Styles 10 and 32 use the token for both pictures. Style 32 has the mapped
                    ' token BowTie, so it gives MakeBowTieCollar.png and
                    ' COLLARS\A\ABowTieCollar.png.
                    Case 10, 32 'Ties

                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                    ' The cape uses two fixed SNG pictures; the closure and token are not used.
                    Case 52

                        sImageName = udtImagePath.GuideSheets & "COLLARS\SNG\CapeCollar1.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\SNG\CapeCollar2.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                    Case 33 'Drape

                        sImageName = udtImagePath.GuideSheets & "COLLARS\SNG\DrapedCollar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                    Case 3 'Lapel collar

                        ' Closure code 3 switches this lapel to the BP folder pictures. Any other
                        ' closure places an extra staystitch picture, on top of the pair
                        ' PlaceStaystitching already placed, then the make and closure pictures
                        ' one at a time.
                        If modStructures.udtStyle.UClosure = 3 Then 'BP

                            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBP" & sCollarStyle & "Collar.png"
                            PlaceImageWithCaptionAbove(sImageName, "")

                            modGuideSheets.InsertImageDivider()

                            sImageName = udtImagePath.GuideSheets & "COLLARS\BP\BP" & sCollarStyle & "Collar.png"
                            PlaceImageWithCaptionAbove(sImageName, "")
                        Else

                            ' Built from sFClosure and sFNeck directly under
                            ' NECKLINES\Staystitching, not under the FRONT or BACK subfolders used
                            ' by PlaceStaystitching. For example, A and N give ANStaystitch.png.
                            sImageName = udtImagePath.GuideSheets & "NECKLINES\Staystitching\" & sFClosure & sFNeck & "Staystitch.png"
                            PlaceImageWithCaptionAbove(sImageName, "")

                            modGuideSheets.InsertImageDivider()

                            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                            PlaceImageWithCaptionAbove(sImageName, "")

                            modGuideSheets.InsertImageDivider()

                            sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                            PlaceImageWithCaptionAbove(sImageName, "")
                        End If
                    ' Matches the lapel case for closure 3. Otherwise it places the make and
                    ' closure pair side by side instead of one at a time.
                    Case 48 'Standing mandarin lapel

                        If modStructures.udtStyle.UClosure = 3 Then 'BP

                            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBP" & sCollarStyle & "Collar.png"
                            PlaceImageWithCaptionAbove(sImageName, "")

                            modGuideSheets.InsertImageDivider()

                            sImageName = udtImagePath.GuideSheets & "COLLARS\BP\BP" & sCollarStyle & "Collar.png"
                            PlaceImageWithCaptionAbove(sImageName, "")
                        Else
                            sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                            sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"

                            PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
                        End If
                    ' The general pair used by most styles. Styles with fixed tokens arrive here
                    ' with those tokens: 36 gives MakeStandFallCollar.png, 58 gives
                    ' MakeFlatJabotCollar.png and 61 gives MakeFlatTiesCollar.png.
                    Case 1, 2, 4, 5, 6, 7, 8, 13, 14, 16, 17, 21, 25, 30, 35, 36, 37, 58, 61, 63, 64, 65, 66, 67, 100

                        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"

                        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

                    ' Same NC prefix rule as the ruffle case above, but the neck picture has no
                    ' VNeck part.
                    Case 12, 15, 22

                        Select Case modStructures.udtStyle.UClosure
                            Case 0, 5
                                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                            Case Else
                                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        End Select

                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

                    ' Places one make picture and then three numbered NC pictures, Collar1 to
                    ' Collar3, each after a divider. The NC folder is used whatever the closure.
                    Case 11, 47 'Tab Collar, Henley

                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar1.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar2.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar3.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                    ' Uses the NC make prefix for closures 0 and 5 and the plain one otherwise.
                    ' The neck picture always comes from the closure folder.
                    Case 9, 29 'Lapel

                        Select Case modStructures.udtStyle.UClosure
                            Case 0, 5
                                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                            Case Else
                                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        End Select
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                    ' Always uses the NC make picture, plus an NC-folder picture whose name is
                    ' just the token followed by Collar.png, with no NC prefix.
                    Case 43

                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                    ' Places two numbered make pictures before the closure picture, with dividers
                    ' between all three.
                    Case 46

                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar1.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar2.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                    ' Uses fixed SideDrape picture names from the MAKE and NC folders, not the
                    ' token.
                    Case 54 'Coquille

                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeSideDrapeCollar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\SideDrapeCollar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                    ' The token pair is placed one picture at a time with a divider between, not
                    ' side by side.
                    Case 55, 56, 57 'Flat One Stud, One Stud, Self Tied

                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                        modGuideSheets.InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        PlaceImageWithCaptionAbove(sImageName, "")

                    ' The remaining cases have no statements, so these styles get only the
                    ' markings and staystitching pictures from this routine. Styles named nowhere
                    ' in this select get the same.
                    Case 18
                        'Shawl
                    Case 19
                        'Stand Fall
                    Case 20
                        'Sailor Collar
                    Case 23
                        'Graceful
                    Case 24
                        'Sweetheart
                    Case 26
                        'Boatneck
                    Case 27
                        'Neck Facing
                    Case 28
                        'Neck Binding
                    Case 31
                        'Cowl Neck
                    Case 34
                        'Convertible
                    Case 38
                        'Boatneck collar
                    Case 39
                        'French Calvary collar
                    Case 40
                        'Boatneck collar
                    Case 41
                        'Faux Wrap
                    Case 42
                        'Faux Wrap
                    Case 44
                        'Wide V
                    Case 45
                        'Lapel
                    Case 49
                        'V-vee
                    Case 50
                        'Button
                    Case 51
                        'Button
                    Case 53
                        'Hoody Collar
                    Case 59, 60
                        'VTie and Jabot collar
                    Case 62
                        'Off Shoulder collar
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Builds two staystitching picture names, front and back, and places them side by side with
    ''' Front and Back captions, followed by a divider. Each name is a folder chosen by closure,
    ''' plus an optional style prefix and a neckline token. The UStyle overrides run after the
    ''' neckline tokens are chosen, so they take precedence.
    ''' </summary>
    Friend Sub PlaceStaystitching()

        ' PURPOSE:  Place the various neckline staystitching pictures for a garment based on the front and back necklines.

        ' Receives:  Instructions in the udtStyle variable
        '            The style of the garment in each location.  In most situations, we only care that the collar has a facing
        '            or is a band.  This is determined by the format of the front neckline.

        ' Functionality
        '*****************************************************************************************************
        ' Place the staystitching and collar pattern pieces
        '*****************************************************************************************************

        Dim sFNeck As String = ""
        ' These locals shadow the module-level sFNeck and sBNeck, so nothing assigned here is
        ' visible to CollarPics or the other routines.
        Dim sBNeck As String = ""
        Dim sStyle As String = ""

        'Catch the necklines that have unusual staystitching requirements.  
        'The back also has some variations, but needs to determine if the collar is a band.
        Select Case modStructures.udtStyle.FNeckline


            ' A few front necklines get fixed tokens; every other neckline takes its token from
            ' GetGSFNeckAbbr.
            Case 24 'Pleated
                sFNeck = "Pleated"

            Case 25 'Shirred
                sFNeck = "Shirred"

            Case 16 'Vee
                sFNeck = "CurvedVee"

            Case 56 'Jewel
                sFNeck = "Jewel"

            ' The token for neckline 37 also depends on UStyle: Shift and Dolman Chemise get their
            ' own gathered tokens, and every other style gets ClassicGathered.
            Case 37 'Gathered
                ' Gathered necklines take on some style characteristics
                Select Case modStructures.udtStyleText.UStyle
                    Case "Shift"
                        sFNeck = "ShiftGathered"
                    Case "Dolman Chemise"
                        sFNeck = "DolmanGathered"
                    Case Else
                        sFNeck = "ClassicGathered"
                End Select

            Case Else

                sFNeck = modGSFunctions.GetGSFNeckAbbr

        End Select

        ' Back neckline tokens: 47 gives Jewel, 5 gives CurvedVee, and all others come from
        ' GetGSBNeckAbbr.
        Select Case modStructures.udtStyle.BNeckline

            Case 47
                sBNeck = "Jewel"

            Case 5
                sBNeck = "CurvedVee"

            Case Else
                sBNeck = modGSFunctions.GetGSBNeckAbbr
        End Select

        ' Back closure 4 replaces the back token with Overlap. This runs before the UStyle block,
        ' so Strapped, Sundress, Halter, Robe and the styles that clear tokens still override it;
        ' Halter with BClosure 4, for example, ends with Straight.
        If modStructures.udtStyle.BClosure = 4 Then
            sBNeck = "Overlap"
        End If


        ' Sets the file-name style prefix and may replace or clear the neckline tokens. A UStyle
        ' not listed leaves the prefix unset and keeps the tokens chosen above.
        Select Case modStructures.udtStyleText.UStyle

            Case "Sari Blouse Off Shoulder"
                sStyle = "OffShoulder"

            Case "Sari Blouse One Shoulder"
                sStyle = "OneShoulder"
                ' The one-shoulder sari clears both tokens, so its names carry only the fixed
                ' OneShoulder prefix. The off-shoulder sari keeps its neckline tokens.
                sFNeck = ""
                sBNeck = ""

            Case "Off Shoulder"
                sStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.UStyle)

            ' These two styles clear only the front token. Their prefix is removed after the front
            ' name is built, so the back name keeps its neckline token but drops the prefix.
            Case "Criss Cross", "Wrap Dress"
                sStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.UStyle)
                sFNeck = ""

            Case "Strapped"
                sStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.UStyle)
                sFNeck = "Scoop"
                sBNeck = "Scoop"

            Case "Sundress"
                sStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.UStyle)
                sBNeck = "Straight"


            Case "Halter"
                sStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.UStyle)
                sFNeck = "StraightVee"
                sBNeck = "Straight"

            ' Both tokens are cleared, so the front and back names for these styles carry only the
            ' style prefix.
            Case "Ballet", "Ballerina", "One Shoulder", "Shoulder Cut Out", "Tie Top"

                'The back has a bad construction line that is hidden by the sleeve styling line.  Our images are
                'z-reversed, so we have to change the usual edge to the image back.
                sStyle = modUtilties.RemoveSpaces(modStructures.udtStyleText.UStyle)
                sFNeck = ""
                sBNeck = ""

            ' Sets both tokens but no prefix.
            Case "Robe"

                sFNeck = "Robe"
                sBNeck = "Jewel"

        End Select

        ' These FNeckline codes always use the ZIP folder and prefix. Other necklines use NC only
        ' when UClosure is 0 or 5.
        Select Case modStructures.udtStyle.FNeckline

            Case 9, 10, 13, 18, 42, 43, 46, 47, 52, 55
                sImageName1 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\FRONT\ZIP\ZIP" & sStyle & sFNeck & "Staystitch.png"
            Case Else
                ' For example, FNeckline 24 with UClosure 5 and an unlisted UStyle gives
                ' NECKLINES\Staystitching\FRONT\NC\NCPleatedStaystitch.png. UClosure 1 gives
                ' FRONT\ZIP\ZIPPleatedStaystitch.png instead.
                Select Case modStructures.udtStyle.UClosure
                    Case 0, 5
                        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\FRONT\NC\NC" & sStyle & sFNeck & "Staystitch.png"
                    Case Else
                        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\FRONT\ZIP\ZIP" & sStyle & sFNeck & "Staystitch.png"
                End Select
        End Select

        ' Must stay after the front name is built and before the back name, so that only the back
        ' name loses the CrissCross or WrapDress prefix.
        If sStyle = "CrissCross" Or sStyle = "WrapDress" Then sStyle = ""

        ' These BNeckline codes always use ZIP. Other back necklines use NC only when BClosure is
        ' 0. The front test reads UClosure while this one reads BClosure, and code 5 is not
        ' treated as closed here.
        Select Case modStructures.udtStyle.BNeckline

            Case 7, 14, 22, 23, 24, 25, 27, 29, 30, 32, 35, 36, 40, 46
                sImageName2 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\BACK\ZIP\ZIP" & sStyle & sBNeck & "Staystitch.png"

            Case Else
                ' For example, BNeckline 47 with BClosure 0 and an unlisted UStyle gives
                ' BACK\NC\NCJewelStaystitch.png. With BClosure 4 the token becomes Overlap and the
                ' folder ZIP, giving BACK\ZIP\ZIPOverlapStaystitch.png.
                Select Case modStructures.udtStyle.BClosure
                    Case 0
                        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\BACK\NC\NC" & sStyle & sBNeck & "Staystitch.png"
                    Case Else
                        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\BACK\ZIP\ZIP" & sStyle & sBNeck & "Staystitch.png"
                End Select
        End Select

        ' The trailing divider is part of this routine's output. Callers place their next picture
        ' straight after calling it, without adding a divider of their own.
        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Front", "Back")
        modGuideSheets.InsertImageDivider()


    End Sub


End Module
