''' <summary>
''' Builds the pants seam steps of a sewing guide sheet. Instruction text is appended to the body
''' text passed by reference, and pictures are chosen from the current style. SewPantCenterSeams
''' writes the center front and back seams. SewPantsSideseams routes by style, pocket and closure to
''' the plain sideseam step, the inseam-only step or PantSideClosuresSideseams. Each full-size step
''' keeps one order: bump giStepCounter, insert the image divider and title, then for each part a
''' label and a list bracketed by SetListCounter and CreateNumberedList, and finally the pictures.
''' When gbSmallPatterns is set, the work goes to the WTD routines, and module fields shared by all
''' routines hold titles, image paths and the style name.
''' </summary>
Friend Module modGSPantSeams

    ''' <summary>
    ''' Passed as the second argument to every SetListCounter call in this module, so all the
    ''' numbered lists here get the same value.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' These fields are shared scratch values, not state that carries between calls. Each routine
    ''' overwrites the ones it needs just before use, so PantSideseamPics replaces the names left by
    ''' the center seam pictures.
    ''' </summary>
    Private sImageName As String = ""
    Private sImageName1 As String = ""
    Private sImageName2 As String = ""
    Private sStepTitle As String = ""
    Private sStyle As String = ""

    ''' <summary>
    ''' Writes one "Center Seams" step: a front list unless the closure skips it, a back list every
    ''' time, and then the front and back pictures. Closure 3 puts zipper steps on the front seam
    ''' and closure 4 puts them on the back seam.
    ''' </summary>
    Friend Sub SewPantCenterSeams(ByRef sBodyText As String)

        Dim sCFClosure As String = ""
        Dim sCBClosure As String = ""
        Dim sClosureType As String = ""

        ' The picture style is read before the small-pattern check, and it is only used for the
        ' image file names at the end of this routine.
        sClosureType = GetGSPantsCentersStyle()
        ' Small patterns hand the whole step to SewWTDPantCenterSeams. Nothing below runs,
        ' including the step counter increment, so the counter is advanced there or not at all.
        If gbSmallPatterns Then
            SewWTDPantCenterSeams(sBodyText)
            Return
        End If

        ' Fills the front and back file-name prefixes that are joined with the style at the end to
        ' pick the center seam pictures.
        GetGSPantsCFClosureAbbr(sCFClosure, sCBClosure)

        ' The counter goes up once for the whole step, before the divider and title, and both seam
        ' lists below fall under this single step.
        giStepCounter += 1
        sStepTitle = "Center Seams"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        ' Closures 9 and 10 skip the front seam label and list entirely, and they also get only
        ' the back picture further down.
        Select Case udtStyle.LClosure
            Case 9, 10
            Case Else
                InsertStepLabel("Sew Center Front Seam", sBodyText)
                SetListCounter(True, sColSpan, sBodyText)
                ' Inner choice on the same closure value: closure 3 gets the zipper sequence,
                ' where the seam is stitched to the zipper marking and basted above it; every
                ' other closure gets a plain seam from crotch to waistline.
                Select Case udtStyle.LClosure
                    Case 3
                        SetListCounter(True, sColSpan, sBodyText)

                        AppendListItem("Mark the location for the zipper on the center front seam. The zipper length must " &
                                       "extend just past the fullest part of the lower body typically the hip depth.  Shorten " &
                                       "the zipper, if necessary.", sBodyText)

                        AppendListItem("Apply desired seam finishes prior to inserting the zipper.", sBodyText)

                        AppendListItem("With RIGHT sides together, pin the fronts " &
                                       "together at center front seam, stitch along the seamline to the zipper marking, and then baste " &
                                       "the seam line from the zipper marking to the neckline.", sBodyText)

                        AppendListItem("Stitch reinforcement stitches along the crotch curve to the " &
                                       "zipper marking and trim and clip the crotch curve.", sBodyText)

                        AppendListItem("Press the center front seam open.", sBodyText)
                    Case Else

                        AppendListItem("With RIGHT sides together, stitch the center front seam from the crotch point to the waistline.", sBodyText)
                        AppendListItem("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                        AppendListItem("Apply desired seam finish.", sBodyText)
                        AppendListItem("Press the center front seam.", sBodyText)
                End Select
                CreateNumberedList(sBodyText)
        End Select

        ' The back seam label and list are written for every closure, including 9 and 10, which
        ' had no front list.
        InsertStepLabel("Sew Center Back Seam", sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        ' Closure 4 mirrors the front zipper sequence on the back seam and bastes from the marking
        ' to the waistline. All other closures get the plain stitch, finish and press list.
        Select Case udtStyle.LClosure
            Case 4
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the zipper on the center back seam. The zipper length must " &
                               "extend just past the fullest part of the lower body typically the hip depth.  Shorten " &
                               "the zipper, if necessary.", sBodyText)

                AppendListItem("Apply desired seam finishes prior to inserting the zipper.", sBodyText)

                AppendListItem("With RIGHT sides together, pin the backs " &
                                       "together at center back seam, stitch along the seamline to the zipper marking, and then baste " &
                                       "the seam line from the zipper marking to the waistline.", sBodyText)

                AppendListItem("Stitch reinforcement stitches along the crotch curve to the " &
                               "zipper marking and trim and clip the crotch curve.", sBodyText)

                AppendListItem("Press the center back seam open.", sBodyText)
            Case Else

                AppendListItem("With RIGHT sides together, stitch the center back seam from the crotch point to the waistline.", sBodyText)
                AppendListItem("Stitch along the seamline from the crotch point to the waistline.", sBodyText)
                AppendListItem("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Press the center back seam.", sBodyText)
        End Select
        CreateNumberedList(sBodyText)

        ' Zipper type 2 narrows the picture style to two choices: "Classic" and "Yoked" are kept,
        ' and any other style becomes "Classic". This changes only the image names, not the
        ' instruction text.
        If udtSetting.ZipperType = 2 Then
            If (sClosureType <> "Classic") And (sClosureType <> "Yoked") Then
                sClosureType = "Classic"
            End If
        End If

        ' Closures 9 and 10, or a closure named "Fly Front", place only the back picture.
        ' Everything else shows front and back side by side. For example, a back prefix A with
        ' style Classic gives "...\CENTERS\AClassicCB.png".
        If udtStyle.LClosure = 9 Or udtStyle.LClosure = 10 Or udtStyleText.LClosure = "Fly Front" Then
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" &
                         sCBClosure & sClosureType & "CB.png"
            PlaceImageWithCaptionAbove(sImageName, "Back")
        Else
            sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" &
                          sCFClosure & sClosureType & "CF.png"
            sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" &
                          sCBClosure & sClosureType & "CB.png"
            PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Front", "Back")
        End If

    End Sub

    ''' <summary>
    ''' The checks run in a fixed order, and the first match wins. No Ss Boyfriend, which has no
    ''' sideseam at all, goes to the inseam-only step even for small patterns. Next come small
    ''' patterns, then pocket 3, then the Side Placket style, then closures 5, 21 and 22. Only the
    ''' remaining cases reach the plain sideseam step below.
    ''' </summary>
    Friend Sub SewPantsSideseams(ByRef sBodyText As String)

        Select Case udtStyleText.LStyle
            ' This style starts its own "Sew Inseam" step instead of a sideseam step.
            Case "No Ss Boyfriend"
                SewPantInseamsOnly(sBodyText)
                PantSideseamPics()
                Return
        End Select

        ' Small patterns are checked only after the No Ss Boyfriend case, so that style always
        ' takes the inseam-only step. Every other small pattern goes to the WTD side closure
        ' routine.
        If gbSmallPatterns Then
            SewWTDPantSideClosuresSideseams(sBodyText)
            Return
        End If

        ' Pocket 3 drops the sideseam step and writes only the standalone inseam step, plus the
        ' usual sideseam and inseam pictures.
        If udtStyle.LPocket = 3 Then 'Sew WPockets Inside
            SewPantInseamsOnly(sBodyText)
            PantSideseamPics()
            Return
        End If

        ' Side Placket is matched by style text before the closure is looked at, so its placket
        ' instructions win whatever closure number is set.
        If udtStyleText.LStyle = "Side Placket" Then
            PantSideClosuresSideseams(sBodyText)
            Return
        End If

        ' Closures 5, 21 and 22 hand off to the side closure routine and return. Every other
        ' closure falls through to the plain step below.
        Select Case udtStyle.LClosure
            Case 5, 21, 22
                PantSideClosuresSideseams(sBodyText)
                Return
            Case Else
        End Select

        ' One step holds both the sideseam list and the inseam list that SewPantInseams adds under
        ' the same title.
        giStepCounter += 1
        sStepTitle = "Sew Sideseams and Inseam"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' The style text picks the sideseam list. Panel styles pin and stitch the front and then
        ' the back to the panel, each from hem to waistline, before one finish and press.
        Select Case udtStyleText.LStyle
            Case "Side Panel", "Panel"
                InsertStepLabel("Sew Panel Seams", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)

                AppendListItem("With RIGHT sides together, pin the " &
                               "front sideseam to the panel seam.", sBodyText)

                AppendListItem("Stitch along the seamline " &
                               "from the hem to the waistline.", sBodyText)

                AppendListItem("With RIGHT sides together, pin " &
                               "the back sideseam to the panel seam.", sBodyText)

                AppendListItem("Stitch along the " &
                               "seamline from the hem to the waistline.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Press panel seams.", sBodyText)
                CreateNumberedList(sBodyText)
            ' A No Sideseam style only stitches sideseam darts, and waist 3 skips even that. In
            ' that case the step holds just the inseam list added below.
            Case "No Sideseam"
                If udtStyle.LWaist <> 3 Then
                    InsertStepLabel("Sew Sideseams", sBodyText)

                    SetListCounter(True, sColSpan, sBodyText)
                    AppendListItem("With RIGHT sides together, stitch the darts in the sideseams.", sBodyText)
                    AppendListItem("Apply desired seam finish.", sBodyText)
                    AppendListItem("Press darts.", sBodyText)
                    CreateNumberedList(sBodyText)
                End If
            Case "No Ss Boyfriend"
                'No sideseams to sew
            Case Else
                ' Default list for ordinary sideseams: pin front to back matching markings and
                ' hiplines, then stitch hem to waistline.
                InsertStepLabel("Sew Sideseams", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin the FRONT to the BACK " &
                               "at sideseams matching marking symbols and hiplines.", sBodyText)

                AppendListItem("Stitch along the seamline from the hem to the waistline.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Press sideseams.", sBodyText)
                CreateNumberedList(sBodyText)
        End Select

        ' Each path that reaches this point ends with the inseam label and list inside the current
        ' step, followed by the sideseam and inseam pictures.
        SewPantInseams(sBodyText)
        PantSideseamPics()

    End Sub

    ''' <summary>
    ''' Writes the "Sew Sideseams and Inseam" step for the Side Placket style and for closures 5, 21
    ''' and 22. Each branch writes its sideseam list, then calls SewPantInseams, and then the
    ''' pictures are placed once.
    ''' </summary>
    Friend Sub PantSideClosuresSideseams(ByRef sBodyText As String)

        ' The small-pattern check is repeated here because this Friend routine can be called
        ' directly, not only through SewPantsSideseams.
        If gbSmallPatterns Then
            SewWTDPantSideClosuresSideseams(sBodyText)
            Return
        End If

        giStepCounter += 1

        sStepTitle = "Sew Sideseams and Inseam"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' Side Placket is tested before the closure, which matches the order used in
        ' SewPantsSideseams. This branch places its own pictures, while the closure branch places
        ' them after its inner choice.
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                InsertStepLabel("Sew Sideseams", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Interface the placket sections, if desired.", sBodyText)
                AppendListItem("Turn under the seam allowances on each side of the front and back " &
                               "and press.  Trim the seam allowances to one half the width.", sBodyText)
                AppendListItem("Fold each side of the seam along the marked foldlines encasing the raw edges " &
                               "and press.", sBodyText)
                AppendListItem("Top stitch close to the folded edge.", sBodyText)
                AppendListItem("Attach snaps, buttons, snap tape, or hook and loop tape as desired.", sBodyText)
                CreateNumberedList(sBodyText)

                SewPantInseams(sBodyText)
                PantSideseamPics()
            Case Else
                ' Any closure other than 21, 22 or 5 adds no label or list here, so the step gets
                ' only its title and the pictures.
                Select Case udtStyle.LClosure
                    ' Closure 21 finishes the placket edges first, then stitches the sideseam only
                    ' from hem to the hipline and clips there, leaving the placket open above.
                    Case 21
                        InsertStepLabel("Sew Sideseams", sBodyText)

                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("Interface the placket sections, if desired.", sBodyText)
                        AppendListItem("Turn under the seam allowance on the front and back placket " &
                                       "and press.  Trim the seam allowances to one half the width.", sBodyText)
                        AppendListItem("Fold each side of the seam along the marked foldlines encasing the raw edges " &
                                       "and press.", sBodyText)
                        AppendListItem("Top stitch close to the folded edge.", sBodyText)
                        AppendListItem("Attach snaps, buttons, snap tape, or hook and loop tape as desired.", sBodyText)
                        AppendListItem("With RIGHT sides together, pin the FRONT to the BACK along the sideseams matching " &
                                       "marking symbols and hiplines.", sBodyText)
                        AppendListItem("Stitch along the seamline from the hem to the marked hipline " &
                                       "and back stitch.  " &
                                       "Repeat for the other sideseam if desired or trim off the placket.", sBodyText)
                        AppendListItem("Clip the seam allowance at the hipline.", sBodyText)
                        AppendListItem("Apply desired seam finish.", sBodyText)
                        AppendListItem("Press the sideseams.", sBodyText)
                        CreateNumberedList(sBodyText)

                        SewPantInseams(sBodyText)
                    ' Closure 22 stitches from hem to the gusset marking at the hipline and clips
                    ' there. The note lets the user apply it to one or both sides.
                    Case 22
                        InsertStepLabel("Sew Sideseams", sBodyText)
                        InsertNote("A side gusset can be sewn to both " &
                                   "sideseams " &
                                   "or just one sideseam, as desired.", sBodyText)

                        SetListCounter(True, sColSpan, sBodyText)
                        AppendListItem("With RIGHT sides together, pin the FRONT to the BACK " &
                                       "at sideseams matching marking symbols and hiplines.", sBodyText)
                        AppendListItem("Stitch along the seamline from " &
                                       "the hem to the side gusset marking at the hipline back stitching to " &
                                       "secure.  " &
                                       "Repeat for the other sideseam, if desired.", sBodyText)
                        AppendListItem("Clip the seam allowance at the gusset marking.", sBodyText)
                        AppendListItem("Apply desired seam finish.", sBodyText)
                        AppendListItem("Press sideseams open.", sBodyText)
                        CreateNumberedList(sBodyText)
                        SewPantInseams(sBodyText)
                    ' Closure 5 depends on zipper type. Type 2 sews only the RIGHT sideseam now,
                    ' and the note says the LEFT one follows the zipper. Other types baste the
                    ' LEFT seam above the zipper marking, press it open and then sew the RIGHT
                    ' seam fully.
                    Case 5
                        If udtSetting.ZipperType = 2 Then
                            InsertStepLabel("Sew Sideseams", sBodyText)
                            InsertNote("The LEFT sideseam is stitched after " &
                                       "the zipper is inserted.", sBodyText)
                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Stitch the RIGHT sideseams along the seamline from the hem to the waistline.", sBodyText)
                            AppendListItem("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                            CreateNumberedList(sBodyText)
                        Else
                            InsertStepLabel("Sew Sideseams", sBodyText)

                            SetListCounter(True, sColSpan, sBodyText)
                            AppendListItem("Mark the location for the zipper on the LEFT sideseam. The zipper length must " &
                                           "extend just past the fullest part of the lower body typically the hip depth.  Shorten " &
                                           "the zipper, if necessary.", sBodyText)

                            AppendListItem("With RIGHT sides together, pin the front to the back along the LEFT " &
                                           "sideseam matching marking symbols and hiplines.", sBodyText)

                            AppendListItem("Stitch along the LEFT seamline from the hem to the zipper marking " &
                                           "and back stitch at the zipper marking", sBodyText)
                            AppendListItem("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                            AppendListItem("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                            AppendListItem("Apply desired seam finish before inserting zipper.  " &
                            "Seam finish must allow the seam to be pressed open.", sBodyText)
                            AppendListItem("Press the LEFT sideseam open.", sBodyText)

                            AppendListItem("Stitch along the seamline from the hem to the waistline on the RIGHT sideseam.", sBodyText)
                            AppendListItem("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                            CreateNumberedList(sBodyText)
                        End If
                        ' Both zipper-type branches end with the inseam list, so the inseam
                        ' instructions never depend on the zipper type.
                        SewPantInseams(sBodyText)
                End Select
                PantSideseamPics()
        End Select

    End Sub

    ''' <summary>
    ''' Starts its own "Sew Inseam" step: it advances the counter and inserts the divider and title,
    ''' but adds no step label. The list content is the same as in SewPantInseams, which adds a
    ''' label inside an existing step instead.
    ''' </summary>
    Private Sub SewPantInseamsOnly(ByRef sBodyText As String)

        Dim bTrue As Boolean = True

        giStepCounter += 1

        sStepTitle = "Sew Inseam"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' Select Case compares PantGusset with True. The gusset version leaves the inseam open
        ' above the filled circle marking, sets the gusset in and reinforces it 1/8 inch out.
        ' Otherwise the inseam is stitched from crotch point to hemline.
        Select Case udtStyle.PantGusset
            Case bTrue
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin " &
                               "the front and back along the inseams matching the crotch seams and " &
                               "the filled circle markings as shown below.", sBodyText)
                AppendListItem("Stitch from the hemline to the " &
                               "filled circle marking and repeat for the other pant leg.", sBodyText)
                AppendListItem("Open out the inseam and insert the gusset matching the marking symbols.", sBodyText)
                AppendListItem("Stitch in place and stitch again 1/8 inch out from the seam line to reinforce " &
                               "the gusset.", sBodyText)
                AppendListItem("Apply desired seam finish and press seams open.", sBodyText)
                CreateNumberedList(sBodyText)
            Case Else
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin " &
                               "the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
                CreateNumberedList(sBodyText)
        End Select

    End Sub

    ''' <summary>
    ''' Adds an "Sew Inseam" label and list to whatever step is already open. It does not advance
    ''' giStepCounter or insert a title, so callers must have started the step first.
    ''' </summary>
    Friend Sub SewPantInseams(ByRef sBodyText As String)

        Dim bTrue As Boolean = True

        InsertStepLabel("Sew Inseam", sBodyText)
        ' PantGusset True gives the five-item gusset list, and any other value gives the
        ' three-item plain inseam list.
        Select Case udtStyle.PantGusset
            Case bTrue
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin " &
                               "the front and back along the inseams matching the crotch seams and " &
                               "the filled circle markings as shown below.", sBodyText)
                AppendListItem("Stitch from the hemline to the " &
                               "filled circle marking and repeat for the other pant leg.", sBodyText)
                AppendListItem("Open out the inseam and insert the gusset matching the marking symbols.", sBodyText)
                AppendListItem("Stitch in place and stitch again 1/8 inch out from the seam line to reinforce " &
                               "the gusset.", sBodyText)
                AppendListItem("Apply desired seam finish and press seams open.", sBodyText)
                CreateNumberedList(sBodyText)
            Case Else
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("With RIGHT sides together, pin " &
                               "the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendListItem("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendListItem("Apply desired seam finish and press seam flat.", sBodyText)
                CreateNumberedList(sBodyText)
        End Select

    End Sub

    ''' <summary>
    ''' Places pictures only: the sideseam and inseam pictures named by the pants sideseam style,
    ''' for example "Casing" gives "SEAMS\LOWER\PANTS\SIDE\CasingSideseams.png".
    ''' </summary>
    Friend Sub PantSideseamPics()
        ' The style also fills the shared sStyle field, and both file names are rebuilt from it on
        ' every call, so earlier values never leak in.
        sStyle = GetGSPantsSideseamStyle()
        sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\" & sStyle & "Sideseams.png"
        sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\" & sStyle & "Inseams.png"
        ' Captions pair by position: the sideseam image is captioned "Sideseams" and the inseam
        ' image "Inseams".
        PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Sideseams", "Inseams")
    End Sub
End Module
