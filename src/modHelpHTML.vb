''' <summary>
''' Provides the small HTML builders that help-page code uses to append table rows, headings, notes,
''' labels and footer markup to a string passed ByRef. Each call adds to the end of that string, so
''' the page comes out in call order. Most helpers add one complete row, but InsertInlineNote,
''' InsertImageCaption and InsertHelpLine add only a div. Those must go inside a cell that is
''' already open, such as one opened by BeginHelpRow and closed by EndHelpRow. The global gbPrintDoc
''' adds non-breaking-space divs around headings and notes to give extra vertical space in
''' print-oriented output. Labels and text are inserted without encoding, so callers can pass inline
''' markup.
''' </summary>
Module modHelpHTML

#Region "BUILD HELP SYSTEM IN HTML -------------------------------------------------------"
	''' <summary>
	''' When gbPrintDoc is True, a spacer div is added both before and after the heading.
	''' InsertHelpH2 follows the same pattern.
	''' </summary>
	Friend Sub InsertHelpH1(ByVal sLabel As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine

		If gbPrintDoc = True Then
			sBodyText = sBodyText & "<div>&nbsp;</div>"
		End If
		sBodyText = sBodyText & "<h1>" & sLabel & "</h1>" & vbNewLine
		If gbPrintDoc = True Then
			sBodyText = sBodyText & "<div>&nbsp;</div>"
		End If

		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	Friend Sub InsertHelpH2(ByVal sLabel As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine

		If gbPrintDoc = True Then
			sBodyText = sBodyText & "<div>&nbsp;</div>"
		End If
		sBodyText = sBodyText & "<h2>" & sLabel & "</h2>" & vbNewLine
		If gbPrintDoc = True Then
			sBodyText = sBodyText & "<div>&nbsp;</div>"
		End If

		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	''' <summary>
	''' H3 and H4 get a spacer only after the heading, not before, so they sit closer to the text
	''' above them than H1 and H2 do.
	''' </summary>
	Friend Sub InsertHelpH3(ByVal sLabel As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine
		sBodyText = sBodyText & "<h3>" & sLabel & "</h3>" & vbNewLine
		If gbPrintDoc = True Then
			sBodyText = sBodyText & "<div>&nbsp;</div>"
		End If
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	Friend Sub InsertHelpH4(ByVal sLabel As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine
		sBodyText = sBodyText & "<h4>" & sLabel & "</h4>" & vbNewLine
		If gbPrintDoc = True Then
			sBodyText = sBodyText & "<div>&nbsp;</div>"
		End If
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	''' <summary>
	''' A single plain cell with no colspan. In a table whose other rows span three columns, this
	''' cell fills only the first column.
	''' </summary>
	Friend Sub InsertHelpRow(ByVal sText As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine
		sBodyText = sBodyText & "<div class=""textHelpBody"">" & sText & "</div>"
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	''' <summary>
	''' The colspan of 3 lets the note stretch across a three-column table. The NOTE prefix is
	''' always added, so sNote should not include it.
	''' </summary>
	Friend Sub InsertHelpNoteHTML(ByVal sNote As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
		sBodyText = sBodyText & "<div class=""textHelpBody""><span class=""txt-dkredbold"">NOTE: </span>" & sNote & "</div>"
		If gbPrintDoc = True Then
			sBodyText = sBodyText & "<div>&nbsp;</div>"
		End If

		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	''' <summary>
	''' The footer opens and closes its own table. It must therefore be appended after the main
	''' table is ended, or it would nest inside an open row.
	''' </summary>
	Friend Sub InsertHelpFooterHTML(ByRef sBodyText As String)
		sBodyText = sBodyText & "<table>" & vbNewLine
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine
		sBodyText = sBodyText & gsGrayDivider & vbNewLine
		sBodyText = sBodyText & "<div class=""textFooter"">Copyright: 1995-Present Contoso Pattern Works Ltd.  All rights reserved.</div>" & vbNewLine
		sBodyText = sBodyText & "<div class=""textFooter"">No part of this document may be reproduced or distributed in any form or format</div>" & vbNewLine
		sBodyText = sBodyText & "<div class=""textFooter"">without the express written consent of Contoso Pattern Works Ltd.</div>" & vbNewLine
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
		sBodyText = sBodyText & "</table>" & vbNewLine

	End Sub
	''' <summary>
	''' Adds no tr or td. The note only lays out correctly when appended inside a cell that is
	''' already open.
	''' </summary>
	Friend Sub InsertInlineNote(ByVal sNote As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<div><span class=""txt-dkred""><strong>NOTE:  </strong></span>" & sNote & "</div>"
	End Sub
	Friend Sub InsertHelpLabel(ByVal sLabel As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine
		sBodyText = sBodyText & "<div><strong>" & sLabel & "</strong></div>"
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	Friend Sub InsertImageCaption(ByVal sLabel As String, ByRef sBodyText As String)
		' Like InsertInlineNote, this adds a bare div and relies on the caller having opened a
		' cell first.
		sBodyText = sBodyText & "<div><strong>" & sLabel & "</strong></div>"
	End Sub

	''' <summary>
	''' Writes two cells in one row, the label first and then the data. This is the only helper here
	''' that produces a two-column row.
	''' </summary>
	Friend Sub InsertTextWithLabel(ByVal sLabel As String, ByVal sData As String, ByRef sBodyText As String)
		'Insert a label and text in a table cell
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine
		sBodyText = sBodyText & "<div class=""textLabel"">" & sLabel & "</div>"
		sBodyText = sBodyText & "</td>" & vbNewLine

		sBodyText = sBodyText & "<td>" & vbNewLine
		sBodyText = sBodyText & "<div class=""textData"">" & sData & "</div>"
		sBodyText = sBodyText & "</td>" & vbNewLine

		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	Friend Sub InsertTabHeading(ByVal sLabel As String, ByRef sBodyText As String)
		'A label to denote the start of a new section
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine
		sBodyText = sBodyText & "<div class=""textLabel"">" & sLabel & "</div>"
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	Friend Sub InsertLabel(ByVal sLabel As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine
		' The leading line break separates this label from the row above. That gap is the only
		' difference from InsertTabHeading.
		sBodyText = sBodyText & "<br />" & vbNewLine
		sBodyText = sBodyText & "<div class=""textLabel"">" & sLabel & "</div>"
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	Friend Sub InsertTextData(ByVal sData As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine

		'cell used for data
		sBodyText = sBodyText & "<td>" & vbNewLine
		sBodyText = sBodyText & "<div class=""textData"">" & sData & "</div>"
		sBodyText = sBodyText & "</td>" & vbNewLine

		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	Friend Sub InsertTextNotes(ByVal sData As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine

		'cell used for data
		sBodyText = sBodyText & "<td>" & vbNewLine
		sBodyText = sBodyText & "<div class=""textNotes"">" & sData & "</div>"
		sBodyText = sBodyText & "</td>" & vbNewLine

		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
	''' <summary>
	''' Bare div with no row, for use between BeginHelpRow and EndHelpRow.
	''' </summary>
	Friend Sub InsertHelpLine(ByVal sText As String, ByRef sBodyText As String)
		'Insert body text
		sBodyText = sBodyText & "<div>" & sText & "</div>"
	End Sub

	''' <summary>
	''' Opens a row and cell but leaves both open. Every call must be matched by EndHelpRow, or the
	''' following rows end up nested in this cell.
	''' </summary>
	Friend Sub BeginHelpRow(ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td>" & vbNewLine
	End Sub

	Friend Sub EndHelpRow(ByRef sBodyText As String)
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
#End Region

#Region "BUILD HELP SYSTEM IN HTML -------------------------------------------------------"
	''' <summary>
	''' Opens a table and leaves it open after writing a title row and a green divider row, both
	''' spanning two columns. The caller must close it later.
	''' </summary>
	Friend Sub InsertPrintHelpTableHeading(ByVal sTitle As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<table>" & vbNewLine
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td colspan=""2"">" & vbNewLine
		sBodyText = sBodyText & "<div class=""textHeader"">" & sTitle & "</div>" & vbNewLine
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbNewLine
		sBodyText = sBodyText & gsGreenDivider & vbNewLine
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub

	''' <summary>
	''' Uses the same textHeader style as the table title, but in a row spanning three columns, for
	''' a centred line inside the body.
	''' </summary>
	Friend Sub InsertCenteredLineHTML(ByVal sText As String, ByRef sBodyText As String)
		sBodyText = sBodyText & "<tr>" & vbNewLine
		sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
		sBodyText = sBodyText & "<div class=""textHeader"">" & sText & "</div>" & vbNewLine
		sBodyText = sBodyText & "</td>" & vbNewLine
		sBodyText = sBodyText & "</tr>" & vbNewLine
	End Sub
#End Region

End Module
