''' <summary>
''' Builds the Get Fit help articles as HTML. Every Friend Sub takes the page body ByRef and appends
''' headings, rows, notes, bullet lists and images to it through the help helpers. None of them
''' returns a value.
''' </summary>
Module modArticlesGetFit

    ''' <summary>
    ''' This is set once, when the module is first used, from the value gsSystemPath has at that
    ''' moment. So gsSystemPath must be set before any article here is built, and later changes to
    ''' it are not seen. The path ends in a backslash, so every name appended to it starts without
    ''' one, for example "IndexHelp\FinallyItFits.png".
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Shared field for the image currently being placed. Each use assigns it just before the
    ''' PlaceArticleImageBelow call that reads it, so its value means nothing between calls.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Shared image folder for the current article. It keeps the value from the last article built,
    ''' so every method that reads it assigns it first.
    ''' </summary>
    Private sImageSubPath As String
    ''' <summary>
    ''' Column span passed to every bullet-list row in these articles. Changing it changes the
    ''' layout of every list here at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Each article appends to sBodyText in call order, so the order of the calls is the order on
    ''' the page. Nothing is cleared first, and the caller owns whatever the string already holds.
    ''' </summary>
    Friend Sub Measurements(ByRef sBodyText As String)
        ' Every helper call in this module passes sBodyText as its last argument, except
        ' PlaceArticleImageBelow, which takes it first and then the image path and caption.
        ' Swapping the body with a text argument would still compile, because both are strings,
        ' but the wrong text would be passed, so keep this argument order when adding calls.
        InsertHelpH1("Measurements", sBodyText)
        ' Each InsertHelpRow call adds one row, so these rows appear in the order written,
        ' directly under the heading and above the closing image.
        InsertHelpRow("To begin the process of creating custom fit patterns, an accurate set of body measurements must first be taken.", sBodyText)
        InsertHelpRow("Review the guides below for illustrated instructions on how to mark the body and take your measurements.", sBodyText)
        ' The doubled quotes are the VB escape for the literal quotes around the class attribute
        ' in the span markup.
        InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements.  The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
        ' Joining sImagePath with the relative name gives a full file path. With gsSystemPath
        ' equal to C:\App at first use, this yields
        ' C:\App\Help\Images\IndexHelp\FinallyItFits.png.
        sImageName = sImagePath & "IndexHelp\FinallyItFits.png"
        ' Measurements, DraftFitGarments and FitGuides all end with this same image and pass an
        ' empty caption.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Same shape as Measurements but with two rows: an H1 heading, the rows, then the shared
    ''' closing image. It opens no bullet list, note or divider and never reads sImageSubPath, so
    ''' sImagePath is the only module state it depends on.
    ''' </summary>
    Friend Sub DraftFitGarments(ByRef sBodyText As String)
        InsertHelpH1("Draft Fit Garments", sBodyText)
        InsertHelpRow("After following the instructions and taking your body measurements, follow the guides for drafting and printing your fit garments.", sBodyText)
        InsertHelpRow("Give us a holler if you need help with the fitting process.", sBodyText)
        ' The image path is assigned again here rather than relied on from Measurements, because
        ' sImageName is shared by every article and another one may have overwritten it since.
        sImageName = sImagePath & "IndexHelp\FinallyItFits.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Of the three short articles, only this one mixes rows with a note. The InsertHelpNoteHTML
    ''' call comes after three rows and before the cross-reference row, so the note appears in the
    ''' middle of the text rather than at the end.
    ''' </summary>
    Friend Sub FitGuides(ByRef sBodyText As String)
        InsertHelpH1("Fit Guides", sBodyText)
        ' Text passed to these helpers is HTML, not plain text. Span classes such as
        ' txt-dkbluebold are written straight into the string, and nothing in this module checks
        ' them, so a misspelled class name is appended as it stands.
        InsertHelpRow("The BrivoMex <span class=""txt-dkbluebold"">FIT GUIDES</span> provide detailed descriptions and illustrations on the most common fitting problems.  Suggestions for measurement changes, design settings and style options are made for each fitting issue.", sBodyText)
        InsertHelpRow("No changes should be made to your measurements or settings until you have done your initial fitting garment using the defaults settings.", sBodyText)
        ' This row marks DO NOT with txt-dkredbold, while Measurements uses txt-dkbluebold for the
        ' same words. The colour of each emphasis comes only from the class typed into that
        ' string.
        InsertHelpRow("<span class=""txt-dkredbold"">DO NOT</span> try to guess what changes you might need to make.", sBodyText)
        InsertHelpNoteHTML("For <span class=""txt-dkbluebold"">ALL</span> fittings, check the bustline, waistline, hipline and pants crotch line to be sure they are level.", sBodyText)
        InsertHelpRow("Review the article on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        sImageName = sImagePath & "IndexHelp\FinallyItFits.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Introductory article: a bulleted list of requirements, then nine numbered steps separated by
    ''' image dividers.
    ''' </summary>
    Friend Sub GetFitArticle(ByRef sBodyText As String)
        ' The article has one intro row and then goes straight into the requirements list with no
        ' H2 sections. The step headings below are H4, so the page uses only the H1 and H4 levels.
        InsertHelpH1("Get Fit with zalvaNia", sBodyText)
        InsertHelpRow("This document will walk you through the process of taking and saving your body measurements and creating your fit garments to test your measurements.", sBodyText)
        ' In this module every CreateBulletListRowHTML is closed by EndBulletListRowHTML before
        ' the next heading, note, divider or image is inserted. Keep the pairs balanced when
        ' editing a list.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is written without parentheses and is evaluated again for each bullet. Its
        ' result goes in as the first argument, ahead of the item text and sBodyText. Every bullet
        ' in this module passes it the same way, so no list here picks its own arrow colour.
        AppendBulletItemHTMLArrow(GetArrowColor, "You absolutely <span class=""txt-dkredbold"">MUST</span> take measurements from a real person.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You absolutely <span class=""txt-dkredbold"">MUST</span> make the fit garments as described below.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The fitting garments are the baseline we use to help you adjust your measurements and design and fit settings. We CANNOT provide fitting assistance without the fit garments drafted to your body measurements.", sBodyText)
        ' This fourth item wraps its whole text in a txt-dkgraybold span, where the three above
        ' emphasize a single word. The span opens and closes inside the one string, so it does not
        ' carry over into the next item.
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkgraybold"">If you are unwilling or unable to take body measurements and make the fit garments, we will not be able to provide fitting support to you.</span>", sBodyText)
        ' Closing the list here keeps the four requirements in one list row. Each step below opens
        ' a fresh row with sColSpan instead of continuing this one.
        EndBulletListRowHTML(sBodyText)
        ' This divider separates the requirements from Step 1. Eight more follow, one after each
        ' of Steps 1 to 8, and Step 9 is the only step with no divider after it.
        InsertHelpImageDivider(sBodyText)
        ' Step numbers are literal text. Adding or removing a step means renumbering every later
        ' heading by hand.
        InsertHelpH4("Step 1", sBodyText)
        ' Each step follows the same order: an H4 heading, one bullet list opened with sColSpan
        ' and closed again, then a divider. Step 1 is the only step that also has a note.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Launch zalvaNia from the desktop icon and choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the left side menu of the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Take a reasonable set of required body measurements and save the measurement chart. While we do recommend that you have someone help you take your measurements, it is possible to take them by yourself.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch each measuring movie to help in marking the required body locations and taking each measurement.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">TAKING MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The note is appended after EndBulletListRowHTML, so it lands outside the list row and
        ' just before the divider. Moving it above that call would put it inside an open list.
        InsertHelpNoteHTML("Make sure to set the Display Units to Inches or Centimeters on the Settings screen BEFORE saving any measurement charts.", sBodyText)
        InsertHelpImageDivider(sBodyText)
        InsertHelpH4("Step 2", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' This list mixes classes in one row: txt-dkgreenbold for the DONE button and
        ' txt-dkbluebold for screen names. Each span is self-contained within its own item string.
        AppendBulletItemHTMLArrow(GetArrowColor, "After saving your measurement chart, press <span class=""txt-dkgreenbold"">DONE</span> on the Measurements screen toolbar to return to the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">WOMEN, MEN, OR CHILDREN</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If there is a fit garment listed for you style, choose it to draft and print the fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We recommend that you draft the fit garments with our default settings. It is much easier to determine changes to settings and measurements once you have tried on your fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">DRAFTING FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        InsertHelpH4("Step 3", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Print the fit garment patterns and their guide sheets.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the guide sheets for your fit garments.", sBodyText)
        ' The tab names in these cross-references are plain text inside spans, with no anchor
        ' markup in the string. Renaming a help tab elsewhere leaves every such string unchanged
        ' until it is edited by hand.
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">PRINTING PATTERNS</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        InsertHelpH4("Step 4", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Mark and sew the fit garments, as instructed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> and <span class=""txt-dkbluebold"">EDITING DIGITAL PHOTOS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">DRAFTING FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        InsertHelpH4("Step 5", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Try on each fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Evaluate the fit of each fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">SOLVING FIT ISSUES</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        ' Step 6 holds seven items, the longest list in this article. All of them are appended to
        ' the one list row between this call and the EndBulletListRowHTML below.
        InsertHelpH4("Step 6", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you need assistance with fitting your fit garments, send us the summary for the fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The summary will include your body measurements and settings used to draft the fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Include a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo of you in your fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Be certain the marked balance lines are visible in the photos.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> and <span class=""txt-dkbluebold"">EDITING DIGITAL PHOTOS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">EMAILING SUPPORT</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">GETTING FIT SUPPORT</span> found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab for details on opening your saved styles and sending us the summary.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        ' Step 7 has only two items and no markup, so its text can be edited without balancing any
        ' span tags.
        InsertHelpH4("Step 7", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Keep your fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "They can be measured to aid in determining your preferences for dress length, pant inseam length, sleeve length, and other program settings.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        ' The last two items of Step 8 point to two different help tabs, GET FIT and STYLE
        ' SETTINGS, both named as text inside spans.
        InsertHelpH4("Step 8", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Make and save your default settings for each garment type.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab for details on <span class=""txt-dkbluebold"">SETTING FIT AND DESIGN DEFAULTS</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the <span class=""txt-dkbluebold"">FIT AND DESIGN SETTINGS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER STYLE SETTINGS</span> tab for details on each design and fit setting and how it affects styled patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        ' Step 9 ends the article. Its one-item list is closed and nothing follows, neither a
        ' divider nor an image, so whatever a caller appends next begins directly after this list.
        InsertHelpH4("Step 9", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Start designing your own custom fit wardrobe!</span>", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Photo-taking and fit-evaluation article. Its images are read from the
    ''' articles\pictureyourfit folder under sImagePath.
    ''' </summary>
    Friend Sub PictureYourFitArticle(ByRef sBodyText As String)
        ' The article is split into H2 sections: Introduction, Taking the Photos, Editing the
        ' Photos, Evaluating the Fit, Fitting Dress or Top, Fitting Pants and Additional
        ' Resources. The two fitting sections use H3 headings for each fit issue.
        InsertHelpH1(" Picture Your Fit", sBodyText)
        InsertHelpH2("Introduction", sBodyText)
        InsertHelpRow("Your best fitting buddy can be your digital camera or smart phone. There is no need to twist and turn while looking in a mirror trying to see if your garments fit correctly. With correctly marked fitting garments and digital photos, you can easily see where you need to make adjustments to the fit.", sBodyText)
        InsertHelpRow("This purpose of this article is to demonstrate how to take and edit your own pictures and evaluate the fit right on your computer screen. These techniques also work great with clients you are working with from a distance.", sBodyText)
        ' This row ends with a trailing space and no punctuation. The items it introduces come as
        ' four one-item lists below, each followed by its picture and a divider, so the sentence
        ' continues across separate list rows.
        InsertHelpRow("For this class, you will need ", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "a digital camera or smart phone with a camera", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The folder part of every image path in this article is written in lower case. The file
        ' names keep their own case, and editphoto1.jpg is the only .jpg in this module.
        sImageName = sImagePath & "articles\pictureyourfit\editphoto1.jpg"
        ' Unlike the three short articles, each image here gets a caption as the third argument,
        ' passed as plain text with no markup.
        PlaceArticleImageBelow(sBodyText, sImageName, "Digital Camera or Smart Phone with Camera")
        InsertHelpImageDivider(sBodyText)
        ' A new list row is opened for the tripod item instead of reusing the first, because the
        ' first list was closed before its image was placed.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "a tripod if you have no one to take the pictures of you in your garments. There are numerous inexpensive tripods for both digital cameras and smart phones. You just need a small one that can sit on a counter top or table.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\cameras.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tripods for Cameras")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "a camera app for your smart phone that has a self timer for delayed shooting. Search the app store for your device for available apps.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\cameraapp.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Camera app with timer delay")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "a photo and graphics editing program for such as Windows Paint and Windows Photo Gallery or Paintbrush and iPhoto for Mac.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\editphoto2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "FREE Graphics Editors")
        InsertHelpImageDivider(sBodyText)
        ' This row sits between two dividers, one ending the requirements block and one before the
        ' Taking the Photos heading, so it stands apart from both.
        InsertHelpRow("If you have not used a photo or graphics editing program before, we recommend that you review the article Editing Digital Photographs found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Taking the Photos", sBodyText)
        ' Taking the Photos has one six-item list followed by two images, Dress Views and Pant
        ' Views, so both pictures follow the whole list.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You will need a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view of you in your fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Try to keep your head in the photo with your chin up and stand with your normal posture.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you have long hair, tie it up so that the neckline and shoulders are completely visible.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Its best if you can get someone to take the pictures of you.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If taking pictures of yourself, position the tripod on a counter top or table and set the timer to delay the shutter until you are in position. Take multiple photos of the same pose and choose the best ones to edit.", sBodyText)
        ' This item embeds a red MUST in mid-sentence. The closing tag comes before the rest of
        ' the text, so only that word takes the class.
        AppendBulletItemHTMLArrow(GetArrowColor, "You can also take them using a mirror if You <span class=""txt-dkredbold"">MUST</span>. If using a mirror, try to take pictures without a flash.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\frontview.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dress Views")
        ' No divider separates these two images, so they follow each other directly under the list
        ' above. The same pattern appears for the two hipline images later on.
        sImageName = sImagePath & "articles\pictureyourfit\pantviews.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pant Views")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Editing the Photos", sBodyText)
        ' Editing the Photos keeps the pattern of the other sections: heading, one list opened and
        ' closed, one captioned image, then a divider.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Once you have your photos, download them to your computer. They will likely be saved in the JPEG or TIFF format.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Open each picture into your photo editor (Windows Photo Gallery or Mac iPhoto) and rotate, crop, and brighten as needed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "They do not have to be works of art but the cleaner and clearer the better.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Open each picture in your graphics editor (Windows Paint or Mac Paintbrush) and scale as needed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use the line drawing tool to mark where the shoulders, bust, waist, hip, biceps, and crotch lines should be.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article Editing Digital Photographs found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\garmentmarkings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Denote body markings")
        InsertHelpImageDivider(sBodyText)
        ' Evaluating the Fit is text only: three rows, then a divider, with no list or image, so
        ' no list pairing is involved in this section.
        InsertHelpH2("Evaluating the Fit", sBodyText)
        InsertHelpRow("Now you are ready to evaluate the fit of your garments. Following are just a few examples of fitting issues you can identify in your photos. Start by looking at the full length pictures. Use the Zoom tools in your graphics program to magnify specific areas to see detail.", sBodyText)
        InsertHelpRow("Note where the markings are not parallel to the floor. Also note wrinkles and pulls. They will denote areas where fitting alterations will likely need to be made.", sBodyText)
        InsertHelpRow("For advice on fitting alterations, review the <span class=""txt-dkbluebold"">FIT GUIDE</span> articles found the the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        InsertHelpImageDivider(sBodyText)
        ' Fitting Dress or Top goes from its H2 straight into the first H3. Each of the six H3
        ' subsections that follow ends with one captioned image and a divider.
        InsertHelpH2("Fitting Dress or Top", sBodyText)
        InsertHelpH3("Shoulders", sBodyText)
        ' Shoulders is the only subsection in this section with an intro row. The row is appended
        ' after the H3 and before CreateBulletListRowHTML, so it stays outside the list.
        InsertHelpRow("The shoulders are the hanger for your garment so start at the shoulders to evaluate the fit. If the shoulders are drastically incorrect, you may need to alter them first and then make a new fit garment.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Are the shoulder seams of the fit garment in the correct location?", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Is one shoulder lower than another?", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Do the sleeve seams where attached to the bodice drop off the shoulder?", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' With sImagePath ending in \Help\Images\, this gives
        ' ...\Help\Images\articles\pictureyourfit\shoulderwidth.png.
        sImageName = sImagePath & "articles\pictureyourfit\shoulderwidth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Shoulder width too wide")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH3("Center Lengths", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Check the length of the center front and back seams above the waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the waistline pulls up, the center length is too short.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Bunching of the fabric or a waistline that drops down below the natural waist indicates the center length is too long.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\naturalwaist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center back length too long")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH3("Hip Line", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Is the marked hipline at the fullest part of the hip circumference?", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the hip line is riding up in front or back, the hip circumference plus ease may be too small.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\hipdepth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hip depth too low")
        InsertHelpImageDivider(sBodyText)
        ' Bust Points and Asymmetry each hold a one-item list, opened and closed like the longer
        ' lists before their image is placed.
        InsertHelpH3("Bust Points", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The bust point on the fit garment should be at the fullest part of the bust mound. It may not be where the nipple is located in the bra.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\bustpoint1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Point Location")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH3("Torso Darts", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The greater the difference bust – waist – hip, more torso darts are needed. Dividing one large dart into two darts will help to distribute the fabric more evenly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Increasing or decreasing the length of the torso darts will also help smooth the fit.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\torsodarts.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Torso darts too shorts")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH3("Asymmetry", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Is the body extremely asymmetrical? If so, you may need separate patterns for the right and left sides of the body to improve the fit.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The file name here contains a space. It is part of the path string handed to
        ' PlaceArticleImageBelow as it stands, so the file on disk must carry the same name, space
        ' included.
        sImageName = sImagePath & "articles\pictureyourfit\extreme shoulders.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Asymmetry")
        InsertHelpImageDivider(sBodyText)
        ' Fitting Pants puts a row under its H2 before the first H3, in the same way Shoulders has
        ' a row before its list.
        InsertHelpH2("Fitting Pants", sBodyText)
        ' The metric figure in this row follows the same rounding as the ease lists: 1 × 2.54 =
        ' 2.54, shown as 2.5 cm.
        InsertHelpRow("The waistband should be at the natural waist, about 1 inch (2.5 cm) above the navel and not pulling up or down. Remember, these are fitting pants, the waistband will not be where you probably like to wear it.", sBodyText)
        ' The four H3 subsections here are Crotch Length, Hip Depth, Hip Line and Pant Leg Style.
        ' Hip Line is the only one with two lists and three images.
        InsertHelpH3("Crotch Length", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Is the crotch length too short resulting in a wedgie?", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Is the crotch length too long resulting in bagginess at the front or back crotch line?", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\wedgie.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length too short")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH3("Hip Depth", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Is the hip depth at the fullest part of the hip circumference?", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Is the hip depth too low resulting in the jodphur effect?", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The dress Hip Line subsection and this Hip Depth subsection both show hip-depth
        ' pictures, but they read different files, hipdepth.png and panthipdepth.png.
        sImageName = sImagePath & "articles\pictureyourfit\panthipdepth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hip Depth too low")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH3("Hip Line", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Are the pants too tight just below the hip level resulting in a whisker effect?", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\whiskers.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "whisker effect")
        InsertHelpImageDivider(sBodyText)
        ' A second list under the same Hip Line heading starts right after the divider. No new H3
        ' is inserted, so both lists belong to one subsection.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Is the hip line level?", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\hiplinedrop.png"
        ' Both images that follow carry the same caption, Hipline not level, so on the page only
        ' the pictures tell them apart.
        PlaceArticleImageBelow(sBodyText, sImageName, "Hipline not level")
        sImageName = sImagePath & "articles\pictureyourfit\hipline.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hipline not level")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH3("Pant Leg Style", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The leg style will determine how much fabric is below the crotch line. A tapered leg can add more fullness. A slim cut can reduce too much fullness in the leg.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\legstyle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Slim Leg and Tapered Leg")
        InsertHelpImageDivider(sBodyText)
        ' The article closes with an H2, an H3 and one row, with no image or divider after them,
        ' so this page ends on text.
        InsertHelpH2("Additional Resources", sBodyText)
        InsertHelpH3("FREE Image and Photo Editors", sBodyText)
        InsertHelpRow("One caveat with freeware programs. They often try to install additional programs such as search bars and other web utilities. Just be sure to watch the install carefully and decline to install anything you do not want.", sBodyText)
    End Sub

    ''' <summary>
    ''' Short article whose only image comes from IndexHelp, not from the articles folders.
    ''' </summary>
    Friend Sub FitGarmentPhotosArticle(ByRef sBodyText As String)
        InsertHelpH1("Fit Garment Photos", sBodyText)
        InsertHelpRow("Fit garment photos are an essential part of analyzing the fit of your fit garments.", sBodyText)
        ' The first three items number their steps with the words First, Second and Third inside
        ' the text. The later three carry no ordinal words, so adding a step means editing these
        ' strings by hand.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "First, take a reasonable set of body measurements.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Second, draft and sew your fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Third, take a front, side, and back view of you in your fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen and click on the <span class=""txt-dkbluebold"">PHOTOS</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Open and save each of the photos with your measurment chart.", sBodyText)
        ' The support contact is typed into this string as well as into notes and bullets of the
        ' fit garment articles below. A change to it has to be made in this article too.
        AppendBulletItemHTMLArrow(GetArrowColor, "Send the Style Summary to <span class=""txt-dkbluebold"">support@brivomex.com</span> for assistance with fitting your fit garments.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The row after the list is wrapped entirely in one txt-dkbluebold span and sits between
        ' the list and the image.
        InsertHelpRow("<span class=""txt-dkbluebold"">Please be certain to include your head in the photos.</span>", sBodyText)
        sImageName = sImagePath & "IndexHelp\ChartPhotos.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments Photos")
    End Sub

    ''' <summary>
    ''' Woven fitting-top article. Every image is read from the DraftFitGarments folder through the
    ''' local path below.
    ''' </summary>
    Friend Sub FittingTopArticle(ByRef sBodyText As String)
        ' This path is built from gsSystemPath directly, not from sImagePath, although it names
        ' the same folder as sImagePath & "Articles\DraftFitGarments\". A change to sImagePath
        ' does not reach this article or FittingPantsArticle. Because the path is local, this
        ' article also leaves sImageSubPath untouched.
        Dim sFitGarmentImagePath As String = gsSystemPath & "\Help\Images\Articles\DraftFitGarments\"

        ' The intro is two rows and three notes, then FitGarments.png from the local folder. The
        ' notes are appended as separate blocks in this order: do not guess, do not change
        ' defaults, then the too-tight warning.
        InsertHelpH1("Drafting the Fitting Top", sBodyText)
        InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by BrivoMex support.", sBodyText)
        ' In this note the contact is wrapped in txt-dkbluebold. The same note in the pants, knit
        ' pants and leotard articles uses txt-dkgreenbold, so the two render with different
        ' classes.
        InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkbluebold"">support@brivomex.com</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        ' With gsSystemPath equal to C:\App, this path is
        ' C:\App\Help\Images\Articles\DraftFitGarments\FitGarments.png, the same file
        ' FittingPantsArticle shows in its intro.
        sImageName = sFitGarmentImagePath & "FitGarments.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

        ' Each H2 section here opens with a divider followed by its heading, so every section
        ' after the intro is set off from the image above it.
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Enter Measurements", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter and save the required measurements.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' FittingPantsArticle reads this same Measures.png. The children's, knit and leotard
        ' articles read their measurement images from the articles\Measurements folder instead.
        sImageName = sFitGarmentImagePath & "Measures.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Draft Fit Garments", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose the appropriate fit garment on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "CatalogFitGarments.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")
        InsertHelpImageDivider(sBodyText)
        ' The line that introduces the ease values is a one-item list of its own. It is closed
        ' before the values list opens, so the two are appended as separate rows rather than one.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The ease values are literal text, not read from the program settings, so they must be
        ' edited here if the defaults change. The centimetre figures are inches times 2.54,
        ' rounded to one decimal: 2 gives 5.08, shown as 5.1, and 1 gives 2.54, shown as 2.5.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "chest ease - 2 (5.1 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "waist ease - 1 (2.5 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "hip ease - 2 (5.1 cm)", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' EaseSettings.png here and in FittingPantsArticle resolve to the same file under
        ' DraftFitGarments, even though the two articles list different ease values.
        sImageName = sFitGarmentImagePath & "EaseSettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Save and Print the Fit Garment", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' This item names the Design Style toolbar. The other fit garment articles name the Fit
        ' Garments toolbar at the same step, because each article holds its own copy of the text.
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Design Style toolbar to save the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
        ' This cross-reference says HELP CENTER, while the other fit garment articles say HELP
        ' CENTER ARTICLES at the same place.
        AppendBulletItemHTMLArrow(GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER</span> articles on printing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The three screenshots below are placed one after another with a divider between each.
        ' Only the last, PrintScreenTop.png, belongs to the top; SaveToolbar.png and
        ' PrintSaveNext.png are the files the other fit garment articles also show.
        sImageName = sFitGarmentImagePath & "SaveToolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        InsertHelpImageDivider(sBodyText)
        sImageName = sFitGarmentImagePath & "PrintSaveNext.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        InsertHelpImageDivider(sBodyText)
        sImageName = sFitGarmentImagePath & "PrintScreenTop.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Sew the Fit Garment", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Here the fabric step is two items, with WOVEN and STABLE KNIT in blue spans. The woven
        ' pants article gives the same step as a single item.
        AppendBulletItemHTMLArrow(GetArrowColor, "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "Fabrics.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The marking list names chest, waist, hip, biceps and the bust point. The pants articles
        ' mark waist, hip, crotch and knee instead, and their marking image differs to match.
        AppendBulletItemHTMLArrow(GetArrowColor, "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use a dark marker that will be visible in a photo.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "TopMarkings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Top")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The patterns DO NOT draft with seam allowances at the neck edge, skirt or sleeve hem. Leave as a cut edge.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "TopSeams.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' This list has three items, and its image is captioned Sleeves and Zipper. The leotard
        ' article copies that caption for its own four-item list.
        AppendBulletItemHTMLArrow(GetArrowColor, "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Trim and clip the sleeve seams.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "TopSew.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

        InsertHelpImageDivider(sBodyText)
        ' Fitting Support is the last section. Its nine-item list is followed only by
        ' PhotosTop.png, so the article ends on that image.
        InsertHelpH2("Fitting Support", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Try on your fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "PhotosTop.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")
    End Sub

    ''' <summary>
    ''' Most of this wording is repeated in the top, children's pants, knit pants and leotard
    ''' articles. A change to a shared instruction, such as the support contact or the photo rules,
    ''' has to be made in each of them.
    ''' </summary>
    Friend Sub FittingPantsArticle(ByRef sBodyText As String)
        ' Same local folder as in FittingTopArticle, built separately from sImagePath.
        Dim sFitGarmentImagePath As String = gsSystemPath & "\Help\Images\Articles\DraftFitGarments\"

        ' The heading and the two intro rows match the fitting top article word for word, so an
        ' edit to either row has to be repeated here.
        InsertHelpH1("Drafting the Fitting Pants", sBodyText)
        InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by BrivoMex support.", sBodyText)
        ' This third note wraps the contact in txt-dkgreenbold, as the knit pants and leotard
        ' articles do. The children's pants article has no third note at all.
        InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        sImageName = sFitGarmentImagePath & "FitGarments.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Enter Measurements", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter and save the required measurements.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Measures.png is the same file the fitting top shows, because both articles build the
        ' path from the same local folder.
        sImageName = sFitGarmentImagePath & "Measures.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Draft Fit Garments", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose the appropriate fit garment on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "CatalogFitGarments.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' This intro item reads "default ease shown below" where the top article reads "default
        ' ease settings". The knit pants article uses this wording, and the children's pants and
        ' leotard articles use the top's.
        AppendBulletItemHTMLArrow(GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Same conversion as in the top article: 0.75 × 2.54 = 1.905 → 1.9, 2.5 × 2.54 = 6.35 →
        ' 6.4, and 0.5 × 2.54 = 1.27 → 1.3.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "waist ease - 0.75 (1.9 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "hip ease - 2.5 (6.4 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "crotch ease - 0.5 (1.3 cm)", sBodyText)

        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "EaseSettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Save and Print the Fit Garment", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "SaveToolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        InsertHelpImageDivider(sBodyText)
        sImageName = sFitGarmentImagePath & "PrintSaveNext.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        InsertHelpImageDivider(sBodyText)
        ' PrintScreenPants.png is read from the DraftFitGarments folder itself. The children's and
        ' knit pants articles read a file of the same name from their PMC and PMK sub-folders.
        sImageName = sFitGarmentImagePath & "PrintScreenPants.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Sew the Fit Garment", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The woven pants give the fabric step as one item, with the no-prints rule in the same
        ' sentence. The children's pants do the same, while the top, knit pants and leotard split
        ' it into two items.
        AppendBulletItemHTMLArrow(GetArrowColor, "Sew your fit garment in a light-colored light weight fabric - <span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "Fabrics.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' PantsMarkings.png, which illustrates these lines, is read from the DraftFitGarments
        ' folder here and from the PMC or PMK sub-folder in the other two pants articles.
        AppendBulletItemHTMLArrow(GetArrowColor, "Mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use a dark marker that will be visible in a photo.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "PantsMarkings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Pants")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "PantsSeams.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' This list asks for an attached waistband. The knit pants article asks for elastic in the
        ' waistband at the same point, and its caption changes with it.
        AppendBulletItemHTMLArrow(GetArrowColor, "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Trim and clip the crotch seam.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sFitGarmentImagePath & "PantsSew.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waistband and Zipper")

        InsertHelpImageDivider(sBodyText)
        ' This Fitting Support list has nine items, the same count as in the top article. Its DO
        ' NOT item uses txt-dkbluebold, where the other fit garment articles use txt-dkredbold.
        InsertHelpH2("Fitting Support", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Try on your fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">DO NOT</span> send close up views.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' This PhotosPants.png is also the file the children's pants article ends with, because
        ' that article builds the same folder from sImagePath.
        sImageName = sFitGarmentImagePath & "PhotosPants.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")
    End Sub

    ''' <summary>
    ''' Children's pants article. The page shows PMC images where they exist, and shared screenshots
    ''' everywhere else.
    ''' </summary>
    Friend Sub PMCFittingPantsArticle(ByRef sBodyText As String)
        ' Points the sub-folder at PMC before any image below reads it. Only the style-specific
        ' images use it. The fit garment, measurement, interface, toolbar and print screenshots
        ' come from paths written out in full.
        sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMC\"
        ' Only two notes follow the intro rows here. The too-tight warning note that the other fit
        ' garment articles append as their third note is not part of this article.
        InsertHelpH1("Drafting the Fitting Pants", sBodyText)
        InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by BrivoMex support.", sBodyText)
        ' PMCFitGarments.png is read from the draftfitgarments folder itself, not through
        ' sImageSubPath, so the PMC sub-folder set above does not affect this image.
        sImageName = sImagePath & "articles\draftfitgarments\PMCFitGarments.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Enter Measurements", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        ' The Enter Measurements list has five items here instead of three, adding the standard
        ' charts and the child's height. The choice between actual and standard measurements is
        ' text only; nothing in this method reads a chart.
        AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">CHILDREN'S</span> program ships with standard measurement charts to make it easier to sew for children, toddlers, and infants.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter the child's actual measurements or choose a standard measurement chart based on the child's waist or hip measurement (whichever is larger).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter the child's actual height and save the chart under the child's name.", sBodyText)

        EndBulletListRowHTML(sBodyText)
        ' The two measurement images are placed back to back with no divider between them, both
        ' from the shared Measurements folder rather than the PMC sub-folder.
        sImageName = sImagePath & "articles\Measurements\PMCMeasures.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
        sImageName = sImagePath & "articles\Measurements\PMCStandardCharts.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Standard Measurement Charts")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Draft Fit Garments", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' This article, the knit pants and the leotard add a step that sets the Classic interface
        ' before the fit garment is chosen. The woven top and pants articles go straight to the
        ' Style Catalog.
        AppendBulletItemHTMLArrow(GetArrowColor, "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' InterfaceClassic.png is shared: the same path is built here, in FittingKnitPantsArticle
        ' and in FittingLeotardArticle.
        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select Fitting Pants on the Fit Garments screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' sImageSubPath was set at the top of this method, so this resolves to sImagePath followed
        ' by Articles\DraftFitGarments\PMC\PantsStyle.png. Moving this read above that assignment
        ' would pick up whichever folder the previous article left.
        sImageName = sImageSubPath & "PantsStyle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
        EndBulletListRowHTML(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Children's pants defaults, typed by hand: 0.5 × 2.54 = 1.27 → 1.3 and 2 × 2.54 = 5.08 →
        ' 5.1.
        AppendBulletItemHTMLArrow(GetArrowColor, "waist ease - 0.5 (1.3 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "hip ease - 2 (5.1 cm)", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' EaseSettings.png comes from the PMC sub-folder, so it is a different file from the one
        ' the woven top and pants show, though the name is the same.
        sImageName = sImageSubPath & "EaseSettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Save and Print the Fit Garment", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The save and print screenshots are shared except the last, which names the PMC folder in
        ' full instead of reading sImageSubPath. Both forms point at the same folder, so changing
        ' the sImageSubPath assignment alone would not move that image.
        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "articles\draftfitgarments\PMC\PrintScreenPants.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Sew the Fit Garment", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Sew your fit garment in a light-colored light weight fabric - <span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' From here to the end of the sewing section, each image is read through sImageSubPath, so
        ' all four come from the PMC folder.
        sImageName = sImageSubPath & "Fabrics.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use a dark marker that will be visible in a photo.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "PantsMarkings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Pants")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "PantsSeams.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Trim and clip the crotch seam.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "PantsSew.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waistband and Zipper")
        ' The divider before Fitting Support is placed at the end of this block, with the H2 after
        ' it. The page order therefore matches the other articles: image, divider, heading.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Fitting Support", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The first item is worded for a child. The other eight match the woven pants list, except
        ' that this article's DO NOT item uses txt-dkredbold.
        AppendBulletItemHTMLArrow(GetArrowColor, "Try the fit garment on your child.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The closing image is read from the shared draftfitgarments folder rather than through
        ' sImageSubPath, so it is the same PhotosPants.png the woven pants article shows.
        sImageName = sImagePath & "articles\draftfitgarments\PhotosPants.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

    End Sub

    ''' <summary>
    ''' Knit pants article. It sets udtGlobal.BodyType to 0 while it builds the page body and puts
    ''' the previous value back before returning.
    ''' </summary>
    Friend Sub FittingKnitPantsArticle(ByRef sBodyText As String)
        ' Points the sub-folder at PMK before the first image below reads it.
        sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMK\"
        ' Building this article sets the shared body type to 0 while it runs. The previous value
        ' is restored at the end, so FittingLeotardArticle still sees the user's body type.
        Dim iSavedBodyType = udtGlobal.BodyType
        ' Between here and the restore at the end, no line of this method reads BodyType. The
        ' value 0 is in place for every helper call the article makes.
        udtGlobal.BodyType = 0

        ' The intro, including its three notes, matches the woven pants article text for text.
        ' Only the image that follows differs.
        InsertHelpH1("Drafting the Fitting Pants", sBodyText)
        InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by BrivoMex support.", sBodyText)
        InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        ' Unlike the children's article, the knit pants fit garments image sits inside the
        ' sub-folder: with sImageSubPath set above, this is sImagePath followed by
        ' Articles\DraftFitGarments\PMK\PMKFitGarments.png.
        sImageName = sImageSubPath & "PMKFitGarments.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Enter Measurements", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter and save the required measurements.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The knit pants article shows PMVMeasures.png from the shared Measurements folder.
        ' FittingLeotardArticle shows the same file for every body type other than 1.
        sImageName = sImagePath & "articles\Measurements\PMVMeasures.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Draft Fit Garments", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select Fitting Pants on the Fit Garments screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "PantsStyle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
        EndBulletListRowHTML(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The knit pants list no waist ease. Hip 2 in gives 5.08, shown as 5.1 cm, and crotch 0.5
        ' in gives 1.27, shown as 1.3 cm.
        AppendBulletItemHTMLArrow(GetArrowColor, "hip ease - 2 (5.1 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "crotch ease - 0.5 (1.3 cm)", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' EaseSettings.png here comes from the PMK sub-folder and is a different file from the PMC
        ' and DraftFitGarments files of the same name.
        sImageName = sImageSubPath & "EaseSettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Save and Print the Fit Garment", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        InsertHelpImageDivider(sBodyText)
        ' As in the children's article, the print screen names its sub-folder, PMK, in full
        ' instead of reading sImageSubPath.
        sImageName = sImagePath & "articles\draftfitgarments\PMK\PrintScreenPants.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Sew the Fit Garment", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "Fabrics.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use a dark marker that will be visible in a photo.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "PantsMarkings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Pants")

        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "PantsSeams.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam.", sBodyText)
        ' Elastic in the waistband replaces the woven pants' waistband item, and the caption for
        ' this list's image reads Elastic Waist and Zipper to match.
        AppendBulletItemHTMLArrow(GetArrowColor, "You <span class=""txt-dkredbold"">MUST</span> insert elastic into the waistband.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Trim and clip the crotch seam.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "PantsSew.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Elastic Waist and Zipper")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Fitting Support", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Try on your fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Unlike the children's article, the closing photos image is read from the PMK sub-folder,
        ' so every sewing and support image here comes through sImageSubPath.
        sImageName = sImageSubPath & "PhotosPants.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")
        ' The restore is the last statement, after the final image is placed, so the saved value
        ' returns only once the whole body has been appended.
        udtGlobal.BodyType = iSavedBodyType

    End Sub

    ''' <summary>
    ''' Leotard article. Its image folder and measurement screenshot depend on udtGlobal.BodyType,
    ''' which is read twice: once for the sub-folder and once for the measurement image.
    ''' </summary>
    Friend Sub FittingLeotardArticle(ByRef sBodyText As String)
        ' Body type 1 selects the PMT image folder, and every other value selects PMV. That
        ' includes 0. This must run before the first read of
        ' sImageSubPath below, because the field still holds the folder the previous article left
        ' in it.
        Select Case udtGlobal.BodyType
            Case 1
                sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMT\"
            Case Else
                sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMV\"
        End Select

        ' The intro rows and the three notes match the knit pants article text for text, with the
        ' contact in txt-dkgreenbold.
        InsertHelpH1("Drafting the Fitting Leotard", sBodyText)
        InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by BrivoMex support.", sBodyText)
        InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        ' With BodyType 1, this resolves to sImagePath followed by
        ' Articles\DraftFitGarments\PMT\FitGarments.png. With 0, 2 or any other value, it resolves
        ' to the same name under PMV.
        sImageName = sImageSubPath & "FitGarments.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Enter Measurements", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter and save the required measurements.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The measurement screenshot uses the same body-type split as the folder choice above. It
        ' lives in the shared Measurements folder, not in the sub-folder.
        Select Case udtGlobal.BodyType
            Case 1
                sImageName = sImagePath & "articles\Measurements\PMTMeasures.png"
            Case Else
                sImageName = sImagePath & "articles\Measurements\PMVMeasures.png"
        End Select
        ' Both Case branches assign sImageName, so when this call reads it, it holds either the
        ' PMT or the PMV measurement path, never a value left by an earlier image.
        PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Draft Fit Garments", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        ' The leotard's style image is LeotardStyle.png in the chosen sub-folder. The pants
        ' articles read PantsStyle.png from theirs.
        AppendBulletItemHTMLArrow(GetArrowColor, "Select Fitting Leotard on the Fit Garments screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "LeotardStyle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
        EndBulletListRowHTML(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The leotard ease matches the fitting top: 2, 1 and 2 inches, shown as 5.1, 2.5 and 5.1
        ' cm.
        AppendBulletItemHTMLArrow(GetArrowColor, "chest ease - 2 (5.1 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "waist ease - 1 (2.5 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "hip ease - 2 (5.1 cm)", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' EaseSettings.png also follows the body-type folder: a body type of 1 reads the PMT copy,
        ' and any other value reads the PMV copy.
        sImageName = sImageSubPath & "EaseSettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Save and Print the Fit Garment", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        InsertHelpImageDivider(sBodyText)
        ' This print-screen path names the PMV folder directly instead of going through
        ' sImageSubPath, so it is the same for both body types.
        sImageName = sImagePath & "articles\draftfitgarments\PMV\PrintScreenLeotard.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

        ' The sewing section uses sImageSubPath for every image, so it follows the body-type
        ' choice made at the top.
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Sew the Fit Garment", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "Fabrics.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use a dark marker that will be visible in a photo.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "LeotardMarkings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Leotard")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        ' Seam allowances are left off at the neck edge and sleeve hem here. The top article also
        ' names the skirt hem at this point.
        AppendBulletItemHTMLArrow(GetArrowColor, "The patterns DO NOT draft with seam allowances at the neck edge or sleeve hem. Leave as a cut edge.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "LeotardSeams.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Trim and clip the sleeve seams.", sBodyText)
        ' The leotard list has a fourth item for leg elastic that the top's list lacks, while the
        ' caption below stays Sleeves and Zipper as in the top.
        AppendBulletItemHTMLArrow(GetArrowColor, "Attach elastic to the leg openings.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "LeotardSew.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Fitting Support", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Try on your fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' PhotosLeotard.png is read through sImageSubPath, so the closing photo image also follows
        ' the body-type choice made at the top.
        sImageName = sImageSubPath & "PhotosLeotard.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")
    End Sub

    ''' <summary>
    ''' Defaults article. Its images are read from the indexhelp folder under sImagePath, spelled
    ''' here in a different case from "IndexHelp" elsewhere. Windows matches file names without
    ''' regard to case, so both spellings reach the same folder.
    ''' </summary>
    Friend Sub SettingDefaultsArticle(ByRef sBodyText As String)
        ' Three rows and two notes come first, then one image. The notes are appended after all
        ' the rows, so both appear together just above the Help Center Style Settings image.
        InsertHelpH1("Fit and Design Defaults", sBodyText)
        InsertHelpRow("After you have completed your fitting garments and are satisfied with the fit, the program provides the ability for you to choose your own default settings for many of the settings used fitting such as armhole depth, ease, neckline depth, etc.", sBodyText)
        InsertHelpRow("Once saved, these defaults settings will be recalled and used to make the initial settings for your styled patterns.  Default settings must be saved for each measurement chart while it is loaded.", sBodyText)
        InsertHelpRow("We highly recommend that you review each setting on the <span class=""txt-dkbluebold"">HELP CENTER STYLE SETTINGS TAB</span> to better understand how each setting affects drafting the patterns.  The Defaults Summaries can be viewed for each style screen by clicking on the corresponding tab.", sBodyText)
        InsertHelpNoteHTML("The program requires initial settings to draft patterns.  When you launch the program for the first time, the patterns will be drafted to factory settings.  Factory settings <span class=""txt-dkgraybold"">ARE NOT</span> our recommendations for your personal settings.  They are simply a place for the program to start.  Your fitting garments and personal preferences will determine your default fit settings.", sBodyText)
        InsertHelpNoteHTML("If you make desired settings on any garment style screen and want to save these settings as defaults for future garments, choose Defaults on the garment screen top toolbar. ", sBodyText)

        ' With sImagePath as the prefix, this becomes
        ' ...\Help\Images\indexhelp\helpcentersettings.png, with the file name itself all in lower
        ' case.
        sImageName = sImagePath & "indexhelp\helpcentersettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Help Center Style Settings")

        InsertHelpImageDivider(sBodyText)
        ' The four-item list opens only after the divider, so the divider separates the first
        ' image from the steps.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To set Fit and Design Defaults for a measurement chart, first load the measurement chart on the MEASUREMENTS screen and press <span class=""txt-dkbluebold"">DONE</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">WOMEN, MEN, OR CHILDREN</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select your style on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">DEFAULTS</span> on the <span class=""txt-dkbluebold"">DESIGN</span> screen toolbar.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Two screenshots follow the list, each followed by a divider, before the second list
        ' opens.
        sImageName = sImagePath & "indexhelp\CatalogWomen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Style")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "indexhelp\DefaultsToolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Defaults on the Toolbar")
        InsertHelpImageDivider(sBodyText)

        ' The second list has six items and is closed before the note. The note is appended
        ' outside the list and sits just above the Defaults1.png image.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Default Settings screen will appear with the settings set for the garment type.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Make any desired changes to the available default settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-dkbluebold"">SAVE</span> button to save the default settings as indicated.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-dkbluebold"">RESET</span> button to to return to our factory default settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The default settings will be recalled the next time the program is launched, the measurement chart is loaded, and the garment type is chosen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To view the current default settings, click on the <span class=""txt-dkbluebold"">DEFAULTS</span> tab on the <span class=""txt-dkbluebold"">DESIGN</span> screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpNoteHTML("The available default settings will vary among the garment types such as tops or pants.", sBodyText)
        sImageName = sImagePath & "indexhelp\Defaults1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit and Design Default Settings")
        InsertHelpImageDivider(sBodyText)

        ' The last two images share the caption Fit and Design Default Settings. Unlike the two
        ' hipline images in PictureYourFitArticle, they are separated by a divider. The article
        ' ends on this image, with no divider after it.
        sImageName = sImagePath & "indexhelp\DefaultsTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit and Design Default Settings")
    End Sub

End Module
