''' <summary>
''' Sewing steps of the guide sheet for sleeves, sleeve treatments and waist yokes, and the style
''' codes the drawings compare against. Every step appends to the sBodyText it is given, which is
''' the guide sheet's own text, so the order of the calls is the order of the printed steps.
''' </summary>
Module modSew

    ''' <summary>
    ''' PantLenOption: 1 shorts, 2 Bermuda, 3 knee, 4 capri, 5 long.
    ''' </summary>
    Friend Enum eBlockLengths
        ''' <summary>
        ''' The values run 1 to 5 with no gaps, from the shortest length to the longest, so each
        ''' length is one step longer than the code before it.
        ''' </summary>
        Shorts = 1
        Bermuda = 2
        Knee = 3
        Capri = 4
        [Long] = 5
    End Enum

    ''' <summary>
    ''' Peplum and upper lengths (ULength): 2 knee, 3 long; any other value is the short length.
    ''' </summary>
    Friend Enum eUpperLengths
        ''' <summary>
        ''' No member stands for the short length. Code that tests for short has to compare against
        ''' these two members instead of naming a short member.
        ''' </summary>
        Knee = 2
        [Long] = 3
    End Enum

    ''' <summary>
    ''' Upper closure codes (UClosure).
    ''' </summary>
    Friend Enum eClosure
        ''' <summary>
        ''' The codes are set explicitly and are not consecutive: 6 and 8 to 12 are absent. A member
        ''' added after Double_Breasted with no value would take 14 by Visual Basic's
        ''' auto-numbering.
        ''' </summary>
        None = 0
        Single_Button = 1
        Double_Button = 2
        Zipper = 3
        RHZipper = 4
        LHZipper = 5
        Hidden_Zipper = 7
        Double_Breasted = 13
    End Enum

    ''' <summary>
    ''' Front dart codes (FDarts), as SetUpperFrontDarts sets them. The codes from Diamond on belong
    ''' to styles that the style tree no longer offers; they follow the last code it sets.
    ''' </summary>
    Friend Enum eFDarts
        ''' <summary>
        ''' Codes 12 to 15 have no member here. The enum jumps from Blouson straight to Diamond.
        ''' </summary>
        Blouson = 11
        Diamond = 16
        Side_Dart_Crotch = 17
        Diamond_Wedge_Mid_Hip = 18
        Modified_Side_Darts = 19
        No_CF_Dart = 20
    End Enum

    ''' <summary>
    ''' Leg styles of the straight garment leg (PantLegStyle).
    ''' </summary>
    Friend Class mzStraightGarmentLeg
        ''' <summary>
        ''' The class holds nothing but this enum, so code names a value through the class, as in
        ''' mzStraightGarmentLeg.ePantsLegStyles.Flared.
        ''' </summary>
        Friend Enum ePantsLegStyles
            Slim = 1
            Tapered = 2
            Flared = 3
            Straight = 4
            BootCut = 5
        End Enum
    End Class

    ''' <summary>
    ''' This is module-level state shared by every titled step. Each of those routines assigns it
    ''' before calling InsertStepTitle, so no title carries over from one step to the next.
    ''' </summary>
    Private sStepTitle As String = ""
    ''' <summary>
    ''' This is also shared. Every routine here that calls PlaceImageWithCaptionAbove assigns it
    ''' first, in every branch. SewSleeveCuffs and the whole-sleeve treatments leave it untouched
    ''' and call their own picture routines instead.
    ''' </summary>
    Private sImageName As String = ""
    ''' <summary>
    ''' This is passed unchanged to every SetListCounter call in the module, so every step list
    ''' opens with the same span.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#Region "Sleeve construction (list items)"
    ''' <summary>
    ''' The four routines in this region only append items: they run between the caller's
    ''' SetListCounter and CreateNumberedList.
    ''' </summary>
    Friend Sub SewSleeveUnderarmSeam(ByRef sBodyText As String)
        ' These three items are also pulled into the lists of SewConvertibleSleeve and the
        ' whole-sleeve treatments. Changing them changes the numbering of every step that follows
        ' them in those lists.
        AppendListItem("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
        AppendListItem("Stitch the underarm seam along the seam line.", sBodyText)
        AppendListItem("Apply desired seam finish and press the underarm seam flat.", sBodyText)
    End Sub

    Friend Sub SewSmoothSleeveCap(ByRef sBodyText As String)
        ' The first item asks the reader to pull up basting threads. Callers therefore write an
        ' ease-stitch item before this routine, as each whole-sleeve treatment below does.
        AppendListItem("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the front rectangle and back circle markings to the corresponding front and back armhole markings. Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pull up the machine basting threads and ease the sleeve evenly, pinning as you go.  Check the sleeve cap to be certain no puckers have formed.", sBodyText)
        AppendListItem("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
        AppendListItem("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
        AppendListItem("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
    End Sub

    ''' <summary>
    ''' This matches SewSmoothSleeveCap step for step, except that the cap is gathered instead of
    ''' eased and there is no pucker check. It likewise assumes basting rows were written earlier.
    ''' </summary>
    Friend Sub SewGatheredSleeveCap(ByRef sBodyText As String)
        AppendListItem("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the front rectangle and back circle markings to the corresponding front and back armhole markings. Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
        AppendListItem("Stitch the sleeve into the armhole holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again 1/4 inch (0.6 cm) inside the first row of stitching.", sBodyText)
        AppendListItem("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
        AppendListItem("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
    End Sub

    ''' <summary>
    ''' This needs no basting rows: the inner circle is staystitched and clipped instead. Unlike the
    ''' other caps, the allowances are pressed toward the garment.
    ''' </summary>
    Friend Sub SewCircleSleeveCap(ByRef sBodyText As String)
        AppendListItem("Staystitch the inner circle of the sleeve just inside the seam line and clip the seam allowance to, but not through, the staystitching.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the inner circle of the sleeve to the armhole matching the shoulder notch to the shoulder seam and the marking symbols.", sBodyText)
        AppendListItem("Stitch the sleeve into the armhole along the seam line.", sBodyText)
        AppendListItem("Apply any desired seam finishes and press the seam allowances toward the garment.", sBodyText)
    End Sub
#End Region

#Region "Sleeve hems, plackets and cuffs"
    ''' <summary>
    ''' Hem shape 2 turns back a facing, 3 and 4 are wide hems; every other shape gets the plain
    ''' narrow hem.
    ''' </summary>
    Friend Sub SewSleeveHemShape(ByRef sBodyText As String)
        ' Every titled step follows the same order: raise giStepCounter once, write the divider,
        ' write the title, then open the list with SetListCounter.
        giStepCounter += 1
        sStepTitle = "Sew Sleeve Hem"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' For example, shape 2 gets the foldback text and image, and shape 4 gets the wide-hem
        ' text. Any value not listed, including 0 and the faced shapes 5, 6 and 8, reaches Case
        ' Else.
        Select Case udtStyle.SleeveHemShape
            Case 2
                AppendListItem("Finish the raw edge of the sleeve hem facing as desired.", sBodyText)
                AppendListItem("Fold the facing to the RIGHT side of the sleeve along the foldline and press.", sBodyText)
                AppendListItem("Tack the facing at the underarm seam so that it stays turned back.", sBodyText)
                sImageName = udtImagePath.GuideSheets & "SLEEVES\HEMS\SleeveHemFoldBack.png"
            Case 3, 4
                AppendListItem("Finish the raw edge of the sleeve hem as desired.", sBodyText)
                AppendListItem("Turn the wide hem allowance to the inside of the sleeve along the foldline and press.", sBodyText)
                AppendListItem("Stitch the hem in place by hand or topstitch from the RIGHT side of the sleeve.", sBodyText)
                sImageName = udtImagePath.GuideSheets & "SLEEVES\HEMS\SleeveHemWide.png"
            Case Else
                AppendListItem("Finish raw edge of sleeve hem as desired.", sBodyText)
                AppendListItem("Turn sleeve hem to inside of sleeve along foldline and press.", sBodyText)
                AppendListItem("Stitch permanently in place using appropriate technique.", sBodyText)
                sImageName = udtImagePath.GuideSheets & "SLEEVES\HEMS\SleeveHem.png"
        End Select
        ' The list is closed only after the chosen branch has appended its three items. The image
        ' is placed after the list, using the path that branch set.
        CreateNumberedList(sBodyText)
        ' The caption is passed empty, so only the image path varies.
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' Hem shapes 5, 6 and 8 are faced. The facing goes on while the sleeve is still flat, so it is
    ''' written ahead of the sleeve construction.
    ''' </summary>
    Friend Sub SewSleeveHemFacing(ByRef sBodyText As String)
        ' This follows the same numbering and list pattern as the other steps. Only its position
        ' in the caller's sequence places it before the sleeve construction.
        giStepCounter += 1
        sStepTitle = "Sew Sleeve Hem Facing"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Apply interfacing to the WRONG side of the sleeve hem facings, if desired.", sBodyText)
        AppendListItem("Finish the upper raw edge of each facing as desired.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the sleeve hem facing to the sleeve along the shaped hemline.", sBodyText)
        AppendListItem("Trim the seam, clip the curves and points, and understitch the facing.", sBodyText)
        ' This item and the next refer to the underarm seam, which a later step sews. The facing
        ' text reads correctly only if that step prints after this one.
        AppendListItem("Open the facing out; the underarm seam is stitched through the sleeve and facing in one continuous seam.", sBodyText)
        AppendListItem("After the underarm seam is sewn, turn the facing to the inside, press and tack at the seam.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemFacing.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' A sleeve placket when SleevePlacket is set; otherwise a cuff opening finished along the
    ''' marked slit.
    ''' </summary>
    Friend Sub SewSleevePlacket(ByRef sBodyText As String)
        giStepCounter += 1
        ' Any value above zero counts as a placket; zero or a negative code gives the plain
        ' opening. The same test is repeated below, so both tests must stay in step.
        If udtStyle.SleevePlacket > 0 Then
            ' The title takes the placket's display text, so a placket with no text gives "Sew
            ' Sleeve Placket".
            sStepTitle = "Sew " & udtStyleText.SleevePlacket & " Sleeve Placket"
        Else
            sStepTitle = "Sleeve Opening"
        End If
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The two reinforcing and slashing items are shared by both branches, so they are items 1
        ' and 2 whichever finish follows.
        AppendListItem("To reinforce the opening, machine stitch along the marking lines with small stitches.", sBodyText)
        AppendListItem("Slash down the center of the opening to, but not through, the machine stitches.", sBodyText)
        ' A placket adds four items, making six in all. The plain opening adds one, making three.
        If udtStyle.SleevePlacket > 0 Then
            AppendListItem("With the RIGHT side of the placket to the WRONG side of the sleeve, stitch the placket along the opening.", sBodyText)
            AppendListItem("Press the seam allowances toward the placket.", sBodyText)
            AppendListItem("Turn under the seam allowance on the other long edge of the placket and topstitch it over the seam on the RIGHT side.", sBodyText)
            AppendListItem("Fold the front side of the placket to the inside and stitch diagonally across the top of the placket.", sBodyText)
            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleevePlacket.png"
        Else
            AppendListItem("Roll the seam allowance under twice along the opening to enclose the raw edge and stitch in place along the fold.", sBodyText)
            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\PlacketCleanFinish.png"
        End If
        CreateNumberedList(sBodyText)
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' Cuffs cut with a facing and interfacing (the same codes the cutting list gives a facing)
    ''' are faced; the others are cut in one piece and folded. Cuff 21 is a bound hem.
    ''' </summary>
    Friend Sub SewSleeveCuffs(ByRef sBodyText As String)
        ' Cuff 21 leaves before giStepCounter is raised or any title is written. Whatever
        ' BoundSleeveHem writes is the whole step for that cuff.
        Select Case udtStyle.SleeveCuff
            Case 21
                BoundSleeveHem(sBodyText)
                Exit Sub
        End Select
        ' From here on, cuff 21 can no longer occur.
        giStepCounter += 1
        sStepTitle = "Sew Sleeve Cuffs"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' This gathering or pleating item opens both cuff lists, so it is always item 1.
        AppendListItem("Stitch two rows of basting stitches along the sleeve hem seamline and pull up to fit the cuff, or fold any sleeve pleats along the markings and baste.", sBodyText)
        Select Case udtStyle.SleeveCuff
            ' For example, cuff 9 takes this branch: eight items, ending with the buttonhole, for
            ' nine in the list. Cuff 3 falls to Case Else: five items, for six in the list.
            Case 1, 2, 4, 9, 11, 12, 13, 14, 15, 19, 22
                AppendListItem("Apply interfacing to the WRONG side of the cuff. If using iron-on interfacing, trim the seam allowances of the interfacing before applying.", sBodyText)
                AppendListItem("Press under the seam allowance along the long upper edge of the cuff facing.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the cuff to the cuff facing along the ends and the lower edge.", sBodyText)
                AppendListItem("Trim the seam allowances, clip the corners, turn the cuff right side out and press.", sBodyText)
                AppendListItem("With RIGHT sides together, stitch the cuff to the sleeve matching the ends of the cuff to the edges of the opening.", sBodyText)
                AppendListItem("Trim the seam and press the seam allowances toward the cuff.", sBodyText)
                AppendListItem("Slip stitch the folded edge of the cuff facing over the seam on the inside of the sleeve.", sBodyText)
                AppendListItem("Stitch a buttonhole on the cuff overlap and attach the button.", sBodyText)
            Case Else
                AppendListItem("Apply interfacing to the WRONG side of half the cuff, if desired.", sBodyText)
                AppendListItem("With RIGHT sides together, fold the cuff in half matching the short ends and stitch.", sBodyText)
                AppendListItem("Open out the cuff and, with WRONG sides together, fold the cuff in half lengthwise matching the long edges and press.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the cuff to the sleeve matching the cuff seam to the underarm seam and stitch.", sBodyText)
                AppendListItem("Apply desired seam finish and press the seam allowances toward the sleeve.", sBodyText)
        End Select
        CreateNumberedList(sBodyText)
        ' Pictures come from SleeveCuffPics, not from sImageName. The value left by an earlier
        ' step is not used here.
        SleeveCuffPics(sBodyText)
    End Sub

    ''' <summary>
    ''' The detachable sleeve is finished on its own, then fastened to the armhole.
    ''' </summary>
    Friend Sub SewConvertibleSleeve(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Convertible Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The nested call appends into this step's open list. The underarm seam becomes items 1 to
        ' 3, and the cap finishing that follows becomes item 4.
        SewSleeveUnderarmSeam(sBodyText)
        AppendListItem("Finish the sleeve cap with a bias binding or a narrow facing so that the sleeve can be worn without the garment.", sBodyText)
        AppendListItem("Finish the garment armhole with a facing or binding.", sBodyText)
        ' This item is numbered 6: after the three underarm items and the two finishing items.
        AppendListItem("Mark the locations of the snaps or buttons evenly around the sleeve cap and the armhole, matching the shoulder notch to the shoulder seam.", sBodyText)
        AppendListItem("Attach the snaps, or stitch the buttonholes on the sleeve cap and sew the buttons to the armhole.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\ConvertibleSleeve.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
#End Region

#Region "Sleeves written in full"
    Friend Sub SewCapeSleeve(ByRef sBodyText As String)
        giStepCounter += 1
        ' The title comes from the style text. If SleeveStyle's text is "Cape", the title is "Cape
        ' Sleeve".
        sStepTitle = udtStyleText.SleeveStyle & " Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Finish the outer edge of the cape sleeve with a narrow hem, a facing or a lining, as desired.", sBodyText)
        ' The cape sleeve is attached only between the markings, which is why the next item
        ' finishes the armhole below them on its own.
        AppendListItem("Baste the cape sleeve to the armhole between the front and back markings, matching the center mark to the shoulder seam.", sBodyText)
        AppendListItem("Clean finish or bind the armhole below the markings.", sBodyText)
        AppendListItem("Stitch the cape sleeve to the armhole and apply any desired seam finish.", sBodyText)
        AppendListItem("Press the seam allowances toward the garment.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\CapeSleeve.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    Friend Sub SewShoulderCapeletSleeve(ByRef sBodyText As String)
        giStepCounter += 1
        ' This uses the same style-text title pattern as SewCapeSleeve.
        sStepTitle = udtStyleText.SleeveStyle & " Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the capelet to the capelet lining along the outer edge.", sBodyText)
        AppendListItem("Trim the seam, clip the curves, turn the capelet right side out and press.", sBodyText)
        AppendListItem("Baste the raw edges of the capelet together along the shoulder seam line.", sBodyText)
        ' The capelet must be basted in before the neckline and armholes are finished. Its step
        ' has to print ahead of those steps.
        AppendListItem("Pin the capelet to the garment shoulder matching the marking symbols and baste in place before the neckline and armholes are finished.", sBodyText)
        AppendListItem("Finish the armholes with a facing or binding, catching the capelet in the seam.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\ShoulderCapelet.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    Friend Sub SewCrescentSleeve(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = udtStyleText.SleeveStyle & " Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Finish the inner curved edge of the crescent sleeve with a narrow hem or bias binding.", sBodyText)
        ' The rows basted here are what the fourth item pulls up to fit the armhole.
        AppendListItem("Baste two rows of ease stitches along the outer curved edge between the markings.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the sleeve to the armhole matching the center mark to the shoulder seam and the ends to the front and back markings.", sBodyText)
        AppendListItem("Pull up the basting stitches to fit and stitch the sleeve into the armhole.", sBodyText)
        AppendListItem("Clean finish or bind the armhole below the markings.", sBodyText)
        AppendListItem("Apply any desired seam finish and press the seam allowances toward the garment.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\CrescentSleeve.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
#End Region

#Region "Sleeve treatments"
    ''' <summary>
    ''' The treatments in this region are sewn first; the sleeve is then finished by the markings,
    ''' placket and sleeve construction steps.
    ''' </summary>
    Friend Sub SewSleeveTrtBackInsets(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' This compares display text, not a code. The strings must match the treatment text
        ' exactly; any other text, including a changed spelling, gets the flounce item.
        Select Case udtStyleText.SleeveTreatment
            Case "Back Ruffle Inset", "Dart Seam Ruffle"
                AppendListItem("Finish the outer edge of the ruffle with a narrow hem.", sBodyText)
                AppendListItem("Baste two rows of ease stitches along the inner edge of the ruffle and pull up to fit the opening.", sBodyText)
            Case "Back Wing Inset"
                AppendListItem("With RIGHT sides together, stitch the wing insets together along the outer edge, leaving the inner edge open.", sBodyText)
                AppendListItem("Trim the seam, clip the curves, turn right side out and press.", sBodyText)
            Case Else
                AppendListItem("Finish the outer edge of the flounce with a narrow hem.", sBodyText)
        End Select
        ' From here the three items are common to every inset, so a ruffle inset lists five items
        ' and a plain flounce lists four.
        AppendListItem("Baste the inset to the RIGHT side of the sleeve back along the seam line, matching the marking symbols.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the sleeve back to the sleeve front along the vertical seam, catching the inset in the seam.", sBodyText)
        AppendListItem("Apply desired seam finish and press the seam toward the front.", sBodyText)
        CreateNumberedList(sBodyText)
        ' The image file name is built from the treatment text passed through RemoveSpaces.
        ' Renaming a treatment's text changes which file is looked up.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\TREATMENTS\" & RemoveSpaces(udtStyleText.SleeveTreatment) & ".png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    Friend Sub SewSleeveTrtChevron(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Chevron Sleeve Sections"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Lay out the sleeve sections 1 to 5 in order, matching the marking symbols.", sBodyText)
        ' Sections are joined in numeric order, each onto the growing piece, which is why the
        ' first item lays them out 1 to 5.
        AppendListItem("With RIGHT sides together, stitch section 1 to section 2, then add sections 3, 4 and 5 in turn.", sBodyText)
        AppendListItem("Apply desired seam finish and press all seams in the same direction.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\TREATMENTS\Chevron.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    Friend Sub SewSleeveTrtDiamondInsets(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' Staystitching and clipping come before the inset is pinned. The clipped corners let the
        ' opening spread to the inset's points.
        AppendListItem("Staystitch the opening of the lower sleeve along the seam line and clip into the corners or curves just to the stitching.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the inset into the opening matching the marking symbols and stitch, pivoting at the points.", sBodyText)
        AppendListItem("Press the seam allowances toward the lower sleeve.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the lower sleeve to the upper sleeve.", sBodyText)
        AppendListItem("Apply desired seam finish and press the seam allowances up.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\TREATMENTS\" & RemoveSpaces(udtStyleText.SleeveTreatment) & ".png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    Friend Sub SewSleeveTrtFrontInsets(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' Only the exact text "Inset Pleats" folds pleats; every other front inset is eased in
        ' with basting rows.
        Select Case udtStyleText.SleeveTreatment
            Case "Inset Pleats"
                AppendListItem("Fold the pleats in the inset along the marked lines and baste across the top and bottom.", sBodyText)
            Case Else
                AppendListItem("Baste two rows of ease stitches across the top and bottom of the inset and pull up to fit the opening.", sBodyText)
        End Select
        AppendListItem("With RIGHT sides together, stitch the inset to the sleeve front sections matching the marking symbols.", sBodyText)
        AppendListItem("Apply desired seam finish and press the seam allowances away from the inset.", sBodyText)
        CreateNumberedList(sBodyText)
        ' This follows the same text-derived image name as the other inset treatments.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\TREATMENTS\" & RemoveSpaces(udtStyleText.SleeveTreatment) & ".png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    Friend Sub SewSleeveTrtPointed(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment & " Lower Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The point pivots in this item are why the next item clips the corners before turning.
        AppendListItem("With RIGHT sides together, stitch the lower sleeve to the lower sleeve facing along the shaped edge, pivoting at the points.", sBodyText)
        AppendListItem("Trim the seam, clip the curves and corners, turn right side out and press.", sBodyText)
        AppendListItem("Baste the raw edges together and baste the lower sleeve to the sleeve matching the marking symbols.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SLEEVES\TREATMENTS\" & RemoveSpaces(udtStyleText.SleeveTreatment) & ".png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' The treatments from here on are the whole sleeve: each ends with the sleeve set into the
    ''' armhole.
    ''' </summary>
    Friend Sub SewSleeveTrtTieOpening(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Tie Opening Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' This list counts four items of its own, three underarm items, four cap items and the hem
        ' item, making twelve in all.
        AppendListItem("With RIGHT sides together, fold each tie in half lengthwise and stitch the long edge and one end.", sBodyText)
        AppendListItem("Trim, turn the ties right side out and press.", sBodyText)
        AppendListItem("Finish the edges of the sleeve opening with a narrow hem, catching the raw ends of the ties at the markings.", sBodyText)
        ' This ease-stitch item has to stay ahead of the SewSmoothSleeveCap call, whose first item
        ' pulls up these threads.
        AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
            & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        SewSleeveUnderarmSeam(sBodyText)
        SewSmoothSleeveCap(sBodyText)
        AppendListItem("Hem the sleeve as desired.", sBodyText)
        CreateNumberedList(sBodyText)
        ' Pictures come from SetInSleevePics, so sImageName keeps whatever an earlier step left in
        ' it.
        SetInSleevePics(sBodyText)
    End Sub

    Friend Sub SewSleeveTrtBands(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The text "Band with Ruffle" adds two items. Any other text adds one, so the list runs to
        ' twelve or eleven items.
        Select Case udtStyleText.SleeveTreatment
            Case "Band with Ruffle"
                AppendListItem("Finish the lower edge of the ruffle with a narrow hem and baste two rows of ease stitches along the upper edge.", sBodyText)
                AppendListItem("Pull up the basting stitches to fit the lower edge of the band.", sBodyText)
            Case Else
                AppendListItem("Finish the lower edge of the flounce with a narrow hem.", sBodyText)
        End Select
        ' This wording names both a ruffle and a flounce so that it reads correctly after either
        ' branch.
        AppendListItem("With RIGHT sides together, stitch the ruffle or flounce to the lower edge of the band.", sBodyText)
        AppendListItem("With RIGHT sides together, stitch the band to the lower edge of the sleeve and press the seam allowances toward the band.", sBodyText)
        AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
            & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        SewSleeveUnderarmSeam(sBodyText)
        ' Unlike the tie-opening and flared-slit sleeves, no hem item follows, because the band
        ' finishes the lower edge.
        SewSmoothSleeveCap(sBodyText)
        CreateNumberedList(sBodyText)
        SetInSleevePics(sBodyText)
    End Sub

    Friend Sub SewSleeveTrtFlaredSlit(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Flared Slit Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' The slit is left open in this seam, and the third item finishes its edges, so the slit
        ' position comes from the markings.
        AppendListItem("With RIGHT sides together, stitch the flared lower sleeve to the upper sleeve, leaving the slit open between the markings.", sBodyText)
        AppendListItem("Press the seam allowances toward the upper sleeve.", sBodyText)
        AppendListItem("Finish the edges of the slit with a narrow hem, or face them as desired.", sBodyText)
        ' This is the same ease-stitch item as the other whole-sleeve treatments. It keeps the cap
        ' items that follow consistent.
        AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
            & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        SewSleeveUnderarmSeam(sBodyText)
        SewSmoothSleeveCap(sBodyText)
        AppendListItem("Hem the sleeve as desired.", sBodyText)
        CreateNumberedList(sBodyText)
        SetInSleevePics(sBodyText)
    End Sub

    Friend Sub SewSleeveTrtLowPuff(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Low Puff Sleeve"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' There are two sets of basting rows, upper and lower, each pulled up separately by the
        ' next two items.
        AppendListItem("Baste two rows of ease stitches along the upper and lower edges of the lower sleeve.", sBodyText)
        AppendListItem("Pull up the upper basting stitches to fit the upper sleeve and, with RIGHT sides together, stitch the lower sleeve to the upper sleeve.", sBodyText)
        AppendListItem("Pull up the lower basting stitches to fit the band and, with RIGHT sides together, stitch the band to the lower sleeve.", sBodyText)
        AppendListItem("Press the seam allowances toward the band.", sBodyText)
        AppendListItem("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  " _
            & "The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        SewSleeveUnderarmSeam(sBodyText)
        ' The band is finished after the underarm seam closes the sleeve into a tube and before
        ' the cap is set. Moving it changes the numbering of the following cap items.
        AppendListItem("Fold the band in half to the inside, turn under the seam allowance and slip stitch over the seam.", sBodyText)
        ' This list has five items, three underarm items, the band item and four cap items, making
        ' thirteen in all.
        SewSmoothSleeveCap(sBodyText)
        CreateNumberedList(sBodyText)
        SetInSleevePics(sBodyText)
    End Sub
#End Region

    ''' <summary>
    ''' Jeans yokes: the back yoke is joined before the closures and seams that follow.
    ''' </summary>
    Friend Sub SewWaistYokes(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Waist Yokes"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' This names each back yoke, so there is one yoke per pant back.
        AppendListItem("With RIGHT sides together, stitch each back yoke to the pant back matching the marking symbols.", sBodyText)
        AppendListItem("Apply desired seam finish and press the seam allowances toward the yoke.", sBodyText)
        ' The double topstitching is optional, but it sits inside the same numbered list as the
        ' required seams.
        AppendListItem("Topstitch the yoke from the RIGHT side close to the seam, and again 1/4 inch (0.6 cm) away, if desired.", sBodyText)
        CreateNumberedList(sBodyText)
        ' This image lives under the lower-pants seams folder, unlike the sleeve images above.
        sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\WaistYokes.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

End Module
