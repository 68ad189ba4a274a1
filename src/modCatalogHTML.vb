Imports System.IO
Imports System.Data.SqlServerCe

Module modCatalogHTML

    Friend Sub GenerateCatalogStylesHTML()
        'Purpose : Create HTML body for catalog
        '          Also creates head, body, and table tags 

        Dim sBodyText As String = String.Empty
        Dim sCSS As String = "css\catalog.css" 'CSS file that the HTML code will use

        'Start of new HTML doc
        InsertHTMLHeadHTML("Style Catalog", sCSS, sBodyText)

        'Start of HTML table
        InsertTableHeadingHTML("Style Catalog", gsBlueDivider, "4", sBodyText)

        LoadCatalogImages(sBodyText)

        'End of HTML table
        EndHTMLTableHTML(sBodyText)

        'End of HTML doc
        EndHTMLDoc(sBodyText)

        Dim swToHtml As StreamWriter

        ' False overwrites any existing catalog.html.
        swToHtml = New StreamWriter(gsSystemPath & "\Contents\HTML\catalog.html", False)
        Using swToHtml
            swToHtml.WriteLine(sBodyText)
        End Using
    End Sub

    Friend Sub LoadCatalogImages(ByRef sBodyText As String)
        'Purpose : Create a table of the styles images

        'If image width > 200 this is a crude scaling technique
        Dim sFilePath As String
        Dim sFileName As String
        Dim SqlConnection1 As New SqlCeConnection(gsStylesData)
        Dim sqlString As String
        Dim dtbTable As New DataTable()
        Dim rowSource As DataRow
        Dim iCount As Integer
        Dim dRatio As Double = 1
        Dim sShortDesc As String = ""
        Dim i As Integer 'Used to create table rows each with 4 images
        Dim iType As Integer 'GarmentType
        Dim n As Integer = 1 'Keeps track of # of images in the table row

        Try
            sqlString = "SELECT * FROM StyleOptions ORDER BY GarmentType"
            Dim SqlDataAdapter1 As New SqlCeDataAdapter(sqlString, SqlConnection1)
            SqlDataAdapter1.Fill(dtbTable)

            'Search for the next style record by GarmentType if applicable - always show simple filter
            For Each rowSource In dtbTable.Rows
                ' i counts every row, including skipped ones, so Rows(i) always matches the
                ' current loop row.
                rowSource = dtbTable.Rows(i)

                ' A giGarmentType of 0 shows every garment type. Otherwise only rows of the chosen
                ' type are listed.
                If (CInt(rowSource("GarmentType")) = giGarmentType) Or (giGarmentType = 0) Then
                    'Is style licensed?
                    If IsLicensed(rowSource("StyleName")) Then

                        'Build the full file name with path
                        'Tell the Style module what collection of styles is needed
                        udtStyle.GarmentType = rowSource("GarmentType")
                        sFilePath = GetImageFilePath() 'Relative file path to HTML file

                        ' iCount counts only listed styles and drives the row parity.
                        iCount = iCount + 1

                        udtStyle.StyleName = CStr(rowSource("StyleName"))
                        iType = rowSource("GarmentType") 'Garment and style collection

                        ' This is reset so a style without ShortDesc does not show the previous
                        ' style's text.
                        sShortDesc = ""
                        If Not DBNull.Value.Equals(rowSource("ShortDesc")) Then
                            sShortDesc = rowSource("ShortDesc")
                        End If

                        'File name of the image without the path
                        sFileName = udtStyle.StyleName & ".png"

                        'Start table row if iCount is odd
                        If Not IsEvenNum(iCount) And n = 1 Then
                            sBodyText = sBodyText & "<tr>" & vbCrLf
                        End If

                        'One table cell per image
                        sBodyText = sBodyText & "<td ""colspan=1"">" & vbCrLf

                        'Scale it
                        If File.Exists(sFilePath & sFileName) Then
                            Using MyBitmap As New Bitmap(sFilePath & sFileName)

                            'A crude scaling technique to treat all images the same
                            dRatio = 1
                            If MyBitmap.Width > 200 Then
                                ' Width 300 gives ratio 1.5 and width 200, and width 400 gives
                                ' ratio 2 and width 200, but width 600 gives ratio 2.5 and width
                                ' 240. Images of 200 or less keep their size.
                                dRatio = ((MyBitmap.Width - 200) / 200) + 1
                            End If

                            ' The click hands the style name and garment type to the host form
                            ' through window.external.
                            sBodyText = sBodyText & "<div align=""center""><a href=""#"" onClick=""window.external.getstylename('" & udtStyle.StyleName & "', '" & CStr(iType) & "'); return false;""> <img src=""" & sFilePath & sFileName & """ width=""" & (MyBitmap.Width / dRatio).ToString() & """ height=""" & (MyBitmap.Height / dRatio).ToString() & """ border = ""0"" /></a></div>" & vbCrLf
                            End Using
                        End If

                        sBodyText = sBodyText & "<div class=""gray-blue-med-bold"">" & udtStyle.StyleName & "</div>" & vbCrLf

                        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                        'Display if not ""
                        If sShortDesc <> "" Then
                            sBodyText = sBodyText & "<div class=""gray-blue-med"">" & sShortDesc & "</div>" & vbCrLf
                        End If

                        sBodyText = sBodyText & "</td>" & vbCrLf

                        'End table row if iCount is even and is the last column
                        If IsEvenNum(iCount) And n = 4 Then
                            sBodyText = sBodyText & "</tr>" & vbCrLf
                            ' n is reset to 0 here and raised to 1 below, so the next cell opens a
                            ' new row.
                            n = 0
                        End If

                        n = n + 1

                    End If
                End If

                ' This must run for every row, not only the listed ones, or Rows(i) would fall out
                ' of step.
                i = i + 1

            Next


        Catch ex As Exception
            Dim ssource As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The error is reported and not rethrown, so the caller still writes the page with
            ' whatever rows were built.
            GeneralError(ssource, ex)
        Finally
            dtbTable.Dispose()
            dtbTable = Nothing
        End Try

    End Sub

End Module
