''' <summary>
''' Builds the fitting-garment sewing guide as a series of numbered steps, each written into the
''' caller's body text and followed by guide-sheet images. A collection entry point calls
''' FitGarmentGuide with a tailored flag and a knit flag. FitGarmentGuide picks the steps in sewing
''' order from the garment style text. Each step routine raises the shared step counter, writes a
''' divider and title, fills a numbered list, then places images chosen by style and body type. The
''' step title and image path fields are module-level: each step sets them before placing its
''' images, and every step writes its title, then its list, then its images.
''' </summary>
Module modGSFitGarmentSteps
    ''' <summary>
    ''' Title of the step being written; each step sets it just before InsertStepTitle, so it only
    ''' ever holds the latest step's title.
    ''' </summary>
    Private sStepTitle As String = ""
    ''' <summary>
    ''' Path of the single image a step places, built from the guide-sheet folder plus a subfolder
    ''' and file name, e.g. udtImagePath.GuideSheets followed by FITGARMENTS\PantDarts.png.
    ''' </summary>
    Private sImageName As String = ""
    ''' <summary>
    ''' Left and right images of a side-by-side pair for PlaceImagesTwoWithCaption; each step that
    ''' places a pair sets both just before the call.
    ''' </summary>
    Private sImageName1 As String = ""
    Private sImageName2 As String = ""
    ''' <summary>
    ''' Column span passed to every SetListCounter call in this module, so each numbered list here
    ''' is opened with the same span.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the dart step: a general five-item list that is the same for every style, then dart
    ''' images picked by style text. FitGarmentGuide calls it only when a front or back dart flag is
    ''' set.
    ''' </summary>
    Friend Sub SewFitGarmentDarts(ByVal bMakeDarts As Boolean, ByVal bBMakeDarts As Boolean, ByRef sBodyText As String)
        ' Each step routine raises the shared counter once, so a full guide advances it by the
        ' number of steps written, e.g. three for a knit skirt with darts (darts, seams, elastic
        ' waist).
        giStepCounter += 1
        sStepTitle = "Sew Darts"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' Opens the numbered list; the items appended until CreateNumberedList form its entries,
        ' so the list text is complete before any image is placed.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Sew all front and back darts at the same time unless otherwise instructed.", sBodyText)
        AppendListItem("Always stitch darts from the wide end to the point.", sBodyText)
        AppendListItem("Backstitch at the point of a dart into the dart fold or tie the thread ends at the point by hand.", sBodyText)
        AppendListItem("Vertical darts are pressed toward the center front or center back of the garment.", sBodyText)
        AppendListItem("Horizontal darts are pressed downward.", sBodyText)
        CreateNumberedList(sBodyText)
        ' Image choice matches the style text exactly; a style not listed here, such as Fitting
        ' Leotard, gets the dart text with no image.
        Select Case udtStyleText.UStyle
            Case "Fitting Dress"
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SheathDarts.png"
                PlaceImageWithCaptionAbove(sImageName, "")
            Case "Fitting Top"
                ' BodyType 2 tops use the shirt dart drawing; every other body type shows the
                ' sheath darts only when udtStyle.FDarts is above zero, so a top with FDarts of 0
                ' gets no image.
                Select Case udtGlobal.BodyType
                    Case 2
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\ShirtDarts.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                    Case Else
                        If udtStyle.FDarts > 0 Then
                            sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SheathDarts.png"
                            PlaceImageWithCaptionAbove(sImageName, "")
                        End If
                End Select
            Case "Fitting Shirt"
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\ShirtDarts.png"
                PlaceImageWithCaptionAbove(sImageName, "")
            Case "Strapless Fitting Dress"
                ' The strapless dress shows two pairs, each side by side: the front reinforcement
                ' and darts first, then the back versions.
                sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\ReinforceStraplessPrincess.png"
                sImageName2 = udtImagePath.GuideSheets & "FITGARMENTS\StraplessDressDarts.png"
                PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
                sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\ReinforceBStraplessPrincess.png"
                sImageName2 = udtImagePath.GuideSheets & "FITGARMENTS\BStraplessPrincess.png"
                PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
            Case "Fitting Pants"
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\PantDarts.png"
                PlaceImageWithCaptionAbove(sImageName, "")
            Case "Fitting Skirt"
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SkirtDarts.png"
                PlaceImageWithCaptionAbove(sImageName, "")
        End Select

    End Sub
    ''' <summary>
    ''' Writes the side and shoulder seam step; the style text selects both the list items and one
    ''' image, which is placed once after the Select from sImageName.
    ''' </summary>
    Friend Sub SewFitGarmentSeams(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Fit Garment Seams"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Fitting Dress", "Fitting Shirt", "Fitting Top"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, stitch the front to the back along the shoulder seams.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the front to the back at sideseams from the hemline to the armhole matching marking symbols and hiplines.", sBodyText)
                AppendListItem("Press seams.", sBodyText)
                CreateNumberedList(sBodyText)
                ' Body types 1 and 2 use the unfitted top drawing, e.g. BodyType 2 matches Case 1
                ' To 2; any other value, such as 0 or 3, falls through to the sheath drawing.
                Select Case udtGlobal.BodyType
                    Case 1 To 2
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\UnfittedTopSeams.png"
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SheathSeams.png"
                End Select
            ' The strapless dress has no shoulder seam item, only side seams from hem to armhole.
            Case "Strapless Fitting Dress"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, stitch the front to the back at sideseams from the hemline to the armhole matching marking symbols and hiplines.", sBodyText)
                AppendListItem("Stitch along the seamline from the hem to the armhole.", sBodyText)
                AppendListItem("Press seams.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\StraplessDressSeams.png"
            Case "Fitting Skirt"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, stitch the front to the back at sideseams from the hemline to the waistline matching marking symbols and hiplines.", sBodyText)
                AppendListItem("Press seams.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SkirtSideseams.png"
            ' Pants add the inseam items, stitched from the crotch point to the hem one leg at a
            ' time, so this list has four entries.
            Case "Fitting Pants"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, stitch the front to the back at sideseams from the hemline to the waistline matching marking symbols and hiplines.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendListItem("Clip the crotch curves and press seams.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\PantSideseams.png"
            Case "Fitting Leotard"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, stitch the front to the back at sideseams from the leg opening to the armhole matching marking symbols and hiplines.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the crotch seam.", sBodyText)
                AppendListItem("Press seams.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\LeotardSeams.png"
        End Select
        ' Kept outside the Select so that every matched style shares one placement call, using the
        ' path its case stored.
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub
    ''' <summary>
    ''' Writes the zipper and center seam step. Every branch has the same three-item shape (mark the
    ''' zipper, stitch below and baste above the marking, press open) and differs only in front or
    ''' back placement, where the stitching starts and ends, and the image.
    ''' </summary>
    Friend Sub SewFitGarmentCenterSeams(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Center Seams"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Fitting Dress"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                AppendListItem("Press the center back seam open.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SheathCBZipper.png"
            Case "Strapless Fitting Dress"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                AppendListItem("Press the center back seam open.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\StraplessCBZipper.png"
            ' For tops and shirts, BodyType 1 puts the zipper in the center front; BodyType 2 uses
            ' the unfitted back drawing and any other body type uses the fitted back drawing.
            Case "Fitting Top", "Fitting Shirt"
                Select Case udtGlobal.BodyType
                    Case 1
                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendListItem("With RIGHT sides together, stitch the center front seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                        AppendListItem("Press the center front seam open.", sBodyText)
                        CreateNumberedList(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\UnfittedTopCFZipper.png"
                    Case 2
                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendListItem("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                        AppendListItem("Press the center back seam open.", sBodyText)
                        CreateNumberedList(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\UnfittedTopCBZipper.png"
                    Case Else
                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendListItem("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                        AppendListItem("Press the center back seam open.", sBodyText)
                        CreateNumberedList(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\FittedTopCBZipper.png"
                End Select
            Case "Fitting Skirt"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendListItem("Press the center back seam open.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SkirtCBZipper.png"
            Case "Fitting Pants"
                ' Pants follow the same rule: BodyType 1 gives a center front zipper stitched from
                ' the crotch point, and any other body type gives a center back zipper.
                Select Case udtGlobal.BodyType
                    Case 1
                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendListItem("With RIGHT sides together, stitch the center front seam from the crotch point to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                        AppendListItem("Press the center front seam open.", sBodyText)
                        CreateNumberedList(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\PantsCFZipper.png"
                    Case Else
                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendListItem("With RIGHT sides together, stitch the center back seam from the crotch point to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                        AppendListItem("Press the center back seam open.", sBodyText)
                        CreateNumberedList(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\PantsCBZipper.png"
                End Select
            ' The leotard's center back seam starts at the inseam rather than at a hemline.
            Case "Fitting Leotard"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the center back seam from the inseam to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendListItem("Press the center back seam open.", sBodyText)
                CreateNumberedList(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\LeotardCBZipper.png"
        End Select
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub
    ''' <summary>
    ''' Writes a fixed four-item waistband step with one image that does not vary by style or body
    ''' type; FitGarmentGuide writes it only for woven pants and skirts, right after the center seam
    ''' step.
    ''' </summary>
    Friend Sub SewFitGarmentWaistband(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Waistband"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, fold the waistband in half lengthwise and stitch the short ends.", sBodyText)
        AppendListItem("Trim the seams, turn the waistband right side out and press.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch or baste the waistband along the waistline seam.", sBodyText)
        AppendListItem("Press the waistband up and the seams down.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\FitGarmentWaistband.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub
    ''' <summary>
    ''' Writes the knit waist casing step in place of the zipper and waistband steps; its image
    ''' comes from the WAISTLINES folder rather than FITGARMENTS.
    ''' </summary>
    Friend Sub SewFitGarmentElasticWaist(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Elastic Waist"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Turn under seam allowance along top edge of casing and press.", sBodyText)
        AppendListItem("Turn under casing along foldline and press.", sBodyText)
        AppendListItem("Stitch the casing close to the fold along the waistline seam leaving an opening at one sideseam for inserting the casing.", sBodyText)
        AppendListItem("Insert elastic and distribute the fullness.", sBodyText)
        AppendListItem("Adjust the elastic to fit and sew the ends together securely.", sBodyText)
        AppendListItem("Pull the ends inside the casing and slip stitch the opening.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "WAISTLINES\ElasticWaist.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub
    ''' <summary>
    ''' Writes the set-in sleeve step. SleeveMarkings runs first, so its output comes ahead of this
    ''' step's divider and title, and only after it is the counter raised for the sleeve step.
    ''' </summary>
    Friend Sub SewFitGarmentsSetInSleeves(ByRef sBodyText As String)
        SleeveMarkings(sBodyText)
        giStepCounter += 1
        ' Title comes from the sleeve style text, e.g. a SleeveStyle text of Cap gives the title
        ' Cap Sleeve.
        sStepTitle = udtStyleText.SleeveStyle & " Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' The note is written before the list opens, so it appears under the title and above the
        ' numbered items.
        InsertNote("You MAY need to move the shoulder notch on the sleeve forward or backward slightly to get the best distribution of ease.  It is perfectly fine to do so and will not affect the fit of your garment.", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Baste two rows of ease stitches between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        AppendListItem("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)

        AppendListItem("Stitch the underarm seam along the seam line. Press the underarm seam flat.", sBodyText)
        AppendListItem("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the front rectangle and back circle markings to the corresponding front and back armhole markings. Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pull up the machine basting threads and ease the sleeve evenly, pinning as you go.  Check the sleeve cap to be certain no puckers have formed.", sBodyText)
        AppendListItem("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
        AppendListItem("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
        AppendListItem("Press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
        CreateNumberedList(sBodyText)
        ' Sleeve images come from SetInSleevePics after the list is closed, not from this module's
        ' image fields.
        SetInSleevePics(sBodyText)
    End Sub
    ''' <summary>
    ''' Writes one combined step for shirt sleeves: shoulder seams, then the sleeve into the opened
    ''' armhole, then side seams. The list is built in two parts, three shared items and then
    ''' style-specific ones, and is closed only after the final press item.
    ''' </summary>
    Friend Sub SewFitGarmentsShirtSleeves(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Fit Garment Seams and Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the front to the back along the shoulder seams.", sBodyText)
        AppendListItem("Open out the shoulder seams, and with RIGHT sides together, stitch the sleeve to the garment front and back armhole matching the marking symbols and shoulder notch.", sBodyText)
        AppendListItem("Press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
        ' The style chooses the extra list items and two of the three images: sImageName1 is the
        ' shoulder seam drawing and sImageName the side seam drawing.
        Select Case udtStyleText.UStyle
            Case "Fitting Dress", "Fitting Shirt", "Fitting Top"
                Select Case udtGlobal.BodyType
                    ' Body types 1 and 2 take the unfitted shoulder and side seam drawings; any
                    ' other body type takes the sheath drawings.
                    Case 1 To 2
                        sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\UnfittedTopShoulderSeams.png"
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\FitGarmentSideUnderarmSeamsUnfitted.png"
                    Case Else
                        sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\SheathShoulderSeams.png"
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SheathSideseams.png"
                End Select
                AppendListItem("With RIGHT sides together, stitch the front to the back at sideseams from the hemline to the armhole.", sBodyText)
            ' The leotard's side seams run from the leg opening, and it adds a crotch seam item
            ' before the shared press item.
            Case "Fitting Leotard"
                sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\LeotardShoulderSeams.png"
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\LeotardSideUnderarmSeams.png"
                AppendListItem("With RIGHT sides together, stitch the front to the back at sideseams from the leg opening to the armhole.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the crotch seam.", sBodyText)
        End Select
        AppendListItem("Press the seams.", sBodyText)
        CreateNumberedList(sBodyText)
        ' The sleeve drawing is the same for every style and sits on the right of the shoulder
        ' seam drawing.
        sImageName2 = udtImagePath.GuideSheets & "FITGARMENTS\ShirtSleeveSeams.png"
        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
        ' A divider separates the pair from the side seam drawing, which is placed last.
        InsertImageDivider()
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' The fitting garment guides of each collection. Men's garments take the tailored dart
    ''' settings; knit fitting pants and skirts have an elastic waist and no zipper.
    ''' </summary>
    Friend Sub PMBFitGarmentGuide(ByRef sBodyText As String)
        ' PMB, PMC and PMV pass the same flags, so they write identical guides; only PMK and PMT
        ' differ from them.
        FitGarmentGuide(False, False, sBodyText)
    End Sub
    Friend Sub PMCFitGarmentGuide(ByRef sBodyText As String)
        FitGarmentGuide(False, False, sBodyText)
    End Sub
    Friend Sub PMKFitGarmentGuide(ByRef sBodyText As String)
        ' The knit flag is read only for pants and skirts; upper garments in this collection are
        ' written the same way as in the woven collections.
        FitGarmentGuide(False, True, sBodyText)
    End Sub
    Friend Sub PMTFitGarmentGuide(ByRef sBodyText As String)
        ' The tailored flag only changes which routine sets the upper dart flags; the pants and
        ' skirt path never reads it.
        FitGarmentGuide(True, False, sBodyText)
    End Sub
    Friend Sub PMVFitGarmentGuide(ByRef sBodyText As String)
        FitGarmentGuide(False, False, sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the fitting garment steps in sewing order: darts, seams, center seams and waist for
    ''' pants and skirts; darts, center seams, then the seams and sleeves for the upper garments. A
    ''' fitting style not named here, such as the fitting bra, gets no steps.
    ''' </summary>
    Private Sub FitGarmentGuide(ByVal bTailored As Boolean, ByVal bKnits As Boolean, ByRef sBodyText As String)
        ' All four flags start False and are handed to the dart-setting routine for the style; the
        ' darts step is written when either the front or back dart flag comes back True.
        Dim bMakeDarts As Boolean = False
        Dim bMakePrincess As Boolean = False
        Dim bBMakeDarts As Boolean = False
        Dim bBMakePrincess As Boolean = False

        ' The style text must match one of these names exactly; any other value writes nothing and
        ' leaves the step counter unchanged.
        Select Case udtStyleText.UStyle
            Case "Fitting Pants", "Fitting Skirt"
                ' Lower garments sew darts if any, then the side seams, and only then the center
                ' seam and zipper.
                SetLowerDarts(bMakeDarts, bMakePrincess, bBMakeDarts, bBMakePrincess)
                If bMakeDarts Or bBMakeDarts Then SewFitGarmentDarts(bMakeDarts, bBMakeDarts, sBodyText)
                SewFitGarmentSeams(sBodyText)
                ' Knits replace both the zipper step and the waistband with the elastic casing;
                ' e.g. a knit skirt with no darts writes just two steps, seams and elastic waist.
                If bKnits Then
                    SewFitGarmentElasticWaist(sBodyText)
                Else
                    SewFitGarmentCenterSeams(sBodyText)
                    SewFitGarmentWaistband(sBodyText)
                End If
            Case "Fitting Dress", "Strapless Fitting Dress", "Fitting Top", "Fitting Shirt", "Fitting Leotard"
                ' Tailored collections take their upper dart flags from SetTMUpperDarts; all
                ' others use SetUpperDarts.
                If bTailored Then
                    SetTMUpperDarts(bMakeDarts, bMakePrincess, bBMakeDarts, bBMakePrincess)
                Else
                    SetUpperDarts(bMakeDarts, bMakePrincess, bBMakeDarts, bBMakePrincess)
                End If
                If bMakeDarts Or bBMakeDarts Then SewFitGarmentDarts(bMakeDarts, bBMakeDarts, sBodyText)
                ' Upper garments sew the center seam and zipper before the side seams, the reverse
                ' of the lower-garment order.
                SewFitGarmentCenterSeams(sBodyText)
                ' The result is stored in the global gbShirtSleeve before the test below, so the
                ' test uses this call's answer.
                gbShirtSleeve = GetGSShirtSleeve()
                ' Shirt sleeves also need a sleeve style above zero, so a sleeveless garment
                ' always takes the Else branch and gets the seams step with no sleeve step. The
                ' shirt-sleeve step includes the seams itself, which is why SewFitGarmentSeams is
                ' not called on that path.
                If gbShirtSleeve And udtStyle.SleeveStyle > 0 Then
                    SewFitGarmentsShirtSleeves(sBodyText)
                Else
                    SewFitGarmentSeams(sBodyText)
                    If udtStyle.SleeveStyle > 0 Then SewFitGarmentsSetInSleeves(sBodyText)
                End If
        End Select
    End Sub
End Module
