' Builds the sleeve-related steps of historic-costume sewing guide sheets. Each routine that
' writes a step raises giStepCounter, writes a title, and writes a numbered or bulleted list of
' instructions by passing sBodyText ByRef. It then places one or more illustrations whose paths
' start from udtImagePath.GuideSheets. The instructions and pictures are chosen from the numeric
' codes in udtStyle (sleeve style, cuff, seam, hemline sweep) and the text fields in udtStyleText
' (style name, sleeve style, hem shape). HistoricSleeveGuideSheet and
' HistoricChemiseSleeveGuideSheet may first write a separate sleeve-opening step;
' HistoricSleeveGuideSheet also splices in items from HistoricSewSleeveUnderarmSeam and ends with
' one of the two picture routines. Every list is opened with a list-counter call and closed with a
' create call in that order, and the module-level strings are overwritten by each routine before
' use.
Option Explicit On

Module modGSHistoricSleeves
    ''' <summary>
    ''' Title of the step being built; each step routine assigns it just before passing it to
    ''' InsertStepTitle, so any earlier value is never read.
    ''' </summary>
    Private sStepTitle As String = ""
    ''' <summary>
    ''' Path of a single illustration; reassigned before every PlaceImageWithCaptionAbove call,
    ''' often more than once in a routine when several pictures follow each other.
    ''' </summary>
    Private sImageName As String = ""
    ''' <summary>
    ''' sImageName1 and sImageName2 are the first and second paths handed to
    ''' PlaceImagesTwoWithCaption; the picture routines set sImageName1 first and pick sImageName2
    ''' in later branches, so both must be assigned on every path that reaches the pair call.
    ''' </summary>
    Private sImageName1 As String = ""
    Private sImageName2 As String = ""
    ''' <summary>
    ''' Column span passed as text to every SetListCounter and SetBulletListCounter call in this
    ''' module, so all lists here share the same value; being ReadOnly it cannot change at run time.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Module-level sleeve name; HistoricPinnedOnSleevesSeams declares a local of the same name,
    ''' which hides this field inside that routine.
    ''' </summary>
    Private sSleeve As String = ""
    ''' <summary>
    ''' Style name used to build picture file names; HistoricPinnedOnSleevesSeams and
    ''' HistoricChemiseSleeveGuideSheet overwrite it, while HistoricSewSleeveGusset declares its own
    ''' local sStyle and leaves this field as it was.
    ''' </summary>
    Private sStyle As String = ""
    ''' <summary>
    ''' Main sleeve step for set-in and gathered historic sleeves. Preliminary steps (markings,
    ''' clean-finished opening) are written before the counter is raised for "Sew Sleeves", so they
    ''' take lower step numbers. The instruction list is chosen first by style name and then by the
    ''' numeric SleeveStyle, but the closing picture routine is chosen by SleeveStyle alone. A style
    ''' name can therefore get its own text and still go through either picture path.
    ''' </summary>
    Friend Sub HistoricSleeveGuideSheet(ByRef sBodyText As String)
        ' Markings are written only when gbShirtSleeve is False; shirt sleeves go straight to the
        ' cuff check.
        If gbShirtSleeve = False Then
            SleeveMarkings(sBodyText)
        End If

        ' SleeveCuff 1 needs the hem opening clean-finished before the sleeve is assembled, so
        ' that step is written first and takes its own step number; any other cuff value adds
        ' nothing here.
        Select Case udtStyle.SleeveCuff
            Case 1
                HistoricCleanFinishSleeveOpening(sBodyText)
        End Select

        ' Raised before the divider and title, the same order every step routine in this module
        ' uses; the helper steps above have already raised it for themselves.
        giStepCounter += 1
        sStepTitle = "Sew Sleeves"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' Surcote 3 gets an extra labelled cap-sleeve list, then a second label "Sew Sleeve"; the
        ' main list opened below then sits under that label. Other style names add nothing at this
        ' point.
        Select Case udtStyleText.UStyle
            Case "Surcote 3"
                InsertStepLabel("Sew Cap Sleeve", sBodyText)
                ' This inner list is closed by the CreateNumberedList below before the main list
                ' is opened, so the cap-sleeve items form their own numbered list. The sleeve is
                ' only basted, and trimming waits until the long sleeve is in.
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, stitch sleeve facings to sleeve along the bottom edge.", sBodyText)
                AppendListItem("Trim and clip the seam.", sBodyText)
                AppendListItem("Open the facing out and, with RIGHT sides together, match, pin, stitch, and trim the the underarm seams.", sBodyText)
                AppendListItem("Apply any desired seam finish and press the underarm seam.", sBodyText)
                AppendListItem("Turn the facing to the inside matching the facing sleeve cap with the fashion fabric sleeve cap.", sBodyText)
                AppendListItem("Baste the sleeve to the armhole as indicated below prior to inserting the long sleeve.  DO NOT trim armhole seam until long sleeve has been inserted.", sBodyText)
                CreateNumberedList(sBodyText)
                InsertStepLabel("Sew Sleeve", sBodyText)
        End Select
        ' Opens the main list. Every branch below only appends items, and the list is closed once
        ' after the Select, so the items that HistoricSewSleeveUnderarmSeam appends land inside
        ' this same numbered list.
        SetListCounter(True, sColSpan, sBodyText)
        ' The style name is checked before the numeric sleeve style. "17th Early Gown 1" always
        ' gets the vertical-seam text followed by the gathered-cap text, whatever SleeveStyle
        ' holds.
        Select Case udtStyleText.UStyle
            Case "17th Early Gown 1"
                AppendListItem("With RIGHT sides together, stitch sleeve back to sleeve front along the vertical seam.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam.", sBodyText)
                AppendListItem("Baste two rows of ease stitches between the front and back armhole markings (filled rectangle and filled circle).  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                ' Underarm items are spliced in after the ease basting and before insertion, so
                ' the sleeve is already a closed tube when it is pinned into the armhole.
                HistoricSewSleeveUnderarmSeam(sBodyText)
                AppendListItem("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the front rectangle and back circle markings to the corresponding front and back armhole markings. Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
                AppendListItem("Stitch the sleeve into the armhole holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
                AppendListItem("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
                AppendListItem("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
            Case Else
                ' Numeric sleeve styles 8, 14, 18 and 35 share the gathered-cap text. The same
                ' four codes select HistoricGatheredSleevePics at the end, so text and pictures
                ' agree for them.
                Select Case udtStyle.SleeveStyle
                    Case 8, 14, 18, 35
                        AppendListItem("Baste two rows of ease stitches between the front and back armhole markings (filled rectangle and filled circle).  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                        HistoricSewSleeveUnderarmSeam(sBodyText)
                        AppendListItem("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the front rectangle and back circle markings to the corresponding front and back armhole markings. Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
                        AppendListItem("Stitch the sleeve into the armhole holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
                        AppendListItem("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
                        AppendListItem("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
                    ' Style 25 is folded along a foldline and only basted in, with a note that
                    ' gathering is optional; this branch does not call
                    ' HistoricSewSleeveUnderarmSeam, so no underarm items appear for it.
                    Case 25
                        AppendListItem("Fold sleeve WRONG sides together along foldline, matching sleeve cap center marks and press.", sBodyText)
                        AppendListItem("Baste two rows of ease stitches between the front and back armhole markings (filled rectangle and filled circle).  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                        AppendListItem("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the front rectangle and back circle markings to the corresponding front and back armhole markings. Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
                        AppendListItem("<strong>NOTE:  </strong>  This sleeve can also be sewn in without gathers, if desired.", sBodyText)
                        AppendListItem("Baste the sleeve into the armhole holding the fabric on both sides of the needle to catch the gathers properly, if gathering the sleeve seam.", sBodyText)
                    ' Style 12 is pinned seamline to seamline without ease stitches and is hemmed
                    ' within this list; like style 25 it gets no underarm seam items.
                    Case 12
                        AppendListItem("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the sleeve seam line with the armhole seamline.  Check the sleeve cap to be certain no puckers have formed.", sBodyText)
                        AppendListItem("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
                        AppendListItem("Trim the seam close to the stitching line.", sBodyText)
                        AppendListItem("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
                        AppendListItem("Hem the sleeve as desired.", sBodyText)
                    ' Every other numeric style gets eased (not gathered) cap text pinned at the
                    ' small-circle ease markings. "19th Late Gown" first adds an overarm seam
                    ' because its sleeve has front and back sections.
                    Case Else
                        Select Case udtStyleText.UStyle
                            Case "19th Late Gown"
                                AppendListItem("With RIGHT sides together, stitch the front and back sleeves sections together along the overarm seam.", sBodyText)
                                AppendListItem("Finish the seam allowances as desired.", sBodyText)
                        End Select
                        AppendListItem("Baste two rows of ease stitches between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                        HistoricSewSleeveUnderarmSeam(sBodyText)
                        AppendListItem("With RIGHT sides together, insert the sleeve into the armhole.   Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pin the sleeve to the bodice at the ease markings.  Do not pin the front rectangle and back circle markings as they are part of the sleeve cap ease.   Pull up the machine basting threads and ease the sleeve evenly, pinning as you go. Check the sleeve cap to be certain no puckers have formed.", sBodyText)
                        AppendListItem("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
                        AppendListItem("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
                        AppendListItem("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
                End Select
        End Select
        ' Closes the main list before any picture is placed.
        CreateNumberedList(sBodyText)
        ' Pictures are chosen by SleeveStyle only. Worked case: style name "17th Early Gown 1"
        ' with SleeveStyle 14 goes to HistoricGatheredSleevePics and shows
        ' 17thEarlyGown1Sleeve.png. With SleeveStyle 7 it goes to HistoricSetInSleevePics, whose
        ' fallback chain shows 17thEarlyGownSleeve.png paired with SleeveEase.png, followed by
        ' SleeveCapSetIn.png.
        Select Case udtStyle.SleeveStyle
            Case 8, 14, 18, 35
                HistoricGatheredSleevePics(sBodyText)
            Case Else
                HistoricSetInSleevePics(sBodyText)
        End Select

    End Sub
    ''' <summary>
    ''' Gathered mantua sleeve step. It has the same optional cuff-1 opening step as the main guide
    ''' sheet, then one fixed list. The list bastes both top and bottom edges and writes a plain
    ''' underarm seam inline rather than through HistoricSewSleeveUnderarmSeam, so SleeveSeam and
    ''' SleeveCuff never change its text.
    ''' </summary>
    Friend Sub HistoricSewGatheredMantuaSleeve(ByRef sBodyText As String)
        Select Case udtStyle.SleeveCuff
            Case 1
                HistoricCleanFinishSleeveOpening(sBodyText)
        End Select

        giStepCounter += 1
        sStepTitle = "Sew Sleeves"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Baste two rows of ease stitches along the top and bottom of the sleeve as shown.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the underarm seams.", sBodyText)
        AppendListItem("Finish the seam allowances as desired.", sBodyText)
        AppendListItem("With RIGHT sides together, insert the sleeve into the armhole.  Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
        AppendListItem("Stitch the sleeve into the armhole holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
        AppendListItem("Trim the seam close to the stitching line below the circle markings.", sBodyText)
        AppendListItem("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
        CreateNumberedList(sBodyText)
        ' Two pictures separated by a divider; the second is the same gathered-cap picture that
        ' HistoricGatheredSleevePics ends with.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\GatheredMantuaSleeve.png"
        PlaceImageWithCaptionAbove(sImageName)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapGathered.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
    ''' <summary>
    ''' Armhole binding step. Only the first item depends on the style name: "16th Empire Gown"
    ''' staystitches fashion fabric and lining together, and every other style gets a plain
    ''' staystitch line. The remaining items and the single picture are the same for all styles.
    ''' </summary>
    Friend Sub HistoricBoundArmholes(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Armhole Binding"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "16th Empire Gown"
                AppendListItem("Match the raw edges of the fashion fabric and lining around the armhole and staystitch the armhole seam through the fashion fabric and lining.", sBodyText)
            Case Else
                AppendListItem("Staystitch the armhole seam.", sBodyText)
        End Select
        AppendListItem("With RIGHT sides together, fold the armhole facing in half matching the short ends and stitch the short ends.", sBodyText)
        AppendListItem("Trim the seam allowances and press.", sBodyText)
        AppendListItem("With WRONG sides together, fold the armhole facing in half lengthwise matching the long raw edges and press.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the armhole facing to the armhole matching the facing seam to the garment sideseam.", sBodyText)
        AppendListItem("Stitch the facing to the armhole.", sBodyText)
        AppendListItem("Trim and grade the seam allowances clipping the curves, if necessary.", sBodyText)
        AppendListItem("Turn the armhole facing to the inside and stitch in place.  The facing can be slip stitched, blind stitched or top stitches, as desired.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\BoundArmholes.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
    ''' <summary>
    ''' Appends underarm-seam items to a list the caller has already opened. It never opens or
    ''' closes a list or raises the step counter, so it must be called between SetListCounter and
    ''' CreateNumberedList. SleeveSeam is tested first, and SleeveCuff only when SleeveSeam is not
    ''' 4, 5 or 6. For example, SleeveSeam 5 with SleeveCuff 3 yields the elbow-dart items and no
    ''' "through the cuff" item.
    ''' </summary>
    Friend Sub HistoricSewSleeveUnderarmSeam(ByRef sBodyText As String)
        ' Seam 5 adds an elbow dart before the seam (four items), seam 4 a wrist dart with its own
        ' finishing (five items), and seam 6 no dart but a pivot at the elbow (three items).
        Select Case udtStyle.SleeveSeam
            Case 5
                AppendListItem("Fold and stitch the elbow dart and press down.", sBodyText)
                AppendListItem("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
                AppendListItem("Stitch the underarm seam along the seam line.", sBodyText)
                AppendListItem("Apply desired seam finish and press the underarm seam flat.", sBodyText)
            Case 4
                AppendListItem("Fold and stitch the wrist dart along the seam line.", sBodyText)
                AppendListItem("Apply desired seam finish and press dart seam towards back underarm.", sBodyText)
                AppendListItem("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
                AppendListItem("Stitch the underarm seam along the seam line.", sBodyText)
                AppendListItem("Apply desired seam finish and press the underarm seam flat.", sBodyText)
            Case 6
                AppendListItem("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
                AppendListItem("Stitch the underarm seam along the seam line pivoting at the elbow point.", sBodyText)
                AppendListItem("Apply desired seam finish and press the underarm seam flat.", sBodyText)
            Case Else
                ' With no shaped seam the cuff decides. Cuff 20 stitches through an opened hem
                ' facing and presses it back, and cuff 3 stitches down through an attached cuff
                ' and turns its facing in. Any other cuff gives the three basic items.
                Select Case udtStyle.SleeveCuff
                    Case 20
                        AppendListItem("Open out the sleeve hem facing and with RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines and the facing seam lines.", sBodyText)
                        AppendListItem("Stitch the underarm seam along the seam line down through the facing.", sBodyText)
                        AppendListItem("Apply desired seam finish and press the underarm seam flat.", sBodyText)
                        AppendListItem("Press the hem facing back in place.  The facing can be slip stitched, blind stitched or top stitched, as desired.", sBodyText)
                    Case 3
                        AppendListItem("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
                        AppendListItem("Stitch the underarm seam along the seam line down through the cuff.", sBodyText)
                        AppendListItem("Apply desired seam finish and press the underarm seam flat.", sBodyText)
                        AppendListItem("Turn the cuff facing to the inside and stitch the folded edge to the seam line.", sBodyText)
                    Case Else
                        AppendListItem("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
                        AppendListItem("Stitch the underarm seam along the seam line.", sBodyText)
                        AppendListItem("Apply desired seam finish and press the underarm seam flat.", sBodyText)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Cuff step. SleeveCuff 21 is handed to BoundSleeveHem, and the routine returns before raising
    ''' the counter, so no "Sleeve Cuff" step is written here for it. For other cuffs a note comes
    ''' first, gathered hems get leading items, and each known cuff code adds its own assembly
    ''' items. A cuff code outside 1, 3, 5, 11, 16 and 22 leaves the list holding only the
    ''' gathered-hem items, or none, before it is closed and SleeveCuffPics runs.
    ''' </summary>
    Friend Sub HistoricSewSleeveCuffs(ByRef sBodyText As String)
        Select Case udtStyle.SleeveCuff
            Case 21
                BoundSleeveHem(sBodyText)
                ' Leaving here keeps the generic title, note and list below from being added on
                ' top of the bound hem.
                Exit Sub
        End Select
        ' Raised only after the cuff-21 exit, so that cuff does not use up a step number in this
        ' routine.
        giStepCounter += 1
        sStepTitle = "Sleeve Cuff"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' The note is written before the list is opened, so it sits outside the numbered items.
        InsertNote("If using fur, review the section in the Handbook on cutting and sewing fur.  Prepare the cuffs as directed in the Handbook.", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' Hem shape is text ("Gathered"), separate from the numeric cuff. It adds three leading
        ' items, and inside cuffs 3, 1, 11/22 and 5 it adds one "pull up machine basting" item
        ' just after the sleeve is pinned to the cuff. Cuff 16 gathers the cuff itself and does
        ' not check the hem shape.
        Select Case udtStyleText.SleeveHemShape
            Case "Gathered"
                AppendListItem("<strong>NOTE:  </strong>  The sleeve hem can be gathered or pleated to the cuff, as desired.", sBodyText)
                AppendListItem("To gather the sleeve hem to the cuff, stitch two of basting stitches along the sleeve hem seamline.", sBodyText)
                AppendListItem("Omit the basting stitches if you plan to pleat the sleeve hem.", sBodyText)
        End Select
        Select Case udtStyle.SleeveCuff
            Case 3
                AppendListItem("Apply interfacing to the WRONG side of the cuff facing as shown. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.  OMIT this step if using fur.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the cuff to the cuff facing along one long seamline.", sBodyText)
                AppendListItem("Trim and press the seam allowances open.", sBodyText)
                AppendListItem("Clean finish one long side.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the cuff to the sleeve along the sleeve hemline seam.", sBodyText)
                Select Case udtStyleText.SleeveHemShape
                    Case "Gathered"
                        AppendListItem("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                End Select
                AppendListItem("Stitch the cuff in place.", sBodyText)
                AppendListItem("Apply desired seam finish and press both seam allowances toward cuff.", sBodyText)
            ' Cuff 1 matches the button overlap to the back edge of the sleeve opening. The guide
            ' sheet routines write that opening through HistoricCleanFinishSleeveOpening for this
            ' same cuff code.
            Case 1
                AppendListItem("Apply interfacing to the WRONG side of the cuff facing as shown. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.  OMIT this step if using fur.", sBodyText)
                AppendListItem("Press under seam allowance on one sleeve edge of the cuff facing and trim to 1/4 inch.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch facing to cuff, leaving the sleeve edge open.", sBodyText)
                AppendListItem("Trim the seam allowances, clip any curves or corners, and mitre the points.", sBodyText)
                AppendListItem("Turn the cuff right side out and press.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the cuff to the sleeve making certain to keep the fold of the cuff facing separated.", sBodyText)
                AppendListItem("The button overlap marking should be matched to the back edge of the sleeve opening (edge closest to back underarm seam).", sBodyText)
                Select Case udtStyleText.SleeveHemShape
                    Case "Gathered"
                        AppendListItem("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                End Select
                AppendListItem("Stitch the cuff in place.", sBodyText)
                AppendListItem("Trim the seam allowances and press both toward cuff.", sBodyText)
                AppendListItem("Slip stitch pressed edge of cuff facing over seam and press.", sBodyText)
            ' Codes 11 and 22 share a turn-back cuff: it is sewn with its RIGHT side to the
            ' sleeve's WRONG side and then folded outward along the seam.
            Case 11, 22
                AppendListItem("Apply interfacing to the WRONG side of the cuff facing. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
                AppendListItem("With RIGHT sides together, fold the cuff in half matching the short ends and stitch.  Repeat for the cuff facing opening out the folded edge.", sBodyText)
                AppendListItem("With RIGHT sides together, match cuff facing to cuff and stitch along the longer outside edge.", sBodyText)
                AppendListItem("Trim the seam allowances and clip the curves.", sBodyText)
                AppendListItem("Turn the cuff right side out and press.", sBodyText)
                AppendListItem("With cuff RIGHT side to sleeve WRONG side, pin the sleeve to cuff.", sBodyText)
                Select Case udtStyleText.SleeveHemShape
                    Case "Gathered"
                        AppendListItem("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                End Select
                AppendListItem("Stitch the cuff in place.", sBodyText)
                AppendListItem("Trim the seam allowances and finish as desired.", sBodyText)
                AppendListItem("Fold the cuff to the outside of the sleeve along the seam line.  Press and tack in place.", sBodyText)
            Case 5
                AppendListItem("Clean finish or hem the outside edge as desired.  This cuff can be lined, if desired.  Instructions for lining are not shown.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the sleeve to cuff.", sBodyText)
                Select Case udtStyleText.SleeveHemShape
                    Case "Gathered"
                        AppendListItem("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                End Select
                AppendListItem("Pin the cuff to the sleeve and stitch in place.", sBodyText)
                AppendListItem("Trim the seam allowances and press both toward cuff.", sBodyText)
                AppendListItem("Apply desired seam finish and press.", sBodyText)
            ' Cuff 16 is a ruffle made from a folded loop that is gathered with its own ease
            ' stitches, with its seam matched to the sleeve underarm seam.
            Case 16
                AppendListItem("With RIGHT sides together, fold the cuff in half matching the short ends and stitch.", sBodyText)
                AppendListItem("Apply desired seam finish and press.", sBodyText)
                AppendListItem("Open out the cuff and, with WRONG sides together, fold the cuff in half lengthwise matching the long edges and press.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the seam line.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the cuff to the sleeve matching the sleeve underarm seam to the ruffle seam.", sBodyText)
                AppendListItem("Pull the basting stitches to gather the cuff, pin in place and stitch.", sBodyText)
                AppendListItem("Apply desired seam finish and press the seam allowances toward the sleeve.", sBodyText)
        End Select
        ' The list is closed before SleeveCuffPics places the cuff pictures, matching the
        ' text-then-picture order used throughout the module.
        CreateNumberedList(sBodyText)
        SleeveCuffPics(sBodyText)
    End Sub
    ''' <summary>
    ''' Places set-in sleeve pictures chosen from SleeveStyle, SleeveCuff, SleeveSeam and the
    ''' style-name and sleeve-style text. It writes no list and does not raise the step counter, so
    ''' its pictures belong to the step its caller has just written. Every path shows
    ''' SleeveCapSetIn.png, either alone after a divider or as the second picture of a pair.
    ''' </summary>
    Friend Sub HistoricSetInSleevePics(ByRef sBodyText As String)
        ' Surcote 3 gets its full cap-sleeve picture first, ahead of whatever the sleeve style
        ' selects below.
        Select Case udtStyleText.UStyle
            Case "Surcote 3"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\FullCapSleeves.png"
                PlaceImageWithCaptionAbove(sImageName)
                InsertImageDivider()
        End Select
        Select Case udtStyle.SleeveStyle
            Case 5  'Mock Two Piece
                ' Mock two-piece with a hem facing (cuff 20) shows the kirtle hem facing first,
                ' then the mock two-piece ease and cap pair; other cuffs show the mock two-piece
                ' sleeve and the cap picture singly.
                Select Case udtStyle.SleeveCuff
                    Case 20
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemFacingKirtle.png"
                        PlaceImageWithCaptionAbove(sImageName)
                        InsertImageDivider()
                        sImageName1 = udtImagePath.GuideSheets & "SLEEVES\SleeveEaseMockTwoPc.png"
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                        PlaceImagesTwoWithCaption(sImageName1, sImageName2)
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\MockTwoPcSleeves.png"
                        PlaceImageWithCaptionAbove(sImageName)
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                        PlaceImageWithCaptionAbove(sImageName)
                End Select
            Case 3
                sImageName1 = udtImagePath.GuideSheets & "SLEEVES\SleeveEaseMockTwoPc.png"
                sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                PlaceImagesTwoWithCaption(sImageName1, sImageName2)
            ' Style 46 shows the shaped sleeve picture and then the cap set-in picture, one above
            ' the other.
            Case 46
                Select Case udtStyle.SleeveStyle
                    Case 46
                        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\ShapedSleeves.png"
                        PlaceImageWithCaptionAbove(sImageName)
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                        PlaceImageWithCaptionAbove(sImageName)
                End Select
            ' All other styles pair SleeveEase.png with a second picture chosen below. Every
            ' branch except style 9 assigns sImageName2, and style 9 returns early, so the pair
            ' call never uses a path left over from an earlier routine.
            Case Else
                sImageName1 = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
                Select Case udtStyle.SleeveStyle
                    Case 4  '  Two Piece
                        sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\15thHouppelandeSleeves.png"
                    Case 9  ' One Piece
                        ' Style 9 places the ease and cap pictures one above the other rather than
                        ' as a pair, then returns so the shared pair-and-cap sequence at the end
                        ' is skipped.
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
                        PlaceImageWithCaptionAbove(sImageName)
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                        PlaceImageWithCaptionAbove(sImageName)
                        Exit Sub
                    Case 6  '  Tapered no cuff
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamTaperedNoCuff.png"
                    Case 25 '  Petite Ruffle
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\RuffleSleeves.png"
                    Case 12 '  Circle sleeve
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveCapCircle.png"
                    Case Else
                        ' Remaining numeric styles fall back through a chain: named style first,
                        ' then SleeveSeam 6, then cuff 20, then the sleeve-style text. Example:
                        ' style name "16th Empire Gown", SleeveStyle 7, SleeveSeam 2 and
                        ' SleeveCuff 20 give SleeveHemFacing.png. The same settings with
                        ' SleeveCuff 0 and sleeve-style text "Period Sleeve" give
                        ' KirtleSleeves.png.
                        Select Case udtStyleText.UStyle
                            Case "17th Early Gown 1"
                                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\17thEarlyGownSleeve.png"
                            Case "15th Late Gown"
                                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\15thLateGownSleeves.png"
                            Case "Surcote 3"
                                sImageName2 = udtImagePath.GuideSheets & "SLEEVES\CapSleeves.png"
                            Case Else
                                If udtStyle.SleeveSeam = 6 Then
                                    sImageName2 = udtImagePath.GuideSheets & "SLEEVES\FlaredSleeveSeam.png"
                                Else
                                    Select Case udtStyle.SleeveCuff
                                        Case 20
                                            sImageName2 = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemFacing.png"
                                        Case Else
                                            ' This is the text sleeve-style field, not the numeric
                                            ' udtStyle.SleeveStyle tested above.
                                            Select Case udtStyleText.SleeveStyle
                                                Case "Period Sleeve"
                                                    sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\KirtleSleeves.png"
                                                Case Else
                                                    sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamTapered.png"
                                            End Select
                                    End Select
                                End If
                        End Select

                End Select
                ' The pair goes first, then a divider and the cap set-in picture complete the
                ' sequence.
                PlaceImagesTwoWithCaption(sImageName1, sImageName2)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                PlaceImageWithCaptionAbove(sImageName)
        End Select
    End Sub
    ''' <summary>
    ''' Pictures for gathered sleeves; HistoricSleeveGuideSheet calls it for SleeveStyle 8, 14, 18
    ''' and 35. Two style names get their own sleeve picture, and all others get SleeveEase.png
    ''' paired with a cuff-dependent seam picture. Every path ends with SleeveCapGathered.png.
    ''' </summary>
    Friend Sub HistoricGatheredSleevePics(ByRef sBodyText As String)
        Select Case udtStyleText.UStyle
            Case "17th Early Gown 1"
                sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\17thEarlyGown1Sleeve.png"
                PlaceImageWithCaptionAbove(sImageName)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapGathered.png"
                PlaceImageWithCaptionAbove(sImageName)
            Case "19th Mid Gown 1"
                sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\HistoricPuffSleeve.png"
                PlaceImageWithCaptionAbove(sImageName)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapGathered.png"
                PlaceImageWithCaptionAbove(sImageName)
            Case Else
                sImageName1 = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"   '  One Piece
                ' Cuffs 20 and 3 are the two cuff codes HistoricSewSleeveUnderarmSeam also treats
                ' specially; every other cuff gets the tapered seam picture.
                Select Case udtStyle.SleeveCuff
                    Case 20
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemFacing.png"  '  Hem facing
                    Case 3
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\CUFFS\HistoricCuffedSleeveSeam.png"  '  Cuffed
                    Case Else
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamTapered.png"  '  Two piece
                End Select
                PlaceImagesTwoWithCaption(sImageName1, sImageName2)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapGathered.png"
                PlaceImageWithCaptionAbove(sImageName)
        End Select
    End Sub
    ''' <summary>
    ''' Separate "Sleeve Opening" step with three fixed items and one picture. Each of the three
    ''' guide sheet routines calls it when SleeveCuff is 1, before raising the counter for its own
    ''' sleeve step. It therefore takes the step number just ahead of that sleeve step.
    ''' </summary>
    Friend Sub HistoricCleanFinishSleeveOpening(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sleeve Opening"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' Reinforcing comes first so the later clips at the circle markings stop at the stitching
        ' instead of running into the sleeve.
        AppendListItem("To reinforce the sleeve seam line, stitch along the sleeve hemline between the rectangle markings with small stitches.", sBodyText)
        AppendListItem("Clip the sleeve hem allowances to, but not through, the stitching at the circle markings.", sBodyText)
        AppendListItem("Roll the seam allowance under twice between the clippings to enclose the raw edge and stitch in place along the fold.", sBodyText)
        CreateNumberedList(sBodyText)
        ' It changes sImageName only, so callers that set sStyle earlier keep that value for their
        ' own picture names.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\Cuffs\PlacketCleanFinish.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
    ''' <summary>
    ''' Cut-out sleeve step in two parts under one title. Each InsertStepLabel is followed by its
    ''' own SetListCounter and CreateNumberedList pair, so the facings and the lining and assembly
    ''' instructions form two separate numbered lists. Both pictures are placed after both lists.
    ''' </summary>
    Friend Sub HistoricSewCutOutSleeve1(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        InsertStepLabel("Sew the Cut Out Facings", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Cut small rectangles of iron on interfacing slightly larger than eyelets and iron on over each eyelet marking on both the sleeves and linings and the front and back bodice sections as shown.", sBodyText)
        AppendListItem("Apply interfacing to the WRONG side of the cut out facing.", sBodyText)
        AppendListItem("With RIGHT sides together, position the cut out facing over each cut out on the lower sleeve and lower sleeve lining.", sBodyText)
        AppendListItem("Stitch the facing to the sleeve and sleeve lining around the cut outs as shown.", sBodyText)
        AppendListItem("Trim the inside of the cut out to 1/4 inches (0.3 cm) and clip around the curves to the stitching as shown", sBodyText)
        AppendListItem("Turn the facings to the inside and press.", sBodyText)
        CreateNumberedList(sBodyText)
        InsertStepLabel("Lining the Upper and Lower Sleeves", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together fold each upper and lower sleeve section and each upper and lower lining section in half matching the underarm seams.", sBodyText)
        AppendListItem("Stitch each underarm seam from the bottom to the top of the seam.", sBodyText)
        AppendListItem("Trim the seam and press open.", sBodyText)
        AppendListItem("Turn the upper and lower sleeve sections RIGHT side out.", sBodyText)
        AppendListItem("With RIGHT sides together, insert each upper and lower sleeve section inside the upper and lower sleeve lining sections matching the top and bottom seamlines.", sBodyText)
        AppendListItem("Stitch around the top and bottom seam lines leaving an opening in the bottom for turning the sections right side out.", sBodyText)
        AppendListItem("Trim the seam allowances and turn each section right side out through the opening.", sBodyText)
        AppendListItem("Turn the upper and lower sleeve sections right side out and press.", sBodyText)
        AppendListItem("Slip stitch the openings closed.", sBodyText)
        AppendListItem("Position the lining cut out over the lower sleeve cut out and pin around the cut out.", sBodyText)
        AppendListItem("Stitch the lining to the sleeve cut out around the opening.", sBodyText)
        AppendListItem("Attach eyelets though the sleeve and lining fabric at each eyelet marking.", sBodyText)
        AppendListItem("Attach eyelets on the bodice armholes where marked.", sBodyText)
        AppendListItem("Tie the upper and lower sleeves together and tie the sleeves onto the bodice through the eyelets.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\CutOutSleeve11.png"
        PlaceImageWithCaptionAbove(sImageName)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\CutOutSleeve12.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
    ''' <summary>
    ''' Two-piece houppelande sleeve: one step number and title cover two labelled lists. The false
    ''' undersleeve comes first because the completion list pins it inside the lower sleeve. A
    ''' single picture follows.
    ''' </summary>
    Friend Sub HistoricSewTwoPcHouppelandeSleeve(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        InsertStepLabel("Make False Undersleeve", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Cut small rectangles of iron on interfacing slightly larger than eyelets and iron on over each eyelet marking on both the sleeves and linings and the front and back bodice sections as shown.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the facing to the false undersleeve leaving the top seam line open as shown.", sBodyText)
        AppendListItem("Trim the seams and turn the sleeve right side out and press.", sBodyText)
        AppendListItem("Attach eyelets or gromments or make worked buttonholes at the circle markings.", sBodyText)
        CreateNumberedList(sBodyText)
        InsertStepLabel("Complete the Sleeve", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the two lower sleeve sections together and stitch around the hemline as shown.", sBodyText)
        AppendListItem("Trim the seams and turn the lower sleeves right side out and press.", sBodyText)
        AppendListItem("With the RIGHT side of the false undersleeve against the WRONG side of the lower sleeve, pin the top seamline of the false undersleeve to the top seamline of the lower sleeve.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the upper sleeve to the lower sleeve along the seamline as shown and stitch.", sBodyText)
        AppendListItem("Apply desired seam finish and press the seam allowances down toward the lower sleeve.", sBodyText)
        AppendListItem("With RIGHT sides together, fold the sleeve in half matching the underarm seams and stitch being careful not to catch the false undersleeve.", sBodyText)
        AppendListItem("Apply desired seam finish and press the seams.  A flat felled seam finish would work best for this sleeve.  See the Handbook for instructions.", sBodyText)
        AppendListItem("Insert ties in the eyelets of the false undersleeve to complete the sleeve.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\TwoPcHouppelandeSleeve.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
    ''' <summary>
    ''' Hanging sleeve step with a single list and picture. The sleeve is gathered into the back
    ''' armhole only, and its last item puts off trimming until a later sleeve insertion step.
    ''' </summary>
    Friend Sub HistoricSewHangingSleeve(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Hanging Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the hanging sleeve lining to the hanging sleeve around the three sides as shown leaving the top of the sleeve open.", sBodyText)
        AppendListItem("Trim the seam allowances and turn the sleeve right side out and press.", sBodyText)
        AppendListItem("Baste two rows of ease stitches along the top seamline of the hanging sleeve.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the hanging sleeve into the bodice BACK armhole matching the filled circle marking with the bodice shoulder seam and matching the filled rectangle marking with the bodice sideseam.", sBodyText)
        AppendListItem("Pull up the basting stitches to gather the hanging sleeve matching the raw edges of the top of the sleeve with the bodice BACK armhole.  The hanging sleeve does not sew to the bodice front armhole.", sBodyText)
        AppendListItem("Stitch the hanging sleeve to the bodice back armhole along the seamline.", sBodyText)
        AppendListItem("DO NOT trim the seam allowances until after the sleeve has been inserted.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\HangingSleeve.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
    ''' <summary>
    ''' Surcote 4 sleeves: two labelled lists under one step, then three pictures. This is the only
    ''' routine here that calls PlaceImageWithCaptionAbove with a second argument, passing captions
    ''' that name the stage each picture shows.
    ''' </summary>
    Friend Sub HistoricSewSurcote4Sleeves(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Sleeve Epaulettes"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        InsertStepLabel("Make Epaulettes", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the epaulette facing to the epaulettes around markings as shown.", sBodyText)
        AppendListItem("Trim and clip the seams and slash just to the seamline.", sBodyText)
        AppendListItem("Turn right side out and press.", sBodyText)
        AppendListItem("Starting at the shoulder seam stitch the longest section to the sleeve armhole.", sBodyText)
        AppendListItem("Stitch each remaining section along the armhole on each side of the shoulder section with progressively shorter pieces or as desired for the design.", sBodyText)
        CreateNumberedList(sBodyText)
        InsertStepLabel("Make and Attach Sleeves", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the front sleeve to the back sleeve along the underarm seam as shown.", sBodyText)
        AppendListItem("Trim the seam allowances and press open.", sBodyText)
        AppendListItem("Repeat for the lining.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the lining to the sleeve along the front seam and hem, as shown.", sBodyText)
        AppendListItem("Trim the seams and turn the sleeves right side out and press matching the upper raw edges.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the sleeve to the armhole matching the underarm seams and top of the sleeve with the shoulder seam and stitch.", sBodyText)
        AppendListItem("Trim the seam allowances and press all toward the sleeve.", sBodyText)
        AppendListItem("Attach hooks or buttons and loops along the sleeve front seams as desired for the style.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Surcote4Sleeve1.png"
        PlaceImageWithCaptionAbove(sImageName, "Make Epaulettes")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Surcote4Sleeve2.png"
        PlaceImageWithCaptionAbove(sImageName, "Make Sleeves")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Surcote4Sleeve3.png"
        PlaceImageWithCaptionAbove(sImageName, "Attach Sleeves")
    End Sub
    ''' <summary>
    ''' Sewn-on sleeves use a bulleted list instead of a numbered one. SetBulletListCounter,
    ''' AppendBulletItem and CreateBulletList follow the same open, append, close order as the
    ''' numbered lists.
    ''' </summary>
    Friend Sub HistoricSewnOnSleevesSeams(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Sleeve Seams"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetBulletListCounter(sColSpan, sBodyText)
        AppendBulletItem("With RIGHT sides together, stitch the sleeves to the front and back along the armhole seams.", sBodyText)
        AppendBulletItem("Finish the seam allowances as desired.", sBodyText)
        CreateBulletList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\StraightSleeveSeams.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
    ''' <summary>
    ''' Pinned-on sleeves. The first picture's file name is built from the style name and
    ''' sleeve-style text after RemoveSpaces, as GuideSheets &amp; "HISTORIC\SLEEVES\Make" &amp;
    ''' sStyle &amp; sSleeve &amp; ".png". The text "Sleeve 4" is compared twice, once to add the
    ''' arm-opening facing items and once to add the facing picture, so the two tests must change
    ''' together.
    ''' </summary>
    Friend Sub HistoricPinnedOnSleevesSeams(ByRef sBodyText As String)
        ' This local hides the module field of the same name, while sStyle below is the module
        ' field and keeps its new value after the routine ends.
        Dim sSleeve As String = ""
        sStyle = RemoveSpaces(udtStyleText.UStyle)
        sSleeve = RemoveSpaces(udtStyleText.SleeveStyle)
        giStepCounter += 1
        sStepTitle = "Pinned On Sleeves"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the front sleeve to the back sleeve along the overarm and underarm seams, as shown.", sBodyText)
        ' Compared against the raw sleeve-style text with its spaces, not the RemoveSpaces form
        ' used for the file name.
        If udtStyleText.SleeveStyle = "Sleeve 4" Then
            AppendListItem("To create the optional arm opening, open out the shoulder seams before sewing the underarm seams.", sBodyText)
            AppendListItem("To create a facing, cut two rectangles of fabric 6 inches (13 cm) x 3 inches (8 cm).", sBodyText)
            AppendListItem("Clean finish or serge the raw edges on all four sides of the facings.", sBodyText)
            AppendListItem("With RIGHT sides together, pin the rectangle facing over the markings on the shoulder seam.", sBodyText)
            AppendListItem("Stitch around the marked rectangle.", sBodyText)
            AppendListItem("Slash along the center line and diagonally into each corner.", sBodyText)
            AppendListItem("Turn the facing to the inside, press and top stitch to secure.", sBodyText)
        End If
        AppendListItem("Finish the seam allowances as desired.", sBodyText)
        AppendListItem("Clean finish the front and back garment and sleeve armholes.", sBodyText)
        AppendListItem("Sleeves can be pinned to the garment or eyelets can be attached and sleeves can be laced on.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Make" & sStyle & sSleeve & ".png"
        PlaceImageWithCaptionAbove(sImageName)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\SleevesPinnedOn.png"
        PlaceImageWithCaptionAbove(sImageName)
        If udtStyleText.SleeveStyle = "Sleeve 4" Then
            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Sleeve4Facing.png"
            PlaceImageWithCaptionAbove(sImageName)
        End If
    End Sub
    ''' <summary>
    ''' Sleeve 5 step: each of the four marked lines is gathered onto twill tape before the cap is
    ''' gathered into the armhole. The picture path is a fixed file name, not built from sStyle as
    ''' in HistoricPinnedOnSleevesSeams.
    ''' </summary>
    Friend Sub HistoricSewSleeve5(ByRef sBodyText As String)
        ' The title is set before the counter is raised here, but both are in place before
        ' InsertStepTitle is called, so the two lines are independent.
        sStepTitle = "Sew Sleeve"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin two sleeves sections together and stitch along the overarm seam.", sBodyText)
        AppendListItem("Finish the seam allowances as desired and press the seams.", sBodyText)
        AppendListItem("Open out the sleeve and stitch two rows of basting along each of the 4 marking lines and along the sleeve cap, as shown", sBodyText)
        AppendListItem("Pin one piece of twill tape along each of the four marked basting lines and pull up the basting to gather.", sBodyText)
        AppendListItem("Distribute the fullness evenly along the twill tape and pin.", sBodyText)
        AppendListItem("Stitch close to each edge of the twill tape to secure.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the sleeve cap to the front and back armhole matching the marking symbols.", sBodyText)
        AppendListItem("Pull up the basting to gather and distribute the fullness evenly.", sBodyText)
        AppendListItem("Pin and stitch the sleeve to the garment between the front and back armhole markings.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Make11thGownSleeve5.png"
        PlaceImageWithCaptionAbove(sImageName)

    End Sub
    ''' <summary>
    ''' Surcote sleeve facing: a slashed opening is faced on the garment front, then closures are
    ''' added. One fixed list and picture; no style fields are read.
    ''' </summary>
    Friend Sub HistoricSewSurcoteSleeveFacing(ByRef sBodyText As String)
        sStepTitle = "Sew Sleeve Facing"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Apply interfacing to the WRONG side of both facing sections.", sBodyText)
        AppendListItem("Clean finish the two long sides and one short side.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the facings to the garment front matching the marked center of the facing with the line marked on the garment front.", sBodyText)
        AppendListItem("Stitch along the markings with reinforcement stitches.", sBodyText)
        AppendListItem("Slash through all layers along the center line to but not through the point.", sBodyText)
        AppendListItem("Turn the facing to the inside of the garment and press.", sBodyText)
        AppendListItem("Topstitch around the opening or otherwise tack the facing in place.", sBodyText)
        AppendListItem("Attach buttons and buttonholes, eyelets for lacing or other desired closures.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Surcote2SleeveFacing.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
    ''' <summary>
    ''' Combined sleeve and garment hem step. The clean finish folds half the allowance twice: a 1
    ''' inch allowance is folded up 1/2 inch, then another 1/2 inch. It shares HemCleanFinish.png
    ''' with HistoricCleanFinishSleeveHem.
    ''' </summary>
    Friend Sub HistoricCleanFinishSleeveAndHem(ByRef sBodyText As String)
        sStepTitle = "Hem Sleeves and Garment"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Clean finish the sleeve hem and garment hem or apply bias binding or decorative serging.", sBodyText)
        AppendListItem("To clean finish, fold up 1/2 the hem allowance and press.", sBodyText)
        AppendListItem("Fold up again, press and stitch close to the folded edge.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemCleanFinish.png"
        PlaceImageWithCaptionAbove(sImageName)

    End Sub
    ''' <summary>
    ''' Sleeve-only hem as a bulleted list. Each item passes a colour string ("blue", "red",
    ''' "green") to AppendBulletItemArrow, followed by the same picture as the combined hem step.
    ''' </summary>
    Friend Sub HistoricCleanFinishSleeveHem(ByRef sBodyText As String)
        sStepTitle = "Finish Sleeve Hem"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetBulletListCounter(sColSpan, sBodyText)
        AppendBulletItemArrow("blue", "If the fabric is bulky, trim the seam allowances prior to turning up the hem.  Serging the raw edges can also be done to eliminate bulk.", sBodyText)
        AppendBulletItemArrow("red", "Fold up 1/2 the hem allowance and press.", sBodyText)
        AppendBulletItemArrow("green", "Fold up again, press and stitch close to the folded edge.", sBodyText)
        CreateBulletList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemCleanFinish.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
    ''' <summary>
    ''' Optional gusset step. The second picture name is assembled from locals: HemlineSweep 2 gives
    ''' "Flared" and anything else "Straight", and "Sleeve" is appended when SleeveStyle is 8 or the
    ''' style name is "Classic Chemise". Example: HemlineSweep 2 with SleeveStyle 8 gives
    ''' MakeDolmanFlaredGussetSleeve.png; HemlineSweep 1, SleeveStyle 3 and another style name give
    ''' MakeDolmanStraightGusset.png.
    ''' </summary>
    Friend Sub HistoricSewSleeveGusset(ByRef sBodyText As String)
        Dim sSleeveStyle As String = ""
        ' This local starts empty and hides the module field, so with no match the file name has
        ' no suffix, and the module's sStyle is left untouched.
        Dim sStyle As String = ""
        giStepCounter += 1
        sStepTitle = "Sew Gusset - OPTIONAL"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Stitch reinforcement stitches along the underam and sideseams 1 inch (2.5 cm) longer than the side of the gusset.", sBodyText)
        AppendListItem("Clip the underarm/sideseam intersection just to the reinforcement stitches.", sBodyText)
        AppendListItem("With RIGHT sides together, pin one side of the gusset to the underarm seam and one side of the gusset to the sideseam matching the point of the gusset to the underarm/sideseam intersection.", sBodyText)
        AppendListItem("Stitch the gusset along the underarm and sideseam pivoting at the clip.", sBodyText)
        CreateNumberedList(sBodyText)
        ' The flared or straight choice comes from the hemline sweep, not from any sleeve field.
        If udtStyle.HemlineSweep = 2 Then
            sSleeveStyle = "Flared"
        Else
            sSleeveStyle = "Straight"
        End If
        ' Either test alone sets the suffix, and both together give the same result.
        If udtStyle.SleeveStyle = 8 Then sStyle = "Sleeve"
        Select Case udtStyleText.UStyle
            Case "Classic Chemise"
                sStyle = "Sleeve"
        End Select
        sImageName1 = udtImagePath.GuideSheets & "HISTORIC\GENERAL\MakeGusset.png"
        sImageName2 = udtImagePath.GuideSheets & "HISTORIC\GENERAL\MakeDolman" & sSleeveStyle & "Gusset" & sStyle & ".png"
        PlaceImagesTwoWithCaption(sImageName1, sImageName2)
    End Sub
    ''' <summary>
    ''' Chemise sleeve step. The title embeds the sleeve-style text, so "Gathered" gives "Sew
    ''' Gathered Sleeve". sStyle starts as the style name after RemoveSpaces and gains "Gathered"
    ''' only on the gathered branch, and the picture is HISTORIC\SLEEVES\ &amp; sStyle &amp;
    ''' "SleeveSeams.png". "Raglan Chemise" is tested first, so it never gets the gathered text or
    ''' suffix, even with a gathered sleeve style.
    ''' </summary>
    Friend Sub HistoricChemiseSleeveGuideSheet(ByRef sBodyText As String)
        ' Set before the optional opening step. HistoricCleanFinishSleeveOpening does not assign
        ' sStyle, so this value is still in place when the picture name is built.
        sStyle = RemoveSpaces(udtStyleText.UStyle)
        Select Case udtStyle.SleeveCuff
            Case 1
                HistoricCleanFinishSleeveOpening(sBodyText)
        End Select
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.SleeveStyle & " Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Raglan Chemise"
                AppendListItem("With RIGHT sides together, pin the sleeves to the garment front and back and stitch as shown.", sBodyText)
            Case Else
                Select Case udtStyleText.SleeveStyle
                    Case "Gathered"
                        ' Appending to the module field changes the picture file name built below;
                        ' the field keeps the suffix until another routine reassigns it.
                        sStyle &= "Gathered"
                        AppendListItem("Baste two rows of ease stitches between the front and back armhole markings (filled rectangle and filled circle).  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                        AppendListItem("With RIGHT sides together, pin the sleeve matching the marking symbols. Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
                        AppendListItem("Stitch the sleeve holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
                        AppendListItem("Stitch between the marking symbols ONLY as shown backstitching at each end.", sBodyText)
                    Case Else
                        AppendListItem("With RIGHT sides together, pin the sleeve to the garment matching the marking symbols and stitch between the marking symbols as shown.", sBodyText)
                        AppendListItem("Stitch between the marking symbols ONLY as shown backstitching at each end.", sBodyText)
                End Select
        End Select
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\" & sStyle & "SleeveSeams.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
    ''' <summary>
    ''' Padded sleeve roll: a fixed list ending with the roll basted along the top of the armhole,
    ''' then two pictures taken from HISTORIC\GENERAL rather than HISTORIC\SLEEVES.
    ''' </summary>
    Friend Sub HistoricPaddedSleeveRoll(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Padded Sleeve Roll"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Attach padding to roll.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the facing to the roll leaving an opening for turning.", sBodyText)
        AppendListItem("Trim and clip the seam allowances.", sBodyText)
        AppendListItem("Turn right side out and press.", sBodyText)
        AppendListItem("Stitch the opening closed.", sBodyText)
        AppendListItem("Baste two rows of ease stitches along the markings on the roll.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        AppendListItem("Pull up the basting stitches to gather the roll.", sBodyText)
        AppendListItem("Stitch across each set of basting stitches to secure.", sBodyText)
        AppendListItem("Baste the roll along the top of the armhole, as shown.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\GENERAL\PaddedSleeveRoll1.png"
        PlaceImageWithCaptionAbove(sImageName)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\GENERAL\PaddedSleeveRoll2.png"
        PlaceImageWithCaptionAbove(sImageName)
    End Sub
End Module
