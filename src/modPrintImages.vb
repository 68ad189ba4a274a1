''' <summary>
''' Builds HTML fragments for printed reports by appending table rows, cells and image tags to a
''' body string passed by reference. Image tags are sized from each picture's pixel dimensions, read
''' by briefly loading it as a Bitmap and disposing it straight away. LoadMeasPics wraps up to three
''' measurement photos in its own table and hands each one to PlaceImageWithCaptionBelowHTML, which
''' scales wide images down to a maximum width. The other routines emit only rows or cells, so the
''' caller supplies the surrounding table. They read shared globals for paths, print flags and
''' garment type.
''' </summary>
Module modPrintImages

    Friend Sub LoadMeasPics(ByRef sBodyText As String)

        Dim sImageFile As String
        Dim sTitle As String
        Dim sPicturesPath As String

        sPicturesPath = gsSystemPath & "\Charts\Photos\"

        Try

            ' The table and heading are written only when at least one photo name is set, so no
            ' empty table appears.
            If udtMeas.Photo1 <> vbNullString Or udtMeas.Photo2 <> vbNullString Or udtMeas.Photo3 <> vbNullString Then

                sBodyText &= "<table>" & vbCrLf

                InsertTableHeadingHTML("Body Photos", gsBlueDivider, "3", sBodyText)

                ' Slot position fixes the caption: Photo1 is front, Photo2 side, Photo3 back. If a
                ' named file is missing, its image is skipped but the divider after slots 1 and 2
                ' is still written.
                If udtMeas.Photo1 <> vbNullString Then

                    sImageFile = sPicturesPath & udtMeas.Photo1
                    sTitle = "Front View"

                    If IO.File.Exists(sImageFile) Then
                        PlaceImageWithCaptionBelowHTML(sImageFile, sTitle, sBodyText)
                    End If

                    InsertHelpImageDivider(sBodyText)

                End If

                If udtMeas.Photo2 <> vbNullString Then

                    sImageFile = sPicturesPath & udtMeas.Photo2
                    sTitle = "Side View"

                    If IO.File.Exists(sImageFile) Then
                        PlaceImageWithCaptionBelowHTML(sImageFile, sTitle, sBodyText)
                    End If

                    InsertHelpImageDivider(sBodyText)

                End If

                If udtMeas.Photo3 <> vbNullString Then

                    sImageFile = sPicturesPath & udtMeas.Photo3
                    sTitle = "Back View"

                    If IO.File.Exists(sImageFile) Then
                        PlaceImageWithCaptionBelowHTML(sImageFile, sTitle, sBodyText)
                    End If

                End If

                sBodyText &= "</table>" & vbCrLf

            End If

        Catch ex As Exception
            ' Errors are logged without a dialog, so sBodyText keeps whatever was appended before
            ' the failure, possibly without its closing table tag.
            GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Friend Sub LoadTechDrawings(ByRef sBodyText As String)

        Dim sFile As String
        Dim bm As Bitmap
        Dim sPath As String
        Dim sCaption As String
        ' Drawings appear at 1/1.25 of their pixel size, for example 500 by 400 becomes 400 by
        ' 320. The result is not rounded, so a width of 333 is written as 266.4.
        Dim dDiv As Double = 1.25

        sPath = udtImagePath.Summary

        'go to a new page
        InsertImageDivider()

        InsertTabHeading("Style Sketches", sBodyText)

        sCaption = "Front View"

        sFile = udtImagePath.Temp & "Temp_Front.png"

        ' Front and back cells share this one row. The row is opened and closed even when neither
        ' file exists.
        sBodyText &= "<tr>" & vbCrLf
        If IO.File.Exists(sFile) Then

            ' Building the Bitmap from an in-memory copy of the bytes means the file on disk is
            ' not held open by the image object.
            bm = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sFile)))
            sBodyText &= "<td align=""center"" colspan=""1"">" & vbCrLf
            sBodyText &= "<div><img src=""" & sFile & """alt="""" width=""" & bm.Width / dDiv & """ height=""" & bm.Height / dDiv & """ /></div>" & vbCrLf
            bm.Dispose()

            InsertBlankLine(sBodyText)

            sBodyText &= "<div style=""text-align:center""><span class=""textBold"">" & sCaption & "</span></div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

        End If


        ' Capes get only the front sketch, so the back cell is left out.
        If giGarmentType <> enumGarmentTypes.Cape Then

            sCaption = "Back View"
            sFile = udtImagePath.Temp & "Temp_Back.png"

            If IO.File.Exists(sFile) Then

                bm = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sFile)))
                sBodyText &= "<td align=""center"" colspan=""1"">" & vbCrLf
                sBodyText &= "<div><img src=""" & sFile & """alt="""" width=""" & bm.Width / dDiv & """ height=""" & bm.Height / dDiv & """ /></div>" & vbCrLf
                bm.Dispose()

                InsertBlankLine(sBodyText)

                sBodyText &= "<div style=""text-align:center""><span class=""textBold"">" & sCaption & "</span></div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

            End If

        End If

        sBodyText &= "</tr>" & vbCrLf

    End Sub

    Friend Sub LoadStylePics(ByRef sBodyText As String)

        Dim sSketchFile As String
        Dim sPath As String

        sPath = GetImageFilePath()

        ' The sketch file is named after the style and is shown at its natural pixel size.
        sSketchFile = sPath & udtStyle.StyleName & ".png"

        InsertHelpImageDivider(sBodyText)

        If IO.File.Exists(sSketchFile) Then

            Dim bm As Bitmap

            bm = New Bitmap(sSketchFile)
            sBodyText &= "<td colspan=1>"
            sBodyText &= "<div><img src=""" & sSketchFile & """class=""center""alt="""" width=""" & CInt(bm.Width) & """ height=""" & CInt(bm.Height) & """ /></div>" & vbCrLf
            bm.Dispose()


        End If

    End Sub

    Friend Sub PlaceImageBelow(ByVal sImageName As String, ByRef sBodyText As String)


        Dim bm As Bitmap
        ' A divisor of 1 keeps the natural size; CInt rounds the resulting width and height.
        Dim dDiv As Integer = 1


        If IO.File.Exists(sImageName) Then

            bm = New Bitmap(sImageName)

            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=""3"">" & vbCrLf
            sBodyText &= "<div><img src=""" & sImageName & """class=""center""alt="""" width=""" & CInt(bm.Width / dDiv) & """ height=""" & CInt(bm.Height / dDiv) & """ /></div>"
            bm.Dispose()
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

        End If

    End Sub

    Friend Sub PlaceImageWithCaptionBelowHTML(ByVal sImageName As String, ByVal sImageTitle As String, ByRef sBodyText As String)

        Dim bm As Bitmap
        Dim dDiv As Double = 1.0
        Dim iMaxWidth As Integer

        ' Images are capped at 600 pixels wide on screen and 550 when gbPrintDoc is set.
        iMaxWidth = 600

        'used for docs, summaries, spreadsheets, 
        If gbPrintDoc = True Then
            iMaxWidth = 550
        End If

        ' When gbPrintImages is off nothing is emitted, not even an empty row.
        If gbPrintImages = True Then

            If IO.File.Exists(sImageName) Then

                bm = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName)))

                If bm.Width > iMaxWidth Then
                    ' This simplifies to width divided by the maximum, so the scaled width lands
                    ' exactly on the cap. For example, 1200 wide with a cap of 600 gives a divisor
                    ' of 2, so the tag says 600 wide. Height uses the same divisor, which keeps
                    ' the aspect ratio.
                    dDiv = (bm.Width - iMaxWidth) / iMaxWidth + 1.0
                End If

                sBodyText &= "<tr>" & vbCrLf
                sBodyText &= "<td colspan=""3"">" & vbCrLf

                ' Printed documents centre the image through the surrounding div's textCenter
                ' class. Otherwise the img tag itself carries the center class.
                If gbPrintDoc Then
                    sBodyText &= "<div class=""textCenter""><img src=""" & sImageName & """alt="""" width=""" & CInt(bm.Width / dDiv) & """ height=""" & CInt(bm.Height / dDiv) & """ /></div>"
                Else
                    sBodyText &= "<div><img src=""" & sImageName & """class=""center""alt="""" width=""" & CInt(bm.Width / dDiv) & """ height=""" & CInt(bm.Height / dDiv) & """ /></div>"
                End If
                bm.Dispose()

                ' The caption block with its spacing line breaks is added only for a non-empty
                ' title.
                If sImageTitle <> String.Empty Then
                    sBodyText &= "<br />" & vbCrLf
                    sBodyText &= "<div class=""textCaption"">" & sImageTitle & "</div>"
                    sBodyText &= "<br />" & vbCrLf
                End If

                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "</tr>" & vbCrLf

            End If

        End If


    End Sub

End Module
