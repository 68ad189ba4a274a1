Imports System.Windows.Forms
Imports DevExpress.XtraRichEdit
Imports cyneRia.Patterns
Imports cyneRia.Sections

''' <summary>
''' Writes the closure steps of the guide sheet. Each routine hands the caller's sBodyText by
''' reference to the insert and append helpers, so the text accumulates in the caller's string.
''' Pictures go through PlaceImageWithCaptionAbove, which is not given sBodyText.
''' </summary>
Module modGSClosures

    ''' <summary>
    ''' These fields are shared by every routine in the module, so a value set by one routine is
    ''' still there when the next one runs.
    ''' </summary>
    Private sImageName As String = ""
    ''' <summary>
    ''' Holds the seam-folder picture path that CleanFinishCenterPlacket builds. It is the first of
    ''' the two paths handed to PlaceImagesTwoWithCaption, which places both pictures in one call.
    ''' </summary>
    Private sImageName1 As String = ""
    ''' <summary>
    ''' Holds the CLOSURES picture path that is paired with sImageName1. Only
    ''' CleanFinishCenterPlacket sets it, and both names carry the same style segment, so a change
    ''' to one naming rule means checking the other.
    ''' </summary>
    Private sImageName2 As String = ""
    ''' <summary>
    ''' Each step routine stores its heading here just before InsertStepTitle reads it.
    ''' InsertInvisibleZipper sets a default and may replace it with a seam-specific heading, so the
    ''' last assignment before InsertStepTitle is the one printed.
    ''' </summary>
    Private sStepTitle As String = ""

    ''' <summary>
    ''' The same column span is passed to every SetListCounter call in this module.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Filled from GetGSFHemShape by the full-placket path of SewButtonPlacket and by
    ''' SewBandCollarsButtonPlacket. In both places the read happens before the step counter moves.
    ''' </summary>
    Private sFHemShape As String = ""
    ''' <summary>
    ''' The back-hem counterpart of sFHemShape. It is read from GetGSBHemShape at the same two
    ''' points, always right after the front shape.
    ''' </summary>
    Private sBHemShape As String = ""
    ''' <summary>
    ''' Set only by CleanFinishCenterPlacket, to the fixed text Unfitted, and used there as the
    ''' waist-fit folder of the seam picture path.
    ''' </summary>
    Private sWaistFit As String = ""
    ''' <summary>
    ''' Garment folder name for the center-placket seam picture. CleanFinishCenterPlacket fills it
    ''' from GetGSSideseamsGarmentType and may then overwrite it with Jumpsuit, so the value left
    ''' here depends on the last garment handled.
    ''' </summary>
    Private sGarment As String = ""

    '===============================================================================
    Friend Sub AttachButtons(ByRef sBodyText As String)

        ' Each step routine moves the shared step counter once, before writing its title.
        ' Dispatching routines delegate before incrementing, so a delegated step is counted only
        ' once.
        giStepCounter += 1

        ' The heading is fixed for this step. It is stored in the shared field so that
        ' InsertStepTitle can write it into sBodyText right after the divider.
        sStepTitle = "Buttons and Buttonholes"

        ' The divider comes before the title, as in every step routine of this module, so each
        ' step opens the same way. It is not given sBodyText.
        InsertImageDivider()
        ' The title goes into sBodyText before the note and the list, so the step text reads
        ' title, note, then numbered items.
        InsertStepTitle(sStepTitle, sBodyText)

        ' The buttonhole note is written before the list opens, so it sits above the numbered
        ' items rather than among them. SewHiddenPlacket repeats this note word for word.
        InsertNote("Buttonhole placement should be marked on the center front of your pattern.  Buttonhole markings can be placed on your patterns in the Pattern Editor prior to printing.", sBodyText)

        ' Every list in this module is bracketed by SetListCounter and CreateNumberedList, with
        ' its items appended in between. New items belong inside such a pair.
        SetListCounter(True, sColSpan, sBodyText)
        ' Gender 1 and 5 put the buttonholes on the LEFT and the buttons on the RIGHT. Every other
        ' value mirrors that. The fly routines split on the same two values and swap sides the
        ' same way.
        Select Case udtStyle.Gender
            ' Worked case: Gender 5 appends the LEFT buttonhole item and then the RIGHT button
            ' item, while Gender 2 appends the same two items with the sides exchanged. Either way
            ' exactly two side items are added.
            Case 1, 5
                AppendListItem("Mark the buttonholes on the LEFT placket.", sBodyText)
                AppendListItem("Mark the buttons on the RIGHT placket.", sBodyText)
            Case Else
                AppendListItem("Mark the buttonholes on the RIGHT placket.", sBodyText)
                AppendListItem("Mark the buttons on the LEFT placket.", sBodyText)
        End Select
        ' This item follows the side items for every gender, so it is always the third entry of
        ' the list.
        AppendListItem("Make machine or hand worked buttonholes or apply snaps, as desired.", sBodyText)
        ' Collar styles 3, 4, 5 and 7 add a collar band buttonhole item. SewHiddenPlacket checks
        ' the same list for its own collar band item.
        Select Case udtStyle.CollarStyle
            Case 3, 4, 5, 7
                ' This collar band item mentions snaps, like the item before it. The collar band
                ' item in SewHiddenPlacket mentions buttonholes only.
                AppendListItem("Make machine or hand worked buttonholes or attach snaps in collar band as desired.", sBodyText)
        End Select
        ' Sewing the buttons is always the last item. For example, Gender 1 with CollarStyle 4
        ' gives five items, and Gender 2 with CollarStyle 1 gives four.
        AppendListItem("Sew on the buttons or attach snaps.", sBodyText)
        ' The list is closed here, before any picture is chosen, so the picture stays outside the
        ' numbered items.
        CreateNumberedList(sBodyText)

        ' Skirt types 8 and 18 use one picture for every gender. Other garments get the men's
        ' picture, or one named after the waist fit text; for example, WaistFit Unfitted gives
        ' ButtonHolesUnfitted.png.
        Select Case giGarmentType
            ' Skirt types ignore both gender and waist fit, so the gender test in the Case Else
            ' never runs for types 8 and 18.
            Case 8, 18
                ' Picture names are joined to GuideSheets by plain concatenation, so GuideSheets
                ' has to end with its own path separator.
                sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonHolesSkirts.png"
            Case Else
                ' Inside the Case Else, Gender 1 or 5 takes precedence over WaistFit, so a men's
                ' garment gets the same picture whatever its fit.
                If udtStyle.Gender = 1 Or udtStyle.Gender = 5 Then
                    sImageName = udtImagePath.GuideSheets & "\CLOSURES\ButtonholesMen.png"
                Else
                    ' WaistFit is joined as it stands, without the RemoveSpaces call this module
                    ' applies to style names, so its text must match the file name exactly.
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonHoles" & udtStyleText.WaistFit & ".png"
                End If
        End Select

        ' Every picture in this module is placed with an empty caption.
        Call PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    '===============================================================================
    Friend Sub SewButtonPlacket(ByRef sBodyText As String)

        ' UClosure 7 is tested before the collar style, so a hidden placket wins even on a band
        ' collar. Each delegate moves giStepCounter itself. That is why the increment below comes
        ' after the delegation: the counter advances once per printed step.
        If udtStyle.UClosure = 7 Then
            ' SewHiddenPlacket writes its own title, lists and pictures and counts its own step,
            ' so nothing else in this routine runs for a hidden placket.
            SewHiddenPlacket(sBodyText)
        Else
            ' This collar list differs from the one in AttachButtons. CollarStyle 4 and 7 are not
            ' sent to the band routine here; they fall through to the full placket text below.
            Select Case udtStyle.CollarStyle
                Case 3, 5, 36, 37, 48
                    ' The band version omits the neckline stitching item and places neither the
                    ' neckline picture nor the crotch picture.
                    SewBandCollarsButtonPlacket(sBodyText)
                    ' Exit Sub leaves before the hem shapes are read and before the counter moves.
                    ' SewBandCollarsButtonPlacket does both itself.
                    Exit Sub
            End Select

            ' The two hem shapes are read only on this full-placket path, after the hidden and
            ' band cases have been ruled out.
            sFHemShape = GetGSFHemShape()
            sBHemShape = GetGSBHemShape()

            ' This is the single increment for the full-placket path. The hidden and band paths
            ' never reach this line, so no step is counted twice.
            giStepCounter += 1

            ' The band and hidden routines use this same heading, so the printed title alone does
            ' not show which variant ran.
            sStepTitle = "Button Placket"

            InsertImageDivider()
            InsertStepTitle(sStepTitle, sBodyText)

            ' Only UClosure 1 or 2 adds the center line note. UClosure 7 never reaches this point,
            ' and any other value, 8 included, goes straight to the hem warning.
            Select Case udtStyle.UClosure
                Case 1, 2
                    InsertNote("Buttonhole placement should be marked on the center line of the pattern.", sBodyText)
            End Select

            ' The hem warning is written for every UClosure value on this path, after the optional
            ' center line note.
            InsertNote("DO NOT stitch the hem until the garment has been completed.", sBodyText)

            ' This list has eight items. The third stitches the neckline, which is what separates
            ' it from the seven-item list in SewBandCollarsButtonPlacket.
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("Apply interfacing to the plackets along the foldlines on the WRONG side of the fabric, as shown.", sBodyText)
            AppendListItem("With WRONG sides together, fold the placket seam allowance along the front seam line and press.", sBodyText)
            AppendListItem("With RIGHT sides together, fold the placket back along the foldine and stitch the neckline along the seamline.", sBodyText)
            AppendListItem("Stitch the lower edge of the placket along the hemline.", sBodyText)
            AppendListItem("Trim seams carefully just to the pressed raw edge, as shown.", sBodyText)
            AppendListItem("Press the placket to the inside of the garment over the interfacing along the foldline.", sBodyText)
            AppendListItem("Fold up the hem along the hemline and tuck the side of the hem inside the placket. ", sBodyText)
            AppendListItem("Topstitch close to the folded edge to secure the placket.", sBodyText)
            ' The list is closed before the pictures, as in most routines of this module.
            CreateNumberedList(sBodyText)

            ' Three pictures follow in a fixed order: the placket, the neckline, then exactly one
            ' of crotch, seam or hem. A divider separates each pair.
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacket.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            ' This divider separates the placket picture from the neckline picture.
            InsertImageDivider()

            ' Of the three placket routines, only this full-placket path places the neckline
            ' picture.
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketNeckline.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            ' This divider always precedes a third picture, because every branch of the If below
            ' places one.
            InsertImageDivider()

            ' Garment type 5 and the four one-piece styles always take the crotch picture,
            ' whatever gbGSIsSeamHem says. The seam or hem choice applies only to the other
            ' garments.
            If giGarmentType = 5 Or udtStyleText.UStyle = "Bodysuit" _
                                 Or udtStyleText.UStyle = "Combination" _
                                 Or udtStyleText.UStyle = "Jumpsuit" _
                                 Or udtStyleText.UStyle = "Playsuit" Then
                ' For example, any garment type whose UStyle is Jumpsuit gets this picture even
                ' when gbGSIsSeamHem is True.
                sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketCrotch.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")
            ElseIf gbGSIsSeamHem Then
                sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketSeam.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")
            Else
                ' The hem picture is the fallback for a garment that is neither type 5 nor one of
                ' the four one-piece styles and whose gbGSIsSeamHem is False.
                sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketHem.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")
            End If
        End If

    End Sub

    '===============================================================================
    Friend Sub SewBandCollarsButtonPlacket(ByRef sBodyText As String)

        ' Reads the same two hem shapes into the shared fields, front first and then back, as
        ' SewButtonPlacket does on its full path.
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()

        ' This is the single increment for the band path. SewButtonPlacket leaves right after
        ' calling here, so it adds none of its own.
        giStepCounter += 1

        ' The heading is the same as in the other placket variants.
        sStepTitle = "Button Placket"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        ' Garment type 10 skips the collar band test entirely. For every other type the note
        ' depends only on the three style fields.
        If giGarmentType <> 10 Then
            ' The no-band warning appears only for UClosure 8 with no collar band and a
            ' CollarStyle below 1. It never appears for garment type 10.
            If udtStyle.UClosure = 8 And udtStyle.CollarBand = False And udtStyle.CollarStyle < 1 Then
                ' When this routine is reached from SewButtonPlacket, CollarStyle was one of 3, 5,
                ' 36, 37 or 48, and each of those fails the below-1 test, so this note is not
                ' written on that path.
                InsertNote("No collar band has been selected.  Neckline facings CANNOT be sewn to a neckline with the button placket.  Clean finish or apply bias binding or decorative serging to finish the neckline seam.", sBodyText)
            End If
        End If

        ' The hem warning is written whether or not the no-band note appeared.
        InsertNote("DO NOT stitch the hem until the garment has been completed.", sBodyText)

        ' Seven items. There is no separate neckline stitching item here, and the hemline
        ' stitching is folded into the third item.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Apply interfacing to the plackets along the foldlines on the WRONG side of the fabric, as shown.", sBodyText)
        AppendListItem("With WRONG sides together, fold the placket seam allowance along the front seam line and press.", sBodyText)
        AppendListItem("With RIGHT sides together, fold the placket back along the foldine and stitch the lower edge of the placket along the hemline.", sBodyText)
        AppendListItem("Trim seams carefully just to the pressed raw edge, as shown.", sBodyText)
        AppendListItem("Press the placket to the inside of the garment over the interfacing along the foldline.", sBodyText)
        AppendListItem("Fold up the hem along the hemline and tuck the side of the hem inside the placket. ", sBodyText)
        AppendListItem("Topstitch close to the folded edge to secure the placket.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The placket picture comes first, then one divider, then a single seam or hem picture.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacket.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

        InsertImageDivider()

        ' Unlike SewButtonPlacket, this version lists no neckline stitching and places no neckline
        ' or crotch picture. Only the seam or hem picture follows the placket picture.
        If gbGSIsSeamHem Then
            ' Same gbGSIsSeamHem rule as the non-crotch branches of SewButtonPlacket, with no
            ' one-piece style override.
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketSeam.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")
        Else
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketHem.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")
        End If
    End Sub

    '===============================================================================
    Friend Sub SewHiddenPlacket(ByRef sBodyText As String)

        ' Writes one step with two labelled sub-lists, the RIGHT front first and then the LEFT
        ' front. It ends with the same seam or hem picture as the other placket routines.
        giStepCounter += 1

        ' Same heading as the other placket variants. The two step labels below are what mark this
        ' as the hidden version.
        sStepTitle = "Button Placket"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        ' This note and the next are both written before the first label, so they belong to the
        ' whole step rather than to one front.
        InsertNote("Buttonhole placement should be marked on the center front of your pattern.  Buttonhole markings can be placed on your patterns in the Pattern Editor prior to printing.", sBodyText)
        ' The neckline note here is unconditional, unlike the collar-dependent note in
        ' SewBandCollarsButtonPlacket.
        InsertNote("The neckline edge should be finished with either a collar, bias binding or other decorative finish.", sBodyText)

        ' The blank row separates the notes from the first label. The second label later gets no
        ' blank row before it.
        InsertBlankRow(sBodyText)
        InsertStepLabel("Sew Right Front", sBodyText)

        '---------------------------------------------------------------
        SetListCounter(True, sColSpan, sBodyText)
        ' The right-front list has eleven items, or twelve when the collar band case below adds
        ' one.
        AppendListItem("With the RIGHT side of fabric FACE DOWN, mark the button and buttonhole markings as shown.", sBodyText)
        AppendListItem("Apply interfacing to the RIGHT pattern buttonhole placket from line 2 to the edge ", sBodyText)
        AppendListItem("With WRONG sides together, fold the placket seam allowance along the front seam line and press.", sBodyText)
        AppendListItem("With RIGHT sides together, fold the placket back along the foldine and stitch the lower edge of the placket along the hemline.", sBodyText)
        AppendListItem("Trim carefully just to the pressed raw edge, as shown.", sBodyText)
        AppendListItem("On the RIGHT pattern only, press the placket to the inside on line 3 of the garment over the interfacing.", sBodyText)
        AppendListItem("Fold up the hem along the hemline and tuck the side of the hem inside the placket. ", sBodyText)
        AppendListItem("Topstitch close to the folded edge to secure the placket.", sBodyText)
        AppendListItem("Make machine or hand worked buttonholes as desired.", sBodyText)
        ' Same collar style list as AttachButtons, so CollarStyles 3, 4, 5 and 7 get a collar band
        ' buttonhole item in both places.
        Select Case udtStyle.CollarStyle
            Case 3, 4, 5, 7
                AppendListItem("Make machine or hand worked buttonholes in collar band as desired.", sBodyText)
        End Select
        AppendListItem("On the RIGHT pattern only, fold under along line 1 and then fold back along line 2 to create the placket.", sBodyText)
        AppendListItem("Topstitch the placket along the folded edge to complete the buttonhole side.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The left-front label follows the closed right-front list directly, with no blank row or
        ' divider.
        InsertStepLabel("Sew Left Front", sBodyText)

        '---------------------------------------------------------------
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("On the LEFT pattern only, trim along line 4 and remove that section.", sBodyText)
        AppendListItem("Apply interfacing to the  LEFT pattern button placket as shown.", sBodyText)
        AppendListItem("With WRONG sides together, fold the placket seam allowance along the front seam line and press.", sBodyText)
        AppendListItem("With RIGHT sides together, fold the placket back along the foldine and stitch the lower edge of the placket along the hemline.", sBodyText)
        AppendListItem("Trim carefully just to the pressed raw edge, as shown.", sBodyText)
        AppendListItem("On the LEFT pattern, press the placket to the inside of the garment over the interfacing along along line 1.", sBodyText)
        AppendListItem("Fold up the hem along the hemline and tuck the side of the hem inside the placket. ", sBodyText)
        AppendListItem("Topstitch close to the folded edge to secure the placket.", sBodyText)
        ' Here the hem warning is a list item near the end, not a note as in the other two placket
        ' routines.
        AppendListItem("DO NOT stitch the hem until the garment has been completed.", sBodyText)
        ' Sewing on the buttons is the last left-front item, after the hem warning.
        AppendListItem("Sew on the buttons.", sBodyText)
        ' Both sub-lists are closed before any picture is placed.
        CreateNumberedList(sBodyText)

        ' Two hidden placket pictures come first, each followed by a divider, before the seam or
        ' hem picture.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\HiddenPlacket1.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "CLOSURES\HiddenPlacket2.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")
        InsertImageDivider()

        ' Same seam or hem choice as SewBandCollarsButtonPlacket, with no crotch picture.
        If gbGSIsSeamHem Then
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketSeam.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")
        Else
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketHem.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")
        End If
    End Sub

    '===============================================================================
    Friend Sub SewNeckGusset(ByRef sBodyText As String)

        ' One step is counted. This routine writes no notes, only the title, one list and one
        ' picture.
        giStepCounter += 1

        sStepTitle = "Sew Gusset"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        ' The list always has four items. Only the wording of the second item changes with garment
        ' type.
        SetListCounter(True, sColSpan, sBodyText)
        ' The top of the gusset is finished first, before it is pinned, for every garment type.
        AppendListItem("Clean finish top of gusset or attach bias binding.", sBodyText)
        ' Types 6, 8 and 18 match the gusset to the waistline and take the seam picture. All other
        ' types use the neckline wording and picture. Both Selects must keep the same case lists
        ' so the text and the picture agree.
        Select Case giGarmentType
            Case 6, 8, 18
                AppendListItem("With RIGHT sides together, pin the each side of the gusset to the opening above the gusset marking matching the top of the gusset to the seam line of the waistline.", sBodyText)
            Case Else
                AppendListItem("With RIGHT sides together, pin the each side of the gusset to the opening above the gusset marking matching the top of the gusset to the seam line of the neckline.", sBodyText)
        End Select
        ' The stitching runs from the top of the gusset down to the gusset marking, the same for
        ' all garment types.
        AppendListItem("Stitch each side of the gusset from the top of the gusset to the gusset marking and back stitch to secure.", sBodyText)
        ' The closure item does not depend on garment type.
        AppendListItem("Attach a button, snaps, or velcro as desired.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Worked case: type 8 gets the waistline wording and GussetSeam.png, while type 2 gets the
        ' neckline wording and GussetNeck.png.
        Select Case giGarmentType
            Case 6, 8, 18
                sImageName = udtImagePath.GuideSheets & "CLOSURES\GussetSeam.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")
            Case Else
                sImageName = udtImagePath.GuideSheets & "CLOSURES\GussetNeck.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")
        End Select


    End Sub

    '===============================================================================
    Friend Sub CleanFinishCenterPlacket(ByRef sBodyText As String)
        ' Name segment shared by both pictures, chosen by the Select below.
        Dim sStyle As String = ""
        ' Folder part of the seam picture path. It ends in the ZIP folder and a separator, so the
        ' file name is joined directly to it.
        Dim sPath As String = ""
        ' Stays empty unless the Bodysuit override below sets it.
        Dim sLocation As String = ""

        ' Styles with their own placket picture keep their name with spaces removed, for example
        ' Dolman gives CPDolmanCB.png. Bib Top borrows the Straight picture. Any other style falls
        ' back to Classic.
        Select Case udtStyleText.UStyle
            ' For example, Tie Top becomes TieTop, giving CPTieTopCB.png for the seam picture and
            ' CPTieTop.png for the closure picture.
            Case "Dolman", "Raglan", "Halter", "Sundress", "Bandeau", "Strapped", "Tie Top", "Strapless"
                sStyle = RemoveSpaces(udtStyleText.UStyle)
            Case "Bib Top"
                ' Bib Top is mapped by name rather than through RemoveSpaces, so its pictures are
                ' CPStraightCB.png and CPStraight.png.
                sStyle = "Straight"
            Case Else
                ' Classic is the fallback for every UStyle not listed above, an empty one
                ' included.
                sStyle = "Classic"
        End Select



        ' The waist fit is fixed here, so the seam picture always comes from the Unfitted folder
        ' whatever the garment's real fit. It is a module field, so later routines see the same
        ' value.
        sWaistFit = "Unfitted"

        ' The garment name is taken before the type 10 check so that the override below can
        ' replace it.
        sGarment = GetGSSideseamsGarmentType()
        ' Only a type-10 Bodysuit is redirected to the Jumpsuit folder and given a location
        ' segment. Every other garment keeps the name from GetGSSideseamsGarmentType and an empty
        ' sLocation.
        If giGarmentType = 10 And udtStyleText.UStyle = "Bodysuit" Then
            ' The garment and the location change together. A type-10 garment with any other style
            ' keeps both defaults.
            sGarment = "Jumpsuit"
            sLocation = "NoWaistline"
        End If

        ' The counter moves after all picture name parts are settled and before anything is
        ' written.
        giStepCounter += 1

        sStepTitle = "Sew Placket"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        ' Four items, the same for every style. Only the pictures vary.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the seam from the hemline to the marking.", sBodyText)
        AppendListItem("Clip the seam allowance just to the stitching at the marking.", sBodyText)
        AppendListItem("Apply desired seam finish.  Seam finish must allow the seam to be pressed open.  Press the seam open.", sBodyText)

        ' The part of the seam above the marking is finished rather than stitched shut, which
        ' leaves the placket opening.
        AppendListItem("Clean finish both sides of the the seam above the marking.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Builds a folder path from the garment, the location and the fixed waist fit. For
        ' example, a type-10 Bodysuit with sStyle Classic gives
        ' SEAMS\CENTERS\Jumpsuit\NoWaistline\Unfitted\ZIP\CPClassicCB.png under GuideSheets. When
        ' sLocation is empty, two separators sit next to each other at that point.
        sPath = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sLocation & "\" & sWaistFit & "\ZIP\"
        ' The CP prefix and the CB ending are fixed, so only sStyle varies within the folder. For
        ' example, Halter gives CPHalterCB.png.
        sImageName1 = sPath & "CP" & sStyle & "CB.png"
        ' The second picture uses the same style suffix but comes from the CLOSURES folder, for
        ' example CPClassic.png. It is paired with the seam picture in one call.
        sImageName2 = udtImagePath.GuideSheets & "CLOSURES\CP" & sStyle & ".png"
        ' Both captions are empty. The pair is placed in one call after the list has been closed.
        Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")

    End Sub

    '===============================================================================
    Friend Sub SkirtButtonFront(ByRef sBodyText As String)

        ' This routine has no notes and one fixed picture. It does not depend on gender, lining or
        ' garment type.
        giStepCounter += 1

        sStepTitle = "Button Front"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)


        ' Six items. The facing is turned and pressed before the hem is folded into it and
        ' stitched.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, fold the facing back along the foldine and stitch the lower edge of the facing along the hemline.", sBodyText)
        AppendListItem("Trim carefully just to the pressed raw edge, as shown.", sBodyText)
        AppendListItem("Turn the facing to the inside and press.", sBodyText)
        AppendListItem("Fold up the hem along the hemline and tuck the side of the hem inside the center front facing. ", sBodyText)
        AppendListItem("Stitch the hem to secure.", sBodyText)
        ' The facing is stitched last, after the hem has been tucked inside it and secured.
        AppendListItem("Stitch the center front facing to secure.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "\CLOSURES\ButtonFront.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")
    End Sub
    '===============================================================================
    Friend Sub InsertZippers(ByRef sBodyText As String)

        ' The three vest styles always get a separating zipper, whatever ZipperType holds. A
        ' ZipperType outside 0 to 3 writes nothing and leaves the step counter unchanged.
        Select Case udtStyleText.UStyle
            ' The UStyle test comes first, so ZipperType is never read for these vests.
            Case "Classic Vest", "Formal Vest", "Pinafore Vest"
                ' Each zipper routine counts its own step, so this dispatcher never touches
                ' giStepCounter.
                Call InsertSeparatingZipper(sBodyText)
            Case Else
                ' ZipperType picks the routine: 0 centered, 1 lapped, 2 invisible, 3 separating.
                ' The Case order does not matter, because the values do not overlap.
                Select Case udtSetting.ZipperType
                    Case 0
                        ' For example, a non-vest style with ZipperType 0 gets one Centered Zipper
                        ' step.
                        InsertCenteredZipper(sBodyText)
                    Case 2
                        InsertInvisibleZipper(sBodyText)
                    Case 1
                        InsertLappedZipper(sBodyText)
                    Case 3
                        ' Lining 2 swaps in the lining variant. That variant has no zipper length
                        ' note, and its text back stitches only at the bottom of the tape.
                        If udtStyle.Lining = 2 Then
                            ' The lining variant is reached only from here. A vest with Lining 2
                            ' still gets the plain separating zipper from the branch above.
                            SewFrontZipperForLining(sBodyText)
                        Else
                            InsertSeparatingZipper(sBodyText)
                        End If
                End Select
        End Select
    End Sub

    '===============================================================================
    Friend Sub InsertCenteredZipper(ByRef sBodyText As String)

        ' One step is counted, whatever the lining.
        giStepCounter += 1

        sStepTitle = "Centered Zipper"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' The zipper length note is repeated in every zipper routine except
        ' SewFrontZipperForLining.
        InsertNote("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        ' The list has five items, or seven with Lining 2.
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Center the teeth or coil of the zipper over the seamline.", sBodyText)
        AppendListItem("Place the zipper stop over the backstitching at the bottom of the zipper opening and pin the zipper in place.", sBodyText)
        AppendListItem("Attach the zipper foot to the sewing machine.", sBodyText)
        ' The stitching follows the cording line from the top right side. The basting is removed
        ' in the next item, from the right side.
        AppendListItem("On the WRONG side of the garment, stitch around the zipper starting from the top right side following the cording line in the zipper tape.", sBodyText)
        AppendListItem("From the right side of the garment, carefully remove the basting thread.", sBodyText)
        ' Lining 2 appends two items that are done after the lining has been inserted.
        ' InsertLappedZipper adds the same pair.
        If udtStyle.Lining = 2 Then
            ' These two items come last, after the basting has been removed, because they depend
            ' on the lining being in place.
            AppendListItem("After inserting the lining, turn under the raw edges for the zipper opening and press.", sBodyText)
            AppendListItem("Slip stitch the lining around the zipper to secure it.", sBodyText)
        End If

        ' The list is closed after the optional lining items, so those items are numbered with the
        ' rest.
        CreateNumberedList(sBodyText)

        ' One fixed picture is used, whatever the lining.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperCentered.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    '===============================================================================
    Friend Sub InsertInvisibleZipper(ByRef sBodyText As String)

        ' Seam name quoted in two list items. It stays empty when no closure value matches.
        Dim sLocation As String = ""

        ' Types 6, 8 and 18 take the zipper location from LClosure. All other types test UClosure
        ' first and then BClosure. The tests run in order and the first match wins, so a center
        ' front or side seam UClosure outranks BClosure 1. When nothing matches, sLocation stays
        ' empty and the two sentences that quote it print without a seam name.
        sStepTitle = "Invisible Zipper"
        Select Case giGarmentType
            ' For these types, UClosure and BClosure are not read. For example, type 8 with
            ' LClosure 5 gives LEFT sideseam and the title Invisible Zipper in LEFT Sideseam.
            Case 6, 8, 18
                ' An LClosure other than 3, 4 or 5 leaves the default title Invisible Zipper and
                ' an empty location.
                If udtStyle.LClosure = 3 Then
                    sLocation = "center front"
                    sStepTitle = "Invisible Zipper in Center Front Seam"
                ElseIf udtStyle.LClosure = 5 Then
                    sLocation = "LEFT sideseam"
                    sStepTitle = "Invisible Zipper in LEFT Sideseam"
                ElseIf udtStyle.LClosure = 4 Then
                    sLocation = "center back"
                    sStepTitle = "Invisible Zipper in Center Back Seam"
                End If
            ' Type 5 falls here, so its location comes from UClosure or BClosure even though its
            ' finishing items below follow LClosure.
            Case Else
                ' For example, UClosure 3 with BClosure 1 gives center front, because BClosure is
                ' tested last.
                If udtStyle.UClosure = 3 Then
                    sLocation = "center front"
                    sStepTitle = "Invisible Zipper in Center Front Seam"
                ElseIf udtStyle.UClosure = 5 Then
                    sLocation = "LEFT sideseam"
                    sStepTitle = "Invisible Zipper in LEFT Sideseam"
                ElseIf udtStyle.BClosure = 1 Then
                    sLocation = "center back"
                    sStepTitle = "Invisible Zipper in Center Back Seam"
                End If
        End Select

        ' The counter moves only after the location and title have been chosen above. Nothing in
        ' the selection reads giStepCounter.
        giStepCounter += 1

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' The length note is written whether or not a location was found.
        InsertNote("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        ' A blank row and a label open the first of three labelled lists: prepare, stitch and
        ' finish.
        InsertBlankRow(sBodyText)
        InsertStepLabel("Prepare the Zipper", sBodyText)


        ' Five preparation items, none of which depend on garment type.
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Install the invisible zipper foot onto your machine.", sBodyText)
        AppendListItem("Line up the center marking of the hole in the zipper foot with the sewing machine needle.", sBodyText)
        ' With sLocation center back, this reads "Finish the raw edges of the center back zipper
        ' seam separately." With an empty location, the two spaces around it run together.
        AppendListItem("Finish the raw edges of the " & sLocation & " zipper seam separately.", sBodyText)
        AppendListItem("Position the zipper inbetween the seam raw edges.  Using tailor's chalk, mark several locations along the zipper.", sBodyText)
        AppendListItem("Unzip the zipper and from the WRONG side, iron the zipper coil flat.  Use a low heat setting so as not to melt the zipper.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Stitch the Zipper", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        ' Six items, three for each side of the zipper. The second side uses the LEFT groove where
        ' the first used the RIGHT.
        AppendListItem("Pin the RIGHT side of the zipper to the RIGHT side of the fabric.  The back side of the zipper will be facing you.", sBodyText)
        ' The inch and centimetre figures in these items are fixed text. Unlike the clip depth in
        ' the fly routines, they are not scaled by dUnits.
        AppendListItem("The coil should be placed along the stitching line with the top stop 3/4 inches (2 cm) below the fabric cut edge.", sBodyText)
        AppendListItem("Stitch with the RIGHT groove of the zipper foot over the coil until the zipper foot touches the zipper slider and back stitch.", sBodyText)

        AppendListItem("Pin the RIGHT side of the other side of the zipper to the RIGHT side of the fabric.  The back side of the zipper will be facing you.", sBodyText)
        AppendListItem("The coil should be placed along the stitching line with the top stop 3/4 inches (2 cm) below the fabric cut edge.", sBodyText)
        AppendListItem("Stitch with the LEFT grove of the zipper foot over the coil until the zipper foot touches the zipper slider and back stitch.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The finish list stays open across the garment-type Select below, so its extra items and
        ' the pictures are placed before it closes.
        InsertStepLabel("Finish the Zipper", sBodyText)

        ' Five finishing items are written in every case. Up to three more follow from the Select
        ' below.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Close the zipper.", sBodyText)
        AppendListItem("Slide the zipper foot to the LEFT such that the needle goes through the outer notch on the zipper foot.", sBodyText)
        AppendListItem("Pull the bottom of the zipper tape out of the way.", sBodyText)
        AppendListItem("Lower the needle by hand about 1/8 inch (0.3 cm) to the LEFT of the last stitch.", sBodyText)
        AppendListItem("Lower the foot and stitch for about 2 inches (5 cm) and back stitch.", sBodyText)

        ' For type 5, the location above came from UClosure, but the finishing steps and pictures
        ' here follow LClosure. For types 5 and 6, an LClosure other than 3, 4 or 5 adds no
        ' finishing item and no picture.
        Select Case giGarmentType
            ' Types 5 and 6 choose crotch or side seam finishing from LClosure, not from the
            ' location text.
            Case 5, 6
                Select Case udtStyle.LClosure
                    ' Front crotch finishing adds three items, then the pants zipper picture, a
                    ' divider and a center front seam picture.
                    Case 3
                        AppendListItem("Change to a regular presser foot and stitch the front crotch curve below the zipper tape.", sBodyText)
                        AppendListItem("Stitch reinforcement stitches along the front crotch curve to the zipper and trim and clip the crotch curve.", sBodyText)
                        AppendListItem("Tack the bottom of the zipper tape to the seam allowance only on each side.", sBodyText)
                        ' The pictures are placed here, before CreateNumberedList closes the list
                        ' at the end of the routine.
                        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperInvisiblePants.png"
                        Call PlaceImageWithCaptionAbove(sImageName, "")
                        InsertImageDivider()

                        ' LWaist 9 selects the yoked center-seam picture. Every other waist uses
                        ' the classic one. The back-seam branch below follows the same rule.
                        If udtStyle.LWaist = 9 Then
                            ' For example, LClosure 3 with LWaist 9 gives INVYokedCF.png, while
                            ' LWaist 1 gives INVClassicCF.png.
                            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\INVYokedCF.png"
                            Call PlaceImageWithCaptionAbove(sImageName, "")
                        Else
                            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\INVClassicCF.png"
                            Call PlaceImageWithCaptionAbove(sImageName, "")
                        End If
                    ' This mirrors Case 3 for the back crotch, with the CB versions of the center
                    ' seam pictures.
                    Case 4
                        AppendListItem("Change to a regular presser foot and stitch the back crotch curve below the zipper tape.", sBodyText)
                        AppendListItem("Stitch reinforcement stitches along the back crotch curve to the zipper and trim and clip the crotch curve.", sBodyText)
                        AppendListItem("Tack the bottom of the zipper tape to the seam allowance only on each side.", sBodyText)
                        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperInvisiblePants.png"
                        Call PlaceImageWithCaptionAbove(sImageName, "")
                        InsertImageDivider()

                        If udtStyle.LWaist = 9 Then
                            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\INVYokedCB.png"
                            Call PlaceImageWithCaptionAbove(sImageName, "")
                        Else
                            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\INVClassicCb.png"
                            Call PlaceImageWithCaptionAbove(sImageName, "")
                        End If
                    ' Side seam finishing adds two items and one picture, with no divider and no
                    ' center seam picture.
                    Case 5
                        AppendListItem("Change to a regular presser foot and stitch the remainder of the side seam.", sBodyText)
                        AppendListItem("Tack the bottom of the zipper tape to the seam allowance only on each side.", sBodyText)
                        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperInvisible.png"
                        Call PlaceImageWithCaptionAbove(sImageName, "")
                End Select
            Case Else
                ' For example, UClosure 5 gives "stitch the remainder of the LEFT sideseam seam."
                ' An empty location leaves two spaces in that spot.
                AppendListItem("Change to a regular presser foot and stitch the remainder of the " & sLocation & " seam.", sBodyText)
                AppendListItem("Tack the bottom of the zipper tape to the seam allowance only on each side.", sBodyText)
                sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperInvisible.png"
                Call PlaceImageWithCaptionAbove(sImageName, "")
        End Select

        ' Here the list closes after the pictures, unlike most routines in this module. For types
        ' 5 and 6 with any other LClosure, it closes with its five base items and no picture at
        ' all.
        CreateNumberedList(sBodyText)
    End Sub

    '===============================================================================
    Friend Sub InsertLappedZipper(ByRef sBodyText As String)

        ' One step is counted, with or without a lining.
        giStepCounter += 1

        sStepTitle = "Lapped Zipper"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        InsertNote("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        ' Seven items, or nine with Lining 2.
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Attach the zipper foot to the sewing machine.", sBodyText)
        ' The left seam allowance is worked first as a single layer. The right side is basted and
        ' stitched afterwards.
        AppendListItem("From the WRONG side, fold the garment back and extend the left seam allowance so it is a single layer.", sBodyText)
        AppendListItem("Place the zipper face down with the coil along the seam line and stitch the zipper to the left seam allowance along the stitching guide on the zipper tape from the bottom of the zipper tape to the top.", sBodyText)
        AppendListItem("Turn the zipper face up forming a fold in the left seam allowance.  Bring the fold close to the zipper coil and then stitch close to the fold through all thicknesses from the bottom of the zipper tape to the top.", sBodyText)
        ' The basting distance of 1/2 inch (1.25 cm) is fixed text and does not come from the seam
        ' allowance setting.
        AppendListItem("Open the seam out flat and baste across the bottom of the zipper and along the right seam allowance 1/2 inch (1.25 cm) from the seam line.", sBodyText)
        AppendListItem("On the right side, top stitch or hand stitch next to the basting stitches.", sBodyText)
        AppendListItem("From the right side of the garment, carefully remove the basting threads.", sBodyText)
        ' These are the same two lining items as in InsertCenteredZipper, in the same position
        ' after the basting is removed.
        If udtStyle.Lining = 2 Then
            AppendListItem("After inserting the lining, turn under the raw edges for the zipper opening and press.", sBodyText)
            AppendListItem("Slip stitch the lining around the zipper to secure it.", sBodyText)
        End If
        CreateNumberedList(sBodyText)

        ' One fixed picture is used, whatever the lining.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperLapped.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    '===============================================================================
    Friend Sub InsertSeparatingZipper(ByRef sBodyText As String)

        ' Reached from InsertZippers for the three vest styles, and for ZipperType 3 when Lining
        ' is not 2.
        giStepCounter += 1

        sStepTitle = "Separating Zipper"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' This version keeps the length note that SewFrontZipperForLining leaves out.
        InsertNote("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        ' Four items. The lining variant has the same four items, with shorter back stitch
        ' wording.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Separate the zipper into right and left halves.", sBodyText)
        ' The seam is named center front here, whereas the lining variant says center seam.
        AppendListItem("Pin each zipper half along the center front seam line with the zipper teeth pointing toward the sideseam.  Place the RIGHT side of the zipper against the RIGHT side of the garment.", sBodyText)
        AppendListItem("Attach the zipper foot to the sewing machine.", sBodyText)
        AppendListItem("Stitch along each side of the zipper only.  Back stitch at the top and bottom of the zipper tape.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The plain separating picture. The lining variant uses ZipperSeparatingLining.png
        ' instead.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperSeparating.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    '===============================================================================
    Friend Sub SewFrontZipperForLining(ByRef sBodyText As String)

        ' Chosen by InsertZippers for ZipperType 3 when Lining is 2. It gives no zipper length
        ' note.
        giStepCounter += 1

        ' This heading differs from the one in InsertSeparatingZipper, so the page shows which
        ' variant ran.
        sStepTitle = "Separating Front Zipper"

        ' The divider and the title come first, as elsewhere, but no note follows the title.
        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        ' Four items, in the same order as InsertSeparatingZipper.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Separate the zipper into right and left halves.", sBodyText)
        AppendListItem("Pin each zipper half along the center seam line with the zipper teeth pointing toward the sideseam.  Place the RIGHT side of the zipper against the RIGHT side of the garment.", sBodyText)
        AppendListItem("Attach the zipper foot to the sewing machine.", sBodyText)
        ' Back stitching is named only at the bottom of the tape.
        AppendListItem("Stitch along each side of the zipper only.  Back stitch at the bottom of the zipper tape.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The lining picture is always used here.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperSeparatingLining.png"
        Call PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    '===============================================================================
    Friend Sub SewZipperFlyCutOn(ByRef sBodyText As String)

        ' Garment suffix for pictures 1 to 3. It stays empty unless the type is listed below.
        Dim sGSStyle As String = ""

        ' Gender 1 and 5 go to the mirrored men's routine, which counts its own step. Nothing
        ' below runs for them.
        Select Case udtStyle.Gender
            Case 1, 5
                ' The men's routine also writes four pictures when gbPrintImages is True, with
                ' fixed Men names.
                SewZipperFlyCutOnMen(sBodyText)
            Case Else
                ' Types 5 and 6 use the Pants pictures, and types 3, 8 and 18 use the Skirt
                ' pictures. Types 4 and 7, and any unlisted type, leave sGSStyle empty. For
                ' example, type 5 gives ZipperFlyPants1.png, while type 4 gives ZipperFly1.png.
                Select Case giGarmentType
                    Case 5, 6
                        sGSStyle = "Pants"
                    Case 3, 8, 18
                        sGSStyle = "Skirt"
                    Case 4
                    Case 7
                End Select

                ' The step is counted after the suffix is chosen, and only in this branch. The
                ' men's routine counts its own step.
                giStepCounter += 1

                ' Every fly zipper routine uses this heading, whether cut-on or sewn-on, women's
                ' or men's.
                sStepTitle = "Zipper Fly"

                InsertImageDivider()
                InsertStepTitle(sStepTitle, sBodyText)
                InsertNote("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

                ' The blank row and label before the first list appear only in this routine. The
                ' men's cut-on version starts its first list right after the note.
                InsertBlankRow(sBodyText)
                InsertStepLabel("Mark Zipper Location", sBodyText)

                ' Four marking items.
                SetListCounter(True, sColSpan, sBodyText)

                ' The top stop distance of 3/8 inch (1 cm) is fixed text.
                AppendListItem("Place the top stop of the zipper 3/8 inch (1 cm) below the waist seam.", sBodyText)
                AppendListItem("Mark the location of the bottom zipper stop on the left and right front.", sBodyText)
                AppendListItem("To reinforce the center front seam, stitch along the seamline above and below the zipper marking for about 1 inch (2.5 cm).", sBodyText)
                AppendListItem("Clip to, but not through the reinforcement stitches at the zipper marking.", sBodyText)

                CreateNumberedList(sBodyText)

                ' Each of the four sub-lists is opened and closed under its own label.
                InsertStepLabel("Prepare Fly Sections", sBodyText)

                ' Six items. The facing is stitched to the fly with the long straight edge and the
                ' top left open.
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Apply interfacing to the cut-on fly section.  If using denim, interfacing may be unnecessary.", sBodyText)
                AppendListItem("Finish the remaining curved raw edge.", sBodyText)
                AppendListItem("Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the fly facing to the fly and stitch leaving the long straight edge and top edge open, as shown.", sBodyText)
                AppendListItem("Trim the seam and clip the curves.", sBodyText)
                AppendListItem("Finish the remaining long straight raw edge.", sBodyText)

                CreateNumberedList(sBodyText)

                ' In this branch the zipper goes on the RIGHT fly first. The men's routine starts
                ' with the LEFT fly.
                InsertStepLabel("Attach Zipper to Right Fly", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                ' The tab stop distance of 1/4 inch (0.6 cm) is fixed text, not scaled by dUnits.
                AppendListItem("Place the closed zipper face down over the RIGHT fly with the bottom tab stop about 1/4 inch (0.6 cm) above the circle marking and the LEFT edge of the zipper tape along the fly seam line, as shown.", sBodyText)
                AppendListItem("Attach the zipper foot to your machine and stitch close to the zipper teeth along the RIGHT side of the zipper tape.", sBodyText)
                AppendListItem("Stitch again 1/4 inch (0.6 cm) from the zipper teeth.", sBodyText)
                AppendListItem("Press the RIGHT fly to the inside.", sBodyText)
                AppendListItem("Top stitch the RIGHT fly in place, as shown being careful not to catch the LEFT side of the zipper tape.", sBodyText)

                CreateNumberedList(sBodyText)

                ' The clip depth is SeamAll minus 0.25, then scaled by dUnits. The 0.25 matches
                ' the quarter-inch overlap named in the same step. For example, SeamAll 0.625 with
                ' dUnits 1 prints 0.375, and with dUnits 2.54 it prints 0.9525. The Double is
                ' joined with & unrounded, in the current culture's number format. A SeamAll below
                ' 0.25 gives a negative figure in the text.
                Dim dAddInZipper As Double = (((udtSetting.SeamAll) - 0.25) * udtGlobal.dUnits)

                InsertStepLabel("Attach Zipper to Left Fly", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                ' The same dAddInZipper figure is quoted twice, for the clip and for the
                ' press-under, so both items always show the same value.
                AppendListItem("On the LEFT front, clip in " & dAddInZipper & " " & udtGlobal.sUnitsAbr & " at the marked zipper location.  The RIGHT front will overlap the LEFT front by 1/4 inch (0.6 cm).", sBodyText)
                AppendListItem("Press the LEFT front under " & dAddInZipper & " " & udtGlobal.sUnitsAbr & " above the circle marking.", sBodyText)
                AppendListItem("Open the zipper and pin the LEFT front over the zipper tape close the teeth and baste.", sBodyText)
                AppendListItem("Lay the WRONG side of the LEFT front edge over the RIGHT side of the fly with the zipper teeth along the fly seam line.", sBodyText)
                AppendListItem("Stitch the LEFT front to the LEFT fly along the zipper basting.", sBodyText)
                ' The rest of the center front seam is stitched after the zipper has been attached
                ' to both sides, below the zipper marking.
                AppendListItem("Pin right and left fronts together along the remaining center front seam below the zipper marking and stitch.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                ' Bar tacking is the last list item of every fly routine in this module.
                AppendListItem("Bar tack across the bottom of the fly.", sBodyText)
                ' Closing this last list before the pictures keeps all four sub-lists above them.
                CreateNumberedList(sBodyText)

                ' Only the pictures depend on gbPrintImages; the text is always written. Picture 0
                ' carries no garment suffix and is shared by every garment type.
                If gbPrintImages Then
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFly0.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    ' For example, type 3 gives ZipperFlySkirt1.png, and type 7 gives
                    ' ZipperFly1.png.
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFly" & sGSStyle & "1.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFly" & sGSStyle & "2.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    ' Pictures 1 to 3 share one suffix, so a garment type uses either a fully
                    ' suffixed set or the unsuffixed set.
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFly" & sGSStyle & "3.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")
                End If
        End Select

    End Sub

    '===============================================================================
    Friend Sub SewZipperFlyCutOnMen(ByRef sBodyText As String)

        ' This mirrors the women's cut-on fly with LEFT and RIGHT swapped: the zipper goes on the
        ' LEFT fly first and the LEFT front overlaps. Its pictures use fixed Men names, with no
        ' garment suffix.
        giStepCounter += 1

        sStepTitle = "Zipper Fly"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        ' No blank row or Mark Zipper Location label follows this note, so the first list comes
        ' right after it.
        InsertNote("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        ' The same four marking items as the women's cut-on fly.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Place the top stop of the zipper 3/8 inch (1 cm) below the waist seam.", sBodyText)
        AppendListItem("Mark the location of the bottom zipper stop on the left and right front.", sBodyText)
        AppendListItem("To reinforce the center front seam, stitch along the seamline above and below the zipper marking for about 1 inch (2.5 cm).", sBodyText)
        AppendListItem("Clip to, but not through the reinforcement stitches at the zipper marking.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Prepare Fly Sections", sBodyText)

        ' The same six preparation items as the women's version.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Apply interfacing to the cut-on fly section.  If using denim, interfacing may be unnecessary.", sBodyText)
        AppendListItem("Finish the remaining curved raw edge.", sBodyText)
        AppendListItem("Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the fly facing to the fly and stitch leaving the long straight edge and top edge open, as shown.", sBodyText)
        AppendListItem("Trim the seam and clip the curves.", sBodyText)
        AppendListItem("Finish the remaining long straight raw edge.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Here the zipper goes on the LEFT fly first.
        InsertStepLabel("Attach Zipper to Left Fly", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Place the closed zipper face down over the LEFT fly with the bottom tab stop about 1/4 inch (0.6 cm) above the circle marking and the RIGHT edge of the zipper tape along the fly seam line, as shown.", sBodyText)
        AppendListItem("Attach the zipper foot to your machine and stitch close to the zipper teeth along the LEFT side of the zipper tape.", sBodyText)
        AppendListItem("Stitch again 1/4 inch (0.6 cm) from the zipper teeth.", sBodyText)
        AppendListItem("Press the LEFT fly to the inside.", sBodyText)
        AppendListItem("Top stitch the LEFT fly in place, as shown being careful not to catch the RIGHT side of the zipper tape.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Computed just before it is needed, with the same formula as the women's version. For
        ' example, SeamAll 0.5 with dUnits 1 gives 0.25.
        Dim dAddInZipper As Double = (((udtSetting.SeamAll) - 0.25) * udtGlobal.dUnits)

        InsertStepLabel("Attach Zipper to Right Fly", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        ' The clip and the press-under both quote dAddInZipper, here on the RIGHT front.
        AppendListItem("On the RIGHT front, clip in " & dAddInZipper & " " & udtGlobal.sUnitsAbr & " at the marked zipper location.  The LEFT front will overlap the RIGHT front by 1/4 inch (0.6 cm).", sBodyText)
        AppendListItem("Press the RIGHT front under " & dAddInZipper & " " & udtGlobal.sUnitsAbr & " above the circle marking.", sBodyText)
        AppendListItem("Open the zipper and pin the RIGHT front over the zipper tape close the teeth and baste.", sBodyText)
        AppendListItem("Lay the WRONG side of the RIGHT front edge over the RIGHT side of the fly with the zipper teeth along the fly seam line.", sBodyText)
        AppendListItem("Stitch the RIGHT front to the RIGHT fly along the zipper basting.", sBodyText)
        AppendListItem("Pin right and left fronts together along the remaining center front seam below the zipper marking and stitch.", sBodyText)
        AppendListItem("Apply desired seam finish.", sBodyText)
        AppendListItem("Bar tack across the bottom of the fly.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The same gbPrintImages gate as the women's routine. The text above is written either
        ' way.
        If gbPrintImages Then
            ' The men's pictures are the same for every garment type, skirts included.
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlyMen0.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlyMen1.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlyMen2.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlyMen3.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

        End If

    End Sub

    '===============================================================================
    Friend Sub SewZipperFlySewnOn(ByRef sBodyText As String)

        ' The suffix for pictures 1 to 4. It stays empty unless the type is listed below.
        Dim sGSStyle As String = ""

        Select Case udtStyle.Gender
            Case 1, 5
                ' The men's sewn-on routine counts its own step and writes its own five pictures.
                SewZipperFlySewnOnMen(sBodyText)
            Case Else
                ' The garment suffix follows the same rule as in SewZipperFlyCutOn. This fly
                ' writes five pictures, 0 to 4, where the cut-on fly writes four.
                Select Case giGarmentType
                    Case 5, 6
                        sGSStyle = "Pants"
                    Case 3, 8, 18
                        sGSStyle = "Skirt"
                    Case 4
                    Case 7
                End Select

                ' The step is counted once, only in this branch.
                giStepCounter += 1

                sStepTitle = "Zipper Fly"

                InsertImageDivider()
                InsertStepTitle(sStepTitle, sBodyText)

                ' The note is followed directly by the first list, with no blank row or label,
                ' unlike the women's cut-on fly.
                InsertNote("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Place the top stop of the zipper 3/8 inch (1 cm) below the waist seam.", sBodyText)
                AppendListItem("Mark the location of the bottom zipper stop on the left and right front.", sBodyText)
                AppendListItem("To reinforce the center front seam, stitch along the seamline above and below the zipper marking for about 1 inch (2.5 cm).", sBodyText)
                AppendListItem("Clip to, but not through the reinforcement stitches at the zipper marking.", sBodyText)
                CreateNumberedList(sBodyText)

                InsertStepLabel("Prepare Fly Sections", sBodyText)

                ' Eight items. Each of the two fly sections has its facing stitched along a
                ' different edge.
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Apply interfacing to the fly facings.  If using denim, interfacing may be unnecessary.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the fly facing to the each fly section.", sBodyText)
                AppendListItem("Stitch the long straight edge leaving the curved edge and top edge open on one fly section, as shown.", sBodyText)
                AppendListItem("Trim the seam and turn the fly section right side out and press.", sBodyText)
                AppendListItem("Finish the remaining curved raw edge.", sBodyText)
                AppendListItem("Stitch the curved edge leaving top edge open on the other fly section, as shown.", sBodyText)
                AppendListItem("Trim the seam and turn the fly section right side out and press.", sBodyText)
                AppendListItem("Finish the remaining long straight raw edge.", sBodyText)

                CreateNumberedList(sBodyText)

                ' This extra labelled list gives the sewn-on fly five sub-lists, where the cut-on
                ' fly has four.
                InsertStepLabel("Attach Right Fly", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                ' Six items, ending with the seam allowances pressed toward the fly.
                AppendListItem("With RIGHT sides together, pin the RIGHT fly to the RIGHT front edge of the garment matching the circle marking on the fly to the marked zipper location on the garment RIGHT front.", sBodyText)
                AppendListItem("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)
                AppendListItem("Stitch from the circle marking to the waistline along the center front seam line.", sBodyText)
                AppendListItem("Clip the RIGHT front and RIGHT fly to the stitching at the circle marking through both thickness.", sBodyText)
                AppendListItem("Trim the seam above the circle marking.", sBodyText)
                AppendListItem("Open out the fly and press the seam allowances toward the fly.", sBodyText)

                CreateNumberedList(sBodyText)

                InsertStepLabel("Attach Zipper to Right Fly", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Place the closed zipper face down over the RIGHT fly with the bottom tab stop about 1/4 inch (0.6 cm) above the circle marking and the LEFT edge of the zipper tape along the fly seam line, as shown.", sBodyText)
                AppendListItem("Attach the zipper foot to your machine and stitch close to the zipper teeth along the RIGHT side of the zipper tape.", sBodyText)
                AppendListItem("Stitch again 1/4 inch (0.6 cm) from the zipper teeth.", sBodyText)
                AppendListItem("Press the RIGHT fly to the inside.", sBodyText)
                AppendListItem("Top stitch the RIGHT fly in place, as shown being careful not to catch the LEFT side of the zipper tape.", sBodyText)
                CreateNumberedList(sBodyText)

                ' The same clip depth as the cut-on routines. For example, SeamAll 1 with dUnits
                ' 2.54 gives 1.905.
                Dim dAddInZipper As Double = (((udtSetting.SeamAll) - 0.25) * udtGlobal.dUnits)

                InsertStepLabel("Attach Zipper to Left Fly", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                ' The RIGHT front overlaps the LEFT, as in the women's cut-on version.
                AppendListItem("On the LEFT front, clip in " & dAddInZipper & " " & udtGlobal.sUnitsAbr & " at the marked zipper location.  The RIGHT front will overlap the LEFT front by 1/4 inch (0.6 cm).", sBodyText)
                AppendListItem("Press the LEFT front under " & dAddInZipper & " " & udtGlobal.sUnitsAbr & " above the circle marking.", sBodyText)
                AppendListItem("Open the zipper and pin the LEFT front over the zipper tape close the teeth and baste.", sBodyText)
                AppendListItem("Lay the WRONG side of the LEFT front edge over the RIGHT side of the fly with the zipper teeth along the fly seam line.", sBodyText)
                AppendListItem("Stitch the LEFT front to the LEFT fly along the zipper basting.", sBodyText)
                AppendListItem("Pin right and left fronts together along the remaining center front seam below the zipper marking and stitch.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Bar tack across the bottom of the fly.", sBodyText)
                CreateNumberedList(sBodyText)

                ' Five pictures are placed when gbPrintImages is True, and none otherwise.
                If gbPrintImages Then
                    ' Picture 0 has no suffix, so every garment type shares it.
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOn0.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    ' For example, type 6 gives ZipperFlySewnOnPants1.png, and type 4 gives
                    ' ZipperFlySewnOn1.png.
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOn" & sGSStyle & "1.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOn" & sGSStyle & "2.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOn" & sGSStyle & "3.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    ' Picture 4 is the extra one that the cut-on fly does not have.
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOn" & sGSStyle & "4.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")
                End If
        End Select


    End Sub

    '===============================================================================
    Friend Sub SewZipperFlySewnOnMen(ByRef sBodyText As String)

        ' This is the mirrored sewn-on fly, with the LEFT fly attached first. It uses the fixed
        ' SewnOnMen picture set for every garment type.
        giStepCounter += 1

        sStepTitle = "Zipper Fly"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        InsertNote("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        ' The same four marking items as the other flies, with no label before them.
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Place the top stop of the zipper 3/8 inch (1 cm) below the waist seam.", sBodyText)
        AppendListItem("Mark the location of the bottom zipper stop on the left and right front.", sBodyText)
        AppendListItem("To reinforce the center front seam, stitch along the seamline above and below the zipper marking for about 1 inch (2.5 cm).", sBodyText)
        AppendListItem("Clip to, but not through the reinforcement stitches at the zipper marking.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Prepare Fly Sections", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        ' The same eight preparation items as the women's sewn-on fly.
        AppendListItem("Apply interfacing to the fly facings.  If using denim, interfacing may be unnecessary.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the fly facing to the each fly section.", sBodyText)
        AppendListItem("Stitch the long straight edge leaving the curved edge and top edge open on one fly section, as shown.", sBodyText)
        AppendListItem("Trim the seam and turn the fly section right side out and press.", sBodyText)
        AppendListItem("Finish the remaining curved raw edge.", sBodyText)
        AppendListItem("Stitch the curved edge leaving top edge open on the other fly section, as shown.", sBodyText)
        AppendListItem("Trim the seam and turn the fly section right side out and press.", sBodyText)
        AppendListItem("Finish the remaining long straight raw edge.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The LEFT fly is attached first, mirroring Attach Right Fly in the women's routine.
        InsertStepLabel("Attach Left Fly", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the LEFT fly to the LEFT front edge of the garment matching the circle marking on the fly to the marked zipper location on the garment LEFT front.", sBodyText)
        AppendListItem("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)
        AppendListItem("Stitch from the circle marking to the waistline along the center front seam line.", sBodyText)
        AppendListItem("Clip the LEFT front and LEFT fly to the stitching at the circle marking through both thickness.", sBodyText)
        AppendListItem("Trim the seam above the circle marking.", sBodyText)
        AppendListItem("Open out the fly and press the seam allowances toward the fly.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The zipper goes onto the LEFT fly, the one attached in the list above.
        InsertStepLabel("Attach Zipper to Left Fly", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Place the closed zipper face down over the LEFT fly with the bottom tab stop about 1/4 inch (0.6 cm) above the circle marking and the RIGHT edge of the zipper tape along the fly seam line, as shown.", sBodyText)
        AppendListItem("Attach the zipper foot to your machine and stitch close to the zipper teeth along the LEFT side of the zipper tape.", sBodyText)
        AppendListItem("Stitch again 1/4 inch (0.6 cm) from the zipper teeth.", sBodyText)
        AppendListItem("Press the LEFT fly to the inside.", sBodyText)
        AppendListItem("Top stitch the LEFT fly in place, as shown being careful not to catch the RIGHT side of the zipper tape.", sBodyText)

        CreateNumberedList(sBodyText)
        ' Computed after the previous list closes, just before the label whose items quote it.
        Dim dAddInZipper As Double = (((udtSetting.SeamAll) - 0.25) * udtGlobal.dUnits)

        InsertStepLabel("Attach Zipper to Right Fly", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        ' Here the LEFT front overlaps the RIGHT, the mirror of the women's sewn-on text.
        AppendListItem("On the RIGHT front, clip " & dAddInZipper & " " & udtGlobal.sUnitsAbr & " at the marked zipper location.  The LEFT front will overlap the RIGHT front by 1/4 inch (0.6 cm).", sBodyText)
        AppendListItem("Press the RIGHT front under " & dAddInZipper & " " & udtGlobal.sUnitsAbr & " above the circle marking.", sBodyText)
        AppendListItem("Open the zipper and pin the RIGHT front over the zipper tape close the teeth and baste.", sBodyText)
        AppendListItem("Lay the WRONG side of the RIGHT front edge over the RIGHT side of the fly with the zipper teeth along the fly seam line.", sBodyText)
        AppendListItem("Stitch the RIGHT front to the RIGHT fly along the zipper basting.", sBodyText)
        AppendListItem("Pin right and left fronts together along the remaining center front seam below the zipper marking and stitch.", sBodyText)
        AppendListItem("Apply desired seam finish.", sBodyText)
        AppendListItem("Bar tack across the bottom of the fly.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Five fixed SewnOnMen pictures, with no garment suffix.
        If gbPrintImages Then
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOnMen0.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOnMen1.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOnMen2.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOnMen3.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOnMen4.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

        End If

    End Sub

    '===============================================================================
    Friend Sub SewButtonFly(ByRef sBodyText As String)

        ' The clip depth is computed before the gender split, with the same formula as the zipper
        ' flies. The men's branch computes its own copy inside SewButtonFlyMen.
        Dim dAddInZipper As Double = (((udtSetting.SeamAll) - 0.25) * udtGlobal.dUnits)
        ' Suffix for pictures 1 to 4. It stays empty unless the type is listed below.
        Dim sGSStyle As String = ""

        Select Case udtStyle.Gender
            Case 1, 5
                SewButtonFlyMen(sBodyText)
            Case Else
                ' The garment suffix follows the same rule as the zipper flies. The right fly
                ' carries the buttonholes and the left fly carries the buttons.
                Select Case giGarmentType
                    Case 5, 6
                        sGSStyle = "Pants"
                    Case 3, 8, 18
                        sGSStyle = "Skirt"
                    Case 4
                    Case 7
                End Select

                ' The step is counted only in the women's branch. SewButtonFlyMen counts its own
                ' step.
                giStepCounter += 1

                sStepTitle = "Button Fly"

                InsertImageDivider()
                InsertStepTitle(sStepTitle, sBodyText)

                ' The men's routine prints the same note, but after its first label and with no
                ' blank row before it.
                InsertNote("The fly opening must extend just past the fullest part of the lower body.", sBodyText)

                ' A blank row and then the label. The men's routine writes only the label, and
                ' puts it before the note.
                InsertBlankRow(sBodyText)
                InsertStepLabel("Mark the Fly Location", sBodyText)

                ' Three marking items. The fly marking is clipped on both fronts.
                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Mark the location for the fly opening on the left and right front.", sBodyText)
                AppendListItem("To reinforce the center front seam, stitch along the seamline above and below the fly marking for about 1 inch (2.5 cm) on both the left and right front.", sBodyText)
                AppendListItem("Clip just to the reinforcement stitching at the fly marking on both fronts.", sBodyText)
                CreateNumberedList(sBodyText)

                ' The buttonhole fly is prepared before the button fly, so that the button marks
                ' in the next list can match its buttonholes.
                InsertStepLabel("Prepare Right Buttonhole Fly", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the fly facing to the fly and stitch the long straight edge leaving the curved edge and top edge open, as shown.", sBodyText)
                AppendListItem("Trim the seam and turn the fly right side out and press.", sBodyText)
                AppendListItem("Finish the remaining curved raw edge.", sBodyText)
                ' The number of buttonholes is left to the sewer. No count is computed.
                AppendListItem("Make the desired number of buttonholes in the right fly.  The number will vary depending upon the height of the fly.", sBodyText)
                CreateNumberedList(sBodyText)

                InsertStepLabel("Prepare Left Button Fly", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.", sBodyText)
                AppendListItem("With RIGHT sides together, pin the fly facing to the fly and stitch leaving the long straight edge and top edge open, as shown.", sBodyText)
                AppendListItem("Trim the seam and clip the curves.", sBodyText)
                AppendListItem("Finish the remaining long straight raw edge.", sBodyText)
                ' The button marks must match the buttonholes made in the right fly list above.
                AppendListItem("Mark button locations to match the buttonhole markings.", sBodyText)
                CreateNumberedList(sBodyText)

                ' Six items. The right front is folded twice and topstitched before the fly is
                ' pinned to it.
                InsertStepLabel("Attach Right Buttonhole Fly", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                AppendListItem("On the RIGHT front, turn under one half of the seam allowance above the fly marking and press.", sBodyText)
                AppendListItem("Turn under again along the center front seam line and press.", sBodyText)
                AppendListItem("Topstitch from the fly marking to the waistline.", sBodyText)
                ' The inset of 1/8 inch (0.3 cm) is fixed text.
                AppendListItem("Pin the RIGHT side of the RIGHT fly (fly with buttonholes) to the WRONG side of the RIGHT front edge of the garment matching the circle marking on the fly to the marked fly location on the garment RIGNT front.  Pin the fly such that it is about 1/8 inch (0.3 cm) to the inside of the finished center front seam.", sBodyText)
                AppendListItem("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)
                AppendListItem("Topstitch the fly in place as shown.", sBodyText)
                CreateNumberedList(sBodyText)

                ' Nine items, ending with the center front seam and the bar tack.
                InsertStepLabel("Attach Left Button Fly", sBodyText)

                SetListCounter(True, sColSpan, sBodyText)
                ' Here "&nbsp;" joins the figure to its unit abbreviation, so an HTML line break
                ' cannot split them. The zipper-fly routines join the same pair with a plain
                ' space.
                AppendListItem("On the LEFT front, clip in " & dAddInZipper & "&nbsp;" & udtGlobal.sUnitsAbr & " at the marked zipper location.  The RIGHT front will overlap the LEFT front by 1/4 inch (0.6 cm).", sBodyText)
                ' For example, SeamAll 0.75 with dUnits 1 gives 0.5 for both the clip and the
                ' press-under.
                AppendListItem("Press the LEFT front under " & dAddInZipper & "&nbsp;" & udtGlobal.sUnitsAbr & " above the circle marking.", sBodyText)
                AppendListItem("Lay the WRONG side of the LEFT front edge over the RIGHT side of the LEFT fly with the folded edge at center front placed along the fly seam line.", sBodyText)
                AppendListItem("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)
                AppendListItem("Stitch the LEFT front to the LEFT fly, as shown.", sBodyText)
                ' The buttons are stitched in this same list, after the left fly has been
                ' attached.
                AppendListItem("Mark the location for the buttons on the LEFT fly and stitch buttons in place.", sBodyText)
                AppendListItem("Pin right and left fronts together along the remaining center front seam below the fly marking and stitch.", sBodyText)
                AppendListItem("Apply desired seam finish.", sBodyText)
                AppendListItem("Bar tack across the bottom of the fly.", sBodyText)
                CreateNumberedList(sBodyText)

                ' Five pictures. Picture 0 has no suffix, while pictures 1 to 4 carry sGSStyle.
                If gbPrintImages Then
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFly0.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    ' For example, type 6 gives ButtonFlyPants1.png, and type 7 gives
                    ' ButtonFly1.png.
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFly" & sGSStyle & "1.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFly" & sGSStyle & "2.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFly" & sGSStyle & "3.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")

                    InsertImageDivider()

                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFly" & sGSStyle & "4.png"
                    Call PlaceImageWithCaptionAbove(sImageName, "")
                End If
        End Select

    End Sub

    '===============================================================================
    Friend Sub SewButtonFlyMen(ByRef sBodyText As String)

        ' This mirrors SewButtonFly, with the buttonholes on the LEFT fly. Its pictures are always
        ' the MenPants set, whatever the garment type.
        Dim dAddInZipper As Double = (((udtSetting.SeamAll) - 0.25) * udtGlobal.dUnits)

        ' The step is counted once here. SewButtonFly never increments when it delegates to this
        ' routine.
        giStepCounter += 1

        sStepTitle = "Button Fly"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)


        ' The label comes before the note here, and no blank row is written.
        InsertStepLabel("Mark the Fly Location", sBodyText)
        InsertNote("The fly opening must extend just past the fullest part of the lower body.", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Mark the location for the fly opening on the left and right front.", sBodyText)
        AppendListItem("To reinforce the center front seam, stitch along the seamline above and below the fly marking for about 1 inch (2.5 cm) on both the left and right front.", sBodyText)
        AppendListItem("Clip just to the reinforcement stitching at the fly marking on both fronts.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Five items. The buttonholes go in the left fly.
        InsertStepLabel("Prepare Left Buttonhole Fly", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the fly facing to the fly and stitch the long straight edge leaving the curved edge and top edge open, as shown.", sBodyText)
        AppendListItem("Trim the seam and turn the fly right side out and press.", sBodyText)
        AppendListItem("Finish the remaining curved raw edge.", sBodyText)
        AppendListItem("Make the desired number of buttonholes in the left fly.  The number will vary depending upon the height of the fly.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Six items, one more than the women's left button fly list, because this fly is turned
        ' right side out before finishing.
        InsertStepLabel("Prepare Right Button Fly", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the fly facing to the fly and stitch leaving the long straight edge and top edge open, as shown.", sBodyText)
        AppendListItem("Trim the seam and clip the curves.", sBodyText)
        AppendListItem("Turn fly right side out and press.", sBodyText)
        AppendListItem("Finish the remaining long straight raw edge.", sBodyText)
        AppendListItem("Mark button locations to match the buttonhole markings.", sBodyText)
        CreateNumberedList(sBodyText)

        ' The mirror of the women's attach list, worked on the LEFT front.
        InsertStepLabel("Attach Left Buttonhole Fly", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("On the LEFT front, turn under one half of the seam allowance above the fly marking and press.", sBodyText)
        AppendListItem("Turn under again along the center front seam line and press.", sBodyText)
        AppendListItem("Topstitch from the fly marking to the waistline.", sBodyText)
        AppendListItem("Pin the RIGHT side of the LEFT fly (fly with buttonholes) to the WRONG side of the LEFT front edge of the garment matching the circle marking on the fly to the marked fly location on the garment LEFT front.  Pin the fly such that it is about 1/8 inch (0.3 cm) to the inside of the finished center front seam.", sBodyText)
        AppendListItem("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)
        AppendListItem("Topstitch the fly in place as shown.", sBodyText)
        CreateNumberedList(sBodyText)

        InsertStepLabel("Attach Right Button Fly", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)
        ' Here the LEFT front overlaps the RIGHT.
        AppendListItem("On the RIGHT front, clip in " & dAddInZipper & "&nbsp;" & udtGlobal.sUnitsAbr & " at the marked zipper location.  The LEFT front will overlap the RIGHT front by 1/4 inch (0.6 cm).", sBodyText)
        AppendListItem("Press the RIGHT front under " & dAddInZipper & "&nbsp;" & udtGlobal.sUnitsAbr & " above the circle marking.", sBodyText)
        AppendListItem("Lay the WRONG side of the RIGHT front edge over the RIGHT side of the RIGHT fly with the folded edge at center front placed along the fly seam line.", sBodyText)
        AppendListItem("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)
        AppendListItem("Stitch the RIGHT front to the RIGHT fly, as shown.", sBodyText)
        AppendListItem("Mark the location for the buttons on the RIGHT fly and stitch buttons in place.", sBodyText)
        AppendListItem("Pin right and left fronts together along the remaining center front seam below the fly marking and stitch.", sBodyText)
        AppendListItem("Apply desired seam finish.", sBodyText)
        AppendListItem("Bar tack across the bottom of the fly.", sBodyText)
        CreateNumberedList(sBodyText)

        If gbPrintImages Then
            ' Picture 0 is named ButtonFlyMen0.png, without the Pants segment that the other four
            ' carry.
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFlyMen0.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            ' Pictures 1 to 4 use the fixed MenPants name for every garment type.
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFlyMenPants1.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFlyMenPants2.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFlyMenPants3.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFlyMenPants4.png"
            Call PlaceImageWithCaptionAbove(sImageName, "")
        End If

    End Sub

    '===============================================================================
    Friend Sub CleanFinishOpening(ByRef sBodyText As String)

        ' The style starts from UStyle passed through RemoveSpaces. It is then overridden below
        ' for garment types 10 and 14.
        Dim sStyle As String = RemoveSpaces(udtStyleText.UStyle)
        ' Neckline suffix. It stays empty unless sStyle is one of the four handled below.
        Dim sNeck As String = ""

        ' Garment types 10 and 14 replace the style taken from UStyle. Type 10 uses the bodice
        ' style only when UStyle is Classic, keeps Dolman, and falls back to Classic otherwise.
        ' Type 14 maps its two gown styles to Dolman and everything else to Classic. All other
        ' types keep the value set above.
        Select Case giGarmentType
            Case 10
                ' For type 10, only a Classic UStyle defers to BodiceStyle, with its spaces
                ' removed.
                If udtStyleText.UStyle = "Classic" Then
                    sStyle = RemoveSpaces(udtStyleText.BodiceStyle)
                ElseIf udtStyleText.UStyle = "Dolman" Then
                    sStyle = "Dolman"
                Else
                    ' Any type-10 UStyle other than Classic or Dolman gives Classic.
                    sStyle = "Classic"
                End If
            Case 14
                Select Case udtStyleText.UStyle
                    ' Type 14 always ends with Dolman or Classic. Neither adds a neckline suffix,
                    ' so its picture is FODolman.png or FOClassic.png.
                    Case "Roman Dalmatic", "Romanesque Gown"
                        sStyle = "Dolman"
                    Case Else
                        sStyle = "Classic"
                End Select
        End Select

        ' Only a few styles add a neckline suffix to the picture name. Halter gives
        ' FOHalterStraightVee.png, Strapped gives FOStrappedScoop.png, and Off Shoulder and Sundress
        ' append their front neckline. For any other style sNeck stays empty, giving for example
        ' FOClassic.png.
        Select Case sStyle
            ' The match is made on sStyle after RemoveSpaces, so Off Shoulder is tested here as
            ' OffShoulder.
            Case "Halter"
                sNeck = "StraightVee"
            Case "OffShoulder", "Sundress"
                ' The front neckline text also goes through RemoveSpaces. For example, OffShoulder
                ' with FNeckline Scoop gives FOOffShoulderScoop.png.
                sNeck = RemoveSpaces(udtStyleText.FNeckline)
            Case "Strapped"
                sNeck = "Scoop"
        End Select

        ' The step is counted after the picture name parts are settled.
        giStepCounter += 1

        sStepTitle = "Finish Front Opening"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        ' A one-item list still goes through SetListCounter and CreateNumberedList, like every
        ' other list in this module.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Clean finish or apply bias binding or decorative serging to finish the center front seam.", sBodyText)
        CreateNumberedList(sBodyText)

        ' Style and neckline are joined with no separator, and an empty sNeck leaves only the
        ' style name.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\FO" & sStyle & sNeck & ".png"
        Call PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

End Module
