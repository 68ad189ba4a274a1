''' <summary>
''' Builds the assembly part of guide sheets for several bag, wallet, clutch and organizer patterns
''' by appending to a body string owned by the caller. Each routine follows the same order. It sets
''' the step title, raises the shared giStepCounter, inserts a divider and the title, and then emits
''' one or more list sections, each opened by SetListCounter and closed by CreateNumberedList or
''' CreateBulletList, with InsertStepLabel headings between sections where a guide has them. It
''' finishes by placing an image below. The routines share three module fields and never call one
''' another, so the caller decides which guide is rendered and in what order.
''' </summary>
Module modGSBags

    ''' <summary>
    ''' Shared title buffer. Every guide assigns it before it reaches InsertStepTitle, so a title
    ''' left over from an earlier call never appears in the output.
    ''' </summary>
    Private sStepTitle As String = ""
    ''' <summary>
    ''' Shared image name. It is assigned only just before PlaceImageBelow in each guide, so it
    ''' stays empty until the first guide finishes and then holds the last name built.
    ''' </summary>
    Private sImageName As String = ""
    ''' <summary>
    ''' Column span passed as text to every SetListCounter call in this module. Changing it changes
    ''' every list section in all eight guides at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Emits one numbered list with no InsertStepLabel headings. sBodyText is ByRef, so everything
    ''' the helpers add reaches the caller's string.
    ''' </summary>
    Friend Sub ExpandableToteGuide(ByRef sBodyText As String)

        ' This title text is also used by FlatToteGuide, BowTopPurseGuide and PurseOrganizerGuide.
        sStepTitle = "Assemble the Bag"

        ' The counter is raised once per guide and before the divider and title. Any later helper
        ' that reads giStepCounter sees the new value, so this line must stay ahead of
        ' InsertStepTitle.
        giStepCounter += 1

        ' Takes no body text argument, so whatever it produces does not pass through sBodyText in
        ' this routine. It runs before the title so the divider comes first.
        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        ' Opens the only list section of this guide. Every AppendListItem call up to
        ' CreateNumberedList belongs to it, and the items print in call order.
        SetListCounter(True, sColSpan, sBodyText)

        ' Pocket work comes first because the later seams close the bag and leave no flat fabric
        ' to attach pockets to.
        AppendListItem("Clean finish any pockets before assembling the tote bag.  If lining the bag, attach inside pockets to the lining.  Attach any outside pockets to the bag before assembling.", sBodyText)

        AppendListItem("With RIGHT SIDES together, pin the side panels to each side of the tote bag matching the marking symbols and stitch.", sBodyText)

        ' Several items here are conditional in wording ("if lining", "if not lining"). The code
        ' has no branch, so all of them are always emitted and the reader makes the choice.
        AppendListItem("Trim the seams.  Clean finish the raw edges if not lining the tote bag.", sBodyText)

        ' The optional plastic base must be basted in before the bottom is stitched to the bag by
        ' the later item.
        AppendListItem("If inserting a hard plastic base, sandwich the plastic between the two layers of the bag bottom and baste around the bottom to secure.", sBodyText)

        AppendListItem("Clean finish one long and both short edges of the tab closures.", sBodyText)

        ' The tab closures are basted before the bottom seam so that seam can catch them. The next
        ' item relies on this order.
        AppendListItem("With RIGHT sides together, pin the tab closures to each side at the bottom of the bag and baste.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch the bottom to the bag making certain the tab closures will be on the outside of the bag when finished.", sBodyText)

        AppendListItem("Trim and finish the seam if not lining the bag.", sBodyText)

        AppendListItem("Clean finish the top raw edge of the bag if not lining the bag.", sBodyText)

        ' Lining items follow the full bag assembly because the lining is stitched the same way as
        ' the bag.
        AppendListItem("If lining the bag, stitch the lining together the same as for the bag leaving a small opening to turn the bag right side out.", sBodyText)

        AppendListItem("With RIGHT SIDES together, match the top raw edges of the bag to the top raw edges of the lining.", sBodyText)

        AppendListItem("Stitch the lining to the bag.  Trim the seam and turn the bag right side out.", sBodyText)

        AppendListItem("Slipstitch the opening in the lining closed.", sBodyText)

        ' These three strap items have the same text as the last three items of FlatToteGuide.
        ' Editing one copy does not change the other.
        AppendListItem("Fold the two straps in half lengthwise.  Stitch the long side of each strap.  Turn the straps right side out.", sBodyText)

        AppendListItem("Position one strap on each side of the tote bag in the desired position.", sBodyText)

        AppendListItem("Stitch the straps to the bag making an X across each strap for security.", sBodyText)

        AppendListItem("Attach snaps, buttons, or velcro to the tab closures.", sBodyText)

        ' Closes the section opened by SetListCounter, with numbering.
        CreateNumberedList(sBodyText)

        ' The name is built only from udtImagePath.GuideSheets plus ".png". All eight guides use
        ' this same expression, so each one places the same image name no matter which bag is
        ' rendered.
        sImageName = udtImagePath.GuideSheets & ".png"

        ' Called last so the image follows every list in the guide.
        PlaceImageBelow(sImageName, sBodyText)

    End Sub
    ''' <summary>
    ''' Like ExpandableToteGuide, this emits a single numbered list under the shared title, here
    ''' with nine items and no section labels.
    ''' </summary>
    Friend Sub FlatToteGuide(ByRef sBodyText As String)

        sStepTitle = "Assemble the Bag"

        ' Raised before the divider and title, in the same place as in every other guide.
        giStepCounter += 1

        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        ' Opens the single list. The nine AppendListItem calls below print in this order.
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Clean finish all edges of the pocket.", sBodyText)

        ' The Velcro goes on while the pocket is still loose. Once it is stitched to the bag, the
        ' next items leave no room to reach it.
        AppendListItem("Attach a small square of Velcro where indicated on the pocket.", sBodyText)

        AppendListItem("Pin the pocket to the outside of the bag with the lower ege of the pocket flush with the lower seam line edge of the bag.", sBodyText)

        AppendListItem("Stitch the pocket to the bag along the two sides and stitching line marked on the pocket. The lower section of the pocket should be left hanging free.", sBodyText)

        ' Front and back are joined only after the pocket is stitched to the front, so the pocket
        ' stitching stays on the outside layer.
        AppendListItem("With RIGHT SIDES together, stitch the bag front to the bag back long the two sides and the bottom of the bag.", sBodyText)

        AppendListItem("Clean finish the top edge of the bag.", sBodyText)

        ' Same strap text as ExpandableToteGuide's last strap items.
        AppendListItem("Fold the two straps in half lengthwise.  Stitch the long side of each strap.  Turn the straps right side out.", sBodyText)

        AppendListItem("Position one strap on each side of the tote bag in the desired position.", sBodyText)

        AppendListItem("Stitch the straps to the bag making an X across each strap for security.", sBodyText)

        ' Closes the only section.
        CreateNumberedList(sBodyText)

        ' Same image name as every other guide in this module.
        sImageName = udtImagePath.GuideSheets & ".png"

        PlaceImageBelow(sImageName, sBodyText)

    End Sub
    ''' <summary>
    ''' Emits one unlabeled numbered list, then five labeled sections in a fixed order. The order
    ''' matters because later sections use pieces prepared earlier: the ticket and currency pockets
    ''' are basted to the lining before "Finishing the Wallet" joins the lining to the exterior.
    ''' </summary>
    Friend Sub TraveWalletGuide(ByRef sBodyText As String)

        sStepTitle = "Assemble the Wallet"

        ' Raised once for the whole wallet. The InsertStepLabel headings below are separate from
        ' this counter in the shown code.
        giStepCounter += 1

        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' A list section holding a single item. It prints before the first InsertStepLabel, so the
        ' interfacing note comes ahead of every labeled section.
        AppendListItem("Following the manufacturer's instructions, fuse interfacing to all of the patterns as indicated in the cutting guide above.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Each labeled section repeats the same trio: InsertStepLabel, SetListCounter with True
        ' and sColSpan, and a closing CreateNumberedList. A new section has to keep that trio to
        ' match the others.
        InsertStepLabel("Ticket Pocket, Passport Pocket, and ID Pocket", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' The ticket pocket items come before the passport items because the passport pocket is
        ' later placed on top of the finished ticket pocket.
        AppendListItem("With RIGHT sides together, stitch along the diagonal side and the seam just below the diagonal seam.", sBodyText)

        AppendListItem("Trim the seams and turn the pocket right side out and press.", sBodyText)

        AppendListItem("Topstitch along the stitched edge.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch around two sides and the top of the passport pocket.", sBodyText)

        AppendListItem("Trim the seams and turn the pocket right side out and press.", sBodyText)

        AppendListItem("Topstitch along top the stitched edge.", sBodyText)

        AppendListItem("Fold the remaining lower raw edges to the inside and press.", sBodyText)

        ' The ID pocket is stitched only along its lower edge here. Its sides are caught by the
        ' topstitching two items later, so those two items must stay in this order.
        AppendListItem("Position the vinyl ID pocket on top of the passport pocket where marked and stitch along the lower edge of the ID pocket.", sBodyText)

        AppendListItem("Position the passport pocket on top of the ticket pocket matching the lower edge of the pocket to the markings on the ticket pocket.", sBodyText)

        AppendListItem("Topstitch around the two sides and the lower edge of the passport pocket.  Make certain to catch the sides of the vinyl ID pocket.", sBodyText)

        ' Basting to the right side of the lining must happen before the lining is pinned to the
        ' exterior in the last section.
        AppendListItem("Baste the ticket pocket to the right side of the wallet lining matching the top, right, and bottom raw edges.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Currency Pocket, Coin Pocket, and Credit Card Pockets", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' This section ends by basting the currency pocket to the left side of the lining, the
        ' mirror of the ticket pocket step.
        AppendListItem("With RIGHT sides together, stitch along one long side of the currency pocket.", sBodyText)

        AppendListItem("Trim the seam, turn the pocket right side out and press.", sBodyText)

        AppendListItem("Topstitch along the stitched edge.", sBodyText)

        ' The coin pocket and flap items up to the second closure step repeat the text in
        ' CrossBodyPackGuide almost word for word. The only difference is the placement wording
        ' ("along the lower guide line"), so edits need to be made in both places.
        AppendListItem("Fold the coin pocket in half along the marked center line and press.", sBodyText)

        AppendListItem("BASTE along the marked pleat lines.", sBodyText)

        AppendListItem("From the WRONG side of the coin pocket, press the pleat flat such that the foldline of the pleat is lined up with the stitching line.", sBodyText)

        AppendListItem("Clean finish the upper edge of the pocket.", sBodyText)

        AppendListItem("Fold the remaining three edges of the pocket to the wrong side and press.", sBodyText)

        AppendListItem("Attach a snap or Velcro for the closure.", sBodyText)

        AppendListItem("Position the coin pocket on top of the currency pocket along the lower guide line.", sBodyText)

        AppendListItem("Topstitch around the three sides of the coin pocket.", sBodyText)

        ' The pleat basting is removed only after the topstitching holds the pleat, so this item
        ' must follow the topstitch item.
        AppendListItem("Remove the basting stitches for the pleat.", sBodyText)

        AppendListItem("With RIGHT sides together, fold the coin pocket flap in half along the marked center line.", sBodyText)

        AppendListItem("Stitch the two short sides.", sBodyText)

        AppendListItem("Trim the seams and turn the flap right side out and press.", sBodyText)

        AppendListItem("Position the coin pocket flap above the coin pocket with the remaining raw edge lined up with the top of the coin pocket.  The top of the flap should be pointing toward the top of the currency pocket.", sBodyText)

        AppendListItem("Stitch along the seam line.", sBodyText)

        AppendListItem("Trim the seam allowance close to the stitching line.", sBodyText)

        AppendListItem("Fold the flap down over the raw edge and top stitch the flap through all thickness encasing the raw edge.", sBodyText)

        AppendListItem("Attach a snap or Velcro for the closure.", sBodyText)

        ' The credit card pocket is placed "above the coin pocket", so its items come after the
        ' coin pocket and flap items.
        AppendListItem("With RIGHT sides together, stitch around the two short sides and one long side of the credit card pocket.", sBodyText)

        AppendListItem("Trim the seams and turn the pocket right side out and press.", sBodyText)

        AppendListItem("Fold the remaining long raw edge to the inside and press.", sBodyText)

        AppendListItem("Topstitch along the long stitched side of the pocket.", sBodyText)

        AppendListItem("Position the credit card pocket on top of the currency pocket above the coin pocket close to the top and left side of the currency pocket.", sBodyText)

        AppendListItem("Stitch the credit card pocket to the currency pocket along the top, left, and bottom sides of the pocket.", sBodyText)

        AppendListItem("Topstitch along the marked center line of the credit card pocket.", sBodyText)

        AppendListItem("Baste the currency pocket to the left side of the wallet lining matching the top, left, and bottom raw edges.", sBodyText)

        ' The pen holder elastic is sewn to the lining inside this section, before the lining is
        ' closed in the last section.
        AppendListItem("Stitch the ends of short piece of elastic together with a zig zag stitch to cover the raw edges.", sBodyText)

        AppendListItem("Stitch the elastic to the center of the lining to create the pen holder.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The tab gets one half of the closure here. The other half is attached to the exterior in
        ' the first item of "Finishing the Wallet", so the two sections depend on each other.
        InsertStepLabel("Tab Closure", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT sides together, stitch around the two long sides and one short side of the tab closure.", sBodyText)

        AppendListItem("Trim the seams and turn the tab right side out and press.", sBodyText)

        AppendListItem("Topstitch around the three stitched sides of the tab.", sBodyText)

        AppendListItem("Attach the socket half of a snap or the hook side of Velcro to the tab.", sBodyText)

        AppendListItem("With RIGHT sides together and matching the raw edges, baste the tab to the exterior wallet fabric matching the circle markings.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The heading says the strap is optional, but the code always emits this section. The
        ' choice is left to the reader.
        InsertStepLabel("Optional Wrist Strap", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT sides together, fold wrist strap in half lengthwise.", sBodyText)

        AppendListItem("Stitch around the long side and one short side of the strap.", sBodyText)

        AppendListItem("Trim the seams, turn the strap right side out and press.", sBodyText)

        ' Basted to the exterior, like the tab, so the final edge seam in the last section catches
        ' both.
        AppendListItem("With RIGHT sides together and raw matching the raw edges and rectangle markings, baste the wrist strap to the wallet exterior fabric.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The last section. It must stay after every other section because it closes the lining
        ' and exterior together.
        InsertStepLabel("Finishing the Wallet", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' This pairs with the tab closure item that attaches the socket or hook half.
        AppendListItem("Attach the other half of the snap or Velcro to the wallet exterior to match the snap or Velcro on the tab.", sBodyText)

        AppendListItem("With RIGHT sides together, pin the wallet lining to the wallet exterior matching the raw edges.", sBodyText)

        AppendListItem("Stitch around the four sides of the wallet leaving an opening for turning.", sBodyText)

        AppendListItem("Trim the seams, turn the wallet right side out and press.", sBodyText)

        AppendListItem("Fold the remaining raw edges to the inside and slip stitch the opening closed.", sBodyText)

        AppendListItem("Top stitch around the entire outside edges of the wallet.", sBodyText)

        ' Closes the final section before the image is placed.
        CreateNumberedList(sBodyText)

        ' Same image name expression as every other guide.
        sImageName = udtImagePath.GuideSheets & ".png"

        PlaceImageBelow(sImageName, sBodyText)

    End Sub
    ''' <summary>
    ''' Unlike the first three guides, the first InsertStepLabel comes straight after the title, so
    ''' every list in this guide sits under a label. The sections run preparation, phone, currency
    ''' and coin, miscellaneous, bottle, and completion.
    ''' </summary>
    Friend Sub CrossBodyPackGuide(ByRef sBodyText As String)

        sStepTitle = "Assemble the Pack"

        ' Raised once for the whole pack, before the divider and title.
        giStepCounter += 1

        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        ' This label is emitted before the first SetListCounter, so it heads the preparation list.
        InsertStepLabel("Prepare the Cross Body Pack", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Following the manufacturer's instructions, fuse interfacing to all of the patterns as indicated in the cutting guide above.", sBodyText)

        ' The note is emitted as an ordinary numbered item. The code has no separate note format
        ' here.
        AppendListItem("NOTE: interfacing for the pocket flaps and phone tab is only applied to one half of the pattern.", sBodyText)

        AppendListItem("Pockets can be organized as desired.  You can also subsitute another zippered currency pocket for one of the back miscellaneous pockets.", sBodyText)

        ' Reflective patches go on before any pocket is attached, so this item belongs in the
        ' preparation list ahead of the pocket sections.
        AppendListItem("Stitch any optional reflective patches to outsides of pockets before attaching pockets to the pack.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Phone Pocket", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Clean finish the top edge of the phone pocket.", sBodyText)

        AppendListItem("", sBodyText)

        ' The box bottom corners are stitched while the pocket is inside out. The trimming and
        ' turning items that follow depend on this order.
        AppendListItem("To make the phone pocket box bottom, with RIGHT sides together, fold the corners diagonally matching the circle markings as indicated.", sBodyText)

        AppendListItem("Stitch across the fold to create the mitred corners.", sBodyText)

        AppendListItem("Trim the corners and turn the pocket right side out.", sBodyText)

        AppendListItem("Press the bottom and side edges in.", sBodyText)

        AppendListItem("Center one side of a snap or the loop side of a small piece of Velcro 1 inch below the top edge of the pocket and attach.", sBodyText)

        AppendListItem("Position the phone pocket onto the pack base where indicated (or as desired) and topstitch the pocket to the pack base.", sBodyText)

        ' The phone tab is built after the pocket is attached, and the last item centers it above
        ' that pocket.
        AppendListItem("With RIGHT sides together, fold the phone tab in half along the center line marking.", sBodyText)

        AppendListItem("Stitch the two long sides together.", sBodyText)

        AppendListItem("Trim the seams and turn the tab right side out and press.", sBodyText)

        AppendListItem("Fold the remaining raw edge to the inside, press, and top stitch closed.", sBodyText)

        AppendListItem("Center the other side of a snap or the hook side of the Velcro near one of the short edges and attach.", sBodyText)

        AppendListItem("Center the phone tab just above the phone pocket and topstitch in place.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The miscellaneous pocket section refers back to this section's coin flap, so this
        ' section must stay before it.
        InsertStepLabel("Currency and Coin Pockets", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Fold under one long edge on the Currency Pocket Upper Section and the Currency Pocket.", sBodyText)

        AppendListItem("Finish the raw edges as desired.", sBodyText)

        ' The zipper joins the upper section to the pocket along the edges folded in the first
        ' item of this section.
        AppendListItem("Attach one side of a zipper along the folded edge of the Upper Section and the other side of the zipper along the folded edge of the Currency Pocket.", sBodyText)

        AppendListItem("Turn under all remaining raw edges and press.", sBodyText)

        ' The coin pocket and flap text matches TravelWalletGuide's coin items, apart from the
        ' placement wording.
        AppendListItem("Fold the coin pocket in half along the marked center line and press.", sBodyText)

        AppendListItem("BASTE along the marked pleat lines.", sBodyText)

        AppendListItem("From the WRONG side of the coin pocket, press the pleat flat such that the foldline of the pleat is lined up with the stitching line.", sBodyText)

        AppendListItem("Clean finish the upper edge of the pocket.", sBodyText)

        AppendListItem("Fold the remaining three edges of the pocket to the wrong side and press.", sBodyText)

        AppendListItem("Attach a snap or Velcro for the closure.", sBodyText)

        AppendListItem("Position the coin pocket on top of the currency pocket.", sBodyText)

        AppendListItem("Topstitch around the three sides of the coin pocket.", sBodyText)

        AppendListItem("Remove the basting stitches for the pleat.", sBodyText)

        AppendListItem("With RIGHT sides together, fold the coin pocket flap in half along the marked center line.", sBodyText)

        AppendListItem("Stitch the two short sides.", sBodyText)

        AppendListItem("Trim the seams and turn the flap right side out and press.", sBodyText)

        AppendListItem("Position the coin pocket flap above the coin pocket with the remaining raw edge lined up with the top of the coin pocket.  The top of the flap should be pointing toward the top of the currency pocket.", sBodyText)

        AppendListItem("Stitch along the seam line.", sBodyText)

        AppendListItem("Trim the seam allowance close to the stitching line.", sBodyText)

        AppendListItem("Fold the flap down over the raw edge and top stitch the flap through all thickness encasing the raw edge.", sBodyText)

        AppendListItem("Attach a snap or Velcro for the closure.", sBodyText)

        ' Placing the finished currency pocket on the pack base is the last item, after the coin
        ' pocket and flap are complete.
        AppendListItem("Position the Currency Pocket onto the pack base where indicated (or as desired) and topstitch the pocket to the pack base.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Both items below describe their work "in the same manner" as the phone pocket and the
        ' coin flap, so this section must follow those sections in the output.
        InsertStepLabel("Miscellaneous Pockets", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Complete the front and back miscellaneous pockets in the same manner as the phone pocket.", sBodyText)

        AppendListItem("Complete the front and back pocket flaps in the same manner as the coin flap.", sBodyText)

        AppendListItem("Attach snaps or Velcro for the closures.", sBodyText)

        AppendListItem("Attach the front and back miscellaneous pockets where indicated (or as desired) and topstitch in place.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Bottle Pocket", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' The bottle pocket elastic items are nearly the same text as the side pocket items in
        ' TabletToteGuide and PurseOrganizerGuide. Only the pocket name differs.
        AppendListItem("To pleat the bottom of the bottle pocket, bring the two circle markings together and baste along the seam line.", sBodyText)

        AppendListItem("Clean finish the top edge of the bottle pocket and turn down along the marked casing line.", sBodyText)

        AppendListItem("Stitch along the casing line.", sBodyText)

        ' The elastic length depends on the pocket's width. For an 8 inch pocket, the item gives a
        ' piece of 6 to 7 inches.
        AppendListItem("Cut a 3/8 inch piece of elastic 1 to 2 inches shorter than the width of the bottle pocket.", sBodyText)

        AppendListItem("Insert the elastic into the casing and stitch each end to secure.", sBodyText)

        AppendListItem("Turn under the remaining raw edges of the bottle pocket and press.", sBodyText)

        AppendListItem("Position the bottle pocket where indicated (or as desired) and topstitch in place.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Completion comes last because joining the lining and base encloses every pocket stitched
        ' onto the base before it.
        InsertStepLabel("Complete the Pack", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT sides together, lay the pack lining on top of the pack base matching the raw edges.", sBodyText)

        AppendListItem("Stitch around the entire pack leaving a small opening for turning.", sBodyText)

        AppendListItem("Trim the seam, turn the pack right side out and press.", sBodyText)

        AppendListItem("Slip stitch the opening closed.", sBodyText)

        ' The grommets go in after the slip stitching closes the pack, and the lacing item that
        ' follows depends on them.
        AppendListItem("Attach two or three grommets along both diagonal edges.", sBodyText)

        AppendListItem("Lace the ends together with ribbon or cording or use caribiners to hold the pack together at the ends.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Same image name expression as every other guide.
        sImageName = udtImagePath.GuideSheets & ".png"

        PlaceImageBelow(sImageName, sBodyText)

    End Sub
    ''' <summary>
    ''' Like CrossBodyPackGuide, the first label comes right after the title. The first section is
    ''' closed with CreateBulletList while every later section uses CreateNumberedList.
    ''' </summary>
    Friend Sub TabletToteGuide(ByRef sBodyText As String)

        sStepTitle = "Assemble the Tote"

        ' Raised once for the whole tote, before any output helper runs.
        giStepCounter += 1

        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        InsertStepLabel("Prepare the Tote", sBodyText)

        ' This section is opened with the same SetListCounter arguments as the numbered sections.
        ' The only difference is the closing call on the line after its single item.
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Following the manufacturer's instructions, fuse interfacing to all of the patterns as indicated in the cutting guide above.", sBodyText)

        ' Closes the single-item preparation section as a bullet list, not a numbered one.
        CreateBulletList(sBodyText)

        InsertStepLabel("Front Pockets", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' The left pocket comes before the zippered right pocket, and both are pinned to the bag
        ' front before the sides are joined in "Finishing the Bag".
        AppendListItem("With RIGHT sides together, stitch across the top diagonal seam of the left front pocket.", sBodyText)

        AppendListItem("Trim the seam, turn the pocket right side out, press and topstitch along the diagonal seam.", sBodyText)

        AppendListItem("Pin the left front pocket to the bag front with the WRONG side of the pocket against the RIGHT side of the bag front.  The diagonal seam should slant down to the right.", sBodyText)

        ' This is the fourth item of this section, the one that "Repeat from Step 4" below points
        ' at. Adding or removing any of the first four items changes which step that text refers
        ' to.
        AppendListItem("Fold under the long diagonal edge on the Front Zipper Upper Pocket and the Front Zipper Lower Pocket.", sBodyText)

        AppendListItem("Finish the raw edges as desired.", sBodyText)

        AppendListItem("Attach one side of a zipper along the folded edge of the upper pocket and the other side of the zipper along the folded edge of the lower pocket.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch the right front pocket assembly to the right front pocket back along the diagonal seam.", sBodyText)

        AppendListItem("Trim the seam, turn the pocket right side out, press, and topstitch along the diagonal seam.", sBodyText)

        AppendListItem("Pin the right front pocket to the bag front with the WRONG side of the pocket against the RIGHT side of the bag front.  The diagonal seam should slant down to the left.", sBodyText)

        ' The number in this text is fixed and is not computed from the list. It counts the items
        ' of this section: 448, 450, 452 and 454 make step 4.
        AppendListItem("Repeat from Step 4 to create a second zippered pocket for the bag flap.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The flap section uses the second zippered pocket made by the last item of the previous
        ' section, so it must follow that section.
        InsertStepLabel("Bag Flap", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem(" Position the zipper pocket onto the front of the bag flap matching the small circle markings.", sBodyText)

        AppendListItem("With RIGHT sides together, pin the bag flap lining to the bag flap matching the raw edges and marking symbols.", sBodyText)

        AppendListItem("Stitch around the three sides leaving the flap open between the rectangle markings.", sBodyText)

        AppendListItem("Trim the seams, turn the flap right side out, press and topstitch around the flap.", sBodyText)

        ' The flap is basted to the bag back so it is caught when the lining is stitched around
        ' the top in the last section.
        AppendListItem("With RIGHT sides together, baste the bag flap to the bag back matching the rectangle markings.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Side Pockets", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' The side pocket items have the same text as the Side Pockets section of
        ' PurseOrganizerGuide. Edits need to be made in both places.
        AppendListItem("To pleat the bottom of the side pockets, bring the two circle markings together and press the pleat flat and baste along the seam line.", sBodyText)

        AppendListItem("Clean finish the top edge of the side pockets and turn down along the marked casing line.", sBodyText)

        AppendListItem("Stitch along the casing line.", sBodyText)

        ' The elastic length depends on the pocket's width. For a 10 inch pocket, the item gives a
        ' piece of 8 to 9 inches.
        AppendListItem("Cut a 3/8 inch piece of elastic 1 to 2 inches shorter than the width of the side pocket.", sBodyText)

        AppendListItem("Insert the elastic into the casing and stitch across each end to secure.", sBodyText)

        AppendListItem("Turn under the bottom pleated edge along the seamline and press.", sBodyText)

        AppendListItem("Pin the side pockets to the bag sides matching the raw edges and small marking symbols.", sBodyText)

        AppendListItem("Baste the pockets along the two sides and topstitch across the bottom folded edge.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Inside Zipper Pocket", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' These inside zipper items match PurseOrganizerGuide's zippered pocket items, except that
        ' they name the back lining where that guide names the bag.
        AppendListItem("With RIGHT sides together, pin one inside zipper pocket section to the back lining matching the bottom raw edges and small circle marking symbols.", sBodyText)

        AppendListItem("Stitch around the marked window opening.", sBodyText)

        ' The window is slit only after it is stitched around, so the stitching stops the corner
        ' cuts.
        AppendListItem("Slit the window opening along the center of the opening and diagonally to each corner making certain not to cut through the stitching.", sBodyText)

        AppendListItem("Turn the zipper pocket to the inside of the lining and press the window opening around the stitching.", sBodyText)

        AppendListItem("Center the zipper right side up behind the opening and topstitch the zipper in place around the window opening.", sBodyText)

        AppendListItem("Position the other inside zipper pocket section against the zipper pocket section attached to the lining matching the raw edges on all sides.", sBodyText)

        AppendListItem("Stitch around the entire zipper pocket being careful not to catch the lining.", sBodyText)

        AppendListItem("Finish the raw edges as desired.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Inside Drop In Pocket", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Clean finish the top edge of the drop in pocket.", sBodyText)

        ' The drop-in pocket goes on the front lining while it is still flat, before the lining is
        ' stitched together in the last section.
        AppendListItem("With the WRONG side of the pocket against the RIGHT side of the front lining, center and pin the pocket to the lining matching the bottom raw edges.", sBodyText)

        AppendListItem("Stitch along the marked center line (or where desired) to create two pockets.", sBodyText)

        AppendListItem("Bring the two sides of the pocket in to match the raw edges of the bag side of the lining creating pleats along the bottom edge and press the pleats.", sBodyText)

        AppendListItem("Baste to hold the pocket in place.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Make the Strap", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT sides together, fold the strap in half lengthwise.", sBodyText)

        AppendListItem("Stitch along the long side of the strap.", sBodyText)

        AppendListItem("Trim the seam, turn the strap right side out and press.", sBodyText)

        ' The strap ends are stitched to the bag sides here so the last section can fold them
        ' inside before the lining goes on.
        AppendListItem("With RIGHT sides together center the raw edge of each side of the strap along the top of the bag sides.", sBodyText)

        AppendListItem("Stitch along the seam line several times to secure the strap.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Finishing the Bag", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' The outer bag is assembled first, then the lining with its turning opening. The later
        ' items turn the bag through that opening.
        AppendListItem("With RIGHT sides together, stitch the bag sides and bottom to the bag front and back matching the marking symbols.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch the bag lining sides and bottom to the bag lining front and back matching the marking symbols leaving an opening on one side between the circle markings for turning the bag right side out.", sBodyText)

        ' The straps and flap attached in earlier sections are folded inside here so the top seam
        ' encloses their raw edges.
        AppendListItem("Turn the bag WRONG side out and fold the straps and the flap down inside the bag such that the upper raw edges are even.", sBodyText)

        AppendListItem("With RIGHT sides together, pin the lining to the bag around the entire top edge matching the marking symbols and stitch.", sBodyText)

        AppendListItem("Trim and finish the seams.", sBodyText)

        AppendListItem("Turn the bag right side out through the opening in the lining.", sBodyText)

        AppendListItem("Slip stitch the opening in the lining closed.", sBodyText)

        AppendListItem("Topstitch around the entire top of the bag to hold the lining in place.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Same image name expression as every other guide.
        sImageName = udtImagePath.GuideSheets & ".png"

        PlaceImageBelow(sImageName, sBodyText)

    End Sub
    ''' <summary>
    ''' Emits one numbered list that covers both the clutch and its coin purse. No InsertStepLabel
    ''' separates them, so the coin purse items continue the clutch's numbering.
    ''' </summary>
    Friend Sub TieredScallopsClutchGuide(ByRef sBodyText As String)

        sStepTitle = "Assemble the Clutch"

        ' Raised once, before the divider and title.
        giStepCounter += 1

        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        ' Opens the only section. Every item through the closure item prints in this order.
        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Apply interfacing to the WRONG side of each upper, middle, and lower facing section.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch the sideseams of the upper, middle, and lower sections.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch the sideseams of the upper, middle, and lower facing sections.  Upper and middle section are cut in lining fabric.", sBodyText)

        AppendListItem("Press the seams open", sBodyText)

        ' Each facing is paired with its own section before the sections are layered, which is why
        ' the scalloped seams come before the layering items.
        AppendListItem("With RIGHT sides together, pin corresponding facings to upper, middle, and lower sections matching scalloped edges and sideseams.", sBodyText)

        AppendListItem("Stitch each section together along the scalloped edges.  Trim seams and clip curves.", sBodyText)

        AppendListItem("Turn right side out and press.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch the lining sideseams.", sBodyText)

        AppendListItem("Place and pin middle section over lower section with RIGHT sides out and matching upper raw edges and symbol markings.", sBodyText)

        AppendListItem("Insert lining into bag with RIGHT side out and matching  sideseams, upper raw edges, and marking symbols.", sBodyText)

        AppendListItem("Baste around the upper edge.", sBodyText)

        ' The French seam is split over two items. This item does the first half, and the item
        ' after it completes the seam from the inside after the lining is pulled up.
        AppendListItem("From the RIGHT side of the bag, match the lower edge of the lining with the upper edge of the lower section facing.  Stitch a French seam by stitching one half of the seam allowance width.", sBodyText)

        AppendListItem("Pull the lining and facing up through the inside of the bag and stitch and complete the French seam.", sBodyText)

        ' The zipper goes in only after the lining is basted at the upper edge, so it is stitched
        ' through all layers at once.
        AppendListItem("Insert and stitch zipper in upper edge of bag through all thicknesses with the outer edges of the zipper tape toward raw upper edges and the teeth facing inward.", sBodyText)

        AppendListItem("Insert upper section inside top of bag over the zipper tape with the RIGHT side of the upper section towards the lining matching the raw edges.", sBodyText)

        AppendListItem("Stitch the upper section to the bag around the upper raw edges.", sBodyText)

        AppendListItem("Turn upper section to the outside of the bag and press down.", sBodyText)

        AppendListItem("Tie a ribbon through zipper pull for carrying strap, if desired.", sBodyText)

        ' From here on, the items describe the coin purse. They stay in the same list, without a
        ' heading.
        AppendListItem("For coin purse, apply Interfacing to the wrong side of the fashion fabric.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch lining to fashion fabric around all edges leaving small opening for turning.", sBodyText)

        AppendListItem("Trim the seams and clip the curves.", sBodyText)

        AppendListItem("Turn right side out and press.", sBodyText)

        AppendListItem("Slip stitch small opening closed.", sBodyText)

        AppendListItem("Fold coin purse up at foldline and stitch close to all edges continuing around the flap.", sBodyText)

        AppendListItem("Fold the flap down and press.", sBodyText)

        AppendListItem("Apply a snap fastener or Velcro closure, as desired.", sBodyText)

        ' Closes the single combined list.
        CreateNumberedList(sBodyText)

        ' Same image name expression as every other guide.
        sImageName = udtImagePath.GuideSheets & ".png"

        PlaceImageBelow(sImageName, sBodyText)

    End Sub
    ''' <summary>
    ''' Emits one numbered list covering the bag body, zipper, handles, lining and bow, with no
    ''' section labels.
    ''' </summary>
    Friend Sub BowTopPurseGuide(ByRef sBodyText As String)

        sStepTitle = "Assemble the Bag"

        ' Raised once, before the divider and title.
        giStepCounter += 1

        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Apply interfacing to both Bag Body pieces and both Handle pieces.", sBodyText)

        ' The body pieces are joined only between the X markings, which leaves the gap the zipper
        ' fills in the next item.
        AppendListItem("With RIGHT sides together, stitch the two bag body pieces together between the X markings.  Press the seam open.", sBodyText)

        AppendListItem("Insert the zipper centered between the X markings and stitch around the zipper and across both ends.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch the sides and bottom of the two bag body pieces together matching the notches and raw edges.", sBodyText)

        AppendListItem("Press seam open and turn bag right side out.", sBodyText)

        AppendListItem("Fold each Handle in half with RIGHT sides together matching notches and stitch the notched seam.", sBodyText)

        AppendListItem("Turn right side out and press the Handles so that the seam is centered underneath.", sBodyText)

        ' The handles are stitched to the bag before the lining goes in, so the lining seam covers
        ' their ends.
        AppendListItem("Insert the wider end of each handle section at the each end of the top of the bag matching the X markings.  Stitch to secure in place.", sBodyText)

        AppendListItem("With RIGHT sides together, pin and stitch the two Lining pieces together leaving an opening at the bottom for turning the bag right side out and an opening between the X markings for the zipper tape.", sBodyText)

        AppendListItem("Insert the Lining into the bag with WRONG sides together and pin the opening around the zipper tape and stitch in place.", sBodyText)

        AppendListItem("Turn the bag right side out through the bottom opening and slipstitch the opening closed.", sBodyText)

        ' The overlap is given in both inches and centimetres within the item text. The code does
        ' no unit conversion.
        AppendListItem("Lap one short end of Handle over the short end of the other Handle 0.5 in (1.25 cm) and stitch across the short ends to secure.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch the two Bow pieces together leaving a small opening on one side for turning.", sBodyText)

        AppendListItem("Trim the seam and turn right side out and press.", sBodyText)

        AppendListItem("Fold into a bow with three equal sections.", sBodyText)

        AppendListItem("With RIGHT sides together, stitch the two Knot pieces together along each long side leaving each short end open.", sBodyText)

        AppendListItem("Trim the seams and turn right side out and press.", sBodyText)

        ' The bow is basted onto the joined handles, so this item must follow the handle overlap
        ' item and the bow construction items.
        AppendListItem("Position the bow centered on top of the bag handles and baste in place.", sBodyText)

        AppendListItem("Wrap the Knot around the bow and bag handles and center the two short ends underneath.", sBodyText)

        AppendListItem("Turn under the raw edge on one short end of the know and insert the other short end into it and stitch to secure.", sBodyText)

        ' Closes the only section.
        CreateNumberedList(sBodyText)

        ' Same image name expression as every other guide.
        sImageName = udtImagePath.GuideSheets & ".png"

        PlaceImageBelow(sImageName, sBodyText)

    End Sub
    ''' <summary>
    ''' Emits one numbered list, with no labels, for the gathered clutch. The order of the
    ''' gathering, band and binding items matters, as noted below.
    ''' </summary>
    Friend Sub GatheredClutchGuide(ByRef sBodyText As String)

        sStepTitle = "Assemble the Clutch"

        ' Raised once, before the divider and title.
        giStepCounter += 1

        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Apply interfacing to WRONG side of bag bodies, bottom, sides, and top band.", sBodyText)

        AppendListItem("Make and attach any inside pockets to the lining, if desired.", sBodyText)

        AppendListItem("With RIGHT sides together, pin the bag sides to the bag bodies matching the notches and raw edges.", sBodyText)

        ' Stopping at the circle markings leaves the top seam allowance free, which the next item
        ' turns under.
        AppendListItem("Stitch all four sideseams stopping the stitching at the top small circle markings.", sBodyText)

        AppendListItem("On each side piece, turn under the top seam allowance along the seam line between the circle markings and press.", sBodyText)

        AppendListItem("Repeat to join the lining sides to the lining body stopping the stitching at the small circle markings.", sBodyText)

        AppendListItem("On each side piece lining, turn under the top seam allowance along the seam line between the circle markings and press.", sBodyText)

        AppendListItem("With RIGHT sides together, pin the bag bottom to the bag body matching the raw edges and rectangle markings and stitch.", sBodyText)

        AppendListItem("Repeat to join the lining bottom to the lining body.", sBodyText)

        ' The lining goes in wrong sides together so both layers can be gathered as one in the
        ' gathering item.
        AppendListItem("With WRONG sides together, insert the lining into the bag matching the top raw edges and sides.", sBodyText)

        AppendListItem("Top stitch the lining to the bag along the top of the side panels between the circle markings.", sBodyText)

        ' The gathering stitch is run here but pulled up only after the bands are pinned, so the
        ' gathers can be spread to fit the band length.
        AppendListItem("Run a gathering stitch through both the lining and bag across the top of the front and back bag body between the circle markings.", sBodyText)

        ' Each band is made from two sections, and the item asks for this twice, once per band.
        AppendListItem("With RIGHT sides together, pin two band sections together and stitch the short ends and long unmarked top seam line stopping the stitching at the small circle markings.  Repeat for the other two band sections.", sBodyText)

        AppendListItem("Trim the seams and turn the bands right side out.", sBodyText)

        AppendListItem("Turn under one long band seam along the seam line and press on each band.", sBodyText)

        AppendListItem("With RIGHT sides together, pin the bands to the front and back bag matching the top raw edges and circle markings.", sBodyText)

        AppendListItem("Pull the gathering stitches up to gather the top to the bands evenly and pin.", sBodyText)

        AppendListItem("Stitch the bands to the top of the front and back of the bag.", sBodyText)

        AppendListItem("Trim the seams and press them up toward the top of the bag.", sBodyText)

        ' The inner band's folded edge, pressed earlier in this list, now covers the raw seam, so
        ' the pressing item must come before this one.
        AppendListItem("Pin the folded edge of the inside band along the seam covering the raw edges and stitch in place.  Stitch in the ditch or top stitch as desired.", sBodyText)

        AppendListItem("Attach snaps or buttons to close the bag, as desired.", sBodyText)

        ' Closes the only section.
        CreateNumberedList(sBodyText)

        ' Same image name expression as every other guide.
        sImageName = udtImagePath.GuideSheets & ".png"

        PlaceImageBelow(sImageName, sBodyText)

    End Sub
    ''' <summary>
    ''' The guide opens with a "Notes" section closed as a bullet list. It then has six numbered
    ''' pocket and assembly sections. "Make the Bag" comes last because the notes ask for every
    ''' pocket to be built and attached before assembly.
    ''' </summary>
    Friend Sub PurseOrganizerGuide(ByRef sBodyText As String)

        sStepTitle = "Assemble the Bag"

        ' Raised once, before the divider and title.
        giStepCounter += 1

        InsertImageDivider()

        InsertStepTitle(sStepTitle, sBodyText)

        ' Notes are emitted as list items under a label and share the same SetListCounter opening
        ' as the numbered sections.
        InsertStepLabel("Notes", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Following the manufacturer's instructions, fuse interfacing to all of the patterns as indicated in the cutting guide above.", sBodyText)

        AppendListItem("Pockets can be placed as desired on the inside and outside of the purse organizer.", sBodyText)

        AppendListItem("You can attach up to four zippered pockets and four side pockets - one on each side of the bag exterior and one one each side of the bag interior.", sBodyText)

        AppendListItem("Construct all pockets prior to attaching them and assembling the bag.", sBodyText)

        ' Closes the notes section as a bullet list, the same way TabletToteGuide closes its
        ' preparation section.
        CreateBulletList(sBodyText)

        InsertStepLabel("Side Pockets", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' The side pocket items have the same text as the Side Pockets section of TabletToteGuide.
        AppendListItem("To pleat the bottom of the side pockets, bring the two circle markings together and press the pleat flat and baste along the seam line.", sBodyText)

        AppendListItem("Clean finish the top edge of the side pockets and turn down along the marked casing line.", sBodyText)

        AppendListItem("Stitch along the casing line.", sBodyText)

        ' The elastic length depends on the pocket's width. For a 7 inch pocket, the item gives a
        ' piece of 5 to 6 inches.
        AppendListItem("Cut a 3/8 inch piece of elastic 1 to 2 inches shorter than the width of the side pocket.", sBodyText)

        AppendListItem("Insert the elastic into the casing and stitch across each end to secure.", sBodyText)

        AppendListItem("Turn under the bottom pleated edge along the seamline and press.", sBodyText)

        AppendListItem("Pin the side pockets to the bag sides matching the raw edges and small marking symbols.", sBodyText)

        AppendListItem("Baste the pockets along the two sides and topstitch across the bottom folded edge.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Zippered Pocket", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' The window-opening sequence matches TabletToteGuide's inside zipper pocket. Here it is
        ' stitched to the bag at a chosen location, not to the back lining.
        AppendListItem("With RIGHT sides together, pin one inside zipper pocket section to the bag in the desired location matching the bottom raw edges and small circle marking symbols.", sBodyText)

        AppendListItem("Stitch around the marked window opening.", sBodyText)

        AppendListItem("Slit the window opening along the center of the opening and diagonally to each corner making certain not to cut through the stitching.", sBodyText)

        AppendListItem("Turn the zipper pocket to the inside and press the window opening around the stitching.", sBodyText)

        AppendListItem("Center the zipper right side up behind the opening and topstitch the zipper in place around the window opening.", sBodyText)

        AppendListItem("Position the other inside zipper pocket section against the zipper pocket section already attached matching the raw edges on all sides.", sBodyText)

        AppendListItem("Stitch around the entire zipper pocket being careful not to catch the bag.", sBodyText)

        AppendListItem("Finish the raw edges as desired.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Phone and Sunglass Pockets", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' The phone and sunglass pocket is pleated at the bottom like the drop-in pocket in
        ' TabletToteGuide, but it is topstitched instead of basted.
        AppendListItem("Clean finish the top edge of the pocket.", sBodyText)

        AppendListItem("With the WRONG side of the pocket against the RIGHT side of the fashion fabric, center and pin the pocket to the bag matching the bottom raw edges.", sBodyText)

        AppendListItem("Bring the two sides of the pocket in to match the raw edges of the bag side of the lining creating pleats along the bottom edge and press the pleats.", sBodyText)

        AppendListItem("Top stitch to hold the pocket in place.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Drop In Patch Pocket", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Clean finish the top edge of the drop in patch pocket.", sBodyText)

        AppendListItem("Press under the remaining raw edges.", sBodyText)

        AppendListItem("Pin the pocket to the bag where desired and top stitch around the three sides of the pocket.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Credit Card Pocket", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' The credit card pocket is fully closed and folded before it is positioned, so its
        ' placement items must follow the fold item.
        AppendListItem("With RIGHT sides together, stitch around the credit card pocket leaving an opening for turning.", sBodyText)

        AppendListItem("Trim the seams and turn the pocket right side out and press.", sBodyText)

        AppendListItem("Slip stitch the opening closed.", sBodyText)

        AppendListItem("Fold the pocket along the marked fold lines to create the card sections.", sBodyText)

        AppendListItem("Position the credit card pocket where desired.", sBodyText)

        AppendListItem("Stitch the credit card pocket along the right, left, and bottom sides of the pocket.", sBodyText)

        CreateNumberedList(sBodyText)

        InsertStepLabel("Pen Pocket", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("Clean finish the top edge of the pen pocket.", sBodyText)

        AppendListItem("Press under the remaining raw edges.", sBodyText)

        AppendListItem("Pin the pocket to the bag where desired.", sBodyText)

        ' The pleats are pressed before the topstitching that follows, and the section-dividing
        ' stitches come last.
        AppendListItem("Bring the sides in along the short marked pleat lines and pin and press.", sBodyText)

        AppendListItem("Top stitch around the right, bottom, and left sides of the pocket.", sBodyText)

        AppendListItem("Top stitch along the marked lines to create the pen sections.", sBodyText)

        CreateNumberedList(sBodyText)

        ' The final section assembles the exterior and the lining the same way and joins them at
        ' the top, so every pocket section must come before it.
        InsertStepLabel("Make the Bag", sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT sides together, pin the bag sides to the bag front and back matching the marking symbols and stitch.", sBodyText)

        AppendListItem("Repeat for the bag lining.", sBodyText)

        AppendListItem("With RIGHT sides together, pin the bag bottom to the bag front, back, and sides matching the marking symbols and stitch.", sBodyText)

        ' The turning opening is left in the lining only. The later items turn the bag through it
        ' and then close it.
        AppendListItem("Repeat for the bag lining leaving an opening in one seam for turning.", sBodyText)

        AppendListItem("With RIGHT sides together, pin and stitch the bag exterior to the bag lining around the top edge.", sBodyText)

        AppendListItem("Trim the seams and turn the bag right side out through the opening in the lining.", sBodyText)

        AppendListItem("Slip stitch the opening closed.", sBodyText)

        AppendListItem("Push the lining down inside the bag and press.", sBodyText)

        AppendListItem("Top stitch around the top edge of the bag to hold the lining in place.", sBodyText)

        ' Closes the last section before the image.
        CreateNumberedList(sBodyText)

        ' Same image name expression as every other guide.
        sImageName = udtImagePath.GuideSheets & ".png"

        PlaceImageBelow(sImageName, sBodyText)

    End Sub
End Module
