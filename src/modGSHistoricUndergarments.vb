''' <summary>
''' Builds guide-sheet instructions for historic undergarments. Each Friend Sub raises the shared
''' step counter giStepCounter, emits a divider and a step title, writes one or more numbered lists,
''' and then picks one or two illustration files under the HISTORIC folder of
''' udtImagePath.GuideSheets. Every list follows the same call order: SetListCounter opens it with
''' the module's column span, AppendListItem adds each instruction to the ByRef sBodyText, and
''' CreateNumberedList closes it, so items must fall between those two calls. Several methods branch
''' on the style name in udtStyleText.UStyle or the closure code in udtStyle.UClosure to add steps
''' or choose images. The image path fields live at module level, and each method overwrites them
''' before reading them.
''' </summary>
Module modGSHistoricUndergarments

    ''' <summary>
    ''' Holds the title of the step being built. Each method sets it just before passing it to
    ''' InsertStepTitle.
    ''' </summary>
    Private sStepTitle As String = ""
    ''' <summary>
    ''' Image path fields shared by all methods. sImageName is used for single placements, and
    ''' sImageName1 and sImageName2 feed the paired placements. Each is reassigned before use, so no
    ''' value carries meaning from one call to the next.
    ''' </summary>
    Private sImageName As String = ""
    Private sImageName1 As String = ""
    Private sImageName2 As String = ""
    ''' <summary>
    ''' Column span handed to every SetListCounter call in this module, so all lists here use the
    ''' same value. ReadOnly keeps it fixed.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Creates the HTML to display the steps needed to sew a yoked chemise
    ''' </summary>
    Friend Sub HistoricSewYokedChemise(ByRef sBodyText As String)

        ' The counter is raised first so that the title inserted below belongs to a new step. Each
        ' call of a method in this module raises it by exactly one.
        giStepCounter += 1
        sStepTitle = "Sew Yoked Chemise"
        ' The divider comes before the title. Neither this call nor the image placements take
        ' sBodyText, so their output is not appended through this parameter.
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' Passing True with sColSpan starts a list. The sixteen items below are numbered in the
        ' order they are appended, so their sequence is the sewing order.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the sleeves to the garment front and back.", sBodyText)
        AppendListItem("Baste two rows of ease stitches around the entire garment neckline and sleeve seams.", sBodyText)
        AppendListItem("Apply interfacing to the neckline and shoulder bands, if desired.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the neckline bands to the shoulder bands along the short edges.", sBodyText)
        AppendListItem("Repeat for the band facings.", sBodyText)
        AppendListItem("Turn under the outside edges of the facings along the seam lines and press.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the bands to the garment matching the seams and centers.", sBodyText)
        AppendListItem("Pull up the basting threads to gather the neckline and sleeve seams distributing the fullness evenly and pinning as you go.", sBodyText)
        AppendListItem("Stitch the bands along the seamlines.", sBodyText)
        AppendListItem("Trim the seam allowances and press the seams toward the bands.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the band facing to the bands around the neck edge matching seams and centers and stitch.", sBodyText)
        AppendListItem("Trim the seam allowances.", sBodyText)
        AppendListItem("Turn the facing to the inside and pinning the pressed edges along the seamlines.", sBodyText)
        AppendListItem("Stitch the facings in place.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the front to the back along the sideseams.", sBodyText)
        AppendListItem("Apply desired seam finish.", sBodyText)
        ' Closes the list. Three images follow, each pair separated by a divider, and all with
        ' empty captions.
        CreateNumberedList(sBodyText)

        ' The first image comes from the SLEEVES folder; the other two come from COLLECTION3.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\YokedChemiseSleeveSeams.png"
        PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\YokedChemise1.png"
        PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\YokedChemise2.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Creates the HTML to display the stomacher sewing steps
    ''' </summary>
    Friend Sub HistoricSewStomacher(ByRef sBodyText As String)

        ' Builds three labeled numbered lists in sequence, so SetListCounter and
        ' CreateNumberedList appear here in three matching pairs.
        giStepCounter += 1
        sStepTitle = "Sew Stomacher"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        InsertStepLabel("Preparing the Stomacher", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' Only the Butterfly Stomacher style gets the center front seam steps. Every other style
        ' falls through the empty Case Else, so its list begins with the stiffener step.
        Select Case udtStyleText.UStyle
            Case "Butterfly Stomacher"
                AppendListItem("With RIGHT sides together, stitch the center front seam of the fashion fabric.", sBodyText)
                AppendListItem("Repeat for the lining.", sBodyText)
                AppendListItem("Trim the seam allowances and press the seams open.", sBodyText)
            Case Else

        End Select

        ' These stiffening and trim steps are added for every style, after any style-specific seam
        ' steps.
        AppendListItem("Attach the interling, interfacing, or other stiffener to the WRONG side of the lining.", sBodyText)
        AppendListItem("The lining can be quilted, if desired.", sBodyText)
        AppendListItem("If boning, the stomacher, sew boning casings to the WRONG side of the lining as shown.", sBodyText)
        AppendListItem("Cut and insert the boning.", sBodyText)

        AppendListItem("Attach any desired trimming to the RIGHT side of the outside fabric at this time.", sBodyText)


        CreateNumberedList(sBodyText)

        ' The tab list is labeled optional, but it is emitted for every style with no condition.
        InsertStepLabel("Attaching Tabs (OPTIONAL)", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Cut 4 pieces of grograin ribbon or other non stretch tape 4 inches (10 cm) long and fold in half.", sBodyText)
        AppendListItem("Pin the tabs to the RIGHT side of the lining as shown on each side of the stomacher with the raw edges of the tabs lined up with the raw edges of the lining and the folded edge pointing toward the center of the stomacher and baste in place.", sBodyText)


        CreateNumberedList(sBodyText)

        InsertStepLabel("Finishing the Stomacher", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT sides together, pin the lining to the fashion fabric matching the raw edges.", sBodyText)
        AppendListItem("Stitch around the stomacher leaving the top open for turning.", sBodyText)
        ' Tab stitching and clipping are inserted only for the Tabbed Stomacher style. They sit
        ' between the stitch-around step and the trimming step, so the numbered order stays
        ' correct.
        Select Case udtStyleText.UStyle
            Case "Tabbed Stomacher"
                AppendListItem("To create the tabs at the bottom of the stomacher, stitch 1/8 inch (.3 cm) on each side of the tab markings stitching to a point at the top of each tab marking as shown.  Stitch with reinforcement stitches.", sBodyText)
                AppendListItem("Clip carefully along the tab marking just to the point.", sBodyText)
            Case Else

        End Select
        AppendListItem("Trim, grade, and clip the seam allowances.", sBodyText)
        AppendListItem("Turn the stomacher right side out, pull the tabs out, and press.", sBodyText)
        AppendListItem("Turn in the top raw edges and stitch closed.", sBodyText)


        CreateNumberedList(sBodyText)

        ' Four gown styles share one triangle image. Any other style builds its file name from the
        ' style name itself.
        Select Case udtStyleText.UStyle
            Case "17th Early Gown 2", "17th Mantua", "18th Early Gown", "18th Late Gown"
                sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\TriangleStomacher.png"
            Case Else
                ' For example, a style of Tabbed Stomacher gives the COLLECTION3 path plus
                ' RemoveSpaces of that name plus .png. Each style that reaches this branch
                ' therefore depends on an image file whose name matches its style.
                sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\" & RemoveSpaces(udtStyleText.UStyle) & ".png"
        End Select

        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Creates the HTML to display the pad sewing steps
    ''' </summary>
    Friend Sub HistoricSewPads(ByRef sBodyText As String)

        ' The style name is reduced once here and used only for the image file name at the end. As
        ' a result, the picture varies with the style while the steps stay the same.
        Dim sStyle As String = RemoveSpaces(udtStyleText.UStyle)
        giStepCounter += 1
        sStepTitle = "Sew Pad"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the pad sections together.", sBodyText)
        AppendListItem("Stitch around the pad leaving an opening for turning.", sBodyText)
        AppendListItem("Trim and clip the seam allowances.", sBodyText)
        AppendListItem("Turn the pad right side out and poke out the seams until smooth and press.", sBodyText)
        AppendListItem("Insert desired filling.", sBodyText)
        AppendListItem("Turn in the remaining raw edges and stitch closed.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Builds the image path from sStyle, which was computed before the step counter was
        ' raised.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\" & sStyle & ".png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Creates the HTML to display the roll pad sewing steps
    ''' </summary>
    Friend Sub HistoricSewRollPads(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Pads"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, fold the pad in half lengthwise.", sBodyText)
        AppendListItem("Stitch around the pad leaving an opening for turning.", sBodyText)
        AppendListItem("Trim and clip the seam allowances.", sBodyText)
        AppendListItem("Turn the pad right side out and poke out the seams until smooth and press.", sBodyText)
        AppendListItem("Insert desired filling.", sBodyText)
        AppendListItem("Turn in the remaining raw edges and stitch closed.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Unlike HistoricSewPads, the image name here is fixed, so every style that calls this
        ' method shows the same picture.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RollPad.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Creates the HTML to display the chemisette sewing steps
    ''' </summary>
    Friend Sub HistoricSewChemisette(ByRef sBodyText As String)

        giStepCounter += 1
        ' The title includes the style name, so the heading follows whichever style is selected.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Turn up the lining along the seamline and press.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the lining to the garment.", sBodyText)
        AppendListItem("Stitch the lining around the entire garment leaving an opening at the center back for turning.", sBodyText)
        AppendListItem("Trim the seam allowances, turn the garment right side out and press.", sBodyText)
        AppendListItem("Stitch the opening at center back closed.", sBodyText)
        AppendListItem("Attach hooks and eyes or buttons and loops to the center front and sideseams.", sBodyText)

        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\ChemisetteLining.png"
        PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        ' The finish image is fixed. Only the second image of the pair depends on the closure
        ' value.
        sImageName1 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\ChemisetteFinish.png"

        ' A closure value of 18 selects the HKS picture. Any other value, including zero, selects
        ' the SNG picture.
        Select Case udtStyle.UClosure
            Case 18
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HKSChemisette.png"
            Case Else
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\SNGChemisette.png"
        End Select

        ' Both images are placed side by side with empty captions.
        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

    End Sub

    ''' <summary>
    ''' Creates the HTML to display the partlet sewing steps
    ''' </summary>
    Friend Sub HistoricSewPartlet(ByRef sBodyText As String)

        ' The gathered style uses different construction steps, so it is handed off here. The
        ' method returns before touching the counter, which leaves exactly one increment per call.
        If udtStyleText.UStyle = "Gathered Partlet" Then
            HistoricSewGatheredPartlet(sBodyText)
            Exit Sub
        End If

        ' The remaining steps and image layout mirror HistoricSewChemisette; they differ only in
        ' the Partlet image names.
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Turn up the lining along the seamline and press.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the lining to the garment.", sBodyText)
        AppendListItem("Stitch the lining around the entire garment leaving an opening at the center back for turning.", sBodyText)
        AppendListItem("Trim the seam allowances, turn the garment right side out and press.", sBodyText)
        AppendListItem("Stitch the opening at center back closed.", sBodyText)
        AppendListItem("Attach hooks and eyes or buttons and loops to the center front and sideseams.", sBodyText)

        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PartletLining.png"
        PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()
        sImageName1 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PartletFinish.png"

        Select Case udtStyle.UClosure
            Case 18
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HKSPartlet.png"
            Case Else
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\SNGPartlet.png"
        End Select

        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

    End Sub

    ''' <summary>
    ''' Called from HistoricSewPartlet for the Gathered Partlet style, and also callable directly
    ''' because it is Friend. It does its own counting and titling, so the caller must not repeat
    ''' them.
    ''' </summary>
    Friend Sub HistoricSewGatheredPartlet(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Gathered Partlet"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Apply interfacing along the center front if desired.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the FRONT to the BACK along the shoulder seams and stitch.", sBodyText)
        AppendListItem("Trim and finish the seam allowances as desired.", sBodyText)
        AppendListItem("Repeat the above steps to create the lining.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the lining to the partlet.", sBodyText)
        AppendListItem("Stitch the lining around the entire partlet leaving the neckline open.", sBodyText)
        AppendListItem("Trim the seam allowances, turn the partlet right side out and press.", sBodyText)
        AppendListItem("Stitch two rows of basting stitches along the front and back neck seam lines though both the partlet and lining.", sBodyText)
        AppendListItem("Attach hooks and eyes or buttons and loops to the center front and sideseams.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The shoulder seam and lining images share one row. A divider follows, and then the
        ' neckline image is paired with the closure image.
        sImageName1 = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SHOULDER\PartletGathered.png"
        sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PartletGatheredLining.png"
        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

        InsertImageDivider()
        sImageName1 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PartletGatheredNeckline.png"

        ' Uses the same closure rule as the other partlet: 18 gives HKSPartlet, and every other
        ' value gives SNGPartlet.
        Select Case udtStyle.UClosure
            Case 18
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HKSPartlet.png"
            Case Else
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\SNGPartlet.png"
        End Select

        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

    End Sub

    ''' <summary>
    ''' Creates the HTML to display the steps needed to sew the drawers inseam
    ''' </summary>
    Friend Sub SewDrawersInseam(ByRef sBodyText As String)

        ' Follows the same call order as the other methods: counter, divider, title, a single
        ' three-item list, then one image.
        giStepCounter += 1
        sStepTitle = "Sew Inseam"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
        AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
        AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)

        CreateNumberedList(sBodyText)

        ' This image comes from the SEAMS\CENTERS folder rather than COLLECTION3.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\CENTERS\DrawersInseam.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

End Module
