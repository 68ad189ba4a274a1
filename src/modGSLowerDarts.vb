''' <summary>
''' Builds the lower-garment steps of a sewing guide sheet: darts, pleats, gore seams, gathers and
''' ruching. Each step appends instruction text to the caller's sBodyText and places pictures from
''' the guide-sheet image folder. Each public step runs in one order: increment giStepCounter,
''' insert an image divider and the step title, open a list with SetListCounter, append items, close
''' the list with CreateNumberedList, then place one or two images. The text and pictures chosen
''' depend on shared globals that are read but never assigned here (giGarmentType, udtStyle,
''' udtStyleText, udtImagePath), plus the garment folder name from GetGSLowerDartsGarmentType. The
''' module-level strings are scratch values that each method assigns before it reads them, so
''' nothing carries meaning from one call to the next.
''' </summary>
Module modGSLowerDarts
    ''' <summary>
    ''' Scratch picture paths: sImageName is used for single placements, and sImageName1 and
    ''' sImageName2 hold the first and second pictures handed to PlaceImagesTwoWithCaption.
    ''' </summary>
    Private sImageName As String = ""
    Private sImageName1 As String = ""
    Private sImageName2 As String = ""
    Private sStepTitle As String = ""
    ''' <summary>
    ''' Column span passed to every SetListCounter call in this module, so all lists here are opened
    ''' with the same span.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Garment folder name from GetGSLowerDartsGarmentType; some methods remap Dress and Jumpsuit
    ''' before building sImagePath from it.
    ''' </summary>
    Private sGarment As String = ""
    ''' <summary>
    ''' Relative folder under udtImagePath.GuideSheets, always assigned as "DARTS\" &amp; garment
    ''' &amp; "\" so a file name can be appended directly.
    ''' </summary>
    Private sImagePath As String = ""

    ''' <summary>
    ''' Writes the general dart step, adding waist pleat items when either pleat flag is set, and
    ''' then places the matching dart pictures. bMakeLowerDarts and bBMakeLowerDarts only decide
    ''' which pictures appear; the text is the same whichever flag is set. Jackets, pants and the
    ''' Anarkali style of the east European costume take an early exit that places only the dress
    ''' dart pictures, with no title, list or step number.
    ''' </summary>
    Friend Sub SewLowerDarts(bMakeLowerDarts As Boolean, bBMakeLowerDarts As Boolean, ByRef sBodyText As String)

        ' Read before the garment switch so the title choice below can use it; on the early-exit
        ' paths the value goes unused.
        sGarment = GetGSLowerDartsGarmentType()

        Select Case giGarmentType

            ' Early exit: these garments get no step counter increment, divider or text, only the
            ' pictures placed by DressLowerDartPics.
            Case Is = enumGarments.gkJacket, enumGarments.gkPants
                DressLowerDartPics(bMakeLowerDarts, bBMakeLowerDarts)
                Exit Sub

            Case Is = enumGarments.gkEastEuroCostume
                ' Only the Anarkali style exits early; any other east European costume style falls
                ' through to the full step below.
                Select Case udtStyleText.UStyle
                    Case Is = "Anarkali"
                        DressLowerDartPics(bMakeLowerDarts, bBMakeLowerDarts)
                        Exit Sub
                End Select

        End Select

        ' The title follows the raw garment string: "Jumpsuit" or "Pants" gives "Sew Pant Darts",
        ' and anything else, including "Dress", gives "Sew Skirt Darts".
        Select Case sGarment
            Case Is = "Jumpsuit", "Pants"
                sStepTitle = "Sew Pant Darts"

            Case Else
                sStepTitle = "Sew Skirt Darts"
        End Select

        ' The counter is incremented only after the early exits, so the garments that skip the
        ' step do not use up a step number.
        giStepCounter += 1

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Sew all front and back darts and pleats at the same time unless otherwise instructed.", sBodyText)
        AppendListItem("Always stitch darts from the wide end to the point.", sBodyText)
        AppendListItem("Backstitch at the point of a dart into the dart fold or tie the thread ends at the point by hand.", sBodyText)

        ' Front or back waist pleats add the two pleat items; the pressing items that follow
        ' mention pleats whether or not any were added.
        If udtStyle.FWaistPleats Or udtStyle.BWaistPleats Then
            AppendListItem("With RIGHT sides together, fold the pleat along the center line and press.", sBodyText)
            AppendListItem("Stitch along the marked stitching lines and backstitch on each end.", sBodyText)
        End If

        AppendListItem("Vertical darts and pleats are pressed toward the center front or center back of the garment.", sBodyText)
        AppendListItem("Horizontal darts and pleats are pressed downward.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Pictures are placed after CreateNumberedList so they follow the finished list; if
        ' neither flag is set, the step has text but no picture.
        LowerDartPics(bMakeLowerDarts, bBMakeLowerDarts)

    End Sub

    ''' <summary>
    ''' Box pleat step with one picture. A dress is filed under the Skirt folder and a jumpsuit
    ''' under Pants, so a dress gives "DARTS\Skirt\BoxPleats.png"; other garment names are used as
    ''' returned.
    ''' </summary>
    Friend Sub SewDartedBoxPleats(ByRef sBodyText As String)

        sGarment = GetGSLowerDartsGarmentType()

        If sGarment = "Dress" Then
            sGarment = "Skirt"
        End If

        If sGarment = "Jumpsuit" Then
            sGarment = "Pants"
        End If

        ' Built after the remapping, so the folder reflects the Skirt or Pants substitution.
        sImagePath = "DARTS\" & sGarment & "\"

        sStepTitle = "Sew Box Pleats"

        giStepCounter += 1

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Stitch reinforcement stitches along the corners of each pleat as shown.", sBodyText)
        AppendListItem("With RIGHT sides together, fold along the marked pleat line matching the dart legs.", sBodyText)
        AppendListItem("Stitch the dart legs down to the corners.", sBodyText)
        AppendListItem("Clip into each corner just to the stitching.", sBodyText)
        AppendListItem("Baste the marked pleat line from the bottom of the dart legs to the hemline, as shown.", sBodyText)
        AppendListItem("Apply any desired seam finish.", sBodyText)
        AppendListItem("Pull the pleat apart and press such that the center line of the pleat is directly on top of the basting line.", sBodyText)
        AppendListItem("Stitch across the top of the pleat.", sBodyText)
        AppendListItem("Remove the basting stitches prior to hemming the garment.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & sImagePath & "BoxPleats.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Culotte box pleat step. Unlike the other steps, it never reads the garment type, so sGarment
    ''' and sImagePath keep whatever an earlier call left in them, and both pictures come from the
    ''' fixed DARTS\PANTS folder.
    ''' </summary>
    Friend Sub SewCulottePleats(ByRef sBodyText As String)

        sStepTitle = "Sew Box Pleats"

        giStepCounter += 1

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, stitch the front pleat from the waistline to the circle marking, as shown.  Baste from the circle marking to the hemline.", sBodyText)
        AppendListItem("Press the pleat open.", sBodyText)
        AppendListItem("Topstitch 1/2 inch (1.25 cm) on each side of the pleat seam squaring the stitching at the circle marking.", sBodyText)
        AppendListItem("Stitch along the seamline from the crotch point to the waistline.", sBodyText)
        AppendListItem("Reinforcement stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
        AppendListItem("Apply desired seam finish.", sBodyText)
        AppendListItem("Press the center front seam.", sBodyText)
        AppendListItem("Spread pleat open and match the pleat stitching line to the center front seam and press pleat.", sBodyText)
        AppendListItem("Baste across the waistline seam through all thicknesses.", sBodyText)
        AppendListItem("Repeat the above steps for the pants back.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & "DARTS\PANTS\CulottesBoxPleat1.png"
        PlaceImageWithCaptionAbove(sImageName, "")

        ' Separates the two pictures, which are placed by separate single-image calls.
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "DARTS\PANTS\CulottesBoxPleat2.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Trouser pleat step; bBMakeLowerDarts alone decides whether the dart text, the longer title
    ''' and the back dart picture are added. The garment remapping matches SewDartedBoxPleats, so a
    ''' jumpsuit reads from the Pants folder.
    ''' </summary>
    Friend Sub SewTrouserPleats(bBMakeLowerDarts As Boolean, ByRef sBodyText As String)

        sGarment = GetGSLowerDartsGarmentType()

        If sGarment = "Dress" Then
            sGarment = "Skirt"
        End If

        If sGarment = "Jumpsuit" Then
            sGarment = "Pants"
        End If

        sImagePath = "DARTS\" & sGarment & "\"

        If bBMakeLowerDarts = True Then
            sStepTitle = "Sew Trouser Pleats and Darts"
        Else
            sStepTitle = "Sew Trouser Pleats"
        End If

        giStepCounter += 1

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, fold each pleat along the center marking line matching the two outer legs.", sBodyText)
        AppendListItem("Press the pleats toward the center front.", sBodyText)
        AppendListItem("Baste along the waistline seam to hold them in place.", sBodyText)

        ' The dart items sit between the same SetListCounter and CreateNumberedList as the pleat
        ' items, so both belong to one list.
        If bBMakeLowerDarts = True Then
            AppendListItem("Sew all front and back darts at the same time unless otherwise instructed.", sBodyText)
            AppendListItem("Always stitch darts from the wide end to the point.", sBodyText)
            AppendListItem("Backstitch at the point of a dart into the dart fold or tie the thread ends at the point by hand.", sBodyText)
            AppendListItem("Vertical darts are pressed toward the center front or center back of the garment.", sBodyText)
            AppendListItem("Horizontal darts are pressed downward.", sBodyText)
        End If

        CreateNumberedList(sBodyText)

        ' With darts, the pleat and back dart pictures are placed as one pair; without darts, only
        ' the pleat picture is placed. For example, a jumpsuit with back darts gives
        ' "DARTS\Pants\TrouserPleats.png" and "DARTS\Pants\BackDarts.png" under GuideSheets.
        If bBMakeLowerDarts = True Then
            sImageName1 = udtImagePath.GuideSheets & sImagePath & "TrouserPleats.png"
            sImageName2 = udtImagePath.GuideSheets & sImagePath & "BackDarts.png"
            PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
        Else
            sImageName = udtImagePath.GuideSheets & sImagePath & "TrouserPleats.png"
            PlaceImageWithCaptionAbove(sImageName, "")
        End If

    End Sub

    ''' <summary>
    ''' Seam step for shaped lower garments, chosen by udtStyleText.LStyle in this order: princess
    ''' type, inset hem, contoured, side panel, then plain gores. Exactly one branch runs, and the
    ''' step counter goes up once even though the inset hem branch writes two labelled lists.
    ''' </summary>
    Friend Sub SewGoredSkirtSeams(ByRef sBodyText As String)

        Dim sBodiceLength As String = ""

        sGarment = GetGSLowerDartsGarmentType()

        If sGarment = "Dress" Then
            sGarment = "Skirt"
        End If

        If sGarment = "Jumpsuit" Then
            sGarment = "Pants"
        End If

        sImagePath = "DARTS\" & sGarment & "\"

        ' Fetched for every style, but only the plain gore branch uses it, as a file name prefix.
        sBodiceLength = GetGSBodiceLength()

        giStepCounter += 1

        InsertImageDivider()

        ' The body line enum value also lands here when LStyle names some other style, because the
        ' three tests are joined with Or; its picture is Princess.png unless LStyle is "12 Gore".
        If udtStyleText.LStyle = "Princess" Or udtStyle.LDarts = enumStyle.geBodyLineYMJX Or udtStyleText.LStyle = "12 Gore" Then
            sStepTitle = "Sew Princess Seams"

            InsertStepTitle(sStepTitle, sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("With RIGHT sides together, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
            AppendListItem("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendListItem("With RIGHT sides together, pin the back to the side back along the princess seam matching the marking symbols.", sBodyText)
            AppendListItem("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendListItem("Apply desired seam finishes.", sBodyText)
            AppendListItem("Press the princess seams flat.", sBodyText)
            CreateNumberedList(sBodyText)

            Select Case udtStyleText.LStyle
                Case Is = "12 Gore"
                    sImageName = udtImagePath.GuideSheets & sImagePath & "TwelveGore.png"

                Case Else
                    sImageName = udtImagePath.GuideSheets & sImagePath & "Princess.png"
            End Select

            PlaceImageWithCaptionAbove(sImageName, "")

        ElseIf udtStyleText.LStyle = "Inset Hem" Then

            ' The inset hem branch ignores sImagePath: both of its pictures come from DARTS\SKIRT
            ' whatever the garment.
            sStepTitle = "Sew Darts and Seams"
            InsertStepTitle(sStepTitle, sBodyText)
            InsertStepLabel("Stitch Front Gore Seams", sBodyText)

            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("With RIGHT sides together, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
            AppendListItem("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendListItem("Apply desired seam finishes.", sBodyText)
            AppendListItem("Press the princess seams flat.", sBodyText)
            CreateNumberedList(sBodyText)

            InsertStepLabel("Stitch Back Darts", sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("Sew all front and back darts and pleats at the same time unless otherwise instructed.", sBodyText)
            AppendListItem("Always stitch darts from the wide end to the point.", sBodyText)
            AppendListItem("Backstitch at the point of a dart into the dart fold or tie the thread ends at the point by hand.", sBodyText)

            ' The pleat items depend on front or back pleats, but the back picture below checks
            ' back pleats only.
            If udtStyle.FWaistPleats Or udtStyle.BWaistPleats Then
                AppendListItem("With RIGHT sides together, fold the pleat along the center line and press.", sBodyText)
                AppendListItem("Stitch along the marked stitching lines and backstitch on each end.", sBodyText)
            End If

            AppendListItem("Vertical darts and pleats are pressed toward the center front or center back of the garment.", sBodyText)
            AppendListItem("Horizontal darts and pleats are pressed downward.", sBodyText)
            CreateNumberedList(sBodyText)

            sImageName1 = udtImagePath.GuideSheets & "DARTS\SKIRT\InsetHem.png"
            ' Back pleats show Pleats.png in place of BackDarts.png; a garment with front pleats
            ' only keeps the dart picture.
            If udtStyle.BWaistPleats = True Then
                sImageName2 = udtImagePath.GuideSheets & "DARTS\SKIRT\Pleats.png"
            Else
                sImageName2 = udtImagePath.GuideSheets & "DARTS\SKIRT\BackDarts.png"
            End If

            PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Front", "Back")

        ElseIf udtStyleText.LStyle = "Contoured" Then
            sStepTitle = "Sew Contoured Seams"
            InsertStepTitle(sStepTitle, sBodyText)
            ' Pants and the ethnic costume get a back-only list without the reinforcement item;
            ' every other garment gets front and back seams with it. Both lists share the
            ' Contoured.png picture.
            Select Case giGarmentType
                Case Is = enumGarments.gkPants, enumGarments.gkEthnicCostume
                    SetListCounter(True, sColSpan, sBodyText)
                    AppendListItem("With RIGHT sides together, pin the back to the side back along the gore seam matching the raw edges.", sBodyText)
                    AppendListItem("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                    AppendListItem("Apply desired seam finish.", sBodyText)
                    AppendListItem("Press the gore seam flat.", sBodyText)
                    CreateNumberedList(sBodyText)

                Case Else
                    SetListCounter(True, sColSpan, sBodyText)
                    AppendListItem("Reinforce the side gore curves and clip to the reinforcement stitches.", sBodyText)
                    AppendListItem("With RIGHT sides together, stitch the front to the side front along the gore seam matching the raw edges.", sBodyText)
                    AppendListItem("With RIGHT sides together, stitch the back to the side back along the gore seam matching the raw edges.", sBodyText)
                    AppendListItem("Apply desired seam finish.", sBodyText)
                    AppendListItem("Press the gore seam flat.", sBodyText)
                    CreateNumberedList(sBodyText)
            End Select

            sImageName = udtImagePath.GuideSheets & sImagePath & "Contoured.png"
            PlaceImageWithCaptionAbove(sImageName, "")

        ElseIf udtStyleText.LStyle = "Side Panel" Then
            sStepTitle = "Sew Panel Seams"
            InsertStepTitle(sStepTitle, sBodyText)
            SetListCounter(True, sColSpan, sBodyText)
            AppendListItem("With RIGHT sides together, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
            AppendListItem("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendListItem("With RIGHT sides together, pin the back to the side back along the princess seam matching the marking symbols.", sBodyText)
            AppendListItem("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendListItem("Apply desired seam finishes.", sBodyText)
            AppendListItem("Press the princess seams flat.", sBodyText)
            CreateNumberedList(sBodyText)

            sImageName = udtImagePath.GuideSheets & sImagePath & "Panel.png"
            PlaceImageWithCaptionAbove(sImageName, "")

        Else
            sStepTitle = "Sew Gore Seams"

            InsertStepTitle(sStepTitle, sBodyText)

            ' A NumGores of 2 adds centre front and centre back panels, which gives four seams
            ' instead of two, and picks the Gores10 picture; any other count, zero included, uses
            ' the shorter list and Gores8.
            Select Case udtStyle.NumGores
                Case Is = 2
                    SetListCounter(True, sColSpan, sBodyText)
                    AppendListItem("With RIGHT sides together, pin the front to the center front along the gore seam matching the marking symbols.", sBodyText)
                    AppendListItem("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                    AppendListItem("With RIGHT sides together, pin the center front to the side front along the gore seam matching the marking symbols.", sBodyText)
                    AppendListItem("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                    AppendListItem("With RIGHT sides together, pin the back to the center back along the gore seam matching the marking symbols.", sBodyText)
                    AppendListItem("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                    AppendListItem("With RIGHT sides together, pin the center back to the side back along the gore seam matching the marking symbols.", sBodyText)
                    AppendListItem("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                    AppendListItem("Apply desired seam finish.", sBodyText)
                    AppendListItem("Press the gored seams flat.", sBodyText)
                    CreateNumberedList(sBodyText)

                    ' The file name joins bodice length, waist fit and suffix with no separator,
                    ' so each part must match how the picture files are named.
                    sImageName = udtImagePath.GuideSheets & sImagePath & sBodiceLength & udtStyleText.WaistFit & "Gores10.png"
                    PlaceImageWithCaptionAbove(sImageName, "")

                Case Else
                    SetListCounter(True, sColSpan, sBodyText)
                    AppendListItem("With RIGHT sides together, pin the front to the side front along the gore seam matching the marking symbols.", sBodyText)
                    AppendListItem("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                    AppendListItem("With RIGHT sides together, pin the back to the side back along the gore seam matching the marking symbols.", sBodyText)
                    AppendListItem("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                    AppendListItem("Apply desired seam finish.", sBodyText)
                    AppendListItem("Press the gore seams flat.", sBodyText)
                    CreateNumberedList(sBodyText)

                    sImageName = udtImagePath.GuideSheets & sImagePath & sBodiceLength & udtStyleText.WaistFit & "Gores8.png"
                    PlaceImageWithCaptionAbove(sImageName, "")

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Gathering step. The garment type is used as returned, with no Dress or Jumpsuit remapping,
    ''' and only the Pegged style reads from that garment folder.
    ''' </summary>
    Friend Sub SewGathers(ByRef sBodyText As String)

        sGarment = GetGSLowerDartsGarmentType()
        sImagePath = "DARTS\" & sGarment & "\"

        giStepCounter += 1
        sStepTitle = "Sew Basting Stitches"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Baste two rows of ease stitches along the seamline.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        AppendListItem("Break the basting stitches at any cross seams.", sBodyText)
        AppendListItem("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline. ", sBodyText)
        CreateNumberedList(sBodyText)

        ' Gathered pants use PantsPegged.png; other gathered garments, and any style not matched
        ' here, fall back to the skirt Gathered.png.
        Select Case udtStyleText.LStyle
            Case Is = "Pegged"
                sImageName = udtImagePath.GuideSheets & sImagePath & "Pegged.png"

            Case Is = "Gathered"
                If giGarmentType = enumGarments.gkPants Then
                    sImageName = udtImagePath.GuideSheets & "DARTS\PANTS\PantsPegged.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "DARTS\SKIRT\Gathered.png"
                End If

            Case Else
                sImageName = udtImagePath.GuideSheets & "DARTS\SKIRT\Gathered.png"
        End Select

        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Ruched panel step. The raw garment type feeds both the title and the folder: "Skirt" gives
    ''' "Sew Ruched Skirt" and "DARTS\Skirt\Ruched.png".
    ''' </summary>
    Friend Sub SewRuching(ByRef sBodyText As String)

        sGarment = GetGSLowerDartsGarmentType()
        sImagePath = "DARTS\" & sGarment & "\"
        giStepCounter += 1
        sStepTitle = "Sew Ruched " & sGarment

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("Baste two rows of ease stitches along each side of the ruched panel.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the front to the panel along the princess seam matching the marking symbols.", sBodyText)
        AppendListItem("Pull up the basting stitches to evenly gather the panel to the front and pin.", sBodyText)
        AppendListItem("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the side front to the side panel along the princess seam matching the marking symbols.", sBodyText)
        AppendListItem("Pull up the basting stitches to evenly gather the panel to the side front and pin.", sBodyText)
        AppendListItem("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
        AppendListItem("Apply desired seam finish and press seams.", sBodyText)
        AppendListItem("Repeat these steps to stitch the back ruched panel.", sBodyText)
        CreateNumberedList(sBodyText)

        sImageName = udtImagePath.GuideSheets & sImagePath & "Ruched.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Places the front and back dart pictures that the flags ask for, from the folder of the darts
    ''' garment type: a skirt with front and back darts gives "DARTS\Skirt\FrontDarts.png" and
    ''' "DARTS\Skirt\BackDarts.png" side by side.
    ''' </summary>
    Friend Sub LowerDartPics(bMakeLowerDarts As Boolean, bBMakeLowerDarts As Boolean)
        ' Recomputes the folder rather than reusing sGarment, so the result does not depend on the
        ' caller having set that field first.
        sImagePath = "DARTS\" & GetGSLowerDartsGarmentType() & "\"
        sImageName1 = udtImagePath.GuideSheets & sImagePath & "FrontDarts.png"
        sImageName2 = udtImagePath.GuideSheets & sImagePath & "BackDarts.png"
        ' Both flags give a captioned pair, one flag gives a single captioned picture, and neither
        ' flag places nothing, though both paths are still assigned.
        If bMakeLowerDarts And bBMakeLowerDarts Then
            PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Front", "Back")
        ElseIf bMakeLowerDarts Then
            PlaceImageWithCaptionAbove(sImageName1, "Front")
        ElseIf bBMakeLowerDarts Then
            PlaceImageWithCaptionAbove(sImageName2, "Back")
        End If
    End Sub
    ''' <summary>
    ''' Jackets, pants and the Anarkali have their waist darts shown with the bodice darts, so only
    ''' the dress dart pictures are placed.
    ''' </summary>
    Friend Sub DressLowerDartPics(bMakeLowerDarts As Boolean, bBMakeLowerDarts As Boolean)
        ' Each flag places its own picture through a separate call, so both flags give two single
        ' pictures in turn rather than the paired layout used in LowerDartPics. The paths are
        ' fixed under DARTS\DRESS whatever the garment.
        If bMakeLowerDarts Then
            sImageName = udtImagePath.GuideSheets & "DARTS\DRESS\FRONT\WaistDarts.png"
            PlaceImageWithCaptionAbove(sImageName, "Front")
        End If
        If bBMakeLowerDarts Then
            sImageName = udtImagePath.GuideSheets & "DARTS\DRESS\BACK\WaistDarts.png"
            PlaceImageWithCaptionAbove(sImageName, "Back")
        End If
    End Sub
End Module
