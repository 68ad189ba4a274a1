' Builds the body of help pages for two areas: the yardage calculator and the measurement charts.
' Each routine receives a help item title and the body text by reference. It points the shared
' image folder at its own area and clears the shared image name and caption. It then writes the
' title heading and picks the page content with a Select Case on the exact title. Content goes in
' as text rows, arrow bullet lists and captioned images, all through helpers from the imported
' help modules. A title that matches no case gets a prompt to pick an item and a default image.
' Both routines rely on gsSystemPath and sColSpan, which are set outside them.
Imports System.Data.SqlServerCe
Imports cyneRia.modGlobals
Imports cyneRia.modHelpDocs
Imports cyneRia.modHelpHTML


Partial Module modHelp
#Region "zalvaNia 7 Help"
    ''' <summary>
    ''' The caller passes the selected item title and the body text. Because sBodyText is ByRef,
    ''' what the helpers add to it stays with the caller's own variable after the call.
    ''' </summary>
    Friend Sub GetYCHelpItem(sHelpItem As String, ByRef sBodyText As String)
        ' The suffix starts with a separator, so gsSystemPath is expected to have no trailing
        ' backslash. For example, "C:\zalvaNia" plus "YCCalc.png" gives
        ' "C:\zalvaNia\Help\Images\YCHelp\YCCalc.png".
        sImagePath = gsSystemPath & "\Help\Images\YCHelp\"
        ' sImageName and sCaption are shared by the module. Clearing them here keeps a previous
        ' page's caption from showing up on an image below that does not set its own caption, as
        ' in the Case Else branch.
        sImageName = ""
        sCaption = ""

        ' The heading is written before the Select Case, so every page opens with the title it was
        ' asked for. An unrecognised title also gets a heading, followed by the fallback prompt.
        InsertHelpH1(sHelpItem, sBodyText)

        ' The match is made on the whole string. The title must equal a case label exactly to get
        ' its content, and anything else falls to Case Else.
        Select Case sHelpItem

            ' The three trailing spaces belong to this label. A title of "Yardage Calculator" with
            ' no trailing spaces does not match it and gets the fallback page instead.
            Case "Yardage Calculator   "
                InsertHelpRow("You can calculate the yardage needed for any style in the zalvaNia Yardage Calculator. The Yardage Calculator can create cutting guides and determine yardage requirements for any width of fabric. To calculate yardage:", sBodyText)
                ' Each bullet list is opened with sColSpan, filled with AppendBulletItemHTMLArrow
                ' calls, and closed with EndBulletListRowHTML. Keep that order, and keep any
                ' non-bullet content outside the open and close calls.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' GetArrowColor is evaluated again for each bullet rather than once per list.
                AppendBulletItemHTMLArrow(GetArrowColor, "Create and save your desired style on the garment style screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Yardage Calculator immediately after saving your style to go to the Yardage Calculator and open the style just saved. ", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "You can calculate the yardage needed for any style in the zalvaNia Yardage Calculator. The Yardage Calculator can create cutting guides and determine fabric yardage requirements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can also choose Yardage Calculator from the Home screen to open existing layouts. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "See Program Help in the Yardage Calculator for details on how to create layouts. ", sBodyText)

                ' The list is closed before any image is placed, so the images come after the
                ' bullets rather than inside the list.
                EndBulletListRowHTML(sBodyText)

                ' The full path is built from the folder set above. "YCCalc.png" resolves to the
                ' file inside the YCHelp images folder under gsSystemPath.
                sImageName = sImagePath & "YCCalc.png"
                sCaption = "Yardage Calculator"
                ' PlaceHelpImageBelow receives only the image path and caption, not sBodyText. The
                ' caption has to be assigned before each call because the shared variable is read
                ' at call time.
                PlaceHelpImageBelow(sImageName, sCaption)

            ' This page shows two images in sequence. Each image reassigns both sImageName and
            ' sCaption before its own PlaceHelpImageBelow call.
            Case "Create Layout"
                InsertHelpRow("To create a new layout, follow the steps below.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Create and save your desired style on the garment style screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Yardage Calculator immediately after saving your style to go to the Yardage Calculator and open the style just saved.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The currently selected style will open including any sleeves, pockets, collars, cuffs, facings, etc. that are needed to complete the style.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will already be grouped and ready to lay.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will rotate 90 degrees upon opening.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "SaveNext.png"
                sCaption = "Save Next Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCPatterns.png"
                sCaption = "Style Opened from Save Next Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Two separate text rows come before the list, so the explanation appears as two rows
            ' and not as bullets.
            Case "Group Patterns"
                InsertHelpRow("Patterns must be grouped in such a manner that all objects creating the pattern can be selected and moved or rotated together. ", sBodyText)
                ' The doubled quotes are the Visual Basic escape for a literal quote character
                ' inside the string.
                InsertHelpRow("You can tell that a pattern is not grouped if the construction points (tiny x marks) are still visible.  Use the Group command to ""group"" each pattern one at a time. These stray objects must be deleted before continuing.  If you opened your patterns directly after saving them, they will already be grouped.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the pattern to be grouped by holding down the left mouse button and dragging to draw a selection window.  Selected objects will highlight in RED.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If you selected objects from another pattern, click with the left mouse button anywhere in the drawing screen to deselect and then try the selection again.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Group command in the menu or top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If you grouped a pattern incorrectly, click on the pattern to select it.  Choose the Ungroup command.  Regroup the pattern according to the above steps.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once the pattern is grouped, the construction points (tiny x on each line and arc) will no longer be visible.", sBodyText)
                ' The bullet text refers to numbered steps, but the items are added as arrow
                ' bullets, so no numbers are produced by this code.
                AppendBulletItemHTMLArrow(GetArrowColor, "Repeat steps 1 through 3 for all patterns in the drawing.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once all of the pattern have been grouped, you are ready to proceed with set up.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "YCGroup.png"
                sCaption = "Grouped and Ungrouped Patterns"
                PlaceHelpImageBelow(sImageName, sCaption)


            ' This page has no introductory text row. The content after the heading starts
            ' directly with the bullet list.
            Case "Layout Setup"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Layout Setup from the Setup menu or top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter the fabric width in either decimal inches or centimeters.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Change the goal length, if desired.  A goal length greater than 0 must be entered.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The goal length can be used to indicate fabric yardage available if you want to determine if a particular style can be laid on yardage that you already have.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter the top and bottom selvage widths, if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the type of spread - flat or folded. Flat goods are laid without being folded.  The selvage will be visible on both sides of the fabric width.  Folded  goods are folded lengthwise down the center.  The selvages are seen only on one side of the fabric width.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once satisfied with the layout setup, press the Apply button.   A rectangle will be drawn to the specified length and width.  A RED line on the right side of the fabric rectangle will indicate the current length.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can change the fabric width and spread type after laying the patterns to determine which fabric width is more suitable.", sBodyText)
                EndBulletListRowHTML(sBodyText)


                ' The setup screen image and the fabric rectangle image are placed one after the
                ' other, each with its own caption.
                sImageName = sImagePath & "YCSetup.png"
                sCaption = "Layout Setup"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCRectangle.png"
                sCaption = "Fabric Rectangle"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Three images follow this list. Each one is set up with a fresh name and caption
            ' before it is placed.
            Case "Placement Tools"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select one or more patterns and move them to the fabric rectangle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To select a single pattern, click on the piece with the left mouse button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The pattern will change to the color red to indicate that it is selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To select all patterns, press the Select All button.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Flip Horizontal, Flip Vertical, and Rotate buttons can be used to arrange pattern pieces inside the fabric rectangle.  The Flip Horizontal and Flip Vertical buttons place the piece right side up or up side down around a horizontal or vertical axis.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Rotate button rotates the piece 45 degrees at a time.  This allows pattern pieces to be placed on the bias, if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Copy button will make one copy of the selected pattern piece and offset it slightly from the original.  You can move, flip, and rotate any copy.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To delete a pattern piece, click on the pattern piece to select it and press the Delete key.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Use Zoom All to view the entire layout and Zoom Window to magnify a portion of the layout.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' There is no blank line between the list end and the image setup here. Spacing in
                ' the source has no effect on the output.
                sImageName = sImagePath & "YCTools.png"
                sCaption = "Placement Tools"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCSelect.png"
                sCaption = "Select Pattern"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCLayout1.png"
                sCaption = "Move and Place Patterns"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' This page opens straight into the bullet list, with no introductory row.
            Case "Calculate Yardage"
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To calculate the current layout length, press the Calculate button on the toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The RED line on the right side of the fabric rectangle will move to reflect the position of the right most pattern piece in the layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The current length will be displayed in both inches and centimeters and yards and meters on the status bar at the top of the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To increase the length of the layout, place additional patterns to the RIGHT of the RED line.  Press Calculate again to move the RED line to the right of the right most patterns.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' This is the same file name used on the "Yardage Calculator   " page, and
                ' sImagePath has the same value. Both pages therefore show the same image, under
                ' different captions.
                sImageName = sImagePath & "YCCalc.png"
                sCaption = "Calculate Yardage"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCCalcStatus.png"
                sCaption = "Yardage Calculator Status Bar"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' The printing steps are a bullet list followed by two images: the File menu entry and
            ' the print screen.
            Case "Print Layout"
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To print the layout, choose the Print command from the File menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The current length and width will be printed below the fabric rectangle, if selected, and the print screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Print the layout in full, half, quarter scale, or fit to paper as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "See the Help section on Printing for detailed information about the Print screen features.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "YCFilePrint.png"
                sCaption = "Print Layout on the File Menu"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCPrint.png"
                sCaption = "Print Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' This is a short two-bullet list, followed by the menu and screen images.
            Case "Reprint Layout"
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To reprint the layout, choose the RePrint command from the File menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the layout from the list and press the Print button on the toolbar.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "YCFileRePrint.png"
                sCaption = "Reprint on File Menu"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCRePrint.png"
                sCaption = "RePrint Layout Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' The bullet text names a Layouts folder, but this code does not read or check it. It
            ' is only text shown on the page.
            Case "Save Layout"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To save the layout, choose the Save command from the File menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The current length and width will be printed below the fabric rectangle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The layout will be saved in the zalvaNia\Layouts folder.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "YCFileSave.png"
                sCaption = "Saved Layout"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' Both images on this page get the same caption text. Only the file differs,
                ' "YCFileSave.png" versus "YCSave.png".
                sImageName = sImagePath & "YCSave.png"
                sCaption = "Saved Layout"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "FolderLayouts.png"
                sCaption = "Layouts Folder"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' A note is placed before the plain text row and the bullet list, so the note is the
            ' first content under the heading.
            Case "Open Layout"
                InsertHelpNoteHTML("You can open and edit or reprint existing layouts.", sBodyText)
                InsertHelpRow("To open an existing layout choose Yardage Calculator from the Home screen", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Open from the top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired layout from the list and press Open.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If you wish to edit the saved layout, answer YES to deleting the existing fabric rectangle and layout text.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If you wish to reprint the saved layout, answer NO to deleting the existing fabric rectangle and layout text.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' "HomeScreen.png" here comes from the YCHelp folder. The measurement help uses
                ' the same file name from its own MeasHelp folder, so the two paths point to
                ' different files.
                sImageName = sImagePath & "HomeScreen.png"
                sCaption = "Yardage Calculator on the Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCOpenLayout1.png"
                sCaption = "Open Saved Layout"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "YCOpenLayout2.png"
                sCaption = "Edit Saved Layout"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Any title not listed above ends up here, including an empty title or one that
            ' differs only by spacing.
            Case Else
                InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)
                ' sCaption is still the empty string set at the start, so this default image is
                ' placed with an empty caption.
                sImageName = sImagePath & "FinallyItFits.png"
                PlaceHelpImageBelow(sImageName, sCaption)

        End Select


    End Sub

#End Region
#Region "Chart Help"

    ''' <summary>
    ''' This routine works like GetYCHelpItem: it takes the title and ByRef body text, sets up the
    ''' shared image state, writes the heading, then selects the content. Its cases and its image
    ''' folder are different.
    ''' </summary>
    Friend Sub GetMeasuresHelpItem(sHelpItem As String, ByRef sBodyText As String)
        ' Each routine assigns sImagePath itself. A call to one after a call to the other
        ' therefore switches images to the right folder. Here, "HomeScreen.png" resolves under the
        ' MeasHelp folder.
        sImagePath = gsSystemPath & "\Help\Images\MeasHelp\"
        ' This reset matters on this page, because several cases below place images without
        ' assigning a caption. Those images get the empty caption set here, not whatever an
        ' earlier page left behind.
        sImageName = ""
        sCaption = ""

        ' The heading uses the title exactly as passed. A title that matches a second label, such
        ' as "Photos", is shown under that shorter wording.
        InsertHelpH1(sHelpItem, sBodyText)

        Select Case sHelpItem
#Region "Chart Functions"
            ' A Case can list several labels. Both "Chart Photos" and "Photos" produce this same
            ' page.
            Case "Chart Photos", "Photos"
                ' This row is given an empty string as its text, so it adds a row with no visible
                ' text ahead of the list.
                InsertHelpRow("", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To save front, back, and side view photos with the measurement chart, click on the Photos tab on the Measurement Charts screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Open button next to each view you would like to open.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Browse to the location of the photo to open it. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To clear a photo, press the Clear button next to the view.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Save the measurement chart.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The photos will be included when you print the measurement chart.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "ChartPhotos.png"
                sCaption = "Measurement Chart Photos"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' The delete instructions are given as a single text row, with no bullet list.
            Case "Delete Chart"
                InsertHelpRow("To delete an existing chart, go to the Measurements screen, select the name from the list box and press the Delete button.  This command CANNOT be undone.", sBodyText)
                ' No caption is assigned in this branch, so the toolbar image is placed with the
                ' empty caption from the start of the routine.
                sImageName = sImagePath & "MeasToolbar.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' This page orders its content as intro row, bullet list, note, then two uncaptioned
            ' images.
            Case "Enter Measurements"
                InsertHelpRow("To enter, save, or edit measurement charts, choose Measurements on the Home screen.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Take and enter the measurements and directed for your zalvaNia program.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter ALL of the required measurements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Add photos or notes, if desired.", sBodyText)
                ' The strong tags are part of the string, so this bullet shows bold text only if
                ' the helpers pass the text through as HTML.
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the <strong>Save</strong> button to save the chart.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The note is placed after the list is closed. Inside the list it would fall
                ' between the open and close calls.
                InsertHelpNoteHTML(" See the Measuring Guide for measuring instructions.  Watch the measuring videos on the Videos tab on the Home screen.", sBodyText)
                ' Both images on this page keep the empty caption. The "Measurement Charts" case
                ' below sets captions for its images.
                sImageName = sImagePath & "HomeScreen.png"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "MeasWomen.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Both spellings of the title are matched here: one without trailing spaces and one
            ' with three trailing spaces.
            Case "Measurement Charts", "Measurement Charts   "
                InsertHelpRow("The body measurements pictured below are required for women, men, and children.", sBodyText)
                sImageName = sImagePath & "measwomen.png"
                sCaption = "Women's Measurements"
                PlaceHelpImageBelow(sImageName, sCaption)
                ' A divider is placed between consecutive images. It takes no body text or image
                ' arguments.
                InsertImageDivider()
                sImageName = sImagePath & "measmen.png"
                sCaption = "Men's Measurements"
                PlaceHelpImageBelow(sImageName, sCaption)
                InsertImageDivider()
                sImageName = sImagePath & "measchildren.png"
                sCaption = "Children's Measurements"
                PlaceHelpImageBelow(sImageName, sCaption)
            ' "Chart Functions" is a title value matched here. It is separate from the #Region of
            ' the same name, which only groups source lines and has no effect at run time.
            Case "Save Measurements", "Chart Functions"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' The doubled quotes produce literal quote characters, so the span's class
                ' attribute value comes out quoted in the inserted markup.
                AppendBulletItemHTMLArrow(GetArrowColor, "To enter a new measurement chart, press <span class=""txt-med txt-dkgray""><strong>New</strong></span> on the top menu.  Enter the first and last name for the chart.  Enter the measurements according to the measuring instructions in the <span class=""txt-med txt-dkgray""><strong>Measuring and Fit Guide</strong></span>.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the Body Type - <span class=""txt-med txt-dkgray""><strong>Women, Men, or Children</strong></span>.", sBodyText)
                ' The rule that zero is not accepted is only stated in this help text. Nothing in
                ' this routine checks measurement values.
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-med txt-dkgray""><strong>Save</strong></span> button to add the measurement chart to the database.  You must enter a complete and valid set of measurements.  You cannot enter zero for any of the measurements.  See also Calc Measures.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To open an existing chart, select the name from the list box on the left and press the <span class=""txt-med txt-dkgray""><strong>Open</strong></span> button OR double click on the name in the list box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To delete an existing chart, select the name from the list box and press the <span class=""txt-med txt-dkgray""><strong>Delete</strong></span> button.  This command CANNOT be undone.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To print an existing measurement chart, select the name from the list box and press <span class=""txt-med txt-dkgray""><strong>Print</strong></span> on the toolbar.  The selected chart will open in the Print Preview window.  Make any desired print settings and press the Print button.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The file name is lower case here, while the "Delete Chart" branch uses
                ' "MeasToolbar.png". Both are joined to the same folder path.
                sImageName = sImagePath & "meastoolbar.png"
                sCaption = "Measurement Chart Screen Toolbar"
                PlaceHelpImageBelow(sImageName, sCaption)
            ' The text refers to the Help Center screen's Videos tab. This code only shows the
            ' text and an image of it and does not open any video.
            Case "Measuring Videos"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To access movies illustrating each measurement and how it is taken, choose the Videos tab on the Help Center screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The video for the currently selected measurement will begin to play.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' A caption is set here, unlike some earlier branches in this routine. It replaces
                ' the empty value from the start.
                sImageName = sImagePath & "helpvideostab.png"
                sCaption = "Measurement Videos"
                PlaceHelpImageBelow(sImageName, sCaption)
#End Region

            ' This fallback matches the one in GetYCHelpItem, except that the default image name
            ' is resolved under the MeasHelp folder instead.
            Case Else
                InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)
                sImageName = sImagePath & "FinallyItFits.png"
                ' The Call keyword is optional in Visual Basic. This line behaves the same as the
                ' PlaceHelpImageBelow calls without it.
                Call PlaceHelpImageBelow(sImageName, sCaption)

        End Select

    End Sub

#End Region

End Module
