''' <summary>
''' Writes the "WTD" seam steps of a sewing guide sheet: center seams for upper garments, jumpsuits,
''' skirts and pants, side seams and inseams, sleeve hem and cuff follow-ups, and the clean-finished
''' center placket. Each step method advances giStepCounter, places a divider and a step title, then
''' appends one or more numbered instruction lists to the caller's sBodyText. It then places images
''' whose file paths are built from style and closure codes. The module-level strings are scratch
''' state shared by all methods, so each method sets the ones it reads before reading them.
''' </summary>
Module modGSDollSeams
    ' Purpose   :   All Body Type Upper Seams relating to Centers, sideseams and sleeve cuffs and pants

    Dim sImageName As String = ""
    ''' <summary>
    ''' Scratch paths for the two- and three-picture layouts; sImageName3 is only assigned where
    ''' PlaceImagesThreeWithCaption is called.
    ''' </summary>
    Dim sImageName1 As String = ""
    Dim sImageName2 As String = ""
    Dim sImageName3 As String = ""
    ''' <summary>
    ''' Set immediately before each InsertStepTitle call, so its value only matters for the step
    ''' currently being written.
    ''' </summary>
    Dim sStepTitle As String = ""
    ''' <summary>
    ''' Passed as the second argument of every SetListCounter call in this module, so all
    ''' instruction lists here share the same setting; being ReadOnly, it cannot drift between
    ''' steps.
    ''' </summary>
    ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Style fragments that become part of image file names, with sFStyle for front pictures and
    ''' sBStyle for back pictures; they are reassigned from the getters at the start of each method
    ''' that reads them.
    ''' </summary>
    Dim sStyle As String = ""
    Dim sFStyle As String = ""
    Dim sBStyle As String = ""
    ''' <summary>
    ''' Closure abbreviations such as "ZIP", "NC", "SNG" or "CP"; the jumpsuit and upper center-seam
    ''' methods use them both as a folder name and as a file-name prefix.
    ''' </summary>
    Dim sClosure As String = ""
    Dim sFClosure As String = ""
    Dim sBClosure As String = ""
    ''' <summary>
    ''' Neckline fragments appended after the style in front and back image names; the center-seam
    ''' methods clear them first so that styles without a neckline variant contribute nothing to the
    ''' name.
    ''' </summary>
    Dim sFNeck As String = ""
    Dim sBNeck As String = ""
    ''' <summary>
    ''' Folder level inside the center-seam image tree, placed between the bodice and closure
    ''' folders.
    ''' </summary>
    Dim sWaistFit As String = ""
    ''' <summary>
    ''' Garment folder name for center-seam images; the jumpsuit method sets it to "Jumpsuit", and
    ''' the upper method takes it from GetGSSideseamsGarmentType.
    ''' </summary>
    Dim sGarment As String = ""
    ''' <summary>
    ''' Front and back image folders; SewWTDUpperCenterSeams and SewWTDPantCenterSeams declare
    ''' locals with these names, so only SewWTDJumpsuitCenterSeams writes the module-level copies.
    ''' </summary>
    Dim sFImagePath As String = ""
    Dim sBImagePath As String = ""
    ' Purpose   :   All Body Type Upper Seams relating to Centers, sideseams and sleeve cuffs

    Friend Sub SewWTDUpperCenterSeams(ByRef sBodyText As String)
        ' Builds the center-seam step for upper garments: it gathers style, closure and bodice
        ' codes from the getters, overrides some of them from the upper style and
        ' udtStyle.UClosure, writes zipper instructions only for closures 3 and 4, and then places
        ' two pictures. The locals here shadow the module-level path fields of the same names.
        Dim sFImagePath As String = ""
        Dim sBImagePath As String = ""
        Dim sBodice As String = ""
        ' Cleared at the start because only Sundress, Halter and Strapped assign a neckline below;
        ' otherwise a value left over from an earlier method would leak into the file name.
        sFNeck = ""
        sBNeck = ""
        ' Initial codes from the getters; the Select and If blocks below may overwrite any of the
        ' style and closure values, so the getters act only as defaults.
        sFStyle = GetGSUpperCenterSeamsStyle()
        sBStyle = GetGSBackStyle()
        sGarment = GetGSSideseamsGarmentType()
        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()
        ' Fixed here rather than taken from GetGSWaistFit as the jumpsuit method does, so every
        ' upper center-seam picture comes from an "Unfitted" folder.
        sWaistFit = "Unfitted"
        sBodice = GetGSCenterSeamsBodiceLength()

        'Front and back neckline determined by the style of the upper portion of the blouse
        Select Case udtStyleText.UStyle
            Case "Ballerina", "Crossover", "Dress Shirt", "Casual Shirt", "Oversized Shirt", "Caftan"
                sFStyle = "Classic"
                sBStyle = "Classic"
            Case "Crop Top", "Cropped"
                sFStyle = "CropTop"
                sBStyle = "CropTop"
            Case "Sundress"
                'Needs measurement used to draft the neckline
                sFNeck = "Straight"
                sBNeck = "Straight"
            Case "Halter"
                sFNeck = "StraightVee"
                sBNeck = "Straight"
            Case "Strapped"
                sFNeck = "Scooped"
        End Select
        'Front / Back Closure and Style
        If udtStyle.UClosure = 3 Then
            sFClosure = "ZIP"
            sBClosure = "NC"
        ElseIf udtStyle.UClosure = 4 Then
            sBClosure = "ZIP"
            sFClosure = "NC"
            ' A back zipper also raises the front center seam flag. It is only ever set True here,
            ' so a value set earlier in the run stays in place for other closures.
            gbGSFCenterSeam = True
        ElseIf udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            sFClosure = "SNG"
            sBClosure = "NC"
        End If

        'Begin Output to Guide Sheet
        giStepCounter += 1
        sStepTitle = "Center Seams"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        'Labels for the center seams
        If udtStyle.UClosure = 3 Then
            InsertStepLabel("Center Front  Seam", sBodyText)
            ' Each list opens with SetListCounter(True, …), receives its items through
            ' AppendListItem, and is closed by CreateNumberedList; the same three-call pattern is
            ' used for every numbered list in this module.
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("Mark the location for the zipper on the center front seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
            AppendListItem("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendListItem("With RIGHT sides together, stitch the center front seam along the seamline from the hemline to the zipper marking.", sBodyText)
            AppendListItem("Baste the center front seam line from the zipper marking to the neckline.", sBodyText)
            AppendListItem("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
            AppendListItem("Press the center front seam open.", sBodyText)
            CreateNumberedList(sBodyText)
        ElseIf udtStyle.UClosure = 4 Then
            InsertStepLabel("Center Back Seam", sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("Mark the location for the zipper on the center back seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
            AppendListItem("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendListItem("With RIGHT sides together, stitch the center back seam along the seamline from the hemline to the zipper marking.", sBodyText)
            AppendListItem("Baste the seam line from the zipper marking to the neckline.", sBodyText)
            AppendListItem("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
            AppendListItem("Press the center back seam open.", sBodyText)
            CreateNumberedList(sBodyText)
        End If
        'Determine folder for center seam front images based upon garment
        Select Case sGarment
            Case "Sheath"
                sFImagePath = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sWaistFit & "\" & sFClosure & "\"
                sBImagePath = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sWaistFit & "\" & sBClosure & "\"
            Case Else
                sFImagePath = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sBodice & "\" & sWaistFit & "\" & sFClosure & "\"
                sBImagePath = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sBodice & "\" & sWaistFit & "\" & sBClosure & "\"
        End Select
        ' The pictures are chosen by the closure number, not by the abbreviations. With a back
        ' zipper (4), both pictures come from the back folder, placket first; with a front zipper
        ' (3), both come from the front folder, zipper first. The neckline fragment is only part
        ' of the zipper picture name.
        Select Case udtStyle.UClosure
            Case 4
                sImageName1 = sBImagePath & "CP" & sBStyle & "CB.png"
                sImageName2 = sBImagePath & "ZIP" & sBStyle & sBNeck & "CB.png"
                PlaceImagesTwoWithCaption(sImageName1, sImageName2, _
                   "Back Placket", "Back Zipper")
            Case 3
                'The right and left center front placket
                sImageName1 = sFImagePath & "ZIP" & sFStyle & sFNeck & "CF.png"
                sImageName2 = sFImagePath & "CP" & sFStyle & "CF.png"
                PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Front Zipper", _
                    "Front Placket")
            Case Else
                ' For any other closure, one front and one back picture are shown. For a Dress
                ' Shirt with closure 1, the front name is the front folder & "SNGClassicCF.png"
                ' and the back name is the back folder & "NCClassicCB.png", because sFNeck and
                ' sBNeck stay empty.
                sImageName1 = sFImagePath & sFClosure & sFStyle & sFNeck & "CF.png"
                sImageName2 = sBImagePath & sBClosure & sBStyle & sBNeck & "CB.png"
                PlaceImagesTwoWithCaption(sImageName1, sImageName2, _
                   "Front", "Back")
        End Select
    End Sub
    ''' <summary>
    ''' Builds the jumpsuit center-seam step. The instructions run from the crotch point and are
    ''' emitted by separate front and back tests on the closure abbreviations, while the pictures
    ''' are chosen by udtStyle.UClosure. The picture paths are written to the module-level
    ''' sFImagePath and sBImagePath.
    ''' </summary>
    Friend Sub SewWTDJumpsuitCenterSeams(ByRef sBodyText As String)
        Dim sBodice As String = ""
        sFNeck = ""
        sBNeck = ""
        ' Both center seam flags are reset before this step; unlike the upper method, nothing in
        ' this method sets them back to True.
        gbGSFCenterSeam = False
        gbGSBCenterSeam = False
        sGarment = "Jumpsuit"
        sFStyle = GetGSUpperCenterSeamsStyle()
        sBStyle = GetGSBackStyle()
        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()

        ' Waist fit and bodice come from the getters here, so both become folder levels of the
        ' jumpsuit image path.
        sWaistFit = GetGSWaistFit()
        sBodice = GetGSBodiceLength()

        'Front and back neckline determined by the style of the upper portion of the jumpsuit
        Select Case udtStyleText.UStyle
            Case "Bib Top", "Overalls"
                sFStyle = "Straight" : sBStyle = "Straight"
            Case "Strapless"
                sFNeck = "Straight"
                sBNeck = "Straight"
            Case "Halter", "Strapped", "Sundress"
                sFNeck = GetGSFNeckAbbr()
        End Select
        'The front center seam style also is dependent upon the closure
        If sFClosure = "ZIP" Then
            Select Case udtStyleText.UStyle
                Case "Bib Top", "Dolman", "Halter", "Overalls", "Raglan", "Straight", _
                    "Strapped", "Strapless", "Sundress", "Tie Top"
                Case Else : sFStyle = "Classic"
            End Select
        ElseIf sBClosure = "ZIP" Then 'The back closure is zipper
            Select Case udtStyleText.UStyle
                Case "Bib Top", "Dolman", "Halter", "Overalls", "Raglan", "Straight", _
                     "Strapped", "Strapless", "Sundress", "Tie Top"
                Case Else : sBStyle = "Classic"
            End Select
        End If
        'Begin Output to Guide Sheet
        giStepCounter += 1 : sStepTitle = "Center Seams"
        InsertImageDivider() : InsertStepTitle(sStepTitle, sBodyText)
        ' The same section text is passed to DollsConstructionNotes, which also checks
        ' gbSmallPatterns itself.
        If gbSmallPatterns = True Then DollsConstructionNotes("Jumpsuit Center Seams", sBodyText)
        ' The front and back tests are independent, so one front list and one back list can both
        ' be written. An abbreviation outside ZIP, SNG and NC writes nothing for that side.
        If sFClosure = "ZIP" Then
            InsertStepLabel("Center Front  Seam", sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("Mark the location for the zipper on the center front seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
            AppendListItem("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendListItem("With RIGHT sides together, stitch the center front seam along the seamline from the crotch point to the zipper marking.", sBodyText)
            AppendListItem("Baste the center front seam line from the zipper marking to the neckline.", sBodyText)
            AppendListItem("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
            AppendListItem("Press the center front seam open.", sBodyText)
            CreateNumberedList(sBodyText)
        End If
        If sFClosure = "SNG" Then
            InsertStepLabel("Center Front Seam", sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("With RIGHT sides together, stitch the center front seam along the seamline from the crotch point to the button placket.", sBodyText)
            AppendListItem("Clip the seam allowance to the stitching at the button placket.", sBodyText)
            CreateNumberedList(sBodyText)
        End If
        If sFClosure = "NC" Then
            InsertStepLabel("Center Front Seam", sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("With RIGHT sides together, stitch along the center front seamline from the crotch point to the neckline.", sBodyText)
            AppendListItem("Apply desired seam finish.", sBodyText)
            AppendListItem("Press the center front seam.", sBodyText)
            CreateNumberedList(sBodyText)
        End If
        If sBClosure = "ZIP" Then
            InsertStepLabel("Center Back Seam", sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("Mark the location for the zipper on the center back seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
            AppendListItem("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendListItem("With RIGHT sides together, stitch the center back seam along the seamline from the crotch point to the zipper marking.", sBodyText)
            AppendListItem("Baste the seam line from the zipper marking to the neckline.", sBodyText)
            AppendListItem("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
            AppendListItem("Press the center back seam open.", sBodyText)
            CreateNumberedList(sBodyText)
        End If
        If sBClosure = "SNG" Then
            InsertStepLabel("Center Front Seam", sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("With RIGHT sides together, stitch along the center front seamline from the crotch point to the neckline.", sBodyText)
            AppendListItem("Apply desired seam finish.", sBodyText)
            AppendListItem("Press the center front seam.", sBodyText)
            CreateNumberedList(sBodyText)
            InsertStepLabel("Center Back Seam", sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("With RIGHT sides together, stitch the center back seam along the seamline from the crotch point to the button placket.", sBodyText)
            AppendListItem("Clip the seam allowance to the stitching at the button placket.", sBodyText)
            CreateNumberedList(sBodyText)
        End If
        If sBClosure = "NC" Then
            InsertStepLabel("Center Back Seam", sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("With RIGHT sides together, stitch along the center back seamline from the crotch point to the neckline.", sBodyText)
            AppendListItem("Apply desired seam finish.", sBodyText)
            AppendListItem("Press the center back seam.", sBodyText)
            CreateNumberedList(sBodyText)
        End If

        ' The front folder is spelled out in upper case while the back folder uses sGarment. Apart
        ' from that, both are GuideSheets & "SEAMS\CENTERS\" & garment & "\" & bodice & "\" &
        ' waist fit & "\" & closure & "\".
        sFImagePath = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\" & sBodice & "\" & sWaistFit & "\" & sFClosure & "\"
        sBImagePath = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sBodice & "\" & sWaistFit & "\" & sBClosure & "\"
        ' Zipper closures get three pictures: the plain opposite side plus the zipper and placket
        ' views of the zipped side, with the file-name prefix "NC" written literally. Every other
        ' closure number falls back to one front and one back picture named from the
        ' abbreviations.
        Select Case udtStyle.UClosure
            Case 4
                sImageName1 = sFImagePath & "NC" & sFStyle & sFNeck & "CF.png"
                sImageName2 = sBImagePath & "CP" & sBStyle & "CB.png"
                sImageName3 = sBImagePath & "ZIP" & sBStyle & sBNeck & "CB.png"
                PlaceImagesThreeWithCaption(sImageName1, sImageName2, sImageName3, "Front", _
                    "Back Placket", "Back Zipper")
            Case 3
                sImageName1 = sFImagePath & "ZIP" & sFStyle & sFNeck & "CF.png"
                sImageName2 = sFImagePath & "CP" & sFStyle & "CF.png"
                sImageName3 = sBImagePath & "NC" & sBStyle & sBNeck & "CB.png"
                PlaceImagesThreeWithCaption(sImageName1, sImageName2, sImageName3, "Front Zipper", _
                    "Front Placket", "Back")
            Case Else
                sImageName1 = sFImagePath & sFClosure & sFStyle & sFNeck & "CF.png"
                sImageName2 = sBImagePath & sBClosure & sBStyle & sBNeck & "CB.png"
                PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Front", "Back")
        End Select
    End Sub

    ''' <summary>
    ''' Writes the skirt center-front step. Closure 3 gets a placket list followed by a zipper list;
    ''' any other closure gets one unlabeled list. One picture, or a placket and zipper pair for
    ''' closure 3, is then taken from the skirt centers folder.
    ''' </summary>
    Friend Sub SewWTDSkirtCenterFrontSeam(ByRef sBodyText As String)
        giStepCounter += 1 : sStepTitle = "Center Front Seam"
        InsertImageDivider() : InsertStepTitle(sStepTitle, sBodyText)
        sStyle = GetGSSkirtCentersName()
        sClosure = GetGSLowerClosureAbbr()

        ' Only udtStyle.LClosure 3 is handled as a front zipper here; the back-seam method uses 4
        ' for the same pattern.
        Select Case udtStyle.LClosure
            Case 3
                InsertStepLabel("Center Placket", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Stitch along the center front seamline from the hem to the marking and back stitch at the marking", sBodyText)
                AppendListItem("Apply desired seam finish and press the seam open.  Seam finish must allow the seam to be pressed open.", sBodyText)
                CreateNumberedList(sBodyText)

                InsertStepLabel("Front Zipper", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the fronts together along the center front seam.", sBodyText)
                AppendListItem("Stitch along the center front seam from the hem to the zipper marking and back stitch at the zipper marking", sBodyText)
                AppendListItem("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendListItem("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                AppendListItem("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                AppendListItem("Press the center front seam open.", sBodyText)
                CreateNumberedList(sBodyText)
            ' No step label is written in this branch, so the list sits directly under the step
            ' title.
            Case Else
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, stitch the center front seam from the hemline to the waistline.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Press the center front seam.", sBodyText)
                CreateNumberedList(sBodyText)
        End Select
        ' Yoked skirts build the name from udtStyleText.LYoke instead of the center style name.
        ' For closure 3 with a Yoked skirt, the two names are "CPYoked" & LYoke & "CFSeam.png" and
        ' "ZIPYoked" & LYoke & "CFSeam.png" in SEAMS\LOWER\SKIRTS\CENTERS.
        If udtStyle.LClosure = 3 Then
            If udtStyleText.LStyle = "Yoked" Then
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & "CPYoked" & udtStyleText.LYoke & "CFSeam.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & "ZIPYoked" & udtStyleText.LYoke & "CFSeam.png"
            Else
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & "CP" & sStyle & "CFSeam.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & "ZIP" & sStyle & "CFSeam.png"
            End If
            PlaceImagesTwoWithCaption(sImageName1, sImageName2, _
                                  "Placket", "Zipper")
        Else
            If udtStyleText.LStyle = "Yoked" Then
                ' In the single-picture case, the closure abbreviation from GetGSLowerClosureAbbr
                ' leads the name, so the same skirt style has one file per closure code.
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & "Yoked" & udtStyleText.LYoke & "CFSeam.png"
            Else
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & sStyle & "CFSeam.png"
            End If
            PlaceImageWithCaptionAbove(sImageName, "")

        End If
    End Sub
    ''' <summary>
    ''' Mirror of the center-front step for the back: closure 4 produces the placket and zipper
    ''' lists and the placket and zipper pictures, and "CBSeam.png" replaces "CFSeam.png" in every
    ''' name.
    ''' </summary>
    Friend Sub SewWTDSkirtCenterBackSeam(ByRef sBodyText As String)
        giStepCounter += 1 : sStepTitle = "Center Back Seam"
        sStyle = GetGSSkirtCentersName()
        sClosure = GetGSLowerClosureAbbr()
        InsertImageDivider() : InsertStepTitle(sStepTitle, sBodyText)
        Select Case udtStyle.LClosure
            Case 4
                InsertStepLabel("Center Placket", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Stitch along the center back seamline from the hem to the marking and back stitch at the marking", sBodyText)
                AppendListItem("Apply desired seam finish and press the seam open.  Seam finish must allow the seam to be pressed open.", sBodyText)
                CreateNumberedList(sBodyText)

                InsertStepLabel("Back Zipper", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the back together along the center back seam.", sBodyText)
                AppendListItem("Stitch along the center back seam from the hem to the zipper marking and back stitch at the zipper marking", sBodyText)
                AppendListItem("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendListItem("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                AppendListItem("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                AppendListItem("Press the center back seam open.", sBodyText)
                CreateNumberedList(sBodyText)
            Case Else
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, stitch the center back seam from the hemline to the waistline.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Press the center back seam.", sBodyText)
                CreateNumberedList(sBodyText)
        End Select
        ' Same file-name scheme as the front seam; only the closure number tested and the "CB"
        ' suffix differ.
        If udtStyle.LClosure = 4 Then
            If udtStyleText.LStyle = "Yoked" Then
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & "CPYoked" & udtStyleText.LYoke & "CBSeam.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & "ZIPYoked" & udtStyleText.LYoke & "CBSeam.png"
            Else
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & "CP" & sStyle & "CBSeam.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & "ZIP" & sStyle & "CBSeam.png"
            End If
            PlaceImagesTwoWithCaption(sImageName1, sImageName2, _
                                  "Placket", "Zipper")
        Else
            If udtStyleText.LStyle = "Yoked" Then
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & "Yoked" & udtStyleText.LYoke & "CBSeam.png"
            Else
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & sStyle & "CBSeam.png"
            End If
            PlaceImageWithCaptionAbove(sImageName, "")

        End If
    End Sub

    ''' <summary>
    ''' Writes the upper side-seam step. The text depends first on the upper style and then on the
    ''' closure, the side-seam picture follows, and the sleeve hem, placket and cuff steps are
    ''' appended last, each through its own helper.
    ''' </summary>
    Friend Sub SewWTDSideSeams(ByRef sBodyText As String)
        giStepCounter += 1 : sStepTitle = "Sew Side Seams"
        InsertImageDivider() : InsertStepTitle(sStepTitle, sBodyText)
        ' Called without checking gbSmallPatterns because DollsConstructionNotes exits by itself
        ' for full-size patterns.
        DollsConstructionNotes("Upper Sideseams", sBodyText)
        ' Closure 5 is the side zipper; the note tells the sewer to leave the right side seam
        ' until after the zipper is in.
        If udtStyle.UClosure = 5 Then
            InsertNote("Make the LEFT sideseam as described and insert the zipper prior to sewing the RIGHT sideseam.", sBodyText)
            InsertBlankRow(sBodyText)
        End If
        ' Sleeve-cut-in-one styles sew the side and underarm seam from hem to sleeve hem. The two
        ' Case groups write identical text, and neither reacts to a side zipper.
        Select Case udtStyleText.UStyle
            Case "Dolman", "Kimono"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                AppendListItem("Stitch along the seamline from the hem to the sleeve hem.", sBodyText)
                AppendListItem("Apply desired seam finish to sideseams.", sBodyText)
                AppendListItem("Press sideseams.", sBodyText)
                CreateNumberedList(sBodyText)
            Case "Raglan", "Peasant", "Warm Up"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                AppendListItem("Stitch along the seamline from the hem to the sleeve hem.", sBodyText)
                AppendListItem("Apply desired seam finish to sideseams.", sBodyText)
                AppendListItem("Press sideseams.", sBodyText)
                CreateNumberedList(sBodyText)
            Case Else
                ' For other styles, a side zipper writes two alternative lists, one for a side
                ' placket and one for a basted zipper opening on the left seam.
                Select Case udtStyle.UClosure
                    Case 5
                        InsertStepLabel("Sew Placket Seam", sBodyText)
                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                        AppendListItem("With RIGHT sides together, stitch the front to the back along the LEFT sideseam from the hemline to the marking.", sBodyText)
                        AppendListItem("Apply desired seam finish.", sBodyText)
                        AppendListItem("Press the sideseams open.", sBodyText)
                        CreateNumberedList(sBodyText)

                        InsertStepLabel("Sew Zipper Seam", sBodyText)
                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                        AppendListItem("With RIGHT sides together, stitch the front to the back along the LEFT sideseam from the hemline to the zipper marking.", sBodyText)
                        AppendListItem("Baste the LEFT sideseam from the zipper marking to the armhole.", sBodyText)
                        AppendListItem("Apply desired seam finish.", sBodyText)
                        AppendListItem("Press the sideseam.", sBodyText)
                        CreateNumberedList(sBodyText)

                    Case Else
                        'Normal Sewing of sideseams for buttons or no vis closure in sheath, sundress, yoke or peplum
                        If gbShirtSleeve = True Then
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                            AppendListItem("Stitch along the seamline from the hem to the sleeve hem.", sBodyText)
                            AppendListItem("Apply desired seam finish to sideseams.", sBodyText)
                            AppendListItem("Press sideseams.", sBodyText)
                            CreateNumberedList(sBodyText)
                        Else
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at sideseams matching marking symbols.", sBodyText)
                            AppendListItem("Stitch along the seamline from the hem to the armhole.", sBodyText)
                            AppendListItem("Apply desired seam finish.", sBodyText)
                            AppendListItem("Press sideseams.", sBodyText)
                            CreateNumberedList(sBodyText)
                        End If
                End Select
        End Select
        ' Placed after all the text of this step and before any sleeve step, so the picture stays
        ' with the side-seam instructions.
        UpperSideseamPics()
        'Sew Sleeve Cuffs
        Select Case udtStyle.SleeveStyle
            Case 21
                Select Case udtStyle.SleeveHemShape
                    Case 5, 6, 8
                        SewSleeveHemFacing(sBodyText)
                    Case Else
                        If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                        If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                        If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
                End Select
            Case 20, 22, 23, 24
                If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
            Case Else
                'Blouse Sleeve
                If gbShirtSleeve = True And udtStyle.SleeveStyle > 0 Then
                    If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                    If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                    If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Writes the skirt side-seam step: closure 5 gets side placket and side zipper lists, and
    ''' everything else gets one plain list. The pictures come from SEAMS\LOWER\SKIRTS\SIDE.
    ''' </summary>
    Friend Sub SewWTDSkirtSideseams(ByRef sBodyText As String)
        giStepCounter += 1 : sStepTitle = "Sew Skirt Side Seams"
        sStyle = GetGSSkirtName()
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        If gbSmallPatterns = True Then DollsConstructionNotes("WTD Skirt Sideseams", sBodyText)
        Select Case udtStyle.LClosure
            Case 5
                ' sClosure is set here for the single-picture branch, where "NC" becomes the
                ' file-name prefix; the closure 5 pictures spell out "SP" and "ZIP" instead.
                sClosure = "ZIP"
                InsertBlankRow(sBodyText)
                InsertStepLabel("Side Placket", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Stitch the RIGHT sideseam along the seamline from the hem to the waistline.", sBodyText)
                AppendListItem("Stitch along the LEFT seamline from the hem to the marking and back stitch at the marking", sBodyText)
                AppendListItem("Apply desired seam finish and press the seam open.  Seam finish must allow the seam to be pressed open.", sBodyText)
                CreateNumberedList(sBodyText)

                InsertStepLabel("Side Zipper", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the LEFT sideseam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the front to the back along the sideseams matching marking symbols and hiplines.", sBodyText)
                AppendListItem("Stitch along the LEFT seamline from the hem to the zipper marking and back stitch at the zipper marking", sBodyText)
                AppendListItem("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendListItem("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                AppendListItem("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                AppendListItem("Press the LEFT sideseam open.", sBodyText)
                AppendListItem("Stitch along the seamline from the hem to the waistline on the RIGHT sideseam.", sBodyText)
                AppendListItem("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                CreateNumberedList(sBodyText)
            Case Else
                sClosure = "NC"
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin the front to the back at sideseams matching marking symbols and hiplines.", sBodyText)
                AppendListItem("Stitch along the seamline from the hem to the waistline.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Press sideseams.", sBodyText)
                CreateNumberedList(sBodyText)
        End Select


        ' For a non-yoked skirt with closure 5, the pair is "SP" & sStyle & "Sideseams.png" and
        ' "ZIP" & sStyle & "Sideseams.png", where sStyle comes from GetGSSkirtName rather than the
        ' centers name used by the center-seam steps.
        If udtStyle.LClosure = 5 Then
            If udtStyleText.LStyle = "Yoked" Then
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & "SPYoked" & udtStyleText.LYoke & "Sideseams.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & "ZIPYoked" & udtStyleText.LYoke & "Sideseams.png"

            Else
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & "SP" & sStyle & "Sideseams.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & "ZIP" & sStyle & "Sideseams.png"
            End If
            PlaceImagesTwoWithCaption(sImageName1, sImageName2, _
                                 "Placket", "Zipper")
        Else
            If udtStyleText.LStyle = "Yoked" Then
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & sClosure & "Yoked" & udtStyleText.LYoke & "Sideseams.png"
            Else
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & sClosure & sStyle & "Sideseams.png"
            End If
            PlaceImageWithCaptionAbove(sImageName, "")
        End If
    End Sub
    ''' <summary>
    ''' Writes the pants center-seam step, with the front seam first and then the back seam.
    ''' Closures 9 and 10 jump past the front seam entirely. Pictures are chosen after both lists
    ''' are written.
    ''' </summary>
    Friend Sub SewWTDPantCenterSeams(ByRef sBodyText As String)
        Dim sFImagePath, sBImagePath As String
        sFImagePath = ""
        sBImagePath = ""

        Dim sPantsCentersStyle As String = GetGSPantsCentersStyle()
        ' Both paths are emptied just before this call, so whatever sBImagePath holds afterwards
        ' is the only folder fragment the back-only picture below receives; sFImagePath is not
        ' read again.
        Call GetGSPantsCFClosureAbbr(sFImagePath, sBImagePath)

        giStepCounter += 1 : sStepTitle = "Center Seams"
        InsertImageDivider() : InsertStepTitle(sStepTitle, sBodyText)

        ' The GoTo skips the front label and front list, so for closures 9 and 10 only the back
        ' seam is written and only the back picture is placed.
        Select Case udtStyle.LClosure
            Case 9, 10
                GoTo SEWBACK ' newer Zip Back
        End Select

        InsertStepLabel("Sew Center Front Seam", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)

        ' Closure 3 adds a placket list and a zipper list under the front label. The zipper list
        ' has no CreateNumberedList inside the Case, so the call after End Select closes it, as it
        ' does for the plain list.
        Select Case udtStyle.LClosure
            Case 3
                InsertStepLabel("Center Placket", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin the front together at center front seam, stitch along the seamline to the marking.", sBodyText)
                AppendListItem("Stitch reinforcement stitches along the crotch curve to the marking and trim and clip the crotch curve.", sBodyText)
                AppendListItem("Press the center front seam open.", sBodyText)
                CreateNumberedList(sBodyText)

                InsertStepLabel("Front Zipper", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendListItem("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the front together at center front seam, stitch along the seamline to the zipper marking, and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendListItem("Stitch reinforcement stitches along the crotch curve to the zipper marking and trim and clip the crotch curve.", sBodyText)
                AppendListItem("Press the center front seam open.", sBodyText)
            Case Else
                AppendListItem("With RIGHT sides together, stitch the center front seam from the crotch point to the waistline.", sBodyText)
                AppendListItem("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Press the center front seam.", sBodyText)
        End Select
        CreateNumberedList(sBodyText)

' Label target of the GoTo above; every path through the method reaches the back-seam text.
SEWBACK:
        InsertStepLabel("Sew Center Back Seam", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' Closure 4 mirrors the front zipper case on the back seam. Any other closure, including 9
        ' and 10, writes the plain back-seam list.
        Select Case udtStyle.LClosure
            Case 4
                InsertStepLabel("Center Placket", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin the backs together at center back seam, stitch along the seamline to the marking.", sBodyText)
                AppendListItem("Stitch reinforcement stitches along the crotch curve to the marking and trim and clip the crotch curve.", sBodyText)
                AppendListItem("Press the center back seam open.", sBodyText)
                CreateNumberedList(sBodyText)

                InsertStepLabel("Back Zipper", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendListItem("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the backs together at center back seam, stitch along the seamline to the zipper marking, and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendListItem("Stitch reinforcement stitches along the crotch curve to the zipper marking and trim and clip the crotch curve.", sBodyText)
                AppendListItem("Press the center back seam open.", sBodyText)
            Case Else
                AppendListItem("With RIGHT sides together, stitch the center back seam from the crotch point to the waistline.", sBodyText)
                AppendListItem("Stitch along the seamline from the crotch point to the waistline.", sBodyText)
                AppendListItem("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Press the center back seam.", sBodyText)
        End Select
        CreateNumberedList(sBodyText)
        ' Closures 9 and 10, and any Fly Front closure, show only the back picture, because their
        ' front is not covered in this step. The name is the pants centers folder & sBImagePath &
        ' style & "CB.png".
        If udtStyle.LClosure = 9 Or udtStyle.LClosure = 10 Or udtStyleText.LClosure = "Fly Front" Then
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & sBImagePath & sPantsCentersStyle & "CB.png"
            PlaceImageWithCaptionAbove(sImageName, "Back")
        Else
            ' The remaining closures get pictures named like the skirts, with a literal "NC", "CP"
            ' or "ZIP" prefix: closure 4 shows the plain front plus the back placket and zipper,
            ' closure 3 the reverse, and any other closure a plain front and back.
            Select Case udtStyle.LClosure
                Case 4
                    sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & "NC" & sPantsCentersStyle & "CF.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & "CP" & sPantsCentersStyle & "CB.png"
                    sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & "ZIP" & sPantsCentersStyle & "CB.png"
                    PlaceImagesThreeWithCaption(sImageName1, sImageName2, sImageName3, "Front", _
                         "Back Placket", "Back Zipper")
                Case 3
                    sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & "ZIP" & sPantsCentersStyle & "CF.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & "CP" & sPantsCentersStyle & "CF.png"
                    sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & "NC" & sPantsCentersStyle & "CB.png"
                    PlaceImagesThreeWithCaption(sImageName1, sImageName2, sImageName3, "Front Zipper", "Front Placket", "Back")
                Case Else
                    sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & "NC" & sPantsCentersStyle & "CF.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & "NC" & sPantsCentersStyle & "CB.png"
                    PlaceImagesTwoWithCaption(sImageName1, sImageName2, _
                         "Front", "Back")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes the pants side-seam step. A side zipper (closure 5) gets placket and zipper lists,
    ''' any other closure gets one plain list, and both paths then append the inseam instructions
    ''' before the pictures are placed.
    ''' </summary>
    Friend Sub SewWTDPantSideClosuresSideseams(ByRef sBodyText As String)
        Dim sPantsSideseamStyle As String = GetGSPantsSideseamStyle()
        giStepCounter += 1 : sStepTitle = "Sew Sideseams and Inseam"
        InsertImageDivider() : InsertStepTitle(sStepTitle, sBodyText)
        'Pants Construction Notes
        If gbSmallPatterns = True Then DollsConstructionNotes("WTD Pant Sideseams", sBodyText)
        Select Case udtStyle.LClosure
            Case 5
                InsertBlankRow(sBodyText)
                'The right and left side placket and zipper
                InsertStepLabel("Side Placket", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Stitch the RIGHT sideseam along the seamline from the hem to the waistline.", sBodyText)
                AppendListItem("Stitch along the LEFT seamline from the hem to the marking and back stitch at the marking", sBodyText)
                AppendListItem("Apply desired seam finish and press the seam open.  Seam finish must allow the seam to be pressed open.", sBodyText)
                CreateNumberedList(sBodyText)

                InsertStepLabel("Side Zipper", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the LEFT sideseam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the front to the back along the sideseams matching marking symbols and hiplines.", sBodyText)
                AppendListItem("Stitch along the LEFT seamline from the hem to the zipper marking and back stitch at the zipper marking", sBodyText)
                AppendListItem("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendListItem("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                AppendListItem("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                AppendListItem("Press the LEFT sideseam open.", sBodyText)
                AppendListItem("Stitch along the seamline from the hem to the waistline on the RIGHT sideseam.", sBodyText)
                AppendListItem("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                CreateNumberedList(sBodyText)

                ' The inseam text comes before the pictures, so the side-seam pictures appear
                ' below both the side-seam and inseam instructions.
                SewPantInseams(sBodyText)
            Case Else
                InsertBlankRow(sBodyText)
                InsertStepLabel("Sew Sideseams", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin the front to the back at sideseams matching marking symbols and hiplines.", sBodyText)
                AppendListItem("Stitch along the seamline from the hem to the waistline.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Press sideseams.", sBodyText)
                CreateNumberedList(sBodyText)
                SewPantInseams(sBodyText)
        End Select

        ' Side pictures are named from GetGSPantsSideseamStyle alone, with "SP"/"ZIP" for a side
        ' zipper and "NC" otherwise, and they have no extra suffix before ".png".
        If udtStyle.LClosure = 5 Then
            sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\" & "SP" & sPantsSideseamStyle & ".png"
            sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\" & "ZIP" & sPantsSideseamStyle & ".png"
            PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Placket", "Zipper")
        Else
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\" & "NC" & sPantsSideseamStyle & ".png"
            PlaceImageWithCaptionAbove(sImageName, "")
        End If
    End Sub
    ''' <summary>
    ''' Writes the jumpsuit side-seam and inseam step. Each style branch writes a side-seam list
    ''' followed by an inseam list. An optional lining list, the upper side-seam picture and the
    ''' sleeve finishing steps follow in that order.
    ''' </summary>
    Friend Sub SewWTDJumpsuitSideseams(ByRef sBodyText As String)
        giStepCounter += 1 : sStepTitle = "Sew Sideseams and Inseam"
        InsertImageDivider() : InsertStepTitle(sStepTitle, sBodyText)
        'Pants Construction Notes
        If gbSmallPatterns = True Then DollsConstructionNotes("WTD Pant Sideseams", sBodyText)
        Select Case udtStyleText.UStyle
            Case "Criss Cross"
                InsertStepLabel("Sew Sideseams", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                ' With FDarts 1, the criss-cross list gets two extra items, ease basting first and
                ' gathering after the lapping step, giving five numbered items instead of three.
                ' The step comments mark those items as A through E.
                If udtStyle.FDarts = 1 Then
                    ' Begin Step A - Baste Easestitches on FC and FB side seams
                    AppendListItem("Baste two rows of ease stitches between the ease stitch markings (small empty circles) on each sideseam.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
                    ' End of Step A
                End If
                ' Begin Step B - Lap seams and pin sideseams 
                AppendListItem("With RIGHT sides together, lap the right front over the left front and pin the front and back together at the sideseams.", sBodyText)
                ' End Step B
                ' Begin Step C
                If udtStyle.FDarts = 1 Then AppendListItem("Pull up the basting stitches to gather the front sideseam to match the back sideseams at the armhole and waist. Pin the sideseams together distributing the fullness evenly.", sBodyText)
                ' End Step C
                ' Begin Step D
                AppendListItem("Stitch the right and left sideseams from the pants hemline to the armhole.", sBodyText)
                ' End Step D
                ' Begin Step E
                AppendListItem("Trim the seam allowances and apply any desired seam finish.", sBodyText)
                ' End Step E
                CreateNumberedList(sBodyText)

                InsertStepLabel("Sew Inseam", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)

                AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
                CreateNumberedList(sBodyText)

            Case "Dolman", "Kimono"
                'Begin Output to Guide Sheet
                InsertStepLabel("Sew Sideseams", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                AppendListItem("Stitch along the seamline from the pants hemline to the sleeve hem.", sBodyText)
                AppendListItem("Apply desired seam finish to sideseams.", sBodyText)
                AppendListItem("Press sideseams.", sBodyText)
                CreateNumberedList(sBodyText)

                InsertStepLabel("Sew Inseam", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)

                AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
                CreateNumberedList(sBodyText)

            Case "Raglan", "Peasant", "Warm Up"
                InsertStepLabel("Sew Sideseams", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                AppendListItem("Stitch along the seamline from the pants hemline to the sleeve hem.", sBodyText)
                AppendListItem("Apply desired seam finish to sideseams.", sBodyText)
                AppendListItem("Press sideseams.", sBodyText)
                CreateNumberedList(sBodyText)

                InsertStepLabel("Sew Inseam", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)

                AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
                CreateNumberedList(sBodyText)
            Case Else
                ' Only the side-zipper closure (5) varies by zipper type; all other closures fall
                ' through to the sleeve-based lists.
                Select Case udtStyle.UClosure
                    Case 5
                        InsertNote("Make the LEFT sideseam as described and insert the zipper prior to sewing the RIGHT sideseam.", sBodyText)
                        ' Zipper type 2 writes only the right side seam, leaving the left open.
                        ' Type 3 bastes the whole left seam. Any other type stitches the left seam
                        ' to the zipper marking and bastes it above. Each variant then writes the
                        ' same inseam list.
                        Select Case udtSetting.ZipperType
                            Case 2
                                InsertStepLabel("Sew Sideseams", sBodyText)
                                SetListCounter(True, sColSpan, sBodyText)
                                AppendListItem("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                                AppendListItem("Apply desired seam finish.", sBodyText)
                                AppendListItem("Press the sideseam.", sBodyText)
                                CreateNumberedList(sBodyText)
                                InsertStepLabel("Sew Inseam", sBodyText)
                                SetListCounter(True, sColSpan, sBodyText)
                                AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                                AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                                AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
                                CreateNumberedList(sBodyText)
                            Case 3
                                InsertStepLabel("Sew Sideseams", sBodyText)
                                SetListCounter(True, sColSpan, sBodyText)
                                AppendListItem("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the pants hemline to the armhole.", sBodyText)
                                AppendListItem("With RIGHT sides together, BASTE the front to the back along the LEFT sideseam from the pants hemline to the armhole.", sBodyText)
                                AppendListItem("Apply desired seam finish.", sBodyText)
                                AppendListItem("Press the sideseam.", sBodyText)
                                CreateNumberedList(sBodyText)
                                InsertStepLabel("Sew Inseam", sBodyText)
                                SetListCounter(True, sColSpan, sBodyText)
                                AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                                AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                                AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
                                CreateNumberedList(sBodyText)
                            Case Else
                                InsertStepLabel("Sew Sideseams", sBodyText)
                                SetListCounter(True, sColSpan, sBodyText)
                                AppendListItem("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the pants hemline to the armhole.", sBodyText)
                                AppendListItem("With RIGHT sides together, stitch the front to the back along the LEFT sideseam from the pants hemline to the zipper marking.", sBodyText)
                                AppendListItem("Baste the LEFT sideseam from the zipper marking to the armhole.", sBodyText)
                                AppendListItem("Apply desired seam finish.", sBodyText)
                                AppendListItem("Press the sideseam.", sBodyText)
                                CreateNumberedList(sBodyText)
                                InsertStepLabel("Sew Inseam", sBodyText)
                                SetListCounter(True, sColSpan, sBodyText)
                                AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                                AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                                AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
                                CreateNumberedList(sBodyText)
                        End Select
                    Case Else
                        'Normal Sewing of sideseams for buttons or no vis closure in sheath, sundress, yoke or peplum
                        If gbShirtSleeve = False Then
                            InsertStepLabel("Sew Sideseams", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at sideseams matching marking symbols.", sBodyText)
                            AppendListItem("Stitch along the seamline from the hem to the armhole.", sBodyText)
                            AppendListItem("Apply desired seam finish.", sBodyText)
                            AppendListItem("Press sideseams.", sBodyText)
                            CreateNumberedList(sBodyText)

                            InsertStepLabel("Sew Inseam", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)

                            AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                            AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                            AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
                            CreateNumberedList(sBodyText)
                        Else
                            If gbShirtSleeve = True Then
                                InsertStepLabel("Sew Sideseams", sBodyText)
                                SetListCounter(True, sColSpan, sBodyText)
                                AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                                AppendListItem("Stitch along the seamline from the hem to the sleeve hem.", sBodyText)
                                AppendListItem("Apply desired seam finish to sideseams.", sBodyText)
                                AppendListItem("Press sideseams.", sBodyText)
                                CreateNumberedList(sBodyText)
                                InsertStepLabel("Sew Inseam", sBodyText)
                                SetListCounter(True, sColSpan, sBodyText)
                                AppendListItem("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                                AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                                AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
                                CreateNumberedList(sBodyText)
                            End If
                        End If
                End Select
        End Select

        ' Lining 2 adds a lining side-seam list that leaves the left side open above the zipper
        ' marking, whatever upper style was chosen above.
        If udtStyle.Lining = 2 Then
            InsertStepLabel("Stitch Lining Sideseams", sBodyText)
            InsertBlankRow(sBodyText)
            ' Begin Output to Guide Sheet
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("Mark the location for the side zipper on the front and back LEFT sideseam of the lining.", sBodyText)
            AppendListItem("With RIGHT sides together, pin the FRONT to the BACK lining at sideseams matching marking symbols and hiplines.", sBodyText)
            AppendListItem("Stitch along the LEFT seamline from the hem to the zipper marking.", sBodyText)
            AppendListItem("Press under the raw edges from the zipper marking to the armhole.", sBodyText)
            AppendListItem("Stitch along the seamline from the hem to the armhole on the RIGHT sideseam.", sBodyText)
            AppendListItem("Apply desired seam finish.", sBodyText)
            AppendListItem("Press the sideseams.", sBodyText)
            CreateNumberedList(sBodyText)
        End If
        ' The upper side-seam picture is used for jumpsuits too, so the picture follows the upper
        ' side closure and side-seam style rather than any pants picture.
        UpperSideseamPics()
        'Sew Sleeve Cuffs
        Select Case udtStyle.SleeveStyle
            Case 21
                Select Case udtStyle.SleeveHemShape
                    Case 5, 6, 8
                        SewSleeveHemFacing(sBodyText)
                    Case Else
                        If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                        If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                        If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
                End Select
            Case 20, 22, 23, 24
                If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
            Case Else
                'Blouse Sleeve
                If gbShirtSleeve = True Then
                    If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                    If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                    If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Writes the clean-finished placket step. The clipping text depends on the lower style, and
    ''' the single picture from the CLOSURES folder is chosen by giGarmentType and the closures.
    ''' </summary>
    Friend Sub WTDCleanFinishCenterPlacket(ByRef sBodyText As String)
        Dim sUpperName As String = ""
        ' Listed styles use their own name with RemoveSpaces applied, Bib Top uses "Straight", and
        ' any other style uses "Classic". This name is only read for the last image branch,
        ' giving, for example, "CPStraight.png" for a Bib Top or "CPClassic.png" for a Dress
        ' Shirt.
        Select Case udtStyleText.UStyle
            Case "Dolman", "Raglan", "Bandeau", "Halter", "Sundress", "Strapped", "Strapless", "Tie Top", "TieTop"
                sUpperName = RemoveSpaces(udtStyleText.UStyle)
            Case "Bib Top"
                sUpperName = "Straight"
            Case Else 'Shirt  
                sUpperName = "Classic"
        End Select
        giStepCounter += 1 : sStepTitle = "Sew Placket"
        InsertImageDivider() : InsertStepTitle(sStepTitle, sBodyText)

        ' A Petticoat lower style names the LEFT side seam in all three items; any other lower
        ' style words the same steps without naming a seam.
        Select Case udtStyleText.LStyle
            Case "Petticoat"
                ' Begin Output to Guide Sheet
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Clip the seam allowance on the LEFT sideseam just to the stitching at the marking.", sBodyText)
                AppendListItem("Press the seam open.", sBodyText)
                AppendListItem("Clean finish both sides of the the LEFT sideseam above the marking.", sBodyText)
                CreateNumberedList(sBodyText)
            Case Else
                ' Begin Output to Guide Sheet
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Clip the seam allowance just to the stitching at the marking.", sBodyText)
                AppendListItem("Press the seam open.", sBodyText)
                AppendListItem("Clean finish both sides of the the seam above the marking.", sBodyText)
                CreateNumberedList(sBodyText)
        End Select
        ' giGarmentType 8 always uses CPSkirt.png. Pants (6) use SPPants.png for a side closure
        ' and CPPants.png otherwise. Any other garment uses CPSkirt.png when the upper closure is
        ' 5, and otherwise uses "CP" & sUpperName & ".png".
        Select Case giGarmentType
            Case 8 : sImageName = udtImagePath.GuideSheets & "CLOSURES\" & "CPSkirt.png"
            Case 6 ' Pants
                Select Case udtStyle.LClosure
                    Case 5 : sImageName = udtImagePath.GuideSheets & "CLOSURES\SPPants.png"
                    Case Else : sImageName = udtImagePath.GuideSheets & "CLOSURES\CPPants.png"
                End Select
            Case Else
                If udtStyle.UClosure = 5 Then
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\" & "CPSkirt.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\" & "CP" & sUpperName & ".png"
                End If
        End Select
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' Places pictures only: the upper sideseam picture named by the side closure and sideseam
    ''' style.
    ''' </summary>
    Friend Sub UpperSideseamPics()
        ' The getters are called at each use, so the picture reflects the current style state. For
        ' example, the name is GuideSheets & "SEAMS\UPPER\SIDE\" & closure abbreviation &
        ' side-seam style & "Sideseams.png", with an empty caption. No title or counter is
        ' touched, so the picture belongs to the caller's step.
        sImageName = udtImagePath.GuideSheets & "SEAMS\UPPER\SIDE\" & GetGSUpperSideClosureAbbr() & GetGSSideseamStyle() & "Sideseams.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    ''' <summary>
    ''' The construction order for very small patterns (dolls and infants), as a note at the top of
    ''' the step named by sSection. Nothing is written for full-size patterns.
    ''' </summary>
    Friend Sub DollsConstructionNotes(sSection As String, ByRef sBodyText As String)
        ' Exits first for full-size patterns, so callers may call it unconditionally. A section
        ' name not matched below writes nothing, and matching is exact and case-sensitive, as
        ' Select Case compares strings here.
        If gbSmallPatterns = False Then Exit Sub
        Select Case sSection
            Case "Sleeves"
                InsertNote("On small patterns, finish the sleeve hem and set the sleeve into the armhole while the garment is flat.  The underarm seam and the sideseam are then sewn in one continuous seam.", sBodyText)
            Case "Upper Sideseams"
                InsertNote("On small patterns, finish the sleeves, neckline and hemline before sewing the sideseams, then sew each sideseam and underarm seam in one continuous seam.", sBodyText)
            Case "Jumpsuit Center Seams"
                InsertNote("On small patterns, trim the crotch seam allowances closely and clip the curves so the seam lies flat.", sBodyText)
            Case "WTD Skirt Sideseams"
                InsertNote("On small patterns, finish the waistline and hem while the skirt is flat, then sew the last sideseam.", sBodyText)
            Case "WTD Pant Sideseams"
                InsertNote("On small patterns, finish the waistline and the pant hems before sewing the inseams.", sBodyText)
            Case "Hemline Treatment"
                InsertNote("On small patterns, apply the hemline treatment while the garment is still flat, before the last sideseam is sewn.", sBodyText)
        End Select
    End Sub
End Module
