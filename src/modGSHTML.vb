''' <summary>
''' Builds HTML page text by appending fragments to a string that the caller owns and passes ByRef,
''' so every call extends the same buffer in the order the calls are made. A page starts with
''' InsertHTMLHead, which opens html, head and body. Body content is mostly table rows.
''' InsertHTMLFooter ends the page and closes body and html. Many helpers open and close a row and
''' cell in one call, while the list and table helpers come in open and close pairs that the caller
''' must match. Caller text is concatenated verbatim, without escaping, so it can carry markup, and
''' the global gbPrintDoc adds spacer divs after headings and labels.
''' </summary>
Module modGSHTML
    Friend Sub InsertGlossaryLineHTML(sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf

        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHelpBody"">" & sText & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf

        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Wraps the note in a three-column row with a line break above and below it, and puts a bold
    ''' dark red NOTE prefix in front of the note text.
    ''' </summary>
    Friend Sub InsertGSNoteHTML(sNote As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf

        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<br />" & vbCrLf
        sBodyText = sBodyText & "<div class=""textGSStepBody""><span class=""txt-dkredbold"">NOTE: </span>" & sNote & "</div>" & vbCrLf
        sBodyText = sBodyText & "<br />" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf

        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub

  ''' <summary>
  ''' Opens a row, a step-body cell spanning sColSpan columns and an ordered list, and leaves all
  ''' three open. AppendListItem adds items inside them, and CreateNumberedList closes them. When
  ''' bStepLabel is False, a blank spacer div comes before the list; when it is True, the list
  ''' starts directly.
  ''' </summary>
  Friend Sub SetListCounter(bStepLabel As Boolean, sColSpan As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""" & sColSpan & """>" & vbCrLf

    If bStepLabel = False Then
      InsertBlankLine(sBodyText)
    End If

    sBodyText = sBodyText & "<ol>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Closes the list, cell and row that SetListCounter opened, in reverse order; calling it without
  ''' that opening leaves the tags unbalanced.
  ''' </summary>
  Friend Sub CreateNumberedList(ByRef sBodyText As String)

    sBodyText = sBodyText & "</ol>" & vbCrLf
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub
  Friend Sub AppendListItem(sText As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<li>" & sText & "</li>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Bullet counterpart of SetListCounter: it leaves a row, a cell and a list-body unordered list
  ''' open until CreateBulletList closes them.
  ''' </summary>
  Friend Sub SetBulletListCounter(sColSpan As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""" & sColSpan & """>" & vbCrLf
    sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf

  End Sub
  Friend Sub CreateBulletList(ByRef sBodyText As String)

    sBodyText = sBodyText & "</ul>" & vbCrLf
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf
  End Sub
  ''' <summary>
  ''' Always uses the blue marker class; AppendBulletItemMarker takes the color as an argument
  ''' instead.
  ''' </summary>
  Friend Sub AppendBulletItem(sText As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<li class=""blue-marker"">" & sText & "</li>" & vbCrLf

  End Sub
  ''' <summary>
  ''' The class name is built from the color, so "red" gives class "red-marker", and the stylesheet
  ''' needs a matching rule for the item to be styled.
  ''' </summary>
  Friend Sub AppendBulletItemMarker(sColor As String, sText As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<li class=""" & sColor & "-marker"">" & sText & "</li>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Same as AppendBulletItemMarker but with the suffix "-arrow", so "green" gives class
  ''' "green-arrow".
  ''' </summary>
  Friend Sub AppendBulletItemArrow(sColor As String, sText As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<li class=""" & sColor & "-arrow"">" & sText & "</li>" & vbCrLf

  End Sub

  ''' <summary>
  ''' The heading cell spans two columns, unlike most rows here, which span three.
  ''' </summary>
  Friend Sub InsertGSHeading(sHeader As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
    sBodyText = sBodyText & "<div><span class=""textGSHeading"">" & sHeader & "</span></div>" & vbCrLf

    ' Print documents get an extra spacer div below the heading.
    If gbPrintDoc = True Then
      sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    End If

    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub
  ''' <summary>
  ''' The step number comes from the global giStepCounter, which this method reads but never
  ''' changes, so the caller must advance it before each step. For example, counter 4 and title "Cut
  ''' Fabric" render "Step: 4 Cut Fabric", with non-breaking spaces between the parts.
  ''' </summary>
  Friend Sub InsertStepTitle(sStepTitle As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
    sBodyText = sBodyText & "<div><span class=""textGSStep"">Step: &nbsp;" & giStepCounter & "&nbsp;&nbsp;" & sStepTitle & "</span></div>" & vbCrLf
    sBodyText = sBodyText & "<br />" & vbCrLf
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub
  Friend Sub InsertStepLabel(sLabel As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<tr>" & vbCrLf

    sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
    sBodyText = sBodyText & "<div><span class=""textGSStepLabel"">" & sLabel & "</span></div>" & vbCrLf
    If gbPrintDoc = True Then
      sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    End If
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub
  ''' <summary>
  ''' The blank line before the note separates it from earlier step text in the same cell.
  ''' </summary>
  Friend Sub InsertNote(sNote As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf

    InsertBlankLine(sBodyText)
    sBodyText = sBodyText & "<div><span class=""txt-dkred""><strong>NOTE:  </strong></span>" & sNote & "</div>" & vbCrLf
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub
  Friend Sub InsertBlankLine(ByRef sBodyText As String)

    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Like InsertBlankLine, InsertDataLabel and InsertData, this adds only a div, so it belongs
  ''' inside a cell that the caller has already opened.
  ''' </summary>
  Friend Sub InsertLine(sText As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<div>" & sText & "</div>" & vbCrLf

  End Sub
  Friend Sub InsertDataLabel(sText As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<div class=""textLabel"">" & sText & "</div>" & vbCrLf

  End Sub
  Friend Sub InsertData(sText As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<div class=""textData"">" & sText & "</div>" & vbCrLf

  End Sub
  ''' <summary>
  ''' StartTable, StartTableRow and StartTableColumn each need their matching end call, made in
  ''' reverse order.
  ''' </summary>
  Friend Sub StartTable(ByRef sBodyText As String)

    sBodyText = sBodyText & "<table>" & vbCrLf

  End Sub
  Friend Sub EndTable(ByRef sBodyText As String)

    sBodyText = sBodyText & "</table>" & vbCrLf

  End Sub
  Friend Sub StartTableRow(ByRef sBodyText As String)

    sBodyText = sBodyText & "<tr>" & vbCrLf

  End Sub
  Friend Sub EndTableRow(ByRef sBodyText As String)

    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub

  ''' <summary>
  ''' sColSpan is written into the attribute as given, so it should be a number in text form, such
  ''' as "2".
  ''' </summary>
  Friend Sub StartTableColumn(sColSpan As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<td colspan=""" & sColSpan & """>" & vbCrLf

  End Sub

  Friend Sub EndTableColumn(ByRef sBodyText As String)

    sBodyText = sBodyText & "</td>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Inside one three-column row it writes the label with a colon and two spaces appended, then a
  ''' blank line, then the data.
  ''' </summary>
  Friend Sub InsertNotes(sLabel As String, sData As String, ByRef sBodyText As String)

    InsertImageDivider()
    sBodyText = sBodyText & "<tr>" & vbCrLf

    sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
    InsertDataLabel(sLabel & ":  ", sBodyText)
    InsertBlankLine(sBodyText)
    InsertData(sData, sBodyText)
    sBodyText = sBodyText & "</td>" & vbCrLf

    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub
  Friend Sub InsertGlossaryLine(sText As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf

    sBodyText = sBodyText & "<div>" & sText & "</div>" & vbCrLf

    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Must be the first call on an empty buffer. It leaves body open for the page content and for
  ''' InsertHTMLFooter to close, and sCSS becomes the href of the stylesheet link.
  ''' </summary>
  Friend Sub InsertHTMLHead(sTitle As String,
                            sCSS As String,
                            ByRef sBodyText As String)

    sBodyText = sBodyText & "<!doctype html>" & vbCrLf
    sBodyText = sBodyText & "<html>" & vbCrLf
    sBodyText = sBodyText & "<head>" & vbCrLf
    sBodyText = sBodyText & "<title>" & sTitle & "</title>" & vbCrLf
    sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >"
    sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
    sBodyText = sBodyText & "<link href=""" & sCSS & """ rel=""stylesheet"" style type=""text/css"" />" & vbCrLf
    sBodyText = sBodyText & "</head>" & vbCrLf
    sBodyText = sBodyText & "<body>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Opens a table and adds its title row with the blue divider below the title. The table stays
  ''' open for further rows until the caller closes it.
  ''' </summary>
  Friend Sub InsertTableHeading(sTitle As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<table>" & vbCrLf
    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
    sBodyText = sBodyText & "<div class=""textHeader"">" & sTitle & "</div>" & vbCrLf
    sBodyText = sBodyText & gsBlueDivider & vbCrLf
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Closes a cell, a row and a table in that order, so the caller must have left a row and cell
  ''' open inside a table. No line break follows the closing table tag.
  ''' </summary>
  Friend Sub EndHTMLTable(ByRef sBodyText As String)

    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf
    sBodyText = sBodyText & "</table>"

  End Sub
  ''' <summary>
  ''' The footer is its own table below the gray divider, and it ends the document by closing body
  ''' and html, so nothing should be appended after it.
  ''' </summary>
  Friend Sub InsertHTMLFooter(ByRef sBodyText As String)

    sBodyText = sBodyText & "<table>" & vbCrLf
    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & gsGrayDivider & vbCrLf
    sBodyText = sBodyText & "<div class=""textFooter"">Copyright: 1995-Present Contoso Pattern Labs Ltd.  All rights reserved.</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=""textFooter"">No part of this document may be reproduced or distributed in any form or format</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=""textFooter"">without the express written consent of Contoso Pattern Labs Ltd.</div>" & vbCrLf
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf
    sBodyText = sBodyText & "</table>" & vbCrLf
    sBodyText = sBodyText & "</body>"
    sBodyText = sBodyText & "</html>"

  End Sub
  Friend Sub InsertRedText(sText As String, ByRef sBodyText As String)

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf

    sBodyText = sBodyText & "<div><span class=""txt-dkred"">" & sText & "</span></div>" & vbCrLf

    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub
  ''' <summary>
  ''' A spacer row that matches the three-column layout.
  ''' </summary>
  Friend Sub InsertBlankRow(ByRef sBodyText As String)

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""3"">" & vbCrLf

    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf

    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Unlike CreateNumberedList, this leaves the row open, so the caller either closes it, for
  ''' example with EndTableRow, or adds more cells.
  ''' </summary>
  Friend Sub EndNumberedList(ByRef sBodyText As String)

    sBodyText = sBodyText & "</ol>" & vbCrLf
    sBodyText = sBodyText & "</td>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Leaves the row open in the same way as EndNumberedList, unlike CreateBulletList.
  ''' </summary>
  Friend Sub EndBulletList(ByRef sBodyText As String)

    sBodyText = sBodyText & "</ul>" & vbCrLf
    sBodyText = sBodyText & "</td>" & vbCrLf

  End Sub
  ''' <summary>
  ''' Writes the same footer table as InsertHTMLFooter but leaves body and html open, so more
  ''' content can follow or the caller closes the page.
  ''' </summary>
  Friend Sub InsertGSFooterHTML(ByRef sBodyText As String)

    sBodyText = sBodyText & "<table>" & vbCrLf
    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & gsGrayDivider & vbCrLf
    sBodyText = sBodyText & "<div class=""textFooter"">Copyright: 1995-Present Contoso Pattern Labs Ltd.  All rights reserved.</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=""textFooter"">No part of this document may be reproduced or distributed in any form or format</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=""textFooter"">without the express written consent of Contoso Pattern Labs Ltd.</div>" & vbCrLf
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf
    sBodyText = sBodyText & "</table>" & vbCrLf

  End Sub
End Module
