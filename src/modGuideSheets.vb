Imports System.IO
Imports DevExpress.Drawing
Imports DevExpress.Utils.Printing
Imports DevExpress.XtraRichEdit.Fields.Expression
Imports Microsoft.VisualBasic.ApplicationServices

Module modGuideSheets
    ''' <summary>
    ''' Relative stylesheet path passed to the HTML head. GenerateGuideSheetHTML sets it to the
    ''' screen or print sheet on every run, so this initial value matters only before the first run.
    ''' </summary>
    Private sCSSFile As String = "css\help.css"
    ''' <summary>
    ''' Per-sheet construction flags. GenerateGuideSheetHTML clears six of them at the start of each
    ''' run.
    ''' </summary>
    Friend gbGSWaistSeam As Boolean = False
    Friend gbGSIsSeamHem As Boolean = False
    Friend gbGSStitchFFacingHem As Boolean = False
    Friend gbGSStitchBFacingHem As Boolean = False
    Friend gbGSFCenterSeam As Boolean = False
    Friend gbGSBCenterSeam As Boolean = False
    Friend gbGSPocket As Boolean = False
    ''' <summary>
    ''' Set on each run for the doll body type or doll-clothes garments. GuideSheetIntro reads it to
    ''' add the advice for very small patterns.
    ''' </summary>
    Friend gbSmallPatterns As Boolean = False
    Friend giStepListCounter As Integer
    Friend giArrayCounter As Integer
    Friend giStepCounter As Integer
    Friend giPrintStepCounter As Integer
    Friend giPrintStepListCounter As Integer
    Friend giPrintArrayCounter As Integer
    ''' <summary>
    ''' Declared with upper bound 100, so each array holds 101 entries, indexes 0 through 100.
    ''' </summary>
    Friend gsStepList(100) As String
    Friend gsPrintStepList(100) As String
    Friend gbPrintStepList(100) As Boolean
    ''' <summary>
    ''' When set, the next InsertImageDivider call restarts the colour cycle at blue and clears this
    ''' flag again.
    ''' </summary>
    Friend gbResetDividerColor As Boolean = False
    ''' <summary>
    ''' Column span given to each bullet list. It matches the colspan=3 hard-coded in the divider
    ''' and single-image rows, so all of these span the full table width.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    Private sImageName As String
    ''' <summary>
    ''' The whole document under construction. Every helper here appends to it;
    ''' GenerateGuideSheetHTML empties it at the start and writes it out at the end.
    ''' </summary>
    Private sBodyText As String
    Private sStepTitle As String
    ''' <summary>
    ''' Position in the divider colour cycle. Each InsertImageDivider call advances it by one, and
    ''' GenerateGuideSheetHTML does not reset it; only gbResetDividerColor does.
    ''' </summary>
    Private l As Integer
    ''' <summary>
    ''' Rebuilds the guide sheet from the current global style, setting and layout records.
    ''' bPrintMode chooses the print stylesheet and is also copied to gbPrintDoc.
    ''' </summary>
    Friend Sub GenerateGuideSheetHTML(bPrintMode As Boolean)
        ' Images are switched on at the start of every run; the Place* and tech-drawing helpers
        ' check this flag before emitting anything.
        gbPrintImages = True
        sBodyText = ""
        giStepCounter = 0
        gbSmallPatterns = False
        If udtGlobal.BodyType = BodyType.Dolls Or giGarmentType = GarmentType.DollClothes Then
            gbSmallPatterns = True
        End If
        gbGSFCenterSeam = False
        gbGSBCenterSeam = False
        gbGSWaistSeam = False
        gbGSStitchFFacingHem = False
        gbGSStitchBFacingHem = False
        gbGSIsSeamHem = False
        ' Pants and skirts store the style name in the lower-body slot, and all other garments use
        ' the upper-body slot. Later checks, such as the Leotard tests and CutRightLeftPatterns,
        ' read these slots.
        Select Case giGarmentType
            Case GarmentType.Pants, GarmentType.Skirt
                udtStyleText.LStyle = GetGSStyleName
            Case Else
                udtStyleText.UStyle = GetGSStyleName
        End Select

        gbPrintDoc = bPrintMode
        If bPrintMode = True Then
            sCSSFile = "css\helpprintdoc.css"
        Else
            sCSSFile = "css\help.css"
        End If
        ' Order matters here: the head and the heading row must be appended before any table row.
        InsertHTMLHeadHTML("Guide Sheet", sCSSFile, sBodyText)

        InsertTableHeading("Guide Sheet: " & udtStyle.StyleName, sBodyText)

        ' The summary row is built as a label column and a separate value column, so each
        ' conditional label below must pair with the matching value emitted in column 2.
        StartTableRow(sBodyText)
        StartTableColumn("1", sBodyText)
        InsertDataLabel("Garment Type:", sBodyText)
        InsertDataLabel("Style:", sBodyText)
        InsertDataLabel("Units: ", sBodyText)
        ' A zero hem width falls back to the seam allowance. This writes into udtSetting itself,
        ' so the default stays in place after the sheet is built.
        If udtSetting.HemWidth = 0 Then udtSetting.HemWidth = udtSetting.SeamAll
        If udtSetting.SeamAll > 0 Then
            InsertDataLabel("Seam Allowance:", sBodyText)
        End If
        ' The hem label is left out for nightgowns, DressCloth and any Leotard style. It is also
        ' left out for every type when SeamAll is zero.
        Select Case giGarmentType
            Case GarmentType.NightGown, GarmentType.DressCloth
            Case GarmentType.Bodysuit
                If udtStyleText.UStyle <> "Leotard" Then
                    If udtSetting.SeamAll > 0 Then
                        InsertDataLabel("Hem Allowance:", sBodyText)
                    End If
                End If
            Case Else
                If udtStyleText.UStyle <> "Leotard" Then
                    If udtSetting.SeamAll > 0 Then
                        InsertDataLabel("Hem Allowance:", sBodyText)
                    End If
                End If
        End Select
        EndTableColumn(sBodyText)

        StartTableColumn("2", sBodyText)
        InsertData(GetGarmentType(giGarmentType), sBodyText)
        InsertData(udtStyle.StyleName, sBodyText)
        InsertData(udtGlobal.sUnits, sBodyText)
        If udtSetting.SeamAll > 0 Then
            ' Values are multiplied by dUnits and rounded to RoundUnits places. For example,
            ' SeamAll 0.5 with dUnits 2.54 and RoundUnits 1 gives 1.27, shown as 1.3 followed by
            ' the lower-cased unit name.
            InsertData(Math.Round(udtSetting.SeamAll * udtGlobal.dUnits, udtGlobal.RoundUnits) & " " & udtGlobal.sUnits.ToLower, sBodyText)
        End If
        If udtSetting.SeamAll > 0 Then
            InsertData(Math.Round(udtSetting.HemWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " " & udtGlobal.sUnits.ToLower, sBodyText)
        End If
        EndTableRow(sBodyText)

        ' Bustiers get style pictures; every other garment gets the front and back technical
        ' drawings from the temp folder.
        Select Case giGarmentType
            Case GarmentType.Bustier
                LoadStylePics(sBodyText)
            Case Else
                LoadTechDrawings()
        End Select

        ' An empty description or fabric text skips its notes block entirely.
        If udtStyle.Description <> "" Then
            InsertNotes("Description", udtStyle.Description, sBodyText)
        End If

        If udtLayout.FabricDesc <> "" Then
            InsertNotes("Fabrics", udtLayout.FabricDesc, sBodyText)
        End If

        ' Cut counts are chosen by body type, and within Women also by garment type. A body type
        ' with no case here, such as Dolls, gets no cut-count section.
        Select Case udtGlobal.BodyType
            Case BodyType.Women
                Select Case giGarmentType
                    Case GarmentType.NightGown, GarmentType.DressCloth
                        GetPMVNumToCut(sBodyText)
                    Case Else
                        GetPMBNumToCut(sBodyText)
                End Select
            Case BodyType.Men
                GetPMTNumToCut(sBodyText)
            Case BodyType.Children
                GetPMCNumToCut(sBodyText)
            Case BodyType.Accessories
                GetAccessoriesNumToCut(sBodyText)
        End Select
        ' The four common steps run in this fixed order, each incrementing giStepCounter, so the
        ' counter is 4 when the body-specific steps begin.
        GuideSheetIntro(sBodyText)
        AssemblzalvaNia(sBodyText)
        CutFabrics(sBodyText)
        TransferPatternMarkings(sBodyText)
        ' The common steps sit in the first table, and a second table is opened for the
        ' garment-specific steps.
        EndTable(sBodyText)

        StartTable(sBodyText)
        ' Same body-type dispatch as the cut counts; a body type with no case adds no assembly
        ' steps.
        Select Case udtGlobal.BodyType
            Case BodyType.Women
                Select Case giGarmentType
                    Case GarmentType.NightGown, GarmentType.DressCloth
                        FillGSPMVArrays(sBodyText)
                    Case Else
                        FillGSPMBArrays(sBodyText)
                End Select
            Case BodyType.Men
                FillGSPMTArrays(sBodyText)
            Case BodyType.Children
                FillGSPMCArrays(sBodyText)
            Case BodyType.Accessories
                FillGSAccessoriesArray(sBodyText)
        End Select

        EndHTMLTable(sBodyText)

        InsertHTMLFooter(sBodyText)

        ' The output path is fixed, so each run overwrites the previous guide sheet.
        Dim sFile As String = gsSystemPath & "\Contents\HTML\GuideSheet.html"

        ' Opened with append set to False, which truncates any existing file. The Using block
        ' disposes the writer, which flushes the text to disk.
        Dim w As StreamWriter = New StreamWriter(sFile, False)

        Using w
            w.WriteLine(sBodyText)
        End Using
    End Sub
    ''' <summary>
    ''' Appends the introduction step. Its bullets depend on the garment type, the upper style name,
    ''' gbSmallPatterns and the stretch setting.
    ''' </summary>
    Friend Sub GuideSheetIntro(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Introduction"
        ' InsertImageDivider writes to the module field, not to this parameter. The two coincide
        ' because GenerateGuideSheetHTML passes that field ByRef, which keeps the divider ahead of
        ' the title.
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetBulletListCounter(sColSpan, sBodyText)

        AppendBulletItemArrow("blue", "Review the steps in this document and the style summary carefully prior to printing your patterns and cutting your fabric.", sBodyText)

        ' DressCloth shows the alternate-methods warning only for the three bra styles. Other
        ' DressCloth styles get no such bullet, and every other garment type gets the general one.
        Select Case giGarmentType
            Case GarmentType.DressCloth
                Select Case udtStyleText.UStyle
                    Case "Underwire Bra", "Unwired Bra", "Full Coverage Bra"
                        AppendBulletItemArrow("red", "There are many methods and materials for bra construction.  We recommend that you consult additional resources on bra construction for other options.", sBodyText)
                End Select
            Case Else
                AppendBulletItemArrow("red", "There are multiple ways to assemble the same garment.  We recommend consulting a sewing text book for alternate methods of construction.", sBodyText)
        End Select

        Select Case giGarmentType
            Case GarmentType.Tailored
                AppendBulletItemArrow("green", "This document does not cover tailoring techniques.", sBodyText)
        End Select

        AppendBulletItemArrow("green", "Illustrations are designed to demonstrate a particular technique and may not match your pattern shapes exactly.", sBodyText)
        If gbSmallPatterns = True Then
            AppendBulletItemArrow("green", "For very small patterns for infants or dolls, we recommend finishing sleeves, waistlines and hemlines before sewing underarm seams or both sideseams.", sBodyText)
        End If
        ' Any StretchType above zero counts as a stretch fabric here.
        If udtSetting.StretchType > 0 Then
            AppendBulletItemArrow("gold", "For stretch fabrics, use a serger, overlock, or narrow zigzag stitch to finish seams.", sBodyText)
        End If
        EndBulletList(sBodyText)
    End Sub

    ''' <summary>
    ''' An optional sub-section inside an existing step: it uses InsertStepLabel and leaves
    ''' giStepCounter unchanged. It is skipped for dolls and for the Circle, Handkerchief and Slash
    ''' Waist lower styles.
    ''' </summary>
    Friend Sub CutRightLeftPatterns(ByRef sBodyText As String)
        If udtGlobal.BodyType <> BodyType.Dolls Then
            Select Case udtStyleText.LStyle
                Case "Circle", "Handkerchief", "Slash Waist"
                Case Else
                    sStepTitle = "Cut Right and Left Patterns"
                    InsertImageDivider()
                    InsertStepLabel(sStepTitle, sBodyText)
                    SetBulletListCounter(sColSpan, sBodyText)
                    AppendBulletItemArrow("blue", "If you are planning to combine a set of patterns for the LEFT side of the body with a set of patterns for the RIGHT side of the body, you may need to adjust the number of patterns to cut.", sBodyText)
                    AppendBulletItemArrow("green", "You will need to spread the fabric FLAT NOT FOLDED and only cut one pattern for each side of the body.", sBodyText)
                    AppendBulletItemArrow("red", "To cut correctly for the body side, the patterns should be placed PRINTED SIDE UP on the WRONG side of the fabric. ", sBodyText)
                    AppendBulletItemArrow("gold", "If your pattern is marked ""Cut on Fold"", you will need to tape the patterns together along the foldline and cut the pattern with the fabric spread FLAT NOT FOLDED.", sBodyText)
                    AppendBulletItemArrow("gray", "Both sets of patterns can be opened in the Yardage Calculator and the right and left patterns snapped together at the foldline and then grouped together, if desired, prior to creating your fabric layout.", sBodyText)
                    EndBulletList(sBodyText)
                    ' Picks the cut-guide drawing by garment type. Bodysuit styles other than
                    ' Bodysuit and Leotard share the top drawing, which is also the default.
                    Select Case giGarmentType
                        Case GarmentType.Skirt
                            sImageName = udtImagePath.GuideSheets & "GENERAL\SkirtRLCutGuide.png"
                        Case GarmentType.Pants
                            sImageName = udtImagePath.GuideSheets & "GENERAL\PantsRLCutGuide.png"
                        Case GarmentType.Coveralls
                            sImageName = udtImagePath.GuideSheets & "GENERAL\JumpsuitRLCutGuide.png"
                        Case GarmentType.Bodysuit
                            Select Case udtStyleText.UStyle
                                Case "Bodysuit"
                                    sImageName = udtImagePath.GuideSheets & "GENERAL\JumpsuitRLCutGuide.png"
                                Case "Leotard"
                                    sImageName = udtImagePath.GuideSheets & "GENERAL\LeotardRLCutGuide.png"
                                Case Else
                                    sImageName = udtImagePath.GuideSheets & "GENERAL\TopRLCutGuide.png"
                            End Select

                        Case Else
                            sImageName = udtImagePath.GuideSheets & "GENERAL\TopRLCutGuide.png"
                    End Select
                    PlaceImageWithCaptionAbove(sImageName, "")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Appends the layout and cutting step: an optional closure warning, a bullet list chosen by
    ''' garment and style, then a grain drawing for some stretch styles.
    ''' </summary>
    Friend Sub CutFabrics(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Fabric Layout and Cutting"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        Select Case giGarmentType
            Case GarmentType.Dress, GarmentType.Blouse, GarmentType.Tailored, GarmentType.Vest, GarmentType.Bodysuit
                ' Both closure codes at zero means there is no opening at all. That triggers the
                ' over-the-head warning, but only for these garment types.
                If udtStyle.UClosure = 0 And udtStyle.BClosure = 0 Then
                    InsertNote("You have chosen no closure for the front and back closures.  Make sure that the neckline allows you to get this garment on over your head.", sBodyText)
                End If
        End Select

        SetBulletListCounter(sColSpan, sBodyText)

        ' A Bodysuit whose style is neither Bodysuit nor Leotard matches no inner case, so its
        ' bullet list stays empty.
        Select Case giGarmentType
            Case GarmentType.DressCloth
                Select Case udtStyleText.UStyle
                    Case "Underwire Bra", "Unwired Bra", "Full Coverage Bra"
                        AppendBulletItemArrow("blue", "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                        AppendBulletItemArrow("green", "When laying out patterns for this style, be certain that the greatest degree of stretch in the fabric is going around the body.", sBodyText)
                        AppendBulletItemArrow("gold", "The Direction of Greatest Stretch (DOGS) is typically denoted by a straight line with a circle on each end.  Place the line parallel to the direction of greatest stretch.  For most stretch fabrics, this will likely be the crosswise grain of the fabric.", sBodyText)
                        AppendBulletItemArrow("gray", "Interfacing should be cut so that the direction of greatest stretch runs in the same direction as the fashion fabric.", sBodyText)
                        AppendBulletItemArrow("gray", "The bra center piece should be cut from a single layer and the grainline placed parallel to the lengthwise grain of the fabric.", sBodyText)
                        AppendBulletItemArrow("red", "For the bra center piece and bra cups to be interfaced, interfacing can be fused to a rectangle of fabric slightly larger than each pattern before it is cut.  This will make it easier to cut the patterns and retain their shape.", sBodyText)
                        AppendBulletItemArrow("gray", "Use very sharp scissors or a sharp rotary cutter to minimize stretching the fabric when cutting.", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                        AppendBulletItemArrow("gray", "Use very sharp scissors or a sharp rotary cutter to minimize stretching the fabric when cutting.", sBodyText)
                End Select
            Case GarmentType.NightGown
                AppendBulletItemArrow("blue", "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                AppendBulletItemArrow("red", "Cut crotch lining from nylon tricot.", sBodyText)
                AppendBulletItemArrow("green", "When laying out patterns for this style, be certain that the greatest degree of stretch in the fabric is going around the body.", sBodyText)
                AppendBulletItemArrow("gold", "Direction of Greatest Stretch (DOGS) is typically denoted by a straight line with a circle on each end.  Place the line parallel to the direction of greatest stretch.", sBodyText)
                AppendBulletItemArrow("gray", "Use very sharp scissors or a sharp rotary cutter to minimize stretching the fabric when cutting.", sBodyText)
            Case GarmentType.Bodysuit
                Select Case udtStyleText.UStyle
                    Case "Bodysuit"
                        AppendBulletItemArrow("blue", "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                        AppendBulletItemArrow("gray", "Use very sharp scissors Or a sharp rotary cutter To minimize stretching the fabric When cutting.", sBodyText)
                    Case "Leotard"
                        AppendBulletItemArrow("blue", "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                        AppendBulletItemArrow("red", "Cut crotch lining from nylon tricot.", sBodyText)
                        AppendBulletItemArrow("green", "When laying out patterns for this style, be certain that the greatest degree of stretch in the fabric is going around the body.", sBodyText)
                        AppendBulletItemArrow("gold", "Direction of Greatest Stretch (DOGS) is typically denoted by a straight line with a circle on each end.  Place the line parallel to the direction of greatest stretch.", sBodyText)
                        AppendBulletItemArrow("gray", "Use very sharp scissors Or a sharp rotary cutter To minimize stretching the fabric When cutting.", sBodyText)
                End Select
            Case GarmentType.Accessories
                AppendBulletItemArrow("blue", "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
            Case Else
                AppendBulletItemArrow("blue", "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                AppendBulletItemArrow("red", "Neckline, armhole and waistline facings, collars, sleeve cuffs, button plackets, and waistbands are most typically patterns that need interfacing.  The type of interfacing will be determined by the type of fashion fabric chosen and the location to be interfaced.", sBodyText)
        End Select
        EndBulletList(sBodyText)
        ' Seamless Bra and Body Shaper get a grain drawing here, while receiving only the generic
        ' DressCloth bullets above.
        Select Case giGarmentType
            Case GarmentType.DressCloth
                Select Case udtStyleText.UStyle
                    Case "Underwire Bra", "Unwired Bra", "Full Coverage Bra", "Seamless Bra"
                        sImageName = udtImagePath.GuideSheets & "GENERAL\BraDOGS.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                    Case "Body Shaper"
                        sImageName = udtImagePath.GuideSheets & "GENERAL\DOGS.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                End Select
            Case GarmentType.NightGown
                sImageName = udtImagePath.GuideSheets & "GENERAL\DOGS.png"
                PlaceImageWithCaptionAbove(sImageName, "")
            Case GarmentType.Bodysuit
                Select Case udtStyleText.UStyle
                    Case "Leotard"
                        sImageName = udtImagePath.GuideSheets & "GENERAL\DOGS.png"
                        PlaceImageWithCaptionAbove(sImageName, "")
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Appends the marking step. The pocket bullet and the symbols chart are conditional.
    ''' </summary>
    Friend Sub TransferPatternMarkings(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Transfer Pattern Markings"

        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetBulletListCounter(sColSpan, sBodyText)
        AppendBulletItemArrow("blue", "Transfer markings from patterns to fabric using the most appropriate method for the fabric.", sBodyText)
        AppendBulletItemArrow("red", "Chalk, tailor's tacks, and tracing paper and wheel are some methods for marking.", sBodyText)
        AppendBulletItemArrow("green", "Rectangles, circles, diamonds, and triangles are used as symbols for matching pattern seamlines.", sBodyText)
        ' Any of the eight numbered pockets or LPocket above zero adds the pocket-placement
        ' bullet.
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 _
            Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 _
            Or udtStyle.LPocket > 0 Then
            AppendBulletItemArrow("gold", "Determine the desired location for applied pockets and flaps and mark their desired location.", sBodyText)
        End If
        EndBulletList(sBodyText)
        ' Dolls get no marking-symbols chart.
        If udtGlobal.BodyType <> BodyType.Dolls Then
            Dim sMarkingImage As String = udtImagePath.GuideSheets & "GENERAL\MarkingSymbols.png"
            PlaceImageWithCaptionAbove(sMarkingImage, "")
        End If

    End Sub

    ''' <summary>
    ''' Step on joining the printed pages. When images are on, it ends with its assembly
    ''' illustration.
    ''' </summary>
    Friend Sub AssemblzalvaNia(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Assemble Printed Patterns"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetBulletListCounter(sColSpan, sBodyText)
        AppendBulletItemArrow("blue", "Assemble the patterns according to the page numbers as shown on each page overlapping the pages 1/4 inch and matching the pattern lines.", sBodyText)
        AppendBulletItemArrow("red", "Review each pattern to determine the number of pieces to cut and those patterns which must be cut on the fold.", sBodyText)
        EndBulletList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "GENERAL\AssemblzalvaNia.png"
        PlaceImageWithCaptionAbove(sImageName, "")
    End Sub

    ''' <summary>
    ''' Appends a full-width divider row and advances the colour cycle shared by every step on the
    ''' sheet.
    ''' </summary>
    Friend Sub InsertImageDivider()
        Dim sLine As String

        If gbResetDividerColor = True Then
            l = 0
            gbResetDividerColor = False
        End If

        ' For l from 0 to 29 the colour follows l mod 5: 0 blue, 1 red, 2 green, 3 gold, 4 gray.
        ' For example, l = 7 lands in the green case. From 30 on, every divider is blue until the
        ' cycle is reset.
        Select Case l
            Case 0, 5, 10, 15, 20, 25
                sLine = gsBlueDivider
            Case 1, 6, 11, 16, 21, 26
                sLine = gsRedDivider
            Case 2, 7, 12, 17, 22, 27
                sLine = gsGreenDivider
            Case 3, 8, 13, 18, 23, 28
                sLine = gsGoldDivider
            Case 4, 9, 14, 19, 24, 29
                sLine = gsGrayDivider
            Case Else
                sLine = gsBlueDivider
        End Select

        ' The divider is a full-width row whose colspan of 3 matches the three-column table
        ' layout.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & sLine & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        ' Advanced after writing so the next call takes the next colour.
        l = l + 1
    End Sub

    ''' <summary>
    ''' Appends one centred image row, with an optional bold title above the image, to the module
    ''' string.
    ''' </summary>
    Friend Sub PlaceImageWithCaptionAbove(sImageName As String, Optional sImageTitle As String = "")
        Dim iWidth As Double = 1

        If gbPrintImages = True Then
            If File.Exists(sImageName) = True Then
                ' The Bitmap is read only to get the pixel size for the img tag; the HTML refers
                ' to the file path itself.
                Dim b As New Bitmap(sImageName)
                InsertBlankRow(sBodyText)
                ' Images wider than 700 pixels are scaled to exactly 700 wide, because the factor
                ' works out to Width/700. For example, 1050 gives (350/700)+1 = 1.5, and 1050/1.5
                ' = 700, with the height divided by the same factor. Narrower images keep their
                ' own size.
                If b.Width > 700 Then
                    iWidth = ((b.Width - 700) / 700) + 1
                End If
                sBodyText = sBodyText & "<tr>" & vbCrLf
                sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
                If sImageTitle <> "" Then
                    sBodyText = sBodyText & "<div style=""text-align:center""><span class=""txt-med textBold"">" & sImageTitle & "</span></div>" & vbCrLf
                    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                End If
                ' CInt rounds the scaled sizes to whole pixels.
                sBodyText = sBodyText & "<div><img src=""" & sImageName & """class=""center"" alt="""" width=""" & CInt(b.Width / iWidth) & """ height=""" & CInt(b.Height / iWidth) & """ /></div>" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
                sBodyText = sBodyText & "</tr>" & vbCrLf
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends two images side by side in one-column cells, with an optional row of titles above
    ''' them.
    ''' </summary>
    Friend Sub PlaceImagesTwoWithCaption(sImageName1 As String, sImageName2 As String, Optional sImageTitle1 As String = "", Optional sImageTitle2 As String = "")
        Dim iWidth As Double = 1

        If gbPrintImages = True Then
            If File.Exists(sImageName1) = True And File.Exists(sImageName2) = True Then
                Dim b1 As New Bitmap(sImageName1)
                Dim b2 As New Bitmap(sImageName2)
                ' Scaling applies only when the pair is wider than 680 pixels in total. The factor
                ' is Width/340 for an image over 340; when both exceed 340, the second assignment
                ' is the one used, and both images are divided by it. For example, widths 500 and
                ' 300 give a factor of about 1.47, so the images show at 340 and about 204.
                If (b1.Width + b2.Width) > 680 Then
                    If b1.Width > 340 Then
                        iWidth = ((b1.Width - 340) / 340) + 1
                    End If
                    If b2.Width > 340 Then
                        iWidth = ((b2.Width - 340) / 340) + 1
                    End If
                End If
                InsertBlankRow(sBodyText)
                ' A title row is written if either title is non-empty; an empty title leaves its
                ' cell blank.
                If sImageTitle1 <> "" Or sImageTitle2 <> "" Then
                    sBodyText = sBodyText & "<tr>" & vbCrLf
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                    sBodyText = sBodyText & "<div style=""text-align:center""><span class=""txt-med textBold"">" & sImageTitle1 & "</span></div>" & vbCrLf
                    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                    sBodyText = sBodyText & "</td>" & vbCrLf
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                    sBodyText = sBodyText & "<div style=""text-align:center""><span class=""txt-med textBold"">" & sImageTitle2 & "</span></div>" & vbCrLf
                    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                    sBodyText = sBodyText & "</td>" & vbCrLf
                    sBodyText = sBodyText & "</tr>" & vbCrLf
                End If

                sBodyText = sBodyText & "<tr>" & vbCrLf
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                ' These sizes are not rounded, so the attributes can carry fractional values.
                sBodyText = sBodyText & "<div><img class=""center"" src=""" & sImageName1 & """ alt="""" width=""" & b1.Width / iWidth & """ height=""" & b1.Height / iWidth & """ /></div>" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                sBodyText = sBodyText & "<div><img class=""center"" src=""" & sImageName2 & """ alt="""" width=""" & b2.Width / iWidth & """ height=""" & b2.Height / iWidth & """ /></div>" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
                sBodyText = sBodyText & "</tr>" & vbCrLf
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends three images side by side, with an optional title row, in a table of their own.
    ''' </summary>
    Friend Sub PlaceImagesThreeWithCaption(sImageName1 As String, sImageName2 As String, sImageName3 As String, sImageTitle1 As String, sImageTitle2 As String, sImageTitle3 As String)
        Dim iWidth As Double = 1

        If gbPrintImages = True Then
            If File.Exists(sImageName1) = True And File.Exists(sImageName2) = True And File.Exists(sImageName3) = True Then
                Dim b1 As New Bitmap(sImageName1)
                Dim b2 As New Bitmap(sImageName2)
                Dim b3 As New Bitmap(sImageName3)
                ' Same rule as the two-image case, with a 230-pixel share per image when the three
                ' together exceed 680. The last image over 230 decides the factor applied to all
                ' three.
                If (b1.Width + b2.Width + b3.Width) > 680 Then
                    If b1.Width > 230 Then
                        iWidth = ((b1.Width - 230) / 230) + 1
                    End If
                    If b2.Width > 230 Then
                        iWidth = ((b2.Width - 230) / 230) + 1
                    End If
                    If b3.Width > 230 Then
                        iWidth = ((b3.Width - 230) / 230) + 1
                    End If
                End If
                ' The current table is closed and a new one opened before the three-image rows,
                ' and again after them. These rows therefore stand alone, and later rows continue
                ' in a fresh table.
                sBodyText = sBodyText & "</table>" & vbCrLf
                sBodyText = sBodyText & "<table>" & vbCrLf
                InsertBlankRow(sBodyText)
                If sImageTitle1 <> "" Or sImageTitle2 <> "" Or sImageTitle3 <> "" Then
                    sBodyText = sBodyText & "<tr>" & vbCrLf
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                    sBodyText = sBodyText & "<div style=""text-align:center""><span class=""txt-med textBold"">" & sImageTitle1 & "</span></div>" & vbCrLf
                    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                    sBodyText = sBodyText & "</td>" & vbCrLf
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                    sBodyText = sBodyText & "<div style=""text-align:center""><span class=""txt-med textBold"">" & sImageTitle2 & "</span></div>" & vbCrLf
                    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                    sBodyText = sBodyText & "</td>" & vbCrLf
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                    sBodyText = sBodyText & "<div style=""text-align:center""><span class=""txt-med textBold"">" & sImageTitle3 & "</span></div>" & vbCrLf
                    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                    sBodyText = sBodyText & "</td>" & vbCrLf
                    sBodyText = sBodyText & "</tr>" & vbCrLf
                End If

                sBodyText = sBodyText & "<tr>" & vbCrLf
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                sBodyText = sBodyText & "<div><img src=""" & sImageName1 & """ alt="""" width=""" & b1.Width / iWidth & """ height=""" & b1.Height / iWidth & """ /></div>" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                sBodyText = sBodyText & "<div><img src=""" & sImageName2 & """ alt="""" width=""" & b2.Width / iWidth & """ height=""" & b2.Height / iWidth & """ /></div>" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                sBodyText = sBodyText & "<div><img src=""" & sImageName3 & """ alt="""" width=""" & b3.Width / iWidth & """ height=""" & b3.Height / iWidth & """ /></div>" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
                sBodyText = sBodyText & "</tr>" & vbCrLf
                sBodyText = sBodyText & "</table>" & vbCrLf
                sBodyText = sBodyText & "<table>" & vbCrLf
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the front and back technical drawings from the temp folder as two cells of one row,
    ''' under a heading.
    ''' </summary>
    Private Sub LoadTechDrawings()
        Dim iWidth As Double

        ' Drawings are always shrunk by a fixed 1.25; for example, a 500 by 400 image is shown at
        ' 400 by 320.
        iWidth = 1.25
        If gbPrintImages = True Then
            InsertImageDivider()
            InsertGSHeading("", sBodyText)
            Dim sTitle As String = "Front View"
            sImageName = udtImagePath.Temp & "Temp_Front.png"
            If File.Exists(sImageName) = True Then
                ' Reading the bytes into a MemoryStream means the Bitmap does not keep the temp
                ' file open.
                Dim b As New Bitmap(New MemoryStream(File.ReadAllBytes(sImageName)))
                sBodyText = sBodyText & "<tr>" & vbCrLf
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                ' The front view opens the row and its cell. The back view below adds a second
                ' cell to the same row, which is closed after both.
                sBodyText = sBodyText & "<div><img src=""" & sImageName & """" & "alt="""" width=""" & b.Width / iWidth & """ height=""" & b.Height / iWidth & """ /></div>" & vbCrLf
                InsertBlankLine(sBodyText)
                sBodyText = sBodyText & "<div style=""text-align:center""><span class=""textBold"">" & sTitle & "</span></div>" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
            End If
            ' The back view is added for every garment type except bustiers.
            If giGarmentType <> GarmentType.Bustier Then
                sTitle = "Back View"
                sImageName = udtImagePath.Temp & "Temp_Back.png"
                If File.Exists(sImageName) = True Then
                    Dim b As New Bitmap(New MemoryStream(File.ReadAllBytes(sImageName)))
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbCrLf
                    sBodyText = sBodyText & "<div><img src=""" & sImageName & """" & "alt="""" width=""" & b.Width / iWidth & """ height=""" & b.Height / iWidth & """ /></div>" & vbCrLf
                    InsertBlankLine(sBodyText)
                    sBodyText = sBodyText & "<div style=""text-align:center""><span class=""textBold"">" & sTitle & "</span></div>" & vbCrLf
                End If
                sBodyText = sBodyText & "</td>" & vbCrLf
            End If
            sBodyText = sBodyText & "</tr>" & vbCrLf
        End If
    End Sub



End Module
