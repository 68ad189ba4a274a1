''' <summary>
''' Builds the measurement help articles as HTML by calling shared help-page helpers in a fixed
''' order, passing the caller's sBodyText by reference to every call so the article takes shape in
''' that one string. Six Friend subs each produce one article, and most sections follow the same
''' pattern: a heading, a bullet or numbered list opened and closed by paired create/end calls, then
''' an image whose path is built from sImagePath and placed, then a divider. The module-level
''' sImageName is scratch state shared by all subs, and it is reassigned immediately before every
''' image placement. Apart from the caller's string, the only outside values that change what is
''' written are gbPrintDoc, which suppresses the large overview figures, and udtGlobal.BodyType,
''' which selects the image file prefix in the body-marking article.
''' </summary>
Friend Module modEPMeasures
    ''' <summary>
    ''' Evaluated once, when the module is first used, so a later change to gsSystemPath is not
    ''' picked up by this module. The trailing backslash lets each sub append a relative name such
    ''' as "Measurements\MeasPerson.png" directly, giving gsSystemPath &amp;
    ''' "\Help\Images\Articles\Measurements\MeasPerson.png".
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\Articles\"
    ''' <summary>
    ''' Holds one image path at a time for every sub in the module. Each placement assigns it on the
    ''' line directly before PlaceArticleImageBelow, so no sub relies on a value left behind by an
    ''' earlier image or an earlier article.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Passed unchanged to every bullet and numbered list row created in this module, so editing
    ''' this one value changes all of those rows together. It is kept as a string because that is
    ''' the form the list-row helpers receive here.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Writes the introductory measurements article in three parts: a top-level heading with rules
    ''' and notes about measuring real people, a second-level section pointing to the instructions,
    ''' PDF guide and videos, and a "Getting Help" section about sending measurements and photos.
    ''' All content goes into the caller's sBodyText, so the caller must pass the string it wants
    ''' extended.
    ''' </summary>
    Friend Sub MeasuresIntroArticle(ByRef sBodyText As String)
        InsertHelpH1("Introduction to Measurements", sBodyText)
        ' The prose is raw HTML: the span class attributes carry the emphasis, and the doubled
        ' quotes are Visual Basic's escape for a quote inside a string literal. Because the text
        ' is HTML, a literal "<" or "&" typed into any of these strings would be read as markup.
        InsertHelpRow("To begin the process of creating custom fit patterns, an accurate set of body measurements <span class=""txt-dkredbold"">MUST</span> first be taken.", sBodyText)
        ' Opens a bullet list row. The list items below belong to it only up to the matching
        ' EndBulletListRowHTML, so no heading, note or image call should be placed between the
        ' open and the close.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called again for each item rather than being read once, so every bullet
        ' uses whatever value it returns at that moment.
        AppendBulletItemHTMLArrow(GetArrowColor, "Measurements <span class=""txt-dkredbold"">MUST</span> be taken according to our instructions for the program to work properly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "While we do not recommend it, if you have no one to assist you, it is possible to take the required measurements yourself.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Follow the instructions carefully in the <span class=""txt-dkbluebold"">MARKING THE BODY</span> article.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To take accurate body measurements and mark the body properly, measurements <span class=""txt-dkredbold"">MUST</span> be taken while wearing the proper undergarments.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The three notes follow the closed list as separate blocks. They appear in the order of
        ' these calls, which puts the real-people warning first and the tape-measure check last.
        InsertHelpNoteHTML("You <span class=""txt-dkredbold"">MUST</span> take body measurements from <span class=""txt-dkbluebold"">REAL</span> people.  The program CANNOT draft patterns for standard or generic measurement charts. These measurements are not taken in the way the program requires.", sBodyText)
        InsertHelpNoteHTML("We CANNOT help you with fitting if you do not take measurements from real people.", sBodyText)
        InsertHelpNoteHTML("Double check your measuring tape against a wooden or metal yardstick.  Tape measures can stretch out of shape over time and become inaccurate.", sBodyText)
        ' Each image path is the shared article folder plus a subfolder and file name. The file
        ' has to exist under that exact relative name for the image call to find it.
        sImageName = sImagePath & "Measurements\MeasPerson.png"
        ' The third argument is the text that goes with this picture. Each image in the module
        ' gets its own text, even when two images share a file folder.
        PlaceArticleImageBelow(sBodyText, sImageName, "Measure a real person")
        ' In this article a divider follows every image, which separates the picture from the next
        ' heading or text row.
        InsertHelpImageDivider(sBodyText)

        ' The second-level heading begins a section made of three text-and-image pairs:
        ' illustrated instructions, the PDF guide, and the video tab. Each pair is followed by a
        ' divider.
        InsertHelpH2("Measuring Instructions and Videos", sBodyText)
        InsertHelpRow("Illustrated instructions for taking each of the required measurements can be found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        sImageName = sImagePath & "Measurements\MeasTaking.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Instructions")
        InsertHelpImageDivider(sBodyText)
        ' This row and its image describe the PDF guide. Keep the text-then-image order so each
        ' screenshot appears under the paragraph that refers to it.
        InsertHelpRow("The <span class=""txt-dkbluebold"">MEASUREMENTS GUIDE</span> in PDF format can be found on the <span class=""txt-dkbluebold"">HELP CENTER</span> toolbar.  This guide can be printed in Adobe Reader, if desired.", sBodyText)
        sImageName = sImagePath & "Measurements\HelpGuide.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Guide in PDF Format")
        InsertHelpImageDivider(sBodyText)
        ' This is the longest row in the article. It walks the reader through the navigation from
        ' the home screen to the videos tab, and the screenshot placed right after it shows that
        ' tab.
        InsertHelpRow("To access <span class=""txt-dkbluebold"">VIDEOS</span> illustrating each measurement and how it is taken as well as marking the body and locating the waistline, click on <span class=""txt-dkbluebold"">HELP</span> on the <span class=""txt-dkbluebold"">HOME</span> screen go to the <span class=""txt-dkbluebold"">VIDEOS</span> tab on the <span class=""txt-dkbluebold"">HELP CENTER</span> screen. Select the desired video from the list to play.", sBodyText)
        sImageName = sImagePath & "Measurements\helpvideostab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Videos")
        InsertHelpImageDivider(sBodyText)

        ' The last section describes sending a summary with photos. Its two-step bullet list is
        ' closed before the screenshot is placed, so the image sits below the list and not inside
        ' it.
        InsertHelpH2("Getting Help", sBodyText)
        InsertHelpRow("We are always available to answer your measuring and fit questions. Once you have completed your fitting garments, you can save and send us the Style Summary which will contain your measurements and settings and can include photos of you in your fit garments.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To add front, back, and side view photos, if you have them, click on Measurements on the <span class=""txt-dkbluebold"">HOME</span> screen and open your measurement chart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on the <span class=""txt-dkbluebold"">PHOTOS</span> tab and open each photo and then save your measurement chart.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\ChartPhotos.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Photos")
        InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Writes the women's measurement article. It begins with its own top-level heading and general
    ''' advice rows, then adds one third-level section per measurement in a fixed order: chest,
    ''' center back, back shoulder, neck, waist, hip, crotch, bicep, height and bra cup. The bra cup
    ''' section ends with an underbust subsection.
    ''' </summary>
    Friend Sub WomenMeasuresArticle(ByRef sBodyText As String)
        InsertHelpH1("Taking Measurements", sBodyText)
        InsertHelpRow("This document will guide you in taking the measurements needed to draft custom fit patterns in your program.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Take the measurements from the larger side of the body to make your first fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Make sure to wear proper undergarments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To test your measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' These three rows follow the closed advice list as plain paragraphs. The last one sends
        ' the reader to the measurements screen, so it is kept just before the per-measurement
        ' sections begin.
        InsertHelpRow("<span class=""txt-dkredbold"">DO NOT</span> agonize over the measurements. Your body measurements are just a place to start the fitting process.", sBodyText)
        InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. Your real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
        InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)

        ' The section heading is always written. Only the overview figure under it depends on the
        ' print flag.
        InsertHelpH2("Women's Measurements", sBodyText)
        ' When gbPrintDoc is True, the overview figure and its divider are skipped, and the
        ' heading is followed directly by the first measurement section. The per-measurement
        ' images further down are not gated, so they still appear in the printed document.
        If Not gbPrintDoc Then
            sImageName = sImagePath & "Measurements\WomenMeasures.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Women's Measurements")
            InsertHelpImageDivider(sBodyText)
        End If

        ' Every measurement section repeats the same sequence: heading, bullet list open, items,
        ' list close, image path, image, divider. Copying one block is the safest way to add a new
        ' measurement.
        InsertHelpH3("Chest Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
        ' This sentence also appears word for word in the waist section below. An edit to one copy
        ' does not change the other.
        AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Placement of the sideseam at the armhole and waistline will vary depending upon the bust cup size as determined by a comparison of the chest circumference and bra cup size. The side/arm point and side/waist point settings can be used to move the sideseam forward or backward as needed.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\Chest.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Center Back Length", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Be sure to hold the head erect when taking this measurement. Bending the head forward will increase the measurement artificially.", sBodyText)
        ' This states a rule that front length must be about 1.5 inches shorter than back length.
        ' It is only displayed text, and nothing in this module compares measurements.
        AppendBulletItemHTMLArrow(GetArrowColor, "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The back neckline depth setting will change this measurement.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
        ' This statement describes checking done elsewhere in the program. The sub only writes the
        ' sentence and does not apply the limit.
        AppendBulletItemHTMLArrow(GetArrowColor, "The program will NOT allow a center back length shorter than the center front length.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\Cb.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Back Shoulder Width", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
        ' Values in the prose are given in both inches and centimetres, for example 0.5 inches
        ' (1.25 cm) and 2 inches (5 cm). An edit to one unit needs a matching edit to the other.
        AppendBulletItemHTMLArrow(GetArrowColor, "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "People with dowager hump may also have a larger difference between the back and front shoulder widths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The back shoulder width will influence the shape of the back armhole.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders And neck with age, muscular development from weight training Or swimming, And weight gain. Weight adds padding to the back shoulders, the back of the neck area And the circumference of the neck.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\BWidth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Neck Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Each H3 section's image is taken from the "women" subfolder, so the men's and children's
        ' articles can reuse the same file names from their own folders.
        AppendBulletItemHTMLArrow(GetArrowColor, "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "This measurement will be approximately 13 inches (33 cm) for the average woman.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\Neck.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Waist Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The waist section has the longest list in this article. It explains how the waist
        ' measurement works together with the chest and hip measurements when darts are sized.
        AppendBulletItemHTMLArrow(GetArrowColor, "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Waist Circumference is used for all dresses with waistline seams, blouses, jackets, jumpsuits, and sheaths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The file name is passed exactly as written here, including its lowercase spelling, and
        ' it must match the file placed under the women subfolder.
        sImageName = sImagePath & "Measurements\women\waist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Hip Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
        ' This describes straight-sideseam drafting from the largest of three circumferences. For
        ' example, with a chest of 40, a waist of 32 and a hip of 42, the text implies that 42 is
        ' used. It is explanation only, and the drafting is not done here.
        AppendBulletItemHTMLArrow(GetArrowColor, "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\hip.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
        InsertHelpImageDivider(sBodyText)

        ' The crotch length section is repeated almost word for word in the men's and children's
        ' articles. Only the image folder differs.
        InsertHelpH3("Crotch Length", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\CrotchLength.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Bicep Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The bicep section includes two extra bullets in the women's article, covering the
        ' armhole depth setting being greyed out. The men's article leaves out the second of
        ' these.
        AppendBulletItemHTMLArrow(GetArrowColor, "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "As a result, the armhole depth setting may be greyed out to prevent you from making additional armhole depth adjustments that would distort side bust darts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\Bicep.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Height", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The height section closes its list before its image, as the other sections do. The text
        ' says height also drives defaults and drop-down limits, which happens outside this
        ' module.
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\Height.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Height")
        InsertHelpImageDivider(sBodyText)

        ' The bra cup section is the last one here and the only one with a fourth-level
        ' subsection. Its bullet text closely matches the standalone bra cup article below, but
        ' the two differ in the per-cup-size sentence.
        InsertHelpH3("Bra Cup Size", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Bra Cup Size is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
        ' The worked rule in the prose is 3/8 inch (1 cm) per cup size from C upward, and a
        ' decrease for A. The standalone article states the increase without this qualifier.
        AppendBulletItemHTMLArrow(GetArrowColor, "The center front length will increase 3/8 inch (1 cm) per cup size for C cup and higher and decrease for the A cup.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F in Boutique.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' A fourth-level heading is used because the underbust text sits under the third-level bra
        ' cup heading. The standalone article uses a third-level heading for the same text because
        ' its top is a first-level heading.
        InsertHelpH4("Underbust Measurement", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
        ' "The chart below" refers to the chart image placed two images later. Keep the underbust
        ' photo and the chart after this list, in this order, or the reference no longer points at
        ' the chart.
        AppendBulletItemHTMLArrow(GetArrowColor, "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\UnderBust.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")
        InsertHelpImageDivider(sBodyText)
        ' The chart comes straight from the Measurements folder rather than the women subfolder,
        ' so it is the same file the standalone bra cup article places.
        sImageName = sImagePath & "Measurements\bracupsizechart.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")
        InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Writes the men's measurement article. It starts at a second-level heading and has no
    ''' top-level heading or advice rows of its own. The section order matches the women's article
    ''' up to height, with no bra cup section, and every image comes from the "men" subfolder.
    ''' </summary>
    Friend Sub MenMeasuresArticle(ByRef sBodyText As String)
        InsertHelpH2("Men's Measurements", sBodyText)
        ' The same print-flag gate as in the women's article. When gbPrintDoc is True, only the
        ' overview figure and its divider are left out.
        If Not gbPrintDoc Then
            sImageName = sImagePath & "Measurements\MenMeasures.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Men's Measurements")
            InsertHelpImageDivider(sBodyText)
        End If

        InsertHelpH3("Chest Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The men's chest text differs from the women's in naming the measuring points, and it has
        ' no dart or sideseam bullets.
        AppendBulletItemHTMLArrow(GetArrowColor, "The Chest Circumference is measured around the fullest part of the chest, crossing the nipples, and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\men\Chest.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Center Back Length", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Be sure to hold the head erect when taking this measurement. Bending the head forward will increase the measurement artificially.", sBodyText)
        ' The same front-versus-back length rule as in the women's article, repeated here as
        ' separate text, so corrections have to be made in both places.
        AppendBulletItemHTMLArrow(GetArrowColor, "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The back neckline depth setting will change this measurement.", sBodyText)
        ' This bullet mentions pants only, whereas the women's version mentions pants or skirts.
        AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length measurement does not affect pants.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\men\Cb.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Back Shoulder Width", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The back shoulder width will influence the shape of the back armhole.", sBodyText)
        ' This sentence duplicates the women's version, with minor capitalisation differences.
        AppendBulletItemHTMLArrow(GetArrowColor, "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders and neck with age, muscular development from weight training or swimming, and weight gain. Weight adds padding to the back shoulders, the back of the neck area and the circumference of the neck.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\men\BWidth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Neck Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\men\Neck.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Waist Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
        ' The men's waist bullets name shirts and torso darts instead of the women's garment list.
        ' Otherwise the list follows the same order as the women's waist section.
        AppendBulletItemHTMLArrow(GetArrowColor, "The Waist Circumference is used for all garments with waistline seams, shirts, jackets, and jumpsuits.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Waist Circumference determines the initial waist circumference for pants.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Pant Waist Circumference setting can be used to increase or decrease the pant waistlines after the center and side drop settings have been applied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the chest and waist circumference measurements will determine the size of the torso darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the waist and hip circumference measurements will determine the size of the pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\men\waist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Hip Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the waist and hip circumference measurements will determine the size of the pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\men\hip.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Crotch Length", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\men\CrotchLength.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Bicep Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
        ' The men's bicep list stops after the sleeve-cap bullet and leaves out the greyed-out
        ' armhole sentence from the women's article.
        AppendBulletItemHTMLArrow(GetArrowColor, "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\men\Bicep.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Height is the final section. A divider follows its image, as with every other image in
        ' this sub.
        InsertHelpH3("Height", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\men\Height.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Height")
        InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' Writes the children's measurement article, starting at a second-level heading like the men's
    ''' article. It covers chest, center back, back shoulder, neck, waist, hip, crotch and height,
    ''' with no bicep or bra cup sections, and takes each section image from the "children"
    ''' subfolder.
    ''' </summary>
    Friend Sub ChildrenMeasuresArticle(ByRef sBodyText As String)
        InsertHelpH2("Children's Measurements", sBodyText)
        ' The overview figure is gated by gbPrintDoc in the same way as in the other two
        ' measurement articles.
        If Not gbPrintDoc Then
            sImageName = sImagePath & "Measurements\MenMeasures.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Children's Measurements")
            InsertHelpImageDivider(sBodyText)
        End If

        InsertHelpH3("Chest Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\children\Chest.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Center Back Length", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The children's center back list leaves out the front-versus-back length bullet that the
        ' adult articles include.
        AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Be sure to hold the head erect when taking this measurement. Bending the head forward will increase the measurement artificially.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The back neckline depth setting will change this measurement.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\children\Cb.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Back Shoulder Width", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
        ' This bullet names the marking article by title, while the adult versions only say "as
        ' previously described".
        AppendBulletItemHTMLArrow(GetArrowColor, "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described in Marking the Body Locations.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The back shoulder width will influence the shape of the back armhole.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\children\BWidth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Neck Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\children\Neck.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Waist Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
        ' The children's waist list keeps the pant/skirt setting bullet but drops the dart-size
        ' bullets found in the adult articles.
        AppendBulletItemHTMLArrow(GetArrowColor, "Waist Circumference is used for all garments with waistline seams.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\children\waist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Hip Circumference", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
        ' This is the same straight-sideseam explanation as in the adult articles. For example, if
        ' the chest is the largest of the three circumferences, the text says it is the one used.
        AppendBulletItemHTMLArrow(GetArrowColor, "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\children\hip.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Crotch Length", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\children\CrotchLength.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
        InsertHelpImageDivider(sBodyText)

        ' Height is the final section. Unlike the adult articles, its list has an added bullet
        ' saying to enter the value as total inches or centimetres.
        InsertHelpH3("Height", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
        ' Only guidance text. How a height value is read or converted is not handled in this
        ' module.
        AppendBulletItemHTMLArrow(GetArrowColor, "Height should be entered as total inches or centimeters.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\children\Height.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Height")
    End Sub
    ''' <summary>
    ''' Writes a standalone bra cup article. It carries the same bullets as the women's bra cup
    ''' section under a top-level heading, followed by the underbust subsection and the same two
    ''' images, so the two copies must be edited separately.
    ''' </summary>
    Friend Sub BraCupArticle(ByRef sBodyText As String)
        InsertHelpH1("Bra Cup Size", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Bra Cup Size Is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
        ' This copy states the 3/8 inch (1 cm) increase for every cup size, without the C-and-up
        ' and A-cup wording used in the women's article.
        AppendBulletItemHTMLArrow(GetArrowColor, "The center front length will increase 3/8 inch (1 cm) per cup size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' A third-level heading is used here because the article's top level is a first-level
        ' heading.
        InsertHelpH3("Underbust Measurement", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The underbust photo is taken from the women subfolder, the same file the women's article
        ' uses.
        sImageName = sImagePath & "Measurements\women\UnderBust.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")
        ' The chart is placed immediately after the underbust photo, matching the list text's
        ' reference to a chart below.
        sImageName = sImagePath & "Measurements\bracupsizechart.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")
    End Sub
    ''' <summary>
    ''' Writes the body-marking article. It first picks a file-name prefix from the current body
    ''' type, then writes two second-level sections, each with a numbered list of steps, and ends
    ''' each section with a body-type-specific image followed by a divider.
    ''' </summary>
    Friend Sub MarkBodyArticle(ByRef sBodyText As String)
        ' Holds the prefix used to build both image file names further down. It is set once by the
        ' Select Case and is not changed afterwards.
        Dim sBodyCode As String
        ' Womens maps to "PMT" and Children maps to "PMC". Case Else catches every other value, so
        ' any body type other than those two uses "PMB". Because of that, sBodyCode is always
        ' assigned before it is used in the image paths.
        Select Case udtGlobal.BodyType
            Case enumGarmentType.bWomens
                sBodyCode = "PMT"
            Case enumGarmentType.bChildren
                sBodyCode = "PMC"
            Case Else
                sBodyCode = "PMB"
        End Select
        ' The top-level heading is written after the prefix is chosen. The body type affects only
        ' the two image paths, not any of the text.
        InsertHelpH1("Marking the Body", sBodyText)
        InsertHelpH2("Locate Centers and Shoulders", sBodyText)
        ' Opens the first numbered list. The True argument and sColSpan are passed as-is, and the
        ' list must be closed at EndNumberedListRowHTML before the notes that follow.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Each step's position comes from the order of these calls. Reordering them reorders the
        ' instructions the reader follows.
        AppendNumberedListItemHTML("Mark the center front at the neck base on top of the wish bone.", sBodyText)
        AppendNumberedListItemHTML("Mark the center back at neck base at the top of the spine.", sBodyText)
        AppendNumberedListItemHTML("Raise your arm about shoulder high and rotate forward.", sBodyText)
        AppendNumberedListItemHTML("The muscles on top of the shoulder separate and reveal a hollow just behind the shoulder bone.", sBodyText)
        AppendNumberedListItemHTML("Mark the top of the shoulder bone just forward of the hollow.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The two notes state the same fact from opposite directions, front lower than back and
        ' back higher than front. They are written one after the other below the closed list.
        InsertHelpNoteHTML("The <span class=""txt-dkbluebold"">CENTER FRONT</span> at the base of the neck is <span class=""txt-dkredbold"">ALWAYS LOWER</span> than the <span class=""txt-dkbluebold"">CENTER BACK</span> at the top of the spine.", sBodyText)
        InsertHelpNoteHTML("The <span class=""txt-dkbluebold"">CENTER BACK</span> at the top of the spine is <span class=""txt-dkredbold"">ALWAYS HIGHER</span> than the <span class=""txt-dkbluebold"">CENTER FRONT</span> at the base of the neck.", sBodyText)
        ' The prefix is placed directly in front of the file name. For example, a women's body
        ' type gives "Measurements\PMTMarkBody.png", and a children's body type gives
        ' "Measurements\PMCMarkBody.png". A file must exist for each of the three prefixes.
        sImageName = sImagePath & "Measurements\" & sBodyCode & "MarkBody.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mark Shoulder Points and CF and CB at Neck")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Locate the Waistline", sBodyText)
        ' The second numbered list is opened separately with the same arguments, and it is closed
        ' before the waistline image.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The step text gives the elastic width in both units, 3/8 inch (1 cm) to 1/2 inch (1.25
        ' cm). An edit to one unit needs a matching edit to the other.
        AppendNumberedListItemHTML("To locate the natural waistline, fasten elastic snugly around the waist. 3/8 inch (1 cm) to 1/2 inch (1.25 cm) wide elastic works best.", sBodyText)
        AppendNumberedListItemHTML("Bend from side to side so that the elastic finds the smallest indentation between the bustline and hip line Or have someone look at you from behind.", sBodyText)
        AppendNumberedListItemHTML("Once you have located the natural waistline, adjust the elastic so that it is parallel to the floor around the body.", sBodyText)
        AppendNumberedListItemHTML("The parallel natural waistline will likely be approximately 1 inch (2.5 cm) above the navel.", sBodyText)
        AppendNumberedListItemHTML("Placement of the elastic <span class=""txt-dkredbold"">MUST</span> be parallel to the floor all around the body For upper body measurements.", sBodyText)
        AppendNumberedListItemHTML("This location will NOT feel natural, but it is crucial that you locate the waistline correctly and parallel to the floor.", sBodyText)
        AppendNumberedListItemHTML("It is usually easier to locate the waistline by looking at the back of the body.", sBodyText)
        AppendNumberedListItemHTML("If necessary, use tape to hold the elastic level.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The same prefix as the first image. For example, "PMB" gives
        ' "Measurements\PMBLocateWaist.png".
        sImageName = sImagePath & "Measurements\" & sBodyCode & "LocateWaist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Locate Natural Waistline")
        ' The final divider follows the waistline image, so the article ends with a divider after
        ' its last picture.
        InsertHelpImageDivider(sBodyText)
    End Sub

End Module
