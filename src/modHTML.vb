Imports System.Text.RegularExpressions

''' <summary>
''' Page, table, list and picture writers shared by the help pages, articles, summaries, catalog and
''' measurement sheets. Each appends to the sBodyText passed ByRef, in document order, with the same
''' markup as the help and guide sheet writers in modHelpHTML and modGSHTML.
''' </summary>
Module modHTML

    ''' <summary>
    ''' Running count for GetArrowColor; it carries over from one page to the next.
    ''' </summary>
    Private iArrowColor As Integer

    ''' <summary>
    ''' Opens the document: the same head as InsertHTMLHead, leaving html and body open for
    ''' EndHTMLDoc to close.
    ''' </summary>
    Friend Sub InsertHTMLHeadHTML(ByVal sTitle As String, ByVal sCSS As String, ByRef sBodyText As String)
        InsertHTMLHead(sTitle, sCSS, sBodyText)
    End Sub

    ''' <summary>
    ''' Opens a table with a title row spanning sColSpan columns and the divider under the title.
    ''' The table is left open for the caller's rows; EndHTMLTableHTML closes it. Where the page's
    ''' table is open already (a section of a summary, a caller that opened its own), the title row
    ''' goes into that table.
    ''' </summary>
    Friend Sub InsertTableHeadingHTML(ByVal sTitle As String, ByVal sDivider As String, ByVal sColSpan As String, ByRef sBodyText As String)
        If Regex.Matches(sBodyText, "<table\b").Count <= Regex.Matches(sBodyText, "</table>").Count Then
            sBodyText = sBodyText & "<table>" & vbCrLf
        End If
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""" & sColSpan & """>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHeader"">" & sTitle & "</div>" & vbCrLf
        sBodyText = sBodyText & sDivider & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Closes the table opened by InsertTableHeadingHTML; every row in it is already closed.
    ''' </summary>
    Friend Sub EndHTMLTableHTML(ByRef sBodyText As String)
        sBodyText = sBodyText & "</table>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Closes the body and html tags opened by InsertHTMLHeadHTML.
    ''' </summary>
    Friend Sub EndHTMLDoc(ByRef sBodyText As String)
        sBodyText = sBodyText & "</body>" & vbCrLf
        sBodyText = sBodyText & "</html>"
    End Sub

    ''' <summary>
    ''' The logo at the top of a help page, outside the help table. Nothing is written when the
    ''' picture is missing.
    ''' </summary>
    Friend Sub PlaceLogoImageHTML(ByRef sBodyText As String)
        Dim sLogo As String = gsSystemPath & "\Help\Images\Logo.png"

        If System.IO.File.Exists(sLogo) Then
            sBodyText = sBodyText & "<div><img src=""" & sLogo & """ alt="""" /></div>" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Arrow colours in the order of the guide sheet dividers: blue, red, green, gold, gray, so
    ''' each bullet of a list gets the next colour.
    ''' </summary>
    Friend Function GetArrowColor() As String
        Dim sColor As String

        Select Case iArrowColor Mod 5
            Case 0
                sColor = "blue"
            Case 1
                sColor = "red"
            Case 2
                sColor = "green"
            Case 3
                sColor = "gold"
            Case Else
                sColor = "gray"
        End Select
        iArrowColor = iArrowColor + 1

        Return sColor
    End Function

    ''' <summary>
    ''' Opens a row, a cell and a bullet list; EndBulletListRowHTML closes all three.
    ''' </summary>
    Friend Sub CreateBulletListRowHTML(ByVal sColSpan As String, ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textHelpBody"" colspan=""" & sColSpan & """>" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
    End Sub

    Friend Sub EndBulletListRowHTML(ByRef sBodyText As String)
        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' sColor becomes a class prefix, so "red" gives class="red-arrow".
    ''' </summary>
    Friend Sub AppendBulletItemHTMLArrow(ByVal sColor As String, ByVal sText As String, ByRef sBodyText As String)
        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow"">" & sText & "</li>" & vbCrLf
    End Sub

    Friend Sub AppendBulletItemHTMLArrowIndented(ByVal sColor As String, ByVal sText As String, ByRef sBodyText As String)
        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow list-indent"">" & sText & "</li>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Opens a row, a cell and an ordered list; EndNumberedListRowHTML closes all three. The blank
    ''' line is added only when no step label sits above.
    ''' </summary>
    Friend Sub CreateNumberedListRowHTML(ByVal bStepLabel As Boolean, ByVal sColSpan As String, ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textHelpBody"" colspan=""" & sColSpan & """>" & vbCrLf
        If bStepLabel = False Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "<ol>" & vbCrLf
    End Sub

    Friend Sub EndNumberedListRowHTML(ByRef sBodyText As String)
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    Friend Sub AppendNumberedListItemHTML(ByVal sText As String, ByRef sBodyText As String)
        sBodyText = sBodyText & "<li>" & sText & "</li>" & vbCrLf
    End Sub

    ''' <summary>
    ''' A green divider row across the three columns of the help and summary tables.
    ''' </summary>
    Friend Sub InsertHelpImageDivider(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & gsGreenDivider & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Article picture row, as PlaceHelpImageBelow writes it: a divider above, the picture scaled to
    ''' at most 700 px wide, and a caption row when the caption is not empty. A missing file adds
    ''' nothing.
    ''' </summary>
    Friend Sub PlaceArticleImageBelow(ByRef sBodyText As String, ByVal sImageName As String, ByVal sCaption As String)
        Dim dScaled As Double = 1

        If System.IO.File.Exists(sImageName) Then
            Using bm As New Bitmap(sImageName)
                InsertHelpImageDivider(sBodyText)

                If bm.Width > 700 Then dScaled = ((bm.Width - 700) / 700) + 1

                sBodyText = sBodyText & "<tr>" & vbCrLf
                sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
                sBodyText = sBodyText & "<div><img src=""" & sImageName & """ class=""center"" alt="""" width=""" & CInt(bm.Width / dScaled) & """ height=""" & CInt(bm.Height / dScaled) & """ /></div>" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
                sBodyText = sBodyText & "</tr>" & vbCrLf
            End Using

            If sCaption <> String.Empty Then
                sBodyText = sBodyText & "<tr>" & vbCrLf
                sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
                sBodyText = sBodyText & "<br />" & vbCrLf
                sBodyText = sBodyText & "<div class=""textCaption"">" & sCaption & "</div>" & vbCrLf
                sBodyText = sBodyText & "<br />" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
                sBodyText = sBodyText & "</tr>" & vbCrLf
            End If
        End If
    End Sub

End Module
