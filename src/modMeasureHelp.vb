''' <summary>
''' Builds an HTML help page for one body measurement and writes it to the file named by
''' gsMeasHelpHTML. GenerateMeasuresHelpHTML resets the module-level text buffer and appends the
''' page head and the table opening. GetMeasureItem then appends a heading and instructions chosen
''' from giMeasIndex, and an image from a folder that depends on the body type.
''' PlaceMeasureImageBelow appends a table row holding that image, scaled down to 700 pixels wide if
''' larger. The buffer is then closed off and saved. The text is passed from helper to helper by
''' reference, and each step appends to it.
''' </summary>
Module modMeasureHelp

    Private sBodyText As String = ""
    Private ReadOnly sCSSFile As String = "css\measure_help.css"
    Friend Sub GenerateMeasuresHelpHTML()

        ' Clearing the buffer first keeps text from an earlier call out of this page.
        sBodyText = String.Empty

        ' The shared counter is set back to zero each time a page is generated.
        giGlossaryStepCounter = 0

        InsertHTMLHeadHTML("", sCSSFile, sBodyText)

        InsertTableHeadingHTML("", "", "2", sBodyText)

        ' A measurement's help is added only when gbShowAllMeasuresEntries is False. Otherwise the
        ' page holds only the head and an empty table.
        If Not gbShowAllMeasuresEntries Then
            GetMeasureItem(sBodyText)
        End If

        EndHTMLTableHTML(sBodyText)
        EndHTMLDoc(sBodyText)

        ' Passing False to the StreamWriter overwrites any existing file rather than appending to
        ' it.
        Using sw As New System.IO.StreamWriter(gsMeasHelpHTML, False)
            sw.WriteLine(sBodyText)
        End Using

    End Sub

#Region "Measure Help Method"


    ''' <summary>
    ''' The parameter hides the module field of the same name. PlaceMeasureImageBelow appends to the
    ''' field itself, so its image row lands in the same text only when the caller passes that
    ''' field, as GenerateMeasuresHelpHTML does.
    ''' </summary>
    Friend Sub GetMeasureItem(ByRef sBodyText As String)

        Dim imageLocation As String = ""
        Dim imageFolder As String

        ' Any body type other than Children or Men, including Women, uses the Women image folder.
        Select Case udtGlobal.BodyType
            Case eBodyType.Children
                imageFolder = gsSystemPath & "\Help\Images\MeasHelp\Children\"
            Case eBodyType.Men
                imageFolder = gsSystemPath & "\Help\Images\MeasHelp\Men\"
            Case Else
                imageFolder = gsSystemPath & "\Help\Images\MeasHelp\Women\"
        End Select

        ' If giMeasIndex matches none of these cases, nothing is appended and imageLocation stays
        ' empty, so no image row is added either.
        Select Case giMeasIndex
            Case eBody.Chest
                imageLocation = imageFolder & "Chest.png"
                InsertHelpH1("Chest Circumference", sBodyText)
                InsertHelpRow("The Chest measurement is taken around the chest, crossing the bust points, and PARALLEL to the floor.", sBodyText)
            Case eBody.CenterBackLength 'back neck to waist
                InsertHelpH1("Center Back Length", sBodyText)
                imageLocation = imageFolder & "Cb.png"
                InsertHelpRow("With the waistline be marked PARALLEL to the floor, measure Center Back Length from the protruding bone at the back of the neck to the waistline.  The Center Back Length should be approximately 1.5 longer than the Center Front Length.", sBodyText)
            Case eBody.BackWidth
                InsertHelpH1("Back Shoulder Width", sBodyText)
                imageLocation = imageFolder & "BWidth.png"
                InsertHelpRow("The Back Shoulder Width measurement taken from shoulder point to shoulder point across the back of the body.   The Back Shoulder Width should be about .5 inches to 2 inches longer than the Front Shoulder Width.", sBodyText)
            Case eBody.Neck
                imageLocation = imageFolder & "Neck.png"
                InsertHelpH1("Neck Circumference", sBodyText)
                InsertHelpRow("The Neck Circumference measurement taken around the neck.  This measurement will be approximately 13 inches for the average woman.  This measurement is taken high around the middle of the neck.", sBodyText)
            Case eBody.Waist
                imageLocation = imageFolder & "Waist.png"
                InsertHelpH1("Natural Waist Circumference", sBodyText)
                InsertHelpRow("The Waist Circumference measurement taken around the natural waist and PARALLEL to the floor.", sBodyText)
            Case eBody.Hip
                imageLocation = imageFolder & "Hip.png"
                InsertHelpH1("Hip Circumference", sBodyText)
                InsertHelpRow("The Hip Circumference measurement taken around the hip at its fullest point and PARALLEL to the floor.  If the circumference around the thighs is larger than around the hip, use the larger measurement.", sBodyText)
            Case eBody.CrotchLength
                imageLocation = imageFolder & "CrotchLength.png"
                InsertHelpH1("Crotch Length", sBodyText)
                InsertHelpRow("The Crotch Length is measured from the center front at waist through the legs to the center back at waist.", sBodyText)
            Case eBody.Bicep
                imageLocation = imageFolder & "Bicep.png"
                InsertHelpH1("Bicep Circumference", sBodyText)
                InsertHelpRow("The Bicep Circumference measurement is taken around the fullest part of the upper arm with the arm bent slightly.", sBodyText)
            Case eBody.Height
                imageLocation = imageFolder & "Height.png"
                InsertHelpH1("Height", sBodyText)
                InsertHelpRow("The Height is measured from the top of the head to the bottom of the feet without shoes.", sBodyText)
            Case eBody.BraSize
                imageLocation = imageFolder & "BraSize.png"
                InsertHelpH1("Bra Cup Size", sBodyText)
                InsertHelpRow("Retail Bra Cup Size is used to calculate the size of the side bust dart and adjustments needed to allow for the size of the breasts.", sBodyText)
            Case eBody.CenterFrontLength
                imageLocation = imageFolder & "Cf.png"
                InsertHelpH1("Center Front Length", sBodyText)
                InsertHelpRow("With the waistline marked PARALLEL to the floor, measure the Center Front Length from the base of the neck at the wishbone to the waist.  The Center Front Length should be approximately 1.5 shorter than the Center Back Length.", sBodyText)
            Case eBody.FrontWidth 'shoulder points
                imageLocation = imageFolder & "FWidth.png"
                InsertHelpH1("Front Shoulder Width", sBodyText)
                InsertHelpRow("The Front Shoulder Width measurement is taken from shoulder point to shoulder point across the front of the body.   The Front Shoulder Width should be approximately .5 to 2 smaller than the Back Shoulder Width.", sBodyText)
        End Select

        ' The image row follows the heading and text already appended, so the picture appears
        ' below the instructions.
        If imageLocation <> String.Empty Then PlaceMeasureImageBelow(imageLocation)

    End Sub

    Private Sub PlaceMeasureImageBelow(ByVal sImageName As String)
        Dim iRatio As Double

        iRatio = 1

        ' A missing image file is skipped without output or error, leaving the text-only help.
        If System.IO.File.Exists(sImageName) Then
            ' Loading the bitmap from an in-memory copy of the bytes means GDI+ does not keep the
            ' image file open through this bitmap.
            Dim bm As New Drawing.Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName)))

            sBodyText = sBodyText & "<tr>" & vbNewLine
            If bm.Width > 700 Then
                ' The expression simplifies to width divided by 700, which scales the displayed
                ' width to exactly 700. For example, a 1400 by 525 image gives a ratio of 2 and is
                ' shown at 700 by 262, since CInt rounds 262.5 to the even value. Images 700
                ' pixels wide or smaller keep a ratio of 1 and their own size.
                iRatio = ((bm.Width - 700) / 700) + 1
            End If
            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine

            ' The divider markup from gsBlueDividerMeas goes in the same cell, just above the
            ' image.
            sBodyText = sBodyText & gsBlueDividerMeas & vbNewLine

            ' Width and height are both divided by the same ratio, which keeps the aspect ratio.
            ' The image path is written unchanged as the src value.
            sBodyText = sBodyText & "<div>" & "<img src=" & Chr(34) & sImageName & Chr(34) & "class=""center""" & "alt=" & Chr(34) & Chr(34) & " width=" & Chr(34) & CInt(bm.Width / iRatio) & Chr(34) & " height=" & Chr(34) & CInt(bm.Height / iRatio) & Chr(34) & " " & "/" & ">" & "</div>" & vbNewLine

            sBodyText = sBodyText & "</td>" & vbNewLine
            sBodyText = sBodyText & "</tr>" & vbNewLine

        End If
    End Sub
#End Region


End Module
