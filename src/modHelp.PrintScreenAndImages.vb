''' <summary>
''' Builds the print-screen help page as one HTML string in the module-level sBodyText and saves it
''' to the file named by gsPrintHelpHTML. GeneratePrintScreenHelpHTML resets that string and then
''' appends in document order: the page head, a table heading, and for each topic an H2 heading, a
''' text row and its screenshots. Last come the table end, the footer and the document end. The
''' shared helpers take the buffer ByRef, but the two image methods here append straight to the
''' module field. They therefore only add to a page being built in sBodyText. An image is scaled
''' down to a fixed maximum width before its img tag is written.
''' </summary>
Module modHelp
	Private sBodyText As String
	Private sImageName As String
	Private sCaption As String

#Region "Print Help HTML"
	Friend Sub GeneratePrintScreenHelpHTML()
		Dim sImageDir As String
		Dim sPath As String

		' The trailing backslash is needed because each image file name below is joined straight
		' onto this folder path.
		sImageDir = gsSystemPath & "\Help\Images\PrintScreen\"

		' sBodyText is a module field that keeps its value between calls, so without this reset a
		' second call would add a whole second page onto the first.
		sBodyText = String.Empty
		' The head must come first because EndHTMLDoc closes the document that it opens.
		InsertHTMLHeadHTML("PatternMaster Print Help", "css\help.css", sBodyText)
		' The table opened here stays open for all the rows below, until EndHTMLTableHTML closes
		' it near the end.
		InsertTableHeadingHTML("PatternMaster Print Help", gsBlueDivider, sColSpan, sBodyText)

		'----------------------------------------------------------------------------
		'Place titles of help systems
		'----------------------------------------------------------------------------

		'-----   P R I N T   F L O W   -----------------------------------------------------------------------------------------------------------------------------------------------------
		InsertHelpH2("Scale", sBodyText)
		InsertHelpRow("Set the drawing scale to full, half, quarter scale, or fit to paper from the drop-down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.", sBodyText)
		sPath = sImageDir & "PrintScale.png"
		' Each image helper checks that its file exists. A missing screenshot is skipped without
		' any error and leaves no row behind.
		PlacePrintHelpImageBelow(sPath)
		sPath = sImageDir & "PrintScaleDropDown.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("Rotate Patterns", sBodyText)
		InsertHelpRow("When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.", sBodyText)
		sPath = sImageDir & "PrintRotate.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("Flip Patterns", sBodyText)
		InsertHelpRow("When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.", sBodyText)
		sPath = sImageDir & "PrintFlip.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("All to Black", sBodyText)
		InsertHelpRow("If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.", sBodyText)
		sPath = sImageDir & "PrintAlltoBlack.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("Line Width", sBodyText)
		InsertHelpRow("Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.", sBodyText)
		sPath = sImageDir & "PrintLineWidth.png"
		PlacePrintHelpImageBelow(sPath)
		sPath = sImageDir & "PrintLineWidthDropDown.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("Select Pattern", sBodyText)
		' The text goes into the row as-is, so the span markup renders as red text. A literal < or
		' & in help text would need to be encoded by the caller.
		InsertHelpRow("Click on a pattern to select it.  It will turn <span class=""textRed"">RED</span> when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.", sBodyText)
		sPath = sImageDir & "PrintSelectPattern.png"
		PlacePrintHelpImageBelow(sPath)
		sPath = sImageDir & "PrintSelectPattern1.png"
		PlacePrintHelpImageBelow(sPath)

		' This image is appended before the Select Page heading, so on the page it closes the
		' Select Pattern section.
		sPath = sImageDir & "PrintSelectPageDropdown.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("Select Page", sBodyText)
		InsertHelpRow("In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  To deselect a page, click on it a second time and the page will change back to white.", sBodyText)
		sPath = sImageDir & "PrintSelectPage.png"
		PlacePrintHelpImageBelow(sPath)
		sPath = sImageDir & "PrintSelectPage1.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("Set Up", sBodyText)
		InsertHelpRow("The Print Setup button launches the properties screen for your printer driver. On the print properties screen, you can select page size, page orientation, and other functions offered by your printer driver.  Please note, we do not ship with printer drivers and cannot override the functions of the drivers installed on your computer.", sBodyText)
		sPath = sImageDir & "PrintSetup.png"
		PlacePrintHelpImageBelow(sPath)
		sPath = sImageDir & "PrintSetup1.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("Update Preview", sBodyText)
		InsertHelpRow("The update preview button will remove rows or columns of blank pages.  <span class=""textRedBold"">UPDATE PREVIEW</span> will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.", sBodyText)
		sPath = sImageDir & "PrintUpdatePreview.png"
		PlacePrintHelpImageBelow(sPath)
		sPath = sImageDir & "PrintUpdatePreviewBefore.png"
		PlacePrintHelpImageBelow(sPath)
		sPath = sImageDir & "PrintUpdatePreviewAfter.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("Print Patterns", sBodyText)
		InsertHelpRow("Press the Print button to send the patterns to your printer or PDF driver.  The program will display the drawing name, the number of pages to print, the selected printer driver, and the paper size.  Press Yes to print the patterns.", sBodyText)
		sPath = sImageDir & "PrintButton.png"
		PlacePrintHelpImageBelow(sPath)
		sPath = sImageDir & "PrintStart.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("Pop Up Menu", sBodyText)
		InsertHelpRow("Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.", sBodyText)
		sPath = sImageDir & "PrintPopUp.png"
		PlacePrintHelpImageBelow(sPath)

		InsertHelpH2("Middle Mouse Button", sBodyText)
		InsertHelpRow("If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.", sBodyText)
		sPath = sImageDir & "PrintMiddleMouse.png"
		PlacePrintHelpImageBelow(sPath)

		' The closing order matters: the main table ends first, then the footer adds its own
		' separate table, and then the document is ended.
		EndHTMLTableHTML(sBodyText)
		InsertHelpFooterHTML(sBodyText)
		EndHTMLDoc(sBodyText)

		'---  SAVE DOCUMENT  -------------------------------------------------------------
		Using file As New System.IO.StreamWriter(gsPrintHelpHTML, False)
			file.WriteLine(sBodyText)
		End Using
	End Sub

	''' <summary>
	''' Appends one full-width row holding the image and a green divider under it. If the file is
	''' missing it appends nothing. The parameter hides the module field of the same name, so the
	''' path used here is always the argument.
	''' </summary>
	Friend Sub PlacePrintHelpImageBelow(ByVal sImageName As String)
		Dim dWidth As Integer
		Dim dHeight As Integer
		Dim Scaled As Double = 1

		If System.IO.File.Exists(sImageName) Then
			Dim Image As New Bitmap(sImageName)
			dWidth = Image.Width
			dHeight = Image.Height
			' Only the pixel size is needed, so the bitmap is disposed at once rather than kept
			' holding the file open.
			Image.Dispose()
			' (w - 650) / 650 + 1 equals w / 650, so any wider image comes out exactly 650 wide
			' with its aspect ratio kept. For example, 1300 x 800 gives Scaled = 2 and is written
			' as 650 x 400. Images 650 or narrower keep Scaled = 1 and their own size.
			If dWidth > 650 Then Scaled = ((dWidth - 650) / 650) + 1

			sBodyText = sBodyText & "<tr>" & vbNewLine
			sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
			sBodyText = sBodyText & "<br />" & vbNewLine
			' CInt rounds the scaled sizes to whole pixels, using banker's rounding at .5. The src
			' is the full local file path passed in.
			sBodyText = sBodyText & "<div><img src=""" & sImageName & """" & "class=""center""" & "alt=""""" & " width=""" & CInt(dWidth / Scaled) & """ height=""" & CInt(dHeight / Scaled) & """" & " /></div>"
			' The divider goes inside the same cell, right after the image, so each screenshot is
			' followed by its own separator line.
			sBodyText = sBodyText & gsGreenDivider & vbNewLine
			sBodyText = sBodyText & "<br />" & vbNewLine
			sBodyText = sBodyText & "</td>" & vbNewLine
			sBodyText = sBodyText & "</tr>" & vbNewLine
		End If
	End Sub

	''' <summary>
	''' Appends a divider row, then the image row, then an optional caption row, all directly to the
	''' module-level sBodyText. It differs from PlacePrintHelpImageBelow in three ways: the divider
	''' comes above the image, the width cap is 700, and a caption can follow.
	''' </summary>
	Friend Sub PlaceHelpImageBelow(ByVal sImageName As String, ByVal sCaption As String)
		Dim dWidth As Integer
		Dim dHeight As Integer
		Dim Scaled As Double = 1

		If System.IO.File.Exists(sImageName) Then
			' The bitmap is opened before any markup is added. If the file exists but cannot be
			' loaded, the exception leaves sBodyText unchanged.
			Dim Image As New Bitmap(sImageName)

			'Place divider line above image
			sBodyText = sBodyText & "<tr>" & vbNewLine
			sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
			sBodyText = sBodyText & gsGreenDivider & vbNewLine
			sBodyText = sBodyText & "</td>" & vbNewLine
			sBodyText = sBodyText & "</tr>" & vbNewLine

			dWidth = Image.Width
			dHeight = Image.Height
			Image.Dispose()
			' As in the print version, the divisor reduces to w / 700, so a 1400 x 600 image is
			' written as 700 x 300 and narrower images keep their size.
			If dWidth > 700 Then Scaled = ((dWidth - 700) / 700) + 1

			sBodyText = sBodyText & "<tr>" & vbNewLine
			sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
			sBodyText = sBodyText & "<div><img src=""" & sImageName & """" & "class=""center""" & "alt=""""" & " width=""" & CInt(dWidth / Scaled) & """ height=""" & CInt(dHeight / Scaled) & """" & " /></div>" & vbNewLine
			sBodyText = sBodyText & "</td>" & vbNewLine
			sBodyText = sBodyText & "</tr>" & vbNewLine

			' In Visual Basic, Nothing compares equal to String.Empty, so a Nothing caption also
			' adds no caption row.
			If sCaption <> String.Empty Then
				sBodyText = sBodyText & "<tr>" & vbNewLine
				sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
				sBodyText = sBodyText & "<br />" & vbNewLine
				sBodyText = sBodyText & "<div class=""textCaption"">" & sCaption & "</div>" & vbNewLine
				sBodyText = sBodyText & "<br />" & vbNewLine
				sBodyText = sBodyText & "</td>" & vbNewLine
				sBodyText = sBodyText & "</tr>" & vbNewLine
			End If
		End If
	End Sub
#End Region

End Module
