' Builds the HTML body and images for help topics about printing. GetPrintHelpItem takes a topic
' name, writes a header, then uses a Select Case on the exact topic text to append rows, notes and
' bullet lists to the caller's sBodyText through the module's HTML helpers. Images go through the
' module-level sImageName and sCaption rather than parameters. Each case places every image but
' its last with PlaceHelpImageBelow and leaves the last one in those variables. The single call
' after End Select then places that last image. Both variables are reset at the start of each
' call, so values from a previous topic do not carry over.
Partial Module modHelp

  'Normally sBodyText and sImageName are passed to sub calls ByRef
  'but to save time in not passing them every time, they have been
  'made module level variables

  Friend Sub GetPrintHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)

    ' Image folder under the system path. The trailing backslash lets each case append a bare file
    ' name, so with gsSystemPath "C:\App" the first case yields
    ' "C:\App\Help\Images\PrintHelp\PrintScreen.png".
    Dim sHelpPath = gsSystemPath & "\Help\Images\PrintHelp\"

    'this MUST be initialized to blank so PlaceImageBelow is not accidentally enabled
    sImageName = ""
    ' The caption is module-level too, so it is cleared as well. A case that sets only an image,
    ' such as Middle Mouse Button, then gets a blank caption instead of the previous topic's
    ' caption. An unmatched topic gets only the header, and the final placement receives two
    ' blanks.
    sCaption = ""
    'display a topic header at the top of selected topic
    InsertHelpH1(sHelpItem, sBodyText)

    'gather up HTML for the display
    Select Case sHelpItem
      ' Several topic names share this branch. Select Case compares the whole string, so "Print
      ' Style  " matches only with its two trailing spaces. "Print Style" without them falls
      ' through to no case.
      Case "Printing Patterns", "Print Screen", "Print Patterns", "Print", "Print Style  "
        ' An empty-text row goes ahead of the list, because this topic has no lead-in sentence as
        ' the other cases do.
        InsertHelpRow("", sBodyText)
        ' CreateBulletListRowHTML opens a list row using the shared sColSpan. Every
        ' AppendBulletItemHTMLArrow below must come before the matching EndBulletListRowHTML, or
        ' items land outside the list.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called again for each bullet rather than cached. Each bullet takes
        ' whatever that call returns at the moment it is appended.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Print screen displays all patterns in a grid drawn to the selected paper size and paper orientation. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Print Screen provides several tools for arranging your patterns to print as efficiently as possible.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the Print Screen topics for details on the Print Screen tools.", sBodyText)
        ' Closes the list opened above. Rows inserted after this point appear below the list, not
        ' inside it.
        EndBulletListRowHTML(sBodyText)
        ' This is the only image for the topic, so it is not placed here. It is left for the
        ' placement after End Select.
        sImageName = sHelpPath & "PrintScreen.png"
        sCaption = "Print Screen"
      Case "Print Guide Sheet"
        ' Two plain rows come before the steps. They are appended in call order, which is display
        ' order.
        InsertHelpRow("Your guide sheet can be viewed and printed from the main zalvaNia Print screen.", sBodyText)
        InsertHelpRow("To print from the zalvaNia Print screen:", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To view and print your guide sheet, create your style and choose Print on the top toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the Guide Sheet tab on the Print screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Print Guide Sheet button on the Print Style toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Print Preview screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Make any desired paper and print settings and press the Print button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Your guide sheet can be printed without the images to save paper, if desired.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Set last so the shared call after End Select places this guide sheet image beneath all
        ' the text.
        sImageName = sHelpPath & "PrintGuideSheet.png"
        sCaption = "Print Guide Sheet on Print Screen"

      Case "Reprint Patterns"
        InsertHelpRow("The zalvaNia Print screen will automatically save the layout of your patterns as seen on the Print screen each time you close the Print screen.  Reprint Patterns allows you to recall a style that has been previously printed and reprint it.  You can choose to print one or all patterns. ", sBodyText)
        ' This topic uses InsertHelpNoteHTML for its caution. Other topics build the NOTE label
        ' inline with a span inside InsertHelpRow, so the two styles may render differently.
        InsertHelpNoteHTML(" If settings for the printer you originally selected have changed since saving the selected print layout OR you have a different printer, the printer layout CANNOT reopen exactly the same as it was saved.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To reprint patterns, choose Reprint on the Home screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "A list of saved print layouts will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired layout from the list box to view it.", sBodyText)
        ' Text may carry inline HTML such as strong tags, since the body is assembled as HTML.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <strong>Print</strong> button on the toolbar and the Print screen will open.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To delete the selected layout, press the Delete button on the RePrint screen toolbar.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sHelpPath & "ReprintScreen.png"
        sCaption = "Reprint Screen"

      ' "Print Summary" and "Print Summaries" are aliases for the same content.
      Case "Print Summary", "Print Summaries"
        InsertHelpRow("Your summary can be printed from the zalvaNia Print screen or saved and opened and printed in Word.", sBodyText)
        ' Doubled quotes inside the literal produce a single quote character around the class
        ' attribute in the emitted HTML.
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span> To save your Style Summary as a DOCX document that can be edited in Word, choose Save on the toolbar and follow the instructions found under Save Style.", sBodyText)
        InsertHelpRow("To print from the zalvaNia Print screen:", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To view and print your summary, create your style and choose <span class=""txt-med txt-dkgray""><strong>Print</strong></span> on the top toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the Summary tab on the Print screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Print Summary button on the Print Style screen toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Print Preview screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Make any desired paper and print settings and press the Print button.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sHelpPath & "PrintSummary.png"
        sCaption = "Print Summary on Print Screen"

      ' Single-row topic: one paragraph and one image placed by the shared call after End Select.
      Case "All to Black"
        InsertHelpRow("If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.", sBodyText)
        sImageName = sHelpPath & "PrintAlltoBlack.png"
        sCaption = "Print All to Black"

      ' A multi-image topic. Each earlier image is placed immediately before sImageName is
      ' overwritten, because the variable holds only one value at a time.
      Case "Assembling the Patterns", "Assembling Patterns"
        InsertHelpRow("Follow the steps below to assemble your printed patterns.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span>We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The bullets are appended after the NOTE row, so in the output the note sits above the
        ' assembly steps.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns will print with 1/4 pie-shaped registration marks in each corner. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Each page will be numbered with a row and column according to the number of pages needed to create the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Overlap each page matching the pie wedges by butting the pie wedges together to form a circle. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>The pages MUST overlap.  The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong>", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To reduce the number of pages to assemble, try legal size or banner paper. You can create inexpensive banner paper from dot-matrix style paper by tearing the holes off the sides.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sHelpPath & "PrintMarks.png"
        sCaption = "Print Marks"
        ' Places the print marks image now. Skipping this call would lose it, since the next
        ' assignment replaces sImageName.
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrinterNumbers.png"
        sCaption = "Row and Column and Page Numbering"
        ' The second image is placed here. The third (page layout) is left for the call after End
        ' Select, giving the order marks, numbering, layout.
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PageLayout.png"
        sCaption = "Page Layout"

      ' Text only, plus two images. The first is placed here; the article image is placed after
      ' End Select.
      Case "Custom Paper Sizes"
        InsertHelpRow("If your printer has tractor feed or banner capabilities, you may be able to set custom paper sizes for your printer driver using the Server Properties for printers and faxes.  See the Custom Paper Sizes article on the Help screen Articles tab.", sBodyText)
        sImageName = sHelpPath & "CustomPaper.png"
        sCaption = "Custom Paper Sizes"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "CustomPaperArticle.png"
        sCaption = "Custom Paper Sizes Article"

      ' The text, a three-item list, then an explanation row. The explanation refers to the third
      ' bullet, so it must stay after the list.
      Case "Default Print Settings"
        InsertHelpRow("The following settings can be set as defaults on the System Tools Settings screen.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Line Width", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "All to Black", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Suppress Print Marks and Numbering", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpRow("Suppress Print Marks and Numbering turns off the printing of the registration marks and the row and column numbers at the bottom of the page.  This is useful if you are printing to a plotter or large format printer.", sBodyText)
        sImageName = sHelpPath & "PrintSettings.png"
        sCaption = "Default Print Settings"

      ' Before and after images rely on placement order. The "before" image is placed here, the
      ' "after" image by the shared call.
      Case "Flip Patterns"
        InsertHelpRow("When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.", sBodyText)
        sImageName = sHelpPath & "PrintFlipBefore.png"
        sCaption = "Before Flip"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintFlipAfter.png"
        sCaption = "After Flip"

      Case "Line Width"
        InsertHelpRow("Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.", sBodyText)
        sImageName = sHelpPath & "PrintLineWidthNormal.png"
        sCaption = "Print Line Width"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintLineWidthBold.png"
        ' Both line width images use the same caption text. Only the file name differs between the
        ' normal and bold views.
        sCaption = "Print Line Width"

      ' No caption is assigned in this case, so the image is placed with the blank caption set at
      ' the start of the sub.
      Case "Middle Mouse Button"
        InsertHelpRow("If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.", sBodyText)
        sImageName = sHelpPath & "MiddleMouse.png"

      ' The longest image sequence. Four images are placed inside the case in order, and the fifth
      ' is set last for the shared placement.
      Case "Print Numbering", "Page Numbering"
        InsertHelpRow("Each page will be numbered with a row and column according to the number of pages needed to create the patterns.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Arrange the pages in the order of the row and column numbers.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Overlap each page to match the registration marks in each corner.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong>", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The same PDF recommendation text is repeated as a literal in several topics. Editing it
        ' in one case does not change the others.
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span>We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span> Set toggle for on/off the page numbers and registration marks on the System Settings screen.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span>Set a program alert on the System Settings screen to tell you when page numbering and registration marks have been turned off.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span> Registration Marks/Page Numbers can be toggled on and off on the Pattern Design and Marker Layout File menus.", sBodyText)
        sImageName = sHelpPath & "PrinterNumbers.png"
        sCaption = "Row and Column and Page Numbering"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PageLayout.png"
        sCaption = "Page Layout"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "SystemSettings.png"
        sCaption = "Page Numbering on System Settings"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintMarksAlert.png"
        sCaption = "Registration Marks Alert"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintMarksToggle.png"
        ' This last image is placed only by the shared call after End Select.
        sCaption = "Registration Marks on File Menu"

      ' Three alias names lead to the same PDF content.
      Case "Print to PDF", "PDF Patterns", "PDF Files"
        InsertHelpRow("PDF files are most typically opened by Adobe Reader or programs such as Word. zalvaNia pattern files can be saved to the PDF file format.", sBodyText)
        InsertHelpRow("Patterns can be PRINTED to a PDF file.  Style summaries can be saved to PDF.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span>We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
        InsertHelpRow("If you are unfamiliar with printing to PDF, see the article Printing to PDF on the Articles tab on the Help screen. ", sBodyText)
        sImageName = sHelpPath & "PDFFile.png"
        sCaption = "PDF Document"
        PlaceHelpImageBelow(sImageName, sCaption)
        ' The same PDF driver image file also appears in Printer Setup, with a different caption
        ' there.
        sImageName = sHelpPath & "PrintPDFDriver.png"
        sCaption = "PDF Printer Driver"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintPDFArticle.png"
        sCaption = "Printing to PDF Article"

      ' One row and one image, both placed by the normal path.
      Case "Pop Up Menu"
        InsertHelpRow("Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.", sBodyText)
        sImageName = sHelpPath & "PrintPopUp.png"
        sCaption = "Right Mouse Button Pop Up Menu"

      ' A list of setup steps followed by four NOTE rows. The rows render in the order they are
      ' inserted.
      Case "Printer Setup"
        InsertHelpRow("When you first press Print to print the patterns, the properties screen for your current printer driver will appear.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the printer name, paper size, paper orientation, and all other printer settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Once on the print screen, you can return to the Printer Properties screen by pressing the Print Setup button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select a PDF driver on the Print Properties screen to create a PDF file of the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The literal contains a typographic apostrophe. It passes through to the HTML as it
        ' stands.
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span> If you are installing the printer or plotter driver for the first time, it is helpful to print the test page during the driver installation process.  If your printer or plotter does not work in Windows, it will not work in zalvaNia.  Printer functions are solely determined by your printer’s device driver.  For example, if your driver does not have a Custom Paper Size option, we cannot provide one.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span> Be certain your printer name can be selected in the first drop down box in the Print Setup screen.  If not, you will need to install the proper driver through the Windows/Add Printer icon.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span> The Print Setup screens for your printer driver may look different than those pictured here.  Print Setup screens and properties will vary with your version of Windows. Your printer manual and manufacturer can guide you further.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span>We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.  If you are unfamiliar with printing to PDF, review the article on the Articles tab on the Home screen.", sBodyText)
        sImageName = sHelpPath & "PrintSetupScreen.png"
        sCaption = "Printer Properties Screen"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintSetupLegal.png"
        sCaption = "Printer Properties"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintPDFDriver.png"
        sCaption = "PDF Printer Driver Selection"
        ' Third image placed inline. The Print Setup button image is kept for the shared call so
        ' it appears last.
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintSetupButton.png"
        sCaption = "Print Setup Button on Print Screen"

      ' Registration Marks shares its first image with Assembling the Patterns and its last with
      ' Print Numbering, but captions it differently.
      Case "Registration Marks", "Print Registration Marks"
        InsertHelpRow("Registration marks are placed on all four corners of each page to provide a method for accurately taping the pages together.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns will print with 1/4 pie-shaped registration marks in each corner.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Overlap each page matching the pie wedges by butting the pie wedges together to form a circle. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong>", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span>We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span> Set toggle for on/off the page numbering and registration marks on the System Settings screen.", sBodyText)
        sImageName = sHelpPath & "PrintMarks.png"
        sCaption = "Registration Marks"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "SystemSettings.png"
        sCaption = "Registration Marks on System Settings"
        PlaceHelpImageBelow(sImageName, sCaption)
        ' Final image left in the module variables for placement after End Select.
        sImageName = sHelpPath & "PrintMarksToggle.png"
        sCaption = "Registration Marks on File Menu"

      ' Before and after images again depend on this image being placed before the variable is
      ' reassigned.
      Case "Rotate Patterns"
        InsertHelpRow("When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.", sBodyText)
        sImageName = sHelpPath & "PrintRotateBefore.png"
        sCaption = "Rotate Patterns Before"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintRotateAfter.png"
        sCaption = "Rotate Patterns After"

      ' The two images show the full-scale and fit-to-paper results. The second is placed by the
      ' shared call.
      Case "Scale Patterns"
        InsertHelpRow("Set the drawing scale to full, half, quarter scale, or fit to paper from the drop down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.", sBodyText)
        sImageName = sHelpPath & "PrintScaleBefore.png"
        sCaption = "Print Scale Full Scale"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintScaleAfter.png"
        sCaption = "Print Scale Fit to Paper"

      ' Single image placed after End Select.
      Case "Select Patterns"
        InsertHelpRow("Click on a pattern to select it.  It will turn red when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.", sBodyText)
        sImageName = sHelpPath & "PrintSelectPatterns.png"
        sCaption = "Select Patterns"

      ' One explanatory row and one image placed by the shared placement.
      Case "Select Pages"
        InsertHelpRow("In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  To deselect a page, click on it a second time and the page will change back to white.", sBodyText)
        sImageName = sHelpPath & "PrintSelectPages.png"
        sCaption = "Select Pages"

      ' Three NOTE-style rows, then three images. The first two are placed inside the case, the
      ' third after End Select.
      Case "Update Preview"
        InsertHelpRow("Update Preview will remove rows or columns of blank pages.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span> Update Preview will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.", sBodyText)
        InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:  </strong></span>If there are blank pages OUTSIDE of the patterns, use Select Page to select only those pages needed to complete all patterns.", sBodyText)
        sImageName = sHelpPath & "PrintUpdatePreviewBefore.png"
        sCaption = "Layout Before Update Preview"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintUpdatePreviewAfter.png"
        sCaption = "Layout After Update Preview"
        PlaceHelpImageBelow(sImageName, sCaption)
        sImageName = sHelpPath & "PrintSelectPages.png"
        ' The same image file as the Select Pages topic, reused here as the last image so the
        ' shared call places it below the before and after pair.
        sCaption = "Select Pages"

    End Select


    'place images under the tables
    PlaceHelpImageBelow(sImageName, sCaption)

  End Sub


End Module
