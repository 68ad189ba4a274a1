Imports System.IO
Imports System.Security.Permissions
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Partial Module modHelp

#Region "INDEX HELP"

	''' <summary>
	''' Builds one help page. It appends a heading and the topic's rows to sBodyText, which is
	''' passed ByRef and grows with every call below. It also places the topic's screenshots through
	''' PlaceHelpImageBelow, which is never given sBodyText. sHelpItem is compared as a whole string
	''' against the Case labels, and a name that matches none of them, an empty one included, falls
	''' to Case Else.
	''' </summary>
	Friend Sub GetIndexHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)

		' sPicPath is reassigned before every placement. No path carries over from one picture to
		' the next.
		Dim sPicPath As String
		' sImagePath holds the folder prefix for every picture path in this Sub. It is local, so
		' when Save Measurements switches it to MeasHelp, the switch ends with that call, and the
		' next call starts again from the IndexHelp folder.
		Dim sImagePath As String
		' The path ends in a backslash so that each case can append a bare file name. gsSystemPath
		' is expected without a trailing backslash. For example, with gsSystemPath =
		' "C:\zalvaNia", the first picture of Adding New Patterns resolves to
		' "C:\zalvaNia\Help\Images\IndexHelp\AddPatterns.png".
		sImagePath = gsSystemPath & "\Help\Images\IndexHelp\"

		'clear caption
		sCaption = ""

		'h1
		InsertHelpH1(sHelpItem, sBodyText)

		' One Case can list several index names that share a single page. The first Case whose
		' labels match is the one that runs, so each name must appear in only one label list; a
		' second copy further down would never be reached.
		Select Case sHelpItem
			' Adding New Patterns uses the common layout: an intro row, a list of steps, two NOTE
			' rows and one screenshot. The match is on the exact string, so a name with extra or
			' missing spaces does not reach this case.
			Case "Adding New Patterns"
				' InsertHelpRow appends one row to sBodyText after the heading that InsertHelpH1
				' already wrote, so rows appear in the order of the calls. The trailing colon
				' leads into the list that is opened next.
				InsertHelpRow("To add newly purchased patterns to your Style Catalog, proceed as follows:", sBodyText)
				' A list opened with CreateBulletListRowHTML is always closed with
				' EndBulletListRowHTML before the next row, note or picture. Every case keeps this
				' pairing, and a case with two lists closes the first before opening the second.
				CreateBulletListRowHTML(sColSpan, sBodyText)
				' Each bullet passes GetArrowColor as its first argument, and it is read again at
				' every call. The arrow colour therefore comes from its value when the line runs,
				' not from anything set in this Sub. The text is passed exactly as written.
				AppendBulletItemHTMLArrow(GetArrowColor, "Launch zalvaNia from the desktop icon.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose Add Patterns from the right side of the Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Make sure you are connected to the internet and click on the button to Update Purchased Patterns.", sBodyText)
				' This is the fourth and last step. The list is closed right after it, so the two
				' NOTE rows below are appended outside the list.
				AppendBulletItemHTMLArrow(GetArrowColor, "All patterns associated with the product key that was used to activate the zalvaNia viewer will be displayed in the list box.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' The row text is HTML. Inside a VB string literal a doubled quote produces one
				' quote, so the span reaches the page as class="txt-dkred".
				InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:</strong></span> You must have the latest version of the zalvaNia viewer for all purchased patterns to be visible in the Style Catalog.", sBodyText)
				' Both NOTE rows go through InsertHelpRow with inline markup rather than through
				' InsertHelpNoteHTML. Their label and colour therefore come only from the span and
				' strong tags in the text.
				InsertHelpRow("<span class=""txt-dkred""><strong>NOTE:</strong></span> You can also set to check for new patterns each time zalvaNia launches on the Settings tab but this will cause the program to load more slowly.", sBodyText)

				'Picture
				sPicPath = sImagePath & "AddPatterns.png"
				' This case never sets sCaption, so the picture gets the empty caption from the
				' clear at the top of the Sub.
				PlaceHelpImageBelow(sPicPath, sCaption)

			' These three labels share one body, but InsertHelpH1 has already written sHelpItem as
			' the heading. Each name therefore gets its own heading over the same text. For
			' example, "Knit Fabrics" produces the heading Knit Fabrics, followed by the note and
			' picture below.
			Case "Adjusting for Knits", "Knit Fabrics", "Designing for Knits"
				' This topic has no row or list; its only text is a note, so the page is heading,
				' note, picture. The double spaces inside the text and the trailing space are
				' passed on unchanged.
				InsertHelpNoteHTML("Patterns created in zalvaNia can be scaled for knits using the Stretch Type setting.  See Stretch Type in the Settings Help. ", sBodyText)

				' AdjustKnits.png is read from the IndexHelp folder. It is placed with the empty
				' caption because this case never assigns sCaption.
				sPicPath = sImagePath & "AdjustKnits.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Articles produces the heading, one row and one uncaptioned picture.
			Case "Articles"

				InsertHelpRow("The Articles tab found on the Help Center screen displays informative articles written by our technical support staff to enhance your experience using zalvaNia.  New articles will be included as they are written via our free quarterly updates.", sBodyText)

				'Picture
				sPicPath = sImagePath & "HelpArticlesTab.png"
				' No caption is set in this case either, so the empty value from the top of the
				' Sub is passed.
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Backing up and restoring share one page. The five steps in a single list cover both
			' opening the backup folder and copying the folders back into place.
			Case "Back Up Files", "Restore Files"
				InsertHelpRow("The program automatically backs up the databases and folders that house your measurement charts, settings, and pattern files each time you exit the program.", sBodyText)

				CreateBulletListRowHTML(sColSpan, sBodyText)
				' The span sits inside the bullet text itself, so FOLDER and HOME are styled
				' within the bullet line by the txt-dkbluebold class. No separate helper is
				' involved.
				AppendBulletItemHTMLArrow(GetArrowColor, "To access the back up folder, click the <span class=""txt-dkbluebold"">FOLDER</span> button on the <span class=""txt-dkbluebold"">HOME</span> screen top panel.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">DOCUMENTS\BrivomexSoftware\zalvaNia</span> folder will open BEHIND the program folders window.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To restore the back up files, open Windows File Manager or Computer and browse to the <span class=""txt-dkbluebold"">DOCUMENTS\BrivomexSoftware\PatternMaster</span> folder.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the zalvaNia program folder.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Copy and paste the Databases, Summaries, and Patterns folders into the zalvaNia folder making certain to replace the existing folders and files.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				'Picture
				sPicPath = sImagePath & "HomeScreenFolder.png"
				' From here on, each picture sets its own caption before it is placed. sCaption
				' keeps a value until it is reassigned, so a picture added after this one without
				' its own assignment would repeat the previous caption.
				sCaption = "Folder on Home Screen"
				' HomeScreenFolder.png with this same caption is also placed by the Folders topic,
				' so replacing or renaming that file changes both pages.
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "foldersbackup.png"
				sCaption = "Back Up Files Location"
				' The five pictures follow the order of the steps above: the Home screen button,
				' the backup location, copy, paste, then replace.
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "restore1.png"
				sCaption = "Copy Files from Back Up Location"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "restore2.png"
				sCaption = "Paste Files to Program Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "restore3.png"
				sCaption = "Replace Existing Files"
				' restore3.png ends this topic. Because sCaption is not local to this Sub, it
				' still holds "Replace Existing Files" after the Sub returns, until the clear at
				' the top of the next call resets it.
				PlaceHelpImageBelow(sPicPath, sCaption)

			' "Style Catalog  " with two trailing spaces is a separate label from "Style Catalog".
			' It only matches a name passed with exactly that padding, and removing it would send
			' such a name to Case Else.
			Case "Catalog", "Style Catalog", "Style Catalog  "

				' The catalog page is built as an intro row, a six-step list, a row introducing
				' the navigation pane, a four-step list and seven captioned pictures.
				InsertHelpRow("The Style Catalog provides access to all purchased zalvaNia and corresponding fit garments.  To access the Style Catalog, choose Women, Men, Children, or Accessories from the Home screen.", sBodyText)

				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "If the program goes to the Measurement Chart screen, choose a measurement chart for the body type (women, men, or children) selected and press Done.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Style Catalog displays images of each purchased pattern in the style gallery as well as any free patterns that ship with the program.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Recommended fit garments for women and men will appear in the Style Catalog as well.  There are no recommended fit garments for children.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The menu bar at the top of the Style Catalog screen provides access to all functions.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To return to the Home screen, press the Home button.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To display the Measurement Chart screen, press the Charts button.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				' This row sits between the two lists and acts as the lead-in for the second one.
				' It is appended only after the first list has been closed.
				InsertHelpRow("The navigation pane along the left side of the Style Catalog screen shows the list of garment groups and available patterns in each group.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Only garment groups with available patterns will be shown in the navigation pane.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To expand all of the garment groups and display all available patterns, check the Expand All Garment Groups check box.  To collapse the navigation pane, uncheck the Expand All Garment Groups check box.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the up/down arrows next to each garment group to display/hide the styles in that group.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To design and print a style, click on the style name in the garment group or the image in the gallery and the Design Style screen will appear.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				'Picture
				sPicPath = sImagePath & "CatalogWomen.png"
				sCaption = "Women's Style Catalog"
				' Four catalog screenshots come first, one for each Home screen choice named in
				' the intro row. They are followed by the fit garments and then the two navigation
				' pane states.
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "CatalogMen.png"
				sCaption = "Men's Style Catalog"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "CatalogChildren.png"
				sCaption = "Children's Style Catalog"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "CatalogAccessories.png"
				sCaption = "Accessories Style Catalog"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "CatalogFitGarments.png"
				sCaption = "Fit Garments"
				' CatalogFitGarments.png is also placed by the Fit Garments topic, where it is
				' captioned as the fit garments on the catalog screen.
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "CatalogNavBarExpanded.png"
				sCaption = "Navigation Bar Expanded"
				' The expanded and collapsed views are placed in that order, matching the check
				' box behaviour described in the second list.
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "CatalogNavBarCollapsed.png"
				sCaption = "Navigation Bar Collapsed"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Collars Tab and Pockets Tab both place CollarSleevePocketTab.png without a caption.
			' Designing a Style places the same file again, with a caption of its own.
			Case "Collars Tab"
				InsertHelpRow("The Collars/Sleeves tab contains all of the collar and sleeves and settings.", sBodyText)

				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Available collars will be dependent upon the necklines chosen on the Styles tab.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "As you select collars, the appropriate settings will also become enabled.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied to the selected the collar will be disabled.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				'Picture
				sPicPath = sImagePath & "CollarSleevePocketTab.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Four index names open this page. Both pictures below go uncaptioned because this
			' case never assigns sCaption.
			Case "Compare Patterns", "Full Screen", "Show Full Screen", "Measure Patterns"

				' All four names lead to this one row, a six-bullet list and two pictures; only
				' the heading differs between them.
				InsertHelpRow("Show Full Screen in the Style Editor provides the means to compare and measure patterns, if desired.  Show Full Screen can accessed from the View menu or top toolbar.", sBodyText)

				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Show Full Screen displays all of the patterns currently selected for the style.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "On this screen, you can draw lines and arcs, use the Align, Intersect, Flip, and Move Point tools to measure and compare pattern shapes.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To measure the lengths of the lines and arcs, CLICK down with the LEFT mouse button on the desired line or arc to select it.  The length of the selected object will appear at the top of the screen just under the Full Screen toolbar. ", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To get the total length of multiple objects, hold the SHIFT key down while clicking on each of the objects to select them.  The lengths will be added together and the total will appear at the top of the screen just under the Full Screen toolbar.  You can also press the Select Multiple Objects button on the left side toolbar, click on each object to select it and then unpress the Select Multiple Objects button.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To flip patterns, select the desired pattern.  It will turn red once it has been selected.  Press either the Flip Vertical or Flip Horizontal button.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Align tool can be used to rotate a piece to meet another piece.  It can be used to create collars and facings and to check the shape of  curves and other pattern parts that must match.", sBodyText)

				EndBulletListRowHTML(sBodyText)

				'Picture
				sPicPath = sImagePath & "FullScreen1.png"
				' FullScreen1.png and FullScreen2.png are placed one after the other, both with
				' the same empty caption.
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "FullScreen2.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Decimal Chart places its chart picture first and ViewMenu.png second. The same
			' ViewMenu.png is also placed by Ease Chart and View Menu, each time with a different
			' caption or none.
			Case "Decimal Chart"

				InsertHelpRow("The zalvaNia programs require input in decimals.  Fractions cannot be entered.  The Decimal Chart shows the conversion chart of fractions to decimals.  Access the Decimal Chart under the View menu on the garment design screens.", sBodyText)

				'Picture
				sPicPath = sImagePath & "DecimalChart.png"
				sCaption = "Decimal Chart"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "ViewMenu.png"
				sCaption = "View Menu"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Four names share one page: the row, a five-step list, four notes and an uncaptioned
			' picture.
			Case "Deactivating Program", "Moving to New Computer", "Product Deactivation", "Deactivation"
				InsertHelpRow("Product deactivation is required should you wish to move your program to a new computer or return for a refund within the guarantee time period.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To deactivate your program, launch the program and Choose Settings on the Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Click on the De-Activation tab.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Lock button on the Product Activation screen and record the deactivation code that will be displayed.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "If you are moving the program to a new computer, make note of your Product Key, install the program on your new computer and use the Product Key to activate it.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The deactivation code will be saved in the file called unistall.txt in the root folder for your zalvaNia program. ", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' These notes are appended through InsertHelpNoteHTML, so any label or styling
				' comes from that helper, not from text written here. The leading spaces are part
				' of the argument and are passed on with it.
				InsertHelpNoteHTML("  If your computer is connected to the internet, the program will attempt to automatically email the deactivation code our technical support staff.  If you receive an error message, you will need to send this deactivation code manually to support@brivomex.example.", sBodyText)
				InsertHelpNoteHTML("  If you use a web-based email such as GMAIL or Yahoo you will need to send this deactivation code manually to support@brivomex.example.", sBodyText)
				InsertHelpNoteHTML("  Once you have locked your program, it cannot be unlocked on the same computer without reinstalling.", sBodyText)
				InsertHelpNoteHTML(" We typically respond to email within 24 hours.  If you do not hear from us after 48 hours, its likely that we did not receive your email.  Either resend the email or contact us via telephone during our telephone support hours.  See BrivoMex Customer Care under the Help menu for telephone support hours.", sBodyText)
				' The four notes above follow the step list, so on the page they appear after the
				' deactivation steps and before the screenshot.
				sPicPath = sImagePath & "DeactivationScreen.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Program settings are built as a row, a four-item list naming each setting, a note on
			' units and one uncaptioned screenshot.
			Case "Default Program Settings", "System Settings", "Program Settings"

				InsertHelpRow("The following settings can be made for the zalvaNia program on the System Settings screen.  Please note that these settings can be changed at any time.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				' Each bullet names a setting as "label - description". The dash is plain text,
				' not markup, so it appears as typed.
				AppendBulletItemHTMLArrow(GetArrowColor, "Display Units - sets the default unit of measure for the program.  Units can be set to either inches or centimeters.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Patterns Auto Update - if you have an internet connection, you can set the program to check for new patterns each time it is opened.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Text Settings - select the desired font and font size for the text that will print on your patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Print Settings - determines the settings used for printing patterns  See the section on Printing for further details of on each setting.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' This note is repeated word for word in the Display Units case. The two are
				' separate literals, so editing one leaves the other unchanged.
				InsertHelpNoteHTML("  This program uses inches internally to calculate and draft patterns.  Use of centimeters is for display purposes only.  There will be some rounding and measuring differences when using centimeters.  These differences will not affect the fit of the patterns.", sBodyText)

				'Picture
				sPicPath = sImagePath & "SystemSettings.png"
				' No caption is assigned in this case, so the screenshot is placed with the empty
				' caption from the top of the Sub.
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Three names share this page: two rows, four notes, an eight-step list, then four
			' captioned pictures.
			Case "Defaults", "Default Style Settings", "Default Settings"
				InsertHelpRow("After you have completed your fitting garments and are satisfied with the fit, the program provides the ability for you to choose your own default settings for many of the settings used fitting such as armhole depth, ease, neckline depth, etc.", sBodyText)
				InsertHelpRow("Once saved, these Defaults will be recalled and used to make the initial settings for each of the garment types.  Defaults must be saved for each measurement chart while it is loaded and for each garment type.", sBodyText)
				' Rows, notes and lists appear on the page in the order they are called. In this
				' topic all four notes come before the step list, so they are shown above the
				' steps.
				InsertHelpNoteHTML("We highly recommend that you review the Design and Fit Settings Guide to better understand how each setting affects drafting the patterns.  The Defaults Summaries can be viewed on each garment style screen by clicking on the corresponding tab.", sBodyText)
				InsertHelpNoteHTML("The program requires initial settings to draft patterns.  When you launch the program for the first time, the patterns will be drafted to factory settings.  Factory settings ARE NOT our recommendations for your personal settings.  They are simply a place for the program to start.  Your fitting garments and personal preferences will determine your default fit settings.", sBodyText)
				' The doubled quotes inside this note become quote marks around the check box
				' label in the output text.
				InsertHelpNoteHTML(" If you make desired settings on any garment style screen and want to save these settings as defaults for future garments, choose Defaults on the garment screen top toolbar.  If ""Always set current settings as defaults on Defaults screen"" is checked on the System Settings screen, the program will fill in the default settings on the Defaults screen with the settings from the current style screen as a shortcut.", sBodyText)
				InsertHelpNoteHTML(" The Defaults screen can only be accessed from the Classic Interface.", sBodyText)

				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To set Defaults for a measurement chart, first load the measurement chart on the Measurements screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose Women, Men, or Children on the Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select your style from the Style Catalog.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose Defaults on the garment design screen toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Default Settings screen will appear with the settings set for the garment type.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Make any desired changes to the available default settings.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the <strong>Save</strong> button to save the default settings as indicated.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The default settings will be recalled the next time the program is launched, the measurement chart is loaded, and the garment type is chosen.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' The first picture shows where Defaults sits on the toolbar. The next three show
				' the Defaults screen for three garment types, in the order tops, pants, skirts.
				sPicPath = sImagePath & "DefaultsToolbar.png"
				sCaption = "Defaults on the Toolbar"
				PlaceHelpImageBelow(sPicPath, sCaption)

				sPicPath = sImagePath & "Defaults1.png"
				sCaption = "Tops/Shirts/Dresses Defaults"
				PlaceHelpImageBelow(sPicPath, sCaption)

				sPicPath = sImagePath & "Defaults2.png"
				sCaption = "Pants Defaults"
				PlaceHelpImageBelow(sPicPath, sCaption)

				sPicPath = sImagePath & "Defaults3.png"
				sCaption = "Skirts Defaults"
				PlaceHelpImageBelow(sPicPath, sCaption)


			' "Defaults Tab" is a label apart from Defaults, Default Style Settings and Default
			' Settings. Only this exact name reaches this short page of one row and an uncaptioned
			' picture.
			Case "Defaults Tab"
				InsertHelpRow("To view the current design and fit settings, click on the Defaults tab on any of the garment screens.", sBodyText)

				'Picture
				sPicPath = sImagePath & "DefaultsTab.png"
				' DefaultsTab.png is placed here without a caption, and in Designing a Style with
				' the caption Default Settings.
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Six labels share this page. Plain "Settings" and "Settings Help" are not among them;
			' because matching is by the whole string, those names reach their own cases further
			' down.
			Case "Design Settings", "Style Settings Tab", "Settings Tab", "Design and Fit Settings", "Fit and Design Settings", "Style Settings"
				InsertHelpRow("Design settings are those settings that allow you to customize the style options you have chosen.  Design settings are typically found on the Settings tab on the selected style screen.  Design settings can also be found on the Collars/Sleeves tabs.", sBodyText)
				' This note repeats the factory settings note from the Defaults case, but with
				' lower-case "are not". They are separate literals and must be edited separately.
				InsertHelpNoteHTML("The program requires initial settings to draft patterns.  When you launch the program for the first time, the patterns will be drafted to factory settings.  Factory settings are not our recommendations for your personal settings.  They are simply a place for the program to start.  Your fitting garments and personal preferences will help you determine design settings.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Available settings will be dependent upon the style options chosen on the Styles tab.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied to the selected the style options will be disabled.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				'Picture
				sPicPath = sImagePath & "SettingsTab1.png"
				' SettingsTab1.png is also placed by the Settings case, where it is captioned Fit
				' and Design Settings.
				sCaption = "Design and Fit Settings Tab"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "SettingsTab2.png"
				sCaption = "Collar/Sleeves Settings Tab"
				PlaceHelpImageBelow(sPicPath, sCaption)

				' The last two pictures cover the pants and skirt settings. They follow the
				' general tab and the collar/sleeve tab shown above.
				sPicPath = sImagePath & "SettingsTab3.png"
				sCaption = "Pants Settings"
				PlaceHelpImageBelow(sPicPath, sCaption)

				sPicPath = sImagePath & "SettingsTab4.png"
				sCaption = "Skirt Settings"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Design Style Menu is a single fourteen-item list, one bullet per menu entry,
			' followed by two captioned pictures.
			Case "Design Style Menu"
				InsertHelpRow("The Design Style menu provides access to all of the Design Style functions.", sBodyText)

				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Home</strong> takes you to the zalvaNia Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Catalog</strong> takes you back to the Style Catalog screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Charts</strong> takes you to the Measurement Chart screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Defaults</strong> displays the Design and Fit Defaults screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Guide Sheet</strong> displays a preview of the sewing instructions for the style.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>View/Full Screen</strong> displays all of the patterns currently selected for the style on one screen.", sBodyText)
				' Each menu entry is a bullet whose bold label is inline HTML. Entries appear in
				' the order written here.
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>View/Ease Chart</strong> shows the ease chart.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>View/Decimal Chart</strong> displays the Decimal Chart screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>View/Zoom All</strong> zooms the patterns to the largest magnification.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>View/Zoom Window</strong> changes the zoom so that a user defined area fills the screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Print</strong> takes you to the Print/Save screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Save</strong> takes you to the Print/Save screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Help</strong> display the Program Help, Decimal Chart, Ease Chart, and Guide Sheet help options.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Calc</strong> displays a standard calculator.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				'Picture
				sPicPath = sImagePath & "DesignScreenToolbar.png"
				' The first picture shows the toolbar and the second the View menu. This matches
				' the order of the plain entries and the View/ entries in the list.
				sCaption = "Design Styles Screen Menu"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'Picture
				sPicPath = sImagePath & "ViewMenu2.png"
				sCaption = "Design Styles View Menu"
				PlaceHelpImageBelow(sPicPath, sCaption)


			' The last label, "Design Style  ", carries two trailing spaces and matches only a
			' name passed with that padding. Without it, such a name would fall to Case Else.
			Case "Designing a Style", "Design Styles", "Designing Styles", "Design Style", "Style Options", "Design Style  "
				' Six labels, one of them padded, share this page: two rows, a five-step list and
				' seven captioned pictures.
				InsertHelpRow("After you have taken your measurements and sewn and your fit garments, choose Women, Men, or Children from the zalvaNia Home screen to go to the Style Catalog.  Styles that you have purchased will be appear in the style catalog.  Select the desired style to go the garment design screen.", sBodyText)
				InsertHelpRow("Once on the selected garment style screen, you will see the patterns drafted on the left on the Patterns tab.  The Style Summary and Defaults Summary will also be available on tabs on the left side of the screen.  The style options and settings will be displayed on tabs on the right side of the screen.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired style options by clicking on the corresponding option button.  The patterns will appear and update automatically as you click.  Style sketches will appear below the patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Style components such as sleeves, collars, and pockets are available by clicking the desired tab on the garment design screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Patterns can be further manipulated by changing the design settings such as armhole depth, neckline depth, neckline width, button size, flare, and length.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To change the design and fit settings, click the Settings tab on any garment design screen.  The settings available for the style options chosen will be enabled.", sBodyText)
				' This bullet carries its own worked example in the text. It is plain text with no
				' markup.
				AppendBulletItemHTMLArrow(GetArrowColor, "Some options will not be available depending upon the style options selected.  For example, if the raglan bodice is chosen, the only sleeve available will be the raglan sleeve since it is not possible to sew other sleeve types into a raglan bodice.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' The pictures are placed in the same order as the screens described in the rows
				' above. Each one sets its caption right before it is placed.
				sPicPath = sImagePath & "CatalogWomen.png"
				' CatalogWomen.png is reused from the Catalog topic but is captioned only "Style
				' Catalog" here, because the caption is set for each placement.
				sCaption = "Style Catalog"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "Design1.png"
				sCaption = "Garment Design Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "Design2.png"
				sCaption = "Style Sketches"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "SummaryTab.png"
				sCaption = "Style Summary"
				PlaceHelpImageBelow(sPicPath, sCaption)
				' Five of the seven pictures here are also placed by other topics: CatalogWomen,
				' Design2, SummaryTab, DefaultsTab and CollarSleevePocketTab. Renaming any of
				' these files affects those pages as well.
				sPicPath = sImagePath & "DefaultsTab.png"
				sCaption = "Default Settings"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "Design3.png"
				sCaption = "Style Option Buttons"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "CollarSleevePocketTab.png"
				sCaption = "Collar/Sleeve and Pockets Tabs"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Display Units and Units share one row and one note. The row text matches the first
			' bullet of the Program Settings list.
			Case "Display Units", "Units"
				InsertHelpRow("Display Units - sets the default unit of measure for the program.  Units can be set to either inches or centimeters.", sBodyText)
				InsertHelpNoteHTML("  This program uses inches internally to calculate and draft patterns.  Use of centimeters is for display purposes only.  There will be some rounding and measuring differences when using centimeters.  These differences will not affect the fit of the patterns.", sBodyText)
				sPicPath = sImagePath & "DisplayUnits.png"
				' DisplayUnits.png goes out with the empty caption, since neither label's case
				' assigns one.
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Ease Chart is one row and two pictures: the View menu first, then the chart. This is
			' the reverse of the order used in Decimal Chart.
			Case "Ease Chart"
				InsertHelpRow("The Ease Chart displays the recommended ease settings for the various garment types.  See the Measuring and Fit Guide for further details on ease.  Access the Ease Chart under the View menu on the garment design screens.", sBodyText)
				sPicPath = sImagePath & "ViewMenu.png"
				' Assigning "" here has the same effect as the clear at the top. Both Ease Chart
				' pictures are shown without a caption.
				sCaption = ""
				PlaceHelpImageBelow(sPicPath, sCaption)

				sPicPath = sImagePath & "EaseChart.png"
				sCaption = ""
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Error Messages and Support Ticket share a page of two rows, a four-step list, a
			' lead-in row, a five-step list, three notes and four pictures. The first list is
			' closed before the lead-in row is appended, and the second list is opened after it.
			Case "Error Messages", "Support Ticket"
				InsertHelpRow("While we know error messages can be very frustrating, they are helpful to us in solving technical issues with out software.  If you receive an error similar to the one pictured below, follow these steps to help us solve the problem for you.", sBodyText)
				InsertHelpRow("To obtain technical support for program issues or error messages, you can create and email a support ticket directly from the program.  By creating a support ticket, you can send us necessary information including error messages, measurements, and style summaries that will help us to help you quickly.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "First, if your computer is connected to the internet, choose Support Ticket on the Help Center toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Make sure your name, telephone, and email address are correct.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Enter a detailed description of the support issue.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The program will automatically attach a file called error.txt to an email message and send it directly to us.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				InsertHelpRow("If you receive an error message when trying to send the email, follow the steps below.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To find the error.txt file, choose Folder on the Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Scroll down until you see a file called error or error.txt.  You may not see the .txt if you have file extensions hidden.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Create an email in your email program.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Either attach the error.txt file or open the file and copy and paste the contents into the body of the email.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Send the email to support@brivomex.example", sBodyText)
				EndBulletListRowHTML(sBodyText)
				InsertHelpNoteHTML("If you use a web-based email such as GMAIL or Yahoo you will need to send the email manually to support@brivomex.example.  See the Sending Support Email on the Articles tab on the Home screen for assistance.", sBodyText)
				InsertHelpNoteHTML("For measuring and fit support, you will need to send us your measurement chart and/or style summary.  See Send Chart and Send Summary for details.", sBodyText)
				InsertHelpNoteHTML("We typically respond to email within 24 hours.  If you do not hear from us after 48 hours, its likely that we did not receive your email.  Either resend the email or contact us via telephone during our telephone support hours.  See BrivoMex Customer Care under the Help menu for telephone support hours.", sBodyText)
				' The pictures come after all the text: first the error dialog and the error file,
				' then the two support ticket screens.
				sPicPath = sImagePath & "ErrorMsg.png"
				sCaption = "Error Messages"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "ErrorFile.png"
				sCaption = "Errors text file"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "SupportTicket1.png"
				sCaption = "Support Ticket on Help Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "SupportTicket2.png"
				sCaption = "Support Ticket"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Three labels share this page: a row, a four-item list with bold type names, a row on
			' folders, a note and two pictures.
			Case "File Types", "Summary Formats", "File Formats"
				InsertHelpRow("File types are those file formats that a software program uses to open, save, or print files.  zalvaNia programs support the following file types:", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>LAS</strong> - the proprietary zalvaNia file format that all patterns and style sketches are saved to.  LAS files can only be opened in the zalvaNia Yardage Calculator. ", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>DOCX</strong> - the file format for Style Summaries that can be open and edited in Microsoft Word and other word processors that support .DOCX files.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>PDF</strong> - the file format that can be opened by Adobe Reader and similar programs.  zalvaNia saves Style Summaries to the PDF format.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>LYT</strong> - the proprietary file format for zalvaNia layouts saved in the Yardage Calculator.  ", sBodyText)
				EndBulletListRowHTML(sBodyText)
				InsertHelpRow("LAS files are saved in the Patterns folder when a style is saved.  DOCX and PDF summary files are saved in the Summaries folder.  Layout files are saved in the Layouts folder.  PDF patterns files are saved where ever you choose to save them.", sBodyText)
				InsertHelpNoteHTML("  zalvaNia programs CANNOT export to the AutoCAD DXF file format.", sBodyText)
				' FolderPatterns.png and FolderSummaries.png carry format captions here. The
				' Folders and Save Patterns topics place the same files with folder captions.
				sPicPath = sImagePath & "FolderPatterns.png"
				sCaption = "Pattern File Format"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderSummaries.png"
				sCaption = "Summary File Format"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Fit Garments has four rows and a note but no list, followed by four captioned
			' pictures.
			Case "Fit Garments"
				InsertHelpRow("The most effective method for achieving accurate fit with zalvaNia is to sew fitting garments and try them on.  The fitting garment process is crucial to determining if your measurements are correct.  Without sewing the fitting garments, we will not be able to help you fit styled patterns.", sBodyText)
				InsertHelpRow("To draft the fit garments after taking and saving your measurements, choose Women, Men, or Children on the Home screen.  Select the appropriate fit garment on the Style Catalog screen.", sBodyText)
				InsertHelpRow("Your fit garments can also provide valuable information for settings such as dart length, sleeve cap height, underarm sleeve length, skirt length, inseam length, and knee depth.  Be certain to save your fit garment patterns and measure them as a guide for making style and design settings.", sBodyText)
				InsertHelpRow("Before drafting the fit garments, review the Measuring and Fit Guide for details on how to take your measurements and construct the fit garments.  Also, watch the measuring videos on the Videos tab on the Help screen Videos tab.", sBodyText)
				InsertHelpNoteHTML(" Fit garments will vary among the zalvaNia styles.", sBodyText)
				sPicPath = sImagePath & "CatalogFitGarments.png"
				sCaption = "Fit Garments on Style Catalog Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FitGarments1.png"
				sCaption = "Tops/Dresses/Sheaths Design Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FitGarments2.png"
				sCaption = "Pants Design Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)
				'Picture
				sPicPath = sImagePath & "HelpVideosTab.png"
				sCaption = "Measurement Videos"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' The second label contains a slash. The slash is part of the string, so this label
			' matches only a name written exactly that way.
			Case "Fit Help", "Measurements/Fit Help"

				InsertHelpRow("To obtain measuring and fit support, choose Measurement and Fit Support on the Help Center screen and follow the instructions.  Review the Measuring and Fit Guide on the Help Center screen.  See also Send Chart and Send Summary.", sBodyText)
				sPicPath = sImagePath & "MeasFitHelp1.png"
				sCaption = "Measuring and Fit Help on the Help Center Home screen"
				PlaceHelpImageBelow(sPicPath, sCaption)

				' HelpCenterGuide.png is placed by three topics: here, Program Guides and Settings
				' Help. Each gives it its own caption or none.
				sPicPath = sImagePath & "HelpCenterGuide.png"
				sCaption = "Measuring Guide"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Folders, Open Program Folder and Files share a row, a six-item list, two notes and
			' eight captioned pictures.
			Case "Folders", "Open Program Folder", "Files"
				InsertHelpRow("The zalvaNia programs use several folders for storing data and files saved in the programs.  You can view these folders and access saved files by choosing Open Program Folder on the Home screen.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Your database files that house all of the data saved in the program such as settings and styles are stored in the Databases folder.  For example, the database for zalvaNia is eCharts.sdf.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Your patterns will be saved in the zalvaNia\Patterns folder as an LAS file type.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The LAS file type is a proprietary file type and can only be used in zalvaNia programs. ", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Your Style Summary including images will be saved in the Summaries folder in the DOCX and PDF file formats.  Images associated with the Summary will be saved in the Summaries\Images folder.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Measurements charts will be saved to the Charts folder.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Layouts saved in the Yardage Calculator will be saved in the Layouts folder in the zalvaNia .LYT format.  These files can only be reopened in Yardage Calculator.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				InsertHelpNoteHTML(" We HIGHLY recommend that you save all files associated with zalvaNia in these folders.  The back up utility will back up the Databases, Patterns, and Summaries folders.  If you choose to save files elsewhere, you will need to back them up manually to avoid loss of data.", sBodyText)
				InsertHelpNoteHTML(" See also File Types.", sBodyText)
				' The eight pictures go from the Home screen button into the program folder. They
				' then show each subfolder in the order Charts, Databases, Patterns, Summaries,
				' Summaries\Images, Layouts.
				sPicPath = sImagePath & "HomeScreenFolder.png"
				sCaption = "Folder on Home Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderProgram.png"
				sCaption = "zalvaNia Program Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderCharts.png"
				sCaption = "Measurement Charts Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderDatabases.png"
				sCaption = "Databases Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderPatterns.png"
				sCaption = "Patterns Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderSummaries.png"
				sCaption = "Summaries Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderSummariesImages.png"
				sCaption = "Summaries Images Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderLayouts.png"
				sCaption = "Layouts Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Guide Sheets produces one row and an uncaptioned picture.
			Case "Guide Sheets"

				InsertHelpRow("As you select your style options, the program will generate a guide sheet specific to your style.  The Guide Sheet will include the number of patterns to cut, notions for your style, and specific step-by-step instructions on how to sew your garment together.  You can preview the Guide Sheet by choosing Preview Guide Sheet from the View drop down menu or the top toolbar.  We HIGHLY recommend that you review your Guide Sheet prior to printing and saving.", sBodyText)

				'Picture
				sPicPath = sImagePath & "GuideSheet.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Home Screen uses bold rows as subheadings. After three intro rows, each of the four
			' panels gets a bold row followed by its own list, so four list open/close pairs
			' follow one another. One uncaptioned picture ends the page.
			Case "Home Screen"

				InsertHelpRow("To launch zalvaNia, click on the zalvaNia icon on your desktop or on the Windows Start/Programs menu.  The zalvaNia Home screen will appear.", sBodyText)
				InsertHelpRow("The zalvaNia Home screen provides links to all program functions, instruction guides, tutorials, technical support and updates.", sBodyText)
				InsertHelpRow("To access a desired feature or function, simply click on it on the Home screen.", sBodyText)
				' This row is bold text only. It reads as the panel heading because it is appended
				' directly before the list it names.
				InsertHelpRow("<strong>Home Screen Top Panel</strong>", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				' This text holds a curly apostrophe, and the next bullet an en dash. Both are
				' passed into sBodyText unchanged, like any other character.
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Folder</strong> - accesses the folder on your computer’s hard drive where the program files reside.  Here you will find your saved patterns, summaries, and charts.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Help</strong> – launches the on-screen help.  Here you can also access the program help guides in PDF format and a list of design and fit settings in alphabetical order.  To access additional help items, click on the Help menu on the top toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Exit</strong> - closes the program.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				InsertHelpRow("<strong>Home Screen Left Panel</strong>", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Measurements</strong> - launches the measurement data entry screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Browse</strong> -launches the zalvaNia on-line store.  An internet connection is required to browse the store.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				InsertHelpRow("<strong>Home Screen Center Panel</strong>", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Women, Men, Children, Accessories</strong> - launches the Style Catalog and displays your purchased patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Reprint</strong> - launches the Reprint Patterns screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Yardage</strong> - launches the yardage layout tool to create cutting guides and determine yardage requirements.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				InsertHelpRow("<strong>Home Screen Right Panel</strong>", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Settings</strong> - accesses the program’s settings screen, back up utility, updates, and de-activation.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>Add Patterns</strong> - launches the screen that displays currently purchased patterns and the feature to add new purchased patterns.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				'Picture
				sPicPath = sImagePath & "HomeScreen.png"
				' HomeScreen.png is placed after all four panel lists, with the empty caption.
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Measuring Videos places VideosTab.png. This is a different file from the
			' HelpVideosTab.png placed by Videos and Fit Garments.
			Case "Measuring Videos"
				InsertHelpRow("You can access the measuring videos on the Help Center Videos tab.  When you choose Videos on the Measurement screen, the video for the currently selected measurement will play.", sBodyText)
				'Picture
				sPicPath = sImagePath & "VideosTab.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Online Store is one row and two captioned pictures: the store first, then the Home
			' screen entry point.
			Case "Online Store"
				InsertHelpRow("To browse the online store and purchase patterns from within the program, click on Browse on the zalvaNia Home screen.  The online store requires an active internet connection and will not be enabled if an internet connection is not detected when zalvaNia launches.", sBodyText)
				'Picture
				sPicPath = sImagePath & "OnlineStore.png"
				sCaption = "zalvaNia Online Store"
				PlaceHelpImageBelow(sPicPath, sCaption)
				'Picture
				sPicPath = sImagePath & "homescreenshop.png"
				sCaption = "Shop on the Home Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Patterns Tab is a row with trailing spaces, a three-item list and one uncaptioned
			' picture.
			Case "Patterns Tab"
				InsertHelpRow("The Patterns tab is found on all of the Garment Style screens.  ", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Patterns tab displays the drafted patterns as the style options and settings change.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Patterns tab also displays the style sketches for the currently selected style options.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Style Summary and Defaults Summary can also be found on the Patterns tab.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				'Picture
				sPicPath = sImagePath & "PatternsTab.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Pockets Tab has the same shape as Collars Tab and Style Tab: a row, three bullets on
			' availability, enabling and disabling, then one picture.
			Case "Pockets Tab"
				InsertHelpRow("The Pockets tab displays any currently selected pockets.  Pocket options will vary among the zalvaNia programs.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Available pockets will be dependent upon the styles chosen on the Styles tab.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "As you select pockets, the appropriate settings will also become enabled.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied to the selected the pocket will be disabled.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				'Picture
				sPicPath = sImagePath & "CollarSleevePocketTab.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Program Guides has a single row and the shared HelpCenterGuide.png, which is
			' uncaptioned here.
			Case "Program Guides"
				InsertHelpRow("The Measuring Guide can be accessed at the top of this Help screen.", sBodyText)
				'Picture
				sPicPath = sImagePath & "HelpCenterGuide.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Program Help is one row and three captioned pictures: two Help buttons, then the
			' Help Center they open.
			Case "Program Help"
				InsertHelpRow("Program Help can be accessed by clicking on the Help button on most all zalvaNia screens.  The zalvaNia Help Center screen will appear.  All Help items can be accessed from the Help Center.", sBodyText)
				'Picture
				sPicPath = sImagePath & "HelpButton1.png"
				sCaption = "Help Button on Home Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)
				'Picture
				sPicPath = sImagePath & "HelpButton2.png"
				sCaption = "Help Button on Design Styles Toolbar"
				PlaceHelpImageBelow(sPicPath, sCaption)
				'Picture
				sPicPath = sImagePath & "HelpCenterHome.png"
				sCaption = "Help Center Home Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Three labels, including Release Notes, share one row and one uncaptioned picture.
			Case "Program Updates", "Updates", "Release Notes"
				InsertHelpRow("zalvaNia automatically checks for new updates if you have an internet connection.  If it detects a new update, you will be prompted to download and install the update.  If you choose to install the update later, you can access the update by launching the program and choosing Settings/Updates on the Home screen.  Release Notes detail bug fixes, additions and changes made to the program in each update.", sBodyText)
				sPicPath = sImagePath & "Updates.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Reset Defaults is a row, a note, a four-step list and one uncaptioned picture. The
			' note comes before the steps.
			Case "Reset Defaults"
				InsertHelpRow("Reset Defaults deletes saved personal default settings for the selected garment types and returns the program to factory settings.", sBodyText)
				InsertHelpNoteHTML("Factory settings are not our recommendations for your personal settings.  They are simply a place for the program to start.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To reset defaults, select a style from the Style Catalog.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose Defaults on the Design Styles toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Reset button on the Defaults toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The program will be returned to factory settings for the selected garment types.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sPicPath = sImagePath & "ResetDefaults.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Save Measurements is the only case that takes its pictures from a folder other than
			' IndexHelp.
			Case "Save Measurements"
				InsertHelpRow("To save measurements, choose Measurements on the Home screen.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Enter or edit the measurements as desired.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Add any photos or notes.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button to add the measurement chart to the database.  You MUST enter a complete and valid set of measurements.  You CANNOT enter zero for any of the required measurements or leave any required measurement boxes blank.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				'picture
				sImagePath = gsSystemPath & "\Help\Images\MeasHelp\"
				sPicPath = sImagePath & "SaveToolbar.png"
				' SaveToolbar.png is placed with the empty caption.
				PlaceHelpImageBelow(sPicPath, sCaption)
				'picture
				sPicPath = sImagePath & "MeasScreen.png"
				' This picture is also read from the MeasHelp folder set above. It keeps the empty
				' caption because this case never assigns sCaption.
				PlaceHelpImageBelow(sPicPath, sCaption)

			' "Save Style  " with trailing spaces is kept apart from "Save Style" for the same
			' reason. Only a padded name matches it.
			Case "Save Patterns", "Save Style", "Save Summary", "Save Style  "
				' Four labels, one of them padded, share this page: a row, a note, a five-step
				' list and five captioned pictures.
				InsertHelpRow("To save a style including the style record, patterns, and summary first make all of the desired style option selections and design and fit settings on the Design Style screen.", sBodyText)
				' This note is appended before the list opens, so it appears between the intro row
				' and the steps.
				InsertHelpNoteHTML("zalvaNia patterns automatically draft for the left side of the body.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose <strong>Save</strong> on the top toolbar on the Design Styles screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press Save on the Save Style toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will be saved in the Patterns folder.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The style summary and style sketches will be saved in the Summaries folder.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "On the next screen, you can choose to return to print the patterns, summary, and guide sheet, open the patterns in the Yardage Calculator or return to the Home screen.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' sImagePath here is still the IndexHelp folder, because the MeasHelp reassignment
				' only happens inside the Save Measurements case.
				sPicPath = sImagePath & "SaveStyle.png"
				sCaption = "Save Style Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderPatterns.png"
				sCaption = "Patterns Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderSummaries.png"
				sCaption = "Summaries Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "FolderSummariesImages.png"
				sCaption = "Summaries Images Folder"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "SaveNext.png"
				sCaption = "Save Next Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Send Chart puts its three notes before the steps, then places two pictures.
			Case "Send Chart"
				InsertHelpRow("To aid us in providing you with support for measuring and fitting, we may ask you to send us your measurement chart.", sBodyText)
				InsertHelpNoteHTML(" You can also send us the saved style summary which will contain the measurement chart.", sBodyText)
				InsertHelpNoteHTML(" If you use a web-based email such as GMAIL or Yahoo you will need to send the chart manually to support@brivomex.example.", sBodyText)
				InsertHelpNoteHTML(" We typically respond to email within 24 hours.  If you do not hear from us after 48 hours, its likely that we did not receive your email.  Either resend the email or contact us via telephone during our telephone support hours.  See BrivoMex Customer Care under the Help menu for telephone support hours.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To send us your measurement chart, choose Measurements on the Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Open the desired measurement chart.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Be sure to include photos of your fitting garments if you have already made them.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Save the measurement chart.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose Email on the Measurement Chart screen screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The program will automatically attach the previously selected chart.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To send a different measurement chart, choose Attach Chart on the toolbar and select the desired measurement chart.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Enter your name, email address, phone number and any notes and press the Send button.  Your information will go directly to our support staff and we will contact you shortly.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				'picture
				sPicPath = sImagePath & "MeasToolbar.png"
				' MeasToolbar.png is looked up under IndexHelp, not MeasHelp. Every case except
				' Save Measurements sees sImagePath with its starting value.
				sCaption = "Email on Measurements Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'picture
				sPicPath = sImagePath & "SendChart.png"
				sCaption = "Send Chart"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Send Summary is a row, two notes, a five-step list and two pictures.
			Case "Send Summary"
				InsertHelpRow("To aid us in providing you with support for measuring and fitting, we may ask you to send us your measurement chart or style summary.", sBodyText)
				InsertHelpNoteHTML(" If you use a web-based email such as GMAIL or Yahoo you will need to send the chart or summary manually to support@brivomex.example.", sBodyText)
				InsertHelpNoteHTML(" We typically respond to email within 24 hours.  If you do not hear from us after 48 hours, its likely that we did not receive your email.  Either resend the email or contact us via telephone during our telephone support hours.  See BrivoMex Customer Care under the Help menu for telephone support hours.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To send us your style summary, design and save the style.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose Send Summary to BrivoMex on the Save Next screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The program will automatically attached the saved style summary.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To send a different style summary, choose Attach Summary on the toolbar and select the desired style summary.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Enter your name, email address, phone number and any notes and press the Send button.  Your information will go directly to our support staff and we will contact you shortly.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				'picture
				sPicPath = sImagePath & "SaveNext.png"
				' SaveNext.png is shared with Save Patterns. There it is captioned Save Next
				' Screen; here it is captioned Send Summary on Save Next Screen.
				sCaption = "Send Summary on Save Next Screen"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'picture
				sPicPath = sImagePath & "SendSummary.png"
				sCaption = "Send Summary"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Settings Help is a row, a four-item list and two captioned pictures. The row text
			' ends in four spaces, which are passed on as given.
			Case "Settings Help"
				InsertHelpRow("The Settings Guide provides a description of each and every design and fit setting in the zalvaNia programs.    ", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "You can access the Settings Guide in PDF form at the top of this Help screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "You can also access the Settings descriptions by clicking on the Settings tab on this Help screen.  All settings are listed in alphabetical order.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Settings descriptions are also displayed on the Defaults screen when you select a setting.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Available settings will vary by zalvaNia program.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				'picture
				sPicPath = sImagePath & "HelpCenterSettings.png"
				sCaption = "Help Center Style Settings"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'picture
				sPicPath = sImagePath & "HelpCenterGuide.png"
				sCaption = "Help Guides in PDF Format"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Plain "Settings" reaches only this short page: a row naming the two kinds of
			' settings and one picture for each. Both pictures are reused from other topics, with
			' captions set here.
			Case "Settings"
				InsertHelpRow("There are TWO kinds of settings available in the zalvaNia programs.  System (program) settings provide settings for the global functions of the program. Fit and design settings provide customization for your styles.  See the specific Help sections for the desired Settings information.", sBodyText)
				'picture
				sPicPath = sImagePath & "SystemSettings.png"
				sCaption = "System Settings"
				PlaceHelpImageBelow(sPicPath, sCaption)

				'picture
				sPicPath = sImagePath & "SettingsTab1.png"
				sCaption = "Fit and Design Settings"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' "Sewing  " has two trailing spaces, so it matches only a name passed with that
			' padding and not a plain "Sewing".
			Case "Sewing Help", "Sewing  "
				' Sewing Help and the padded Sewing label produce one row and one uncaptioned
				' picture.
				InsertHelpRow("Sewing Help, accessed on the Help Center screen, launches the zalvaNia Sewing Dictionary.  The Sewing Dictionary provides definitions for most common sewing terms and instructions for many sewing tasks.", sBodyText)
				sPicPath = sImagePath & "HelpCenterSewing.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Sketches and Style Sketches share three rows (the third a bold note), a two-item
			' list and the shared Design2.png.
			Case "Sketches", "Style Sketches"
				InsertHelpRow("A front and back sketch of the selected style options will appear in the lower right corner of the garment design screen below the patterns. ", sBodyText)
				InsertHelpRow("A front and back sketch of the selected style options will appear on the right side of the Designer Interface screen. ", sBodyText)
				' This note is written as a bold row with InsertHelpRow, not with
				' InsertHelpNoteHTML, so its look comes only from the strong tag.
				InsertHelpRow("<strong>NOTE: This sketch is a visual aid only.  The sketch is not an exact representation of the finished garment.</strong>", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The purpose of this sketch is to demonstrate how the main components (bodice, skirt or pants, collar, pockets, sleeves, and cuffs) will look together.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Design options such as ease, armhole depth, button size, button width, neckline depth, shoulder pad allowance, pocket size, collar width cuff width, etc. will have no affect on the style depicted.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				'picture
				sPicPath = sImagePath & "Design2.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Sleeves Tab places CollarSleeveTab.png. This is a different file from the
			' CollarSleevePocketTab.png placed by Collars Tab and Pockets Tab.
			Case "Sleeves Tab"
				InsertHelpRow("The Collars/Sleeves tab contains all of the sleeves styles and settings.  Sleeve options will vary among the zalvaNia programs.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Available sleeves will be dependent upon the style options chosen on the Styles tab.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "As you select sleeves, the appropriate settings will also become enabled.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied to the selected the sleeve will be disabled.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sPicPath = sImagePath & "CollarSleeveTab.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Stretch Gauge is a row, a note, a second row and then the link row. It is the only
			' topic in this Sub that places no picture.
			Case "Stretch Gauge"
				InsertHelpRow("To determine the amount of stretch for a particular fabric, print the Stretch Gauge at full scale and then follow the instructions below.  The Stretch Gauge can be found at the very end of the zalvaNia Help Guide.", sBodyText)
				InsertHelpNoteHTML(" Percentage of stretch is an estimate only and will vary with the type of fabric selected.  The percentages to scale the patterns are guidelines only can be adjusted as desired.", sBodyText)
				InsertHelpRow("See the Help section on Adjusting for Knits or the Appendix in the Help Guide for additional details.", sBodyText)
				' This topic adds a link and no picture. The href is built from gsSystemPath, so
				' it points to Stretch_Gauge.pdf in the Help folder under that path. The doubled
				' quotes become the quotes around the href value.
				InsertHelpRow("Click here to print the stretch gauge.&nbsp;&nbsp;&nbsp;<a href=""" & gsSystemPath & "\Help\Stretch_Gauge.pdf"">Stretch Gauge</a>", sBodyText)

			' Style Tab is a row, three bullets and StyleTab.png, placed uncaptioned.
			Case "Style Tab"
				InsertHelpRow("The Style tab contains all of the main style options for the selected style.  Style options will vary among the zalvaNia styles.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Available style will be dependent upon the various options chosen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "As you select style options, the appropriate settings will also become enabled.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied to the selected the style options will be disabled.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sPicPath = sImagePath & "StyleTab.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Style Summary is a row, a five-item list and the shared SummaryTab.png without a
			' caption.
			Case "Style Summary"
				InsertHelpRow("The Style Summary is a comprehensive list of all of the current style options selected and design and fit settings.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Style Summary includes the current body measurements and finished garment measurements.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Style Summary also contains the front and back sketch.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Style Summary will be printed or saved as a DOCX file that can be opened and edited in a word processor and as a PDF file that can be opened in Adobe Reader.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To view the style summary, select the Summary tab on the Design Style screen and Print screens.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "We HIGHLY recommend that you review your Style Summary prior to printing and saving.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sPicPath = sImagePath & "SummaryTab.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Technical Support is one row and two pictures, both placed with the empty caption.
			Case "Technical Support"
				InsertHelpRow("For details on obtaining technical support and our telephone and email support, choose Customer Care on the Help Center screen.  See also Support Ticket and Measuring and Fit Support.", sBodyText)
				sPicPath = sImagePath & "CustomerCare.png"
				PlaceHelpImageBelow(sPicPath, sCaption)
				sPicPath = sImagePath & "CustomerCare2.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Text Settings is one row and an uncaptioned picture.
			Case "Text Settings"
				InsertHelpRow("Select the desired font and font size for the text that will print on your patterns. Access the text settings by choosing Settings on the Home screen.", sBodyText)
				sPicPath = sImagePath & "TextSettings.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Videos is one row and HelpVideosTab.png, uncaptioned.
			Case "Videos"
				InsertHelpRow("The Videos tab on the Home screen provides access to all of the tutorial videos for the program.  Select the desired video from the list on the left and it will play embedded in the program.  You can also choose to play it separately with Windows Media Player.", sBodyText)
				'picture
				sPicPath = sImagePath & "HelpVideosTab.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			Case "View Menu"
				' Unlike the other topics, this one starts directly with the list and adds no
				' introductory row under the heading.
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Zoom All shows all patterns at the largest possible magnification.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Window changes the zoom so that a user defined area fills the screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Show Full Screen enlarges the pattern viewing window to fill the entire screen.  Show Full Screen also provides functions for measuring the objects (lines and arcs) that make up each pattern piece.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				' ViewMenu.png is placed here as well, making this the third topic to use it; here
				' it has no caption.
				sPicPath = sImagePath & "ViewMenu.png"
				PlaceHelpImageBelow(sPicPath, sCaption)


			' Zooms repeats the first two bullets of View Menu word for word, with an intro row
			' before them.
			Case "Zooms"
				InsertHelpRow("The zoom tools change the magnification of the patterns on the style screens.  Access the Zooms from the View menu.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Zoom All shows all patterns at the largest possible magnification.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Window changes the zoom so that a user defined area fills the screen.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				sPicPath = sImagePath & "Zoom.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

			' Any name not listed above lands here. For example, a plain "Sewing" with no trailing
			' spaces matches no label and falls to this branch, while "Sewing Help" and "Sewing  "
			' do not.
			Case Else
				' This is the fallback for any name without a Case. It shows a centred prompt and
				' a general picture under the heading that was already written from sHelpItem.
				InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)

				' FinallyItFits.png is read from the IndexHelp folder, because sImagePath changes
				' only inside Save Measurements. It is placed with the empty caption from the top
				' of the Sub.
				sPicPath = sImagePath & "FinallyItFits.png"
				PlaceHelpImageBelow(sPicPath, sCaption)

		End Select

	End Sub

#End Region

End Module
