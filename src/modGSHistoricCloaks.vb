''' <summary>
''' Each of the three routines adds one sewing step to the caller's sBodyText, which is passed
''' ByRef. Each step raises the shared step counter, inserts a divider and a title, sets the list
''' counter, appends instruction items, creates the numbered list, and then places a guide-sheet
''' image. The module fields sStepTitle and sImageName are overwritten on every call, so each
''' routine must set them before it uses them.
''' </summary>
Module modGSHistoricCloaks

#Region "   Variables"
    Private sStepTitle As String = ""
    Private sImageName As String = ""
    ''' <summary>
    ''' ReadOnly column span that every routine passes to SetListCounter, so all three steps use the
    ''' same value, "3".
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
#End Region

    Friend Sub HistoricSewMantle1(ByRef sBodyText As String)
        ' Raised once per call before anything is emitted, so calling a routine twice counts two
        ' steps.
        giStepCounter += 1

        '   Sew Mantle 1
        sStepTitle = "Sew Mantle 1"
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        ' The counter call comes before the items and CreateNumberedList comes after them; keep
        ' this order when adding steps.
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the lining to the mantle matching the raw edges.", sBodyText)
        AppendListItem("Stitch around the entire outside edge.", sBodyText)
        AppendListItem("Trim the seams and turn the mantle right side out and press.", sBodyText)
        CreateNumberedList(sBodyText)
        ' Built by appending a relative file path to udtImagePath.GuideSheets, so GuideSheets
        ' needs its trailing separator.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\Mantle1.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    Friend Sub HistoricSewMantle2(ByRef sBodyText As String)
        giStepCounter += 1

        '   Sew Mantle 2
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the lining to the garment matching the raw edges.", sBodyText)
        AppendListItem("Stitch around the entire outside edge.", sBodyText)
        AppendListItem("Trim the seams and turn the garment right side out and press.", sBodyText)
        CreateNumberedList(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\Mantle2.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    Friend Sub HistoricSewCloak(ByRef sBodyText As String)
        giStepCounter += 1

        '   Sew Cloak 
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)
        SetListCounter(True, sColSpan, sBodyText)
        AppendListItem("With RIGHT sides together, pin the garment along the center back seam and stitch.  Repeat for the lining.", sBodyText)
        AppendListItem("With RIGHT sides together, pin the lining to the garment matching the raw edges.", sBodyText)
        AppendListItem("Stitch around the entire outside edge.", sBodyText)
        AppendListItem("Trim the seams and turn the garment right side out and press.", sBodyText)
        AppendListItem("Baste two rows of ease stitches along the seamline.  The first row should be just inside the seam line and the second row should be about 1/8 inch (0.3 cm) from the stitching line.", sBodyText)
        CreateNumberedList(sBodyText)
        ' Comes from the COLLECTION2 folder, while both mantle steps use COLLECTION1.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\Cloak.png"
        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub


End Module
