''' <summary>
''' Builds guide-sheet steps. Each Sew* sub follows one order: advance giStepCounter, add the
''' divider, add the title, build the numbered list, then place the image(s). Everything is appended
''' to the caller's sBodyText in that order. The module fields below are shared by every sub and
''' overwritten on each call.
''' </summary>
Module modZalvaNia

    ''' <summary>
    ''' Shared by most subs, but SewEnclosedWaistCasing declares its own local copy instead.
    ''' </summary>
    Dim sStepTitle As String = ""
    ''' <summary>
    ''' Holds the full path of the image about to be placed. Each sub overwrites it before calling
    ''' PlaceImageBelow. SewShirredNeckHalter sets it twice in a row, so after a call it holds the
    ''' last image path used.
    ''' </summary>
    Dim sImageName As String = ""
    ''' <summary>
    ''' Column span passed to every SetListCounter call in this module.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    Dim sImageName1 As String = ""
    Dim sImageName2 As String = ""
    Dim sImageName3 As String = ""
    Dim sStyle As String = ""
    Dim sClosure As String = ""

    ''' <summary>
    ''' sBodyText is ByRef, so each call appends onto the caller's guide-sheet text. Calling a sub
    ''' twice adds its step twice and advances giStepCounter twice.
    ''' </summary>
    Friend Sub SewAsymmetryDress(ByRef sBodyText As String)
        ' The counter is advanced before the title is inserted, as in every other step here.
        giStepCounter += 1
        sStepTitle = "Sew Asymmetry Dress"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        ' Opens the list. The AppendListItem calls that follow are numbered in call order, so
        ' their order is the sewing order. CreateNumberedList must come after the last item.
        SetListCounter(True, sColSpan, sBodyText)
        ' Items three and four say "as above" and rely on the binding method in items one and two.
        ' Moving the first two items would leave those references pointing at nothing, so the
        ' eight items have to stay in this order.
        AppendListItem("With the RIGHT side of the binding against the WRONG side of the neckline, stitch the side front and side back neckline bindings to the side panels.", sBodyText)
        AppendListItem("Trim the seam allowances and press the bindings to the outside of the garment and topstitch.", sBodyText)
        AppendListItem("Stitch binding to the front and back armholes as above stitching the binding together along the edge to create the shoulder ties.", sBodyText)
        AppendListItem("Stitch the binding as above along the neckline edges of the garment front and back.", sBodyText)
        AppendListItem("With the RIGHT side of the side panel against the WRONG side of the garment, top stitch the side panel to the garment front and back.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the front to the back along the shoulder seams and sideseams.", sBodyText)
        AppendListItem("Clean finish the armholes.", sBodyText)
        AppendListItem("Clean finish the hemline.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The illustration goes after the list, below the instructions.
        sImageName = udtImagePath.GuideSheets & "SHEATHS\AsymmetryDress.png"
        ' The folder and file name are appended straight onto udtImagePath.GuideSheets with no
        ' separator inserted. That value therefore has to end in a path separator for the combined
        ' path to name the file.
        PlaceImageBelow(sImageName, sBodyText)
    End Sub

    ''' <summary>
    ''' The printed title is "Sew Pareo Wrap Dress", while the sub and its image are named
    ''' ScarfWrapDress. Searching the output for the sub name will not find this step.
    ''' </summary>
    Friend Sub SewScarfWrapDress(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Pareo Wrap Dress"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        ' This item depends on how the pieces were cut, but it is always printed. The reader
        ' decides whether it applies.
        AppendListItem("If the patterns were not cut on the fold, stitch the center back seam with RIGHT sides together.", sBodyText)
        AppendListItem("Clean finish around the entire dress.", sBodyText)
        AppendListItem("Top stitch elastic along the center back/neckline and center back/waistline markings on the WRONG side of the fabric.", sBodyText)

        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SHEATHS\ScarfWrapDress.png"
        PlaceImageBelow(sImageName, sBodyText)
    End Sub

    Friend Sub SewShirredNeckHalter(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Shirred Neck Halter"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        ' Items one and two belong together. The reinforcement stitches have to exist before the
        ' sideseams are clipped to them, so the two calls cannot be swapped.
        AppendListItem("Stitch a row of reinforcement stitches along the sideseam for 1 inch (2.5 cm) on each side of the armhole markings on the dress front and back.", sBodyText)
        AppendListItem("Clip the sideseams at the armhole markings just to the reinforcement stitches.", sBodyText)
        AppendListItem("Fold bottom edge of the front and back neck facings up along the seamlines and press. Trim the seam allowances.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the front and back neck facings to the neckline seams of the dress and stitch along the seam lines.", sBodyText)
        AppendListItem("Trim the seam allowances and press the seam allowances up toward the neck facing.", sBodyText)
        AppendListItem("With the neckline facings opened out, clean finish the armholes above the marking and the neckline facing edges.", sBodyText)
        AppendListItem("Turn the neckline facings to the inside along the seam lines and press.", sBodyText)
        ' Leaving the facing sides unstitched in item eight is what creates the openings that item
        ' eleven threads the ribbon or cording through. Item eight must stay ahead of item eleven.
        AppendListItem("Stitch the neckline facings to the garment along the top and bottom edges only.  Do not stitch the sides of the neck facings.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the front to the back along the sideseams.", sBodyText)
        AppendListItem("Finish the seam allowances as desired and press.", sBodyText)
        AppendListItem("Insert purchased ribbon or cording through the openings in the front and back neck facings to create the ties.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Two illustrations, placed one under the other in this order.
        sImageName = udtImagePath.GuideSheets & "SHEATHS\ShirredNeckHalter1.png"
        PlaceImageBelow(sImageName, sBodyText)

        ' The field is reassigned only after the first PlaceImageBelow call has returned, so
        ' reusing it for the second image does not change the first.
        sImageName = udtImagePath.GuideSheets & "SHEATHS\ShirredNeckHalter2.png"
        PlaceImageBelow(sImageName, sBodyText)

    End Sub

    Friend Sub SewSlipNeckHalter(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Slip Neck Halter"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With the RIGHT side of the binding against the WRONG side of the neckline, stitch the front and back neckline bindings to the garment.", sBodyText)
        AppendListItem("Trim the seam allowances and press the bindings to the outside of the garment and topstitch.", sBodyText)
        ' "As above" points back to items one and two, so this item only makes sense after them.
        AppendListItem("Attach the front armhole bindings as above stitching the binding together along the edges to create the shoulder ties.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the front to the back at the sideseams.", sBodyText)
        AppendListItem("Clean finish the hem.", sBodyText)

        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SHEATHS\SlipNeckHalter.png"
        PlaceImageBelow(sImageName, sBodyText)

    End Sub

    ''' <summary>
    ''' The title is set before giStepCounter is advanced, the reverse of the earlier subs. No call
    ''' runs between the two lines, and InsertStepTitle comes after both, so their order does not
    ''' change the output.
    ''' </summary>
    Friend Sub SewRooTop(ByRef sBodyText As String)

        sStepTitle = "Sew Roo Top"
        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Clean finish top of pocket.", sBodyText)
        AppendListItem("Fold pocket up along the foldline and press.", sBodyText)
        AppendListItem("Stitch across the top of the pocket to secure.", sBodyText)
        AppendListItem("Pleat or gather the center, as desired.", sBodyText)

        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SHIRTS\RooTop.png"
        PlaceImageBelow(sImageName, sBodyText)

    End Sub


    ''' <summary>
    ''' udtStyle.StyleName is read twice, once to choose the list items and once to choose the
    ''' image. For example, "T1110-W" gives four items and EnclosedWaistCasing1.png. "D1107-C" gives
    ''' three items and EnclosedWaistCasing2.png. Any other name gives three items and no image, so
    ''' the step ends with its list.
    ''' </summary>
    Friend Sub SewEnclosedWaistCasing(ByRef sBodyText As String)

        ' This local shadows the module-level sStepTitle, so this sub leaves the shared field
        ' unchanged.
        Dim sStepTitle As String = ""

        sStepTitle = "Sew Waistline Casing"
        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' Only T1110-W and T1110-C get the buttonhole item. For them it becomes item 1 and the
        ' rest shift to 2–4. Every other style gets three items.
        Select Case udtStyle.StyleName
            Case "T1110-W", "T1110-C"
                AppendListItem("Stitch a buttonhole or apply a grommet at the center front in the center of the waist casing marking.", sBodyText)
        End Select

        AppendListItem("Pin and stitch bias binding along the waistline casing markings.", sBodyText)
        ' This entry is an option note rather than an action, yet it is numbered like the other
        ' items.
        AppendListItem("The casing can be applied to the inside or outside of the garment, as desired.", sBodyText)
        AppendListItem("Insert elastic or drawstring as desired.", sBodyText)

        CreateNumberedList(sBodyText)

        ' An image path is assigned here only for the D1107 and T1110 style names.
        sImageName = ""
        Select Case udtStyle.StyleName
            Case "D1107-W", "D1107-C"
                sImageName = udtImagePath.GuideSheets & "GENERAL\EnclosedWaistCasing2.png"

            Case "T1110-W", "T1110-C"
                sImageName = udtImagePath.GuideSheets & "GENERAL\EnclosedWaistCasing1.png"

        End Select

        ' The reset to an empty string above matters here. sImageName is a module field that still
        ' holds the previous sub's path, so without the reset a style with no matching case would
        ' place that old image again.
        If Not sImageName = "" Then PlaceImageBelow(sImageName, sBodyText)

    End Sub

    ''' <summary>
    ''' Eleven list items are built here, and this is the only sub in the module that calls
    ''' InsertStepLabel before opening its list.
    ''' </summary>
    Friend Sub SewShirredLegPants(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Shirred Leg Pants"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        ' Sub-label written between the step title and its list.
        InsertStepLabel("Stitch Pant Legs", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Clean finish the upper edge of the pockets.", sBodyText)
        ' Items four and eight both pull up the basting rows made in this item, so it has to come
        ' before either of them. Otherwise the gathering steps would refer to stitches not yet
        ' sewn.
        AppendListItem("Baste two rows of ease stitches along the side front seamlines between the markings.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        AppendListItem("With RIGHT sides together pin the side front to the side back along the sideseam matching the markings", sBodyText)
        ' The same text appears again before the center front seam, so each gathered seam gets its
        ' own gathering step.
        AppendListItem("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline. ", sBodyText)
        AppendListItem("Stitch along the sideseams.  Finish the sideseams as desired.", sBodyText)
        AppendListItem("With the WRONG side of the pocket against the RIGHT side of the side front/side back sections, pin the pocket to the side sections in the desired location and stitch along the bottom and sides to secure.", sBodyText)
        AppendListItem("With RIGHT sides together pin the side front to the center front along the center front seams matching the markings", sBodyText)
        AppendListItem("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline. ", sBodyText)
        AppendListItem("Stitch along the center front seams and finish as desired.", sBodyText)
        ' The center back seam has no gathering item, unlike the sideseam and center front seam.
        ' Items ten and eleven only pin and stitch it.
        AppendListItem("With RIGHT sides together pin the side back to the center back along the center back seams matching the markings", sBodyText)
        AppendListItem("Stitch along the center back seams and finish as desired.", sBodyText)

        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "PANTS\ShirredLeg.png"
        PlaceImageBelow(sImageName, sBodyText)

    End Sub

    ''' <summary>
    ''' Ten items are listed. The illustration comes from the PANTS folder under the file name
    ''' WrapPants.
    ''' </summary>
    Friend Sub SewWrapShorts(ByRef sBodyText As String)

        ' The printed step uses this string, not the sub name or the image file name.
        sStepTitle = "Running Shorts"
        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
        AppendListItem("Stitch the inseams from one hemline to the other hemline.", sBodyText)
        AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
        AppendListItem("Clean finish, serge, or apply decorative stitching to the front and back sideseams.", sBodyText)
        ' The lap in item five covers the sideseams finished in item four, so the finishing has to
        ' come first. Item six then bastes the lap at the waistline so it holds until the casing
        ' is joined in item nine.
        AppendListItem("With WRONG side to RIGHT side, lap the back sideseam over the front sideseam matching the circle and rectangle markings.", sBodyText)
        AppendListItem("Baste along the waistline to secure.", sBodyText)
        ' Items seven and eight close the casing into a tube on its own. Item nine then joins that
        ' finished tube to the pant waistline.
        AppendListItem("Stitch the center and sideseams of the waistline casing together to form a tube.", sBodyText)
        AppendListItem("Trim the seams.", sBodyText)
        AppendListItem("With RIGHT sides together, pin and stitch the casing to the pant waistline.", sBodyText)
        AppendListItem("Trim the seam and press up toward the casing.", sBodyText)

        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "PANTS\WrapPants.png"
        PlaceImageBelow(sImageName, sBodyText)

    End Sub

    Friend Sub SewCrossoverSkirt(ByRef sBodyText As String)

        sStepTitle = "Crossover"
        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' Items one and two lap and baste the fronts at the waistline. That way the sideseams
        ' stitched in item three catch both front layers.
        AppendListItem("Lap the right front over the left front matching center fronts.", sBodyText)
        AppendListItem("Baste along the waistline seam.", sBodyText)
        AppendListItem("With RIGHT sides together stitch the front to the back along the sideseams.", sBodyText)
        AppendListItem("Clean finish the raw edges of the hemline.", sBodyText)

        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SKIRTS\CrossoverSkirt.png"
        ' The path always includes a literal file name, so it is not empty. PlaceImageBelow runs
        ' on every call here, unlike the style-dependent check in SewEnclosedWaistCasing.
        If Not sImageName = "" Then PlaceImageBelow(sImageName, sBodyText)

    End Sub

    ''' <summary>
    ''' The first item assembles the curved panel sections into full front and back pieces, which
    ''' items two and three then join at the sideseams.
    ''' </summary>
    Friend Sub SewCurvedPanelSkirt(ByRef sBodyText As String)

        sStepTitle = "Curved Panel Skirt"
        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("To create the full front and back patterns, with right sides together, pin and stitch the curved panel sections together.", sBodyText)
        AppendListItem("With RIGHT sides together stitch the front to the back along the right sideseam.", sBodyText)
        ' The left seam is stitched only as far as the zipper marking, so that side stays open
        ' above it. None of the four items here closes the opening.
        AppendListItem("With RIGHT sides together stitch the front to the back along the left sideseam to the zipper marking.", sBodyText)
        AppendListItem("Clean finish the raw edges of the hemline.", sBodyText)

        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SKIRTS\CurvedPanelSkirt.png"
        ' As in SewCrossoverSkirt, the path is built from a literal file name, so the check passes
        ' and the image is placed on every call.
        If Not sImageName = "" Then PlaceImageBelow(sImageName, sBodyText)

    End Sub

End Module
