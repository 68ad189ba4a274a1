''' <summary>
''' Builds the HTML body of several help-center articles by passing one string, by reference,
''' through a long series of calls that add headings, paragraph rows, notes, bullet and numbered
''' lists, dividers and screenshots. Each routine writes one whole article and never reads what the
''' string already holds, so the caller decides whether it starts empty or already holds other
''' content. The routines share three module fields: a base image folder fixed once from the global
''' system path, one list span value given to every list, and a scratch image path rewritten just
''' before each screenshot. Every list is opened and closed inside the same routine, and styling
''' such as coloured spans travels inside the literal text itself.
''' </summary>
Module modArticlesProgram

    ''' <summary>
    ''' Scratch holder for the full path of the next screenshot. Every routine assigns it on the
    ''' line just before each image call, so no value is meant to carry over from one image or
    ''' article to the next. Because it is shared by the whole module, keep each assignment directly
    ''' above the image call that reads it.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Evaluated once, when the module's shared fields are first initialised, so gsSystemPath must
    ''' already be set by then and a later change to it is not picked up here. The literal begins
    ''' with a backslash, so gsSystemPath is expected without a trailing one; "C:\Prog" gives
    ''' "C:\Prog\Help\Images\IndexHelp\", while "C:\Prog\" would give a doubled separator.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\IndexHelp\"
    ''' <summary>
    ''' Passed unchanged to every bullet and numbered list opener in this module, so all lists in
    ''' all these articles share one value; changing this literal changes every one of them at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the welcome article: a top heading, five plain paragraph rows, one screenshot and a
    ''' closing divider, all added in reading order to sBodyText.
    ''' </summary>
    Friend Sub WelcomeTozalvaNia(ByRef sBodyText As String)

        ' Every article in this module starts with an H1 call, so the title always comes before
        ' any other content the routine adds.
        InsertHelpH1("zalvaNia Help", sBodyText)
        InsertHelpRow("Welcome to zalvaNia, the most powerful custom sewing pattern software in the world.  zalvaNia provides all the tools you need to design your own fabulous custom fit wardrobe.", sBodyText)
        InsertHelpRow("Keep in mind, that while it is not magic, it is also not a sewing IQ test.  If you are new to sewing and/or sewing pattern software, there will be some new concepts to learn.", sBodyText)
        InsertHelpRow("Our Help Center and tutorial videos will walk you through the process of learning to use zalvaNia.", sBodyText)
        InsertHelpRow("Never fear, our friendly support staff and customer community are here to help you.", sBodyText)
        InsertHelpRow("So...lets get started!", sBodyText)

        ' With gsSystemPath "C:\Prog" this becomes
        ' "C:\Prog\Help\Images\IndexHelp\FinallyItFits.png"; the file name is joined straight onto
        ' the folder, which already ends in a backslash.
        sImageName = sImagePath & "FinallyItFits.png"
        ' This is the only image call in the module that passes no caption text; every other
        ' screenshot passes a short caption as the third argument.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        ' Only this article ends on a divider; the other routines finish on their last image or,
        ' in the FAQ, on a closed list.
        InsertHelpImageDivider(sBodyText)

    End Sub


    ''' <summary>
    ''' Writes the upgrade article: five introductory rows, one note, a bullet list of ten steps in
    ''' the order the reader must follow them, and four screenshots that walk through the same
    ''' steps.
    ''' </summary>
    Friend Sub UpgradingArticle(ByRef sBodyText As String)

        ' This local declaration hides the module field of the same name inside this routine, so
        ' the four image paths below use it. It is rebuilt on every call from the same expression,
        ' so it reflects gsSystemPath as it is now rather than when the module was initialised.
        Dim sImagePath As String = gsSystemPath & "\Help\Images\IndexHelp\"

        InsertHelpH1("Upgrade Wizard", sBodyText)
        InsertHelpRow("The zalvaNia Upgrade Wizard converts data from zalvaNia v6 And v7 To zalvaNia v8.", sBodyText)
        InsertHelpRow("We highly recommend you complete the steps In the order listed below To ensure that your data Is upgraded correctly.", sBodyText)
        InsertHelpRow("all the data For your zalvaNia v6 Or v7 program Is contained In the file PM(v)CHARTS.SDF (PMBCharts.sdf - Boutique, PMCCharts.sdf - Child's Play, PMKCharts.sdf - Knits, PMTCharts.sdf - Tailor Made, PMVCharts.sdf - Curves).  It is a database that stores all saved measurement charts, your default settings, and any saved styles.", sBodyText)
        InsertHelpRow("You will need to know the location of the database file and any patterns, charts, and summaries that you wish to import into zalvaNia v8.", sBodyText)
        ' Notes go through their own helper rather than the plain row helper; both are given text
        ' that may carry span markup in this module, as the email article's rows and notes show.
        InsertHelpNoteHTML("Data from zalvaNia v3, v4, and v5 CANNOT be imported into zalvaNia v8.  You can open save LAS pattern files in the zalvaNia v8 Pattern Editor and Yardage Calculator.", sBodyText)

        ' Opens the bullet list that the ten arrow items below join; it must come before the first
        ' item and be matched by the End call after the last.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called afresh for each item rather than once per list, so every bullet
        ' asks for its colour separately.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Download and install the final zalvaNia v6 or v7 update.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Back up the zalvaNia v6 or v7 Databases, Charts, Patterns, and Summaries folders as instructed in the zalvaNia Help.", sBodyText)
        ' Inside a VB literal a doubled quote stands for one quote mark, so this text carries
        ' class="txt-dkbluebold" with single quotes; dropping one of the pair would end the
        ' literal early and fail to compile.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Run the zalvaNia v8 Upgrade Wizard <span class=""txt-dkbluebold"">BEFORE</span> adding new styles to zalvaNia v8.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SETTINGS</span> on the zalvaNia v8 <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">UPGRADE WIZARD</span> tab and then click on Launch Upgrade Wizard.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Be certain zalvaNia v8 is closed prior to running the zalvaNia Upgrade Wizard.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If the location of your zalvaNia v6 or v7 files is somewhere other than the path showing in the Upgrade Wizard text box, browse to select the location of the zalvaNia v6 or v7 files where ever you have saved them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <span class=""txt-dkbluebold"">UPGRADE</span> button.  Depending upon the amount of data, this process may take several minutes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "After running the Upgrade Wizard, launch zalvaNia v8 and review clients, measurement charts, defaults, and styles <span class=""txt-dkbluebold"">BEFORE</span> adding new items to zalvaNia v8.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Contact Technical Support if there are any issues with upgrading your data and patterns prior to adding new styles in zalvaNia v8.", sBodyText)
        ' The list is closed before any image is placed; throughout this module image calls come
        ' after the matching End call and never between a list's Create and End.
        EndBulletListRowHTML(sBodyText)

        ' The file name here includes a subfolder, so with gsSystemPath "C:\Prog" the path is
        ' "C:\Prog\Help\Images\IndexHelp\homescreens\homescreensettings.png".
        sImageName = sImagePath & "homescreens\homescreensettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Settings on Home Screen")

        ' The remaining three screenshots follow in the same order as the list steps they
        ' illustrate: launching the wizard, browsing to the files, then running it.
        sImageName = sImagePath & "UpgradeWizard1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Launch Upgrade Wizard on Settings")

        sImageName = sImagePath & "UpgradeWizard2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Browse to Files Location")

        sImageName = sImagePath & "UpgradeWizard3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Upgrade Wizard")

    End Sub


    ''' <summary>
    ''' Writes the manual email article: two intro rows, two notes, then five mail-client sections,
    ''' each an H2 heading with a numbered list, and finally four folder screenshots that all five
    ''' sections refer back to.
    ''' </summary>
    Friend Sub EmailArticle(ByRef sBodyText As String)

        InsertHelpH1("Sending Email to Fernbrook Sewing", sBodyText)
        InsertHelpRow("If you use a web based email program such as Gmail, Hotmail, or Yahoo or you see an error message similar to the one below, you will need to send email to Fernbrook Sewing Tech support manually.", sBodyText)
        ' Shown as a quoted sample error with a coloured label, so readers can match it against
        ' what they see on screen.
        InsertHelpRow("<span class=""txt-dkredbold"">ERROR</span>:  Service not available, closing transmission channel. The server response was 4.71.1...", sBodyText)
        InsertHelpNoteHTML("Be sure to include your <span class=""txt-dkbluebold"">FIRST AND LAST NAME</span> so we can look up your records.", sBodyText)
        InsertHelpNoteHTML("If you use another web based email, you will need to contact them for details on how to attach and send files.", sBodyText)
        ' First of five client sections; each follows the same pattern of H2 heading, numbered
        ' list and, except for the last, a divider.
        InsertHelpH2("GMAIL", sBodyText)

        ' Every numbered list in this module passes True as its first argument along with the
        ' shared span value; the list must be closed with EndNumberedListRowHTML before the next
        ' heading.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Items carry no step numbers in their text, so moving a call up or down is enough to
        ' change the order of the steps shown.
        AppendNumberedListItemHTML("Log into your Gmail account at http://www.gmail.com.", sBodyText)
        AppendNumberedListItemHTML("In Gmail, click the Compose button.", sBodyText)
        AppendNumberedListItemHTML("To attach a summary, a measurement chart or a .LAS file, click the Paperclip Icon at the bottom of the compose window.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the zalvaNia folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Click Open.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@fernbrook.example</span>", sBodyText)
        AppendNumberedListItemHTML("Include your name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The divider closes this client section and separates it from the next heading; the same
        ' divider follows the second, third and fourth sections.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("HOTMAIL", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Log into your Hotmail account at http://www.hotmail.com.", sBodyText)
        AppendNumberedListItemHTML("Click the New Message link.", sBodyText)
        AppendNumberedListItemHTML("Click the Attach and then the File link.", sBodyText)
        AppendNumberedListItemHTML("Click the Browse button and browse to the location of the zalvaNia folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Click Ok and then Attach Another if you want to do more than one attachment.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@fernbrook.example</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)


        ' Same layout as the sections above; only the client-specific steps differ, while the last
        ' three steps about addressing and sending are repeated in each section.
        InsertHelpH2("OUTLOOK", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Open Microsoft Outlook.", sBodyText)
        AppendNumberedListItemHTML("Reply to an existing e-mail, or compose a new e-mail by clicking on the New icon in the top left portion of the window.", sBodyText)
        AppendNumberedListItemHTML("In the e-mail, click on the Insert file icon that looks like a small paper clip, or click on Insert at the top of the window.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the zalvaNia folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Once you've located the file, double-click to attach it.", sBodyText)
        AppendNumberedListItemHTML("If successfully attached, you should see an icon of the file in the body of your message.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@fernbrook.example</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)


        InsertHelpH2("YAHOO", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Log into your Yahoo account at http://www.yahoo.com.", sBodyText)
        AppendNumberedListItemHTML("Click Compose in the top left-hand corner.", sBodyText)
        AppendNumberedListItemHTML("Either drag and drop the files you're sending into the message body or click the Paper clip Icon at the bottom of the screen.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the zalvaNia folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Click Open.", sBodyText)
        AppendNumberedListItemHTML("If attached successfully, you should see a link and usually an icon with the file names in your message.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@fernbrook.example</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)


        ' The last client section: its list is closed with no divider after it, so the folder
        ' screenshots follow it directly.
        InsertHelpH2("THUNDERBIRD", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Open Mozilla Thunderbird.", sBodyText)
        AppendNumberedListItemHTML("Reply to an existing e-mail, or compose a new one by clicking on the Write icon in the top left portion of the window.", sBodyText)
        AppendNumberedListItemHTML("In the e-mail, click on the Attach icon; it looks like a large paper clip and is located at the top of the window.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the zalvaNia folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("If attached successfully, you should see a link and usually an icon with the file name(s) in your message.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@fernbrook.example</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        ' Closing this list before the images keeps the folder screenshots outside every client
        ' section, as the comment below requires.
        EndNumberedListRowHTML(sBodyText)

        ' All five client sections tell the reader to browse to "the zalvaNia folders shown
        ' below". These four images must therefore stay after the last client section, not inside
        ' any one of them.
        sImageName = sImagePath & "folderssummaries.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Summaries Folder")

        sImageName = sImagePath & "folderscharts.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Charts Folder")

        sImageName = sImagePath & "folderspatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Patterns Folder")

        sImageName = sImagePath & "foldersdatabases.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Databases Folder")

    End Sub

    ''' <summary>
    ''' Writes the reinstall and move article: a three-step bullet list, an indented five-item list
    ''' of tasks, a row holding the web address, a note about backups with the folder on the next
    ''' row, and one screenshot.
    ''' </summary>
    Friend Sub MoveProgramArticle(ByRef sBodyText As String)

        InsertHelpH1("Reinstalling or Moving to a New Computer", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To reinstall your program or move your program to a new computer, launch your web browser.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Copy the link below to go to our website.", sBodyText)
        ' This item ends with a colon because it introduces the indented list that follows, so the
        ' two lists must stay in this order with nothing placed between them.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Follow the instructions on the web page to:", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' A second list is opened rather than adding more items to the first, and all five of its
        ' items use the indented arrow variant so they appear as sub-steps of the item above.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor(), "download and install the setup file for your program", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor(), "retrieve your product key", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor(), "deactivate your software on your old computer", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor(), "activate the software on your new computer", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor(), "retrieve and restore your data", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Placed after both lists so that the "link below" mentioned in the second step of the
        ' first list refers to this row.
        InsertHelpRow("<span class=""txt-dkgreenbold"">https://www.fernbrook.example/installs/movepm8.htm</span>", sBodyText)

        ' The note's sentence ends with "found at" and the folder path is supplied by the next
        ' row, so these two calls must stay adjacent and in this order.
        InsertHelpNoteHTML("Your data is automatically backed up each time you exit the program. The back up folders and files can be found at", sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">DOCUMENTS\BrivomexSoftware\zalvaNia</span>.", sBodyText)

        sImageName = sImagePath & "MovePM8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Moving Programs")

    End Sub

    ''' <summary>
    ''' Writes the error-message article: intro rows and two notes, a divider, a support ticket
    ''' section split into an internet and a no-internet subsection, then a list of common error
    ''' texts with one screenshot.
    ''' </summary>
    Friend Sub ErrorsArticle(ByRef sBodyText As String)

        InsertHelpH1("Error Messages", sBodyText)
        InsertHelpRow("While we know error messages can be very frustrating, they are helpful to us in solving technical issues with our software.  If you receive an error similar to the ones listed below, follow these steps to help us solve the problem for you.", sBodyText)
        InsertHelpRow("To obtain technical support for program issues or error messages, you can create and email a support ticket directly from the program.  By creating a support ticket, you can send us necessary information including error messages, measurements, and style summaries that will help us to help you quickly.", sBodyText)
        InsertHelpNoteHTML(" We typically respond to email within 24 hours.  <span class=""txt-dkbluebold"">If you do not hear from us after 48 hours</span>, it is likely that we did not receive your email.  Either resend the email or contact us via telephone during our telephone support hours.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkredbold"">DO NOT UNINSTALL YOUR PROGRAM UNTIL YOU HAVE CONTACTED US.</span>", sBodyText)
        ' Separates the introduction from the support ticket section that starts with the H2
        ' below.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Sending a Support Ticket", sBodyText)
        ' The first of two H3 subsections under the same H2; the second starts after the next
        ' divider, and each has its own list and screenshots.
        InsertHelpH3("Internet Connection", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on <span class=""txt-dkbluebold"">HELP</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If your computer Is connected to the internet, choose <span class=""txt-dkbluebold"">SUPPORT TICKET</span> On the <span class=""txt-dkbluebold"">HELP CENTER</span> toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Make sure your name, telephone, And email address are correct.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a detailed description Of the support issue.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The program will automatically attach a file called Error.txt To an email message And send it directly To us.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Two screenshots for this subsection are placed after its list closes and before the
        ' divider that ends it.
        sImageName = sImagePath & "SupportTicketHelp.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Access Support Ticket On Help Screen")

        sImageName = sImagePath & "SupportTicket.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Support Ticket")

        InsertHelpImageDivider(sBodyText)

        ' Second subsection: a plain row, a five-step list, a note and one screenshot, then a
        ' divider before the common errors heading.
        InsertHelpH3("NO Internet Connection", sBodyText)
        InsertHelpRow("If you Do Not have an internet connection Or receive an Error message When trying To send the email, follow the steps below.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To find the Error.txt file, choose <span class=""txt-dkbluebold"">FOLDER</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Scroll down until you see a file called <span class=""txt-dkbluebold"">ERROR.TXT</span>.  You may not see the .TXT if your file extensions are hidden.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Launch your email program And create an email in your email program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Either attach the error.txt file Or open the file And copy And paste the contents into the body of the email.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Send the email to <span class=""txt-dkgreenbold"">support@fernbrook.example</span>", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Added after the list closes so the note sits below the steps rather than becoming one of
        ' them.
        InsertHelpNoteHTML(" If you use a web-based email such as GMAIL Or Yahoo you will need to send the email manually to support@fernbrook.example.", sBodyText)

        sImageName = sImagePath & "errorfiles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Erorr Files in Program Folder")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Common Error Messages", sBodyText)

        ' Each item is the literal text of an error message with a coloured "Error" label in
        ' front, so readers can compare it word for word with what their screen shows.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Error</span>: Object reference not set to an instance of an object.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Error</span>: There was an error parsing the query. [ Token line number = 1,Token line offset = 192,Token in <span class=""txt-dkbluebold"">Error</span> = s ]", sBodyText)
        ' The doubled quote inside the literal puts one quote mark in the text, so the message
        ' reads Conversion from string " to type 'Double' is not valid.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Error</span>: Conversion from string "" to type 'Double' is not valid.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Error</span>: Specified argument was out of the range of valid values.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Error</span>: Index was outside the bounds of the array.", sBodyText)
        ' VB literals do not treat the backslash as an escape character, so 'C:\XXXXX' appears
        ' exactly as written.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Error</span>: Access to the path 'C:\XXXXX' is denied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Error</span>: Collection was modified; enumeration operation may not execute.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Error</span>: Cannot access a disposed object.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Error</span>: Unable to cast object of type 'System.DBNull' to type 'System.Byte[]'.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "errormsg.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Error Messages")

    End Sub

    ''' <summary>
    ''' Writes the FAQ as eighteen question-and-answer pairs: each question is a single bold row and
    ''' its answer is a bullet list right after it. It places no images and no dividers, and it ends
    ''' on a closed list.
    ''' </summary>
    Friend Sub FAQArticle(ByRef sBodyText As String)

        InsertHelpH1("Frequently Asked Questions", sBodyText)

        ' The question text is wrapped in a span inside a plain row rather than sent through a
        ' heading helper, so questions appear as bold rows instead of headings.
        InsertHelpRow("<span class=""txt-dkbluebold"">What is the best way to achieve great fit?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The BEST way to achieve great fit is to take your body measurements as accurately as possible and sew the recommended fitting garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "DO NOT agonize over the measurements.  The body measurements are only a place to start.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Make the recommended fit garments using the best set of measurements you can take and the program's default settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "After making your fit garment, contact our free technical support center and we will be happy to assist you in refining the fit.  We are really really good at it!", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Measuring and Fit Support on the Help Center screen for instructions on obtaining assistance with fitting issues", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I take my own measurements?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "While we recommend that you have a buddy take your measurements, it is possible to take them yourself.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Our programs use body measurements that are mostly easy to take by yourself.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Our programs also ship with illustrated instructions, movies, and free technical support to assist you in the measuring process.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I sell patterns created in zalvaNia?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The whole answer item is wrapped in one span so the full licence statement shows in bold
        ' colour, unlike the following item, which is plain text.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">You CANNOT under any circumstances sell patterns created with any zalvaNia program in any version or module including the Style Editor, the Pattern Editor, and the Yardage Calculator in any form or format including, but not limited to, printed and digital forms.</span>", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the End User License Agreement (EULA) for additional details. Click on EULA on the Help Center toolbar.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I sell garments sewn from zalvaNia patterns?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Yes, you may sell garments sewn from patterns created in zalvaNia.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the End User License Agreement (EULA) for additional details. Click on EULA on the Help Center toolbar.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Where is my product key?</span>", sBodyText)
        ' The only question with a plain intro row between it and its answer list.
        InsertHelpRow("To find your product key, follow the steps below.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Sign into your account in our webstore.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on Orders to view all of your completed orders.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the order containing the software program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Product Key will be displayed in the order detail section.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">What is CAD?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "CAD stands for computer-aided design.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "It typically refers to programs such as AutoCAD that create vector or mathematically calculated lines and curves.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Our Cameo Pattern Design module and zalvaNia Pattern Editor are CAD programs.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I open patterns in other software programs?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns created in zalvaNia, Click and Sew, zalvaNia, and Wild Things can only be opened in Fernbrook Sewing programs.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Our Cameo software can export to a standard AutoCAD DXF formatted file that may open in other programs.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I make doll patterns in zalvaNia?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Our software programs are designed to create patterns for humans.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "They require measurements taken from human bodies with human proportions.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Our Wild Things Dolls program has been created specifically to work with a wide variety of dolls.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Visit our website at fernbrook.example for details.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I create fashion illustrations and specification drawings?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can definitely create technical specification drawings (also called flats) with both Cameo and zalvaNia.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Our programs are not art programs though and so are not suited to creating fashion illustrations.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "We recommend programs such as Adobe Illustrator or CorelDraw for fashion illustration.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Do you have a 3-D or virtual model?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Even a one-item answer is given its own Create and End pair, keeping each answer list
        ' self-contained like the others.
        AppendBulletItemHTMLArrow(GetArrowColor(), "No, we do not offer a 3-D or virtual model.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I use a digitizing or graphics tablet?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "We do not provide support for digitizing tablets.  You may be able import patterns digitized in other software programs into Cameo if the program can export to an Auto CAD DXF formatted file.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns saved in the DXF format can be imported into our Cameo program and edited.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Graphics tablets and pen stylus can be used as input devices but we do not recommend them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "A two-button mouse is easier to use in our software programs.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I use tractor feed paper?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Yes, if your printer or plotter has a Windows driver and supports tractor feed paper.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I take my patterns to a printing service and plot them?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Yes, you would need to print your patterns to a PDF file that can be opened by the printing service.", sBodyText)
        ' These two items name other articles by their titles in bold; they are plain text, not
        ' links, so renaming those articles means editing these strings by hand.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">PRINTING TO PDF</span> on the Articles tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">CUSTOM PAPER SIZES</span> on the Articles tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I print patterns for use with a projector?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Yes, you would need to print your patterns to a PDF file that can be opened by your projector's software.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">PRINTING TO PDF</span> on the Articles tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">CUSTOM PAPER SIZES</span> on the Articles tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Are there fabric yardage requirements?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Our patterns are completely custom sizable. Since garment length and ease will vary greatly, we cannot provide estimated yardage requirements.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Our software programs ship with a yardage calculator that can easily determine the amount of fabric for any style.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Do you have step by step sewing instructions in zalvaNia?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Yes, patterns created in zalvaNia and Wild Things come with full color illustrated sewing instructions.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Do I need an active internet connection?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "An active internet connection is required for downloading or updating your software.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "An active internet connections is NOT required for using your software.", sBodyText)
        EndBulletListRowHTML(sBodyText)


        InsertHelpRow("<span class=""txt-dkbluebold"">Do you take requests for new styles?</span>", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Yes, we do.  We <span class=""txt-dkbluebold"">LOVE</span> to hear from our customers and want to know what you want to sew.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "A forum is available in our Community Forums for posting wishes and dreams for new styles.", sBodyText)
        EndBulletListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the getting-help article: an opening one-item list with a screenshot, then four tab
    ''' sections each made of an H2, a one-item list, a screenshot and a divider, and finally a
    ''' closing one-item list and screenshot.
    ''' </summary>
    Friend Sub GettingHelp(ByRef sBodyText As String)

        InsertHelpH1("Program Help", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' A single long item in its own list, so it gets the same arrow bullet style as the tab
        ' sections that follow.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Take some time to read through the <span class=""txt-dkbluebold"">PROGRAM HELP GUIDE</span>, review the articles on <span class=""txt-dkbluebold"">MEASURING AND FIT</span>, and <span class=""txt-dkbluebold"">STYLE SETTINGS</span>, and watch the program <span class=""txt-dkbluebold"">VIDEOS</span>. These documents will help you make the most of your program and will likely answer most of your questions.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "helpguide.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")

        ' Ends the opening section; each tab section below ends with the same divider after its
        ' screenshot.
        InsertHelpImageDivider(sBodyText)

        ' First of four tab sections that share one layout, so a new tab section can be added by
        ' copying one of these blocks.
        InsertHelpH2("Get Fit Tab", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the informative articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.  The <span class=""txt-dkbluebold"">GET FIT</span> tab provides all the documentation for taking measurements, drafting and printing fit garments, and getting fit help.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "helpgetfittab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Get Fit Tab")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Articles Tab", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the informative articles on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "helparticlestab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Articles Tab")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Style Settings Tab", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the descriptions for the fit and design settings on the <span class=""txt-dkbluebold"">HELP CENTER STYLE SETTINGS</span> tab.  The fit and design settings are listed in alphabetical order.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "HelpStyleSettingsTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Help Center Style Settings Tab")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Videos Tab", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Watch the tutorial videos on the <span class=""txt-dkbluebold"">HELP CENTER VIDEOS</span> tab.  The program videos will illustrate all the major features of the program and how take your body measurements.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "helpvideostab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tutorial Videos")

        ' This divider separates the last tab section from the closing message, which has no
        ' heading of its own.
        InsertHelpImageDivider(sBodyText)

        ' The closing message is its own list rather than an item in the previous one, since the
        ' last list was closed before the videos screenshot.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Finally - be not afraid! There is nothing you can break in the program.  Contact us if you need help.  We have totally free technical and measuring and fit support and will be happy to help.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The article ends on this image; no divider follows it.
        sImageName = sImagePath & "techsupport.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "We are here to help!")

    End Sub

End Module
