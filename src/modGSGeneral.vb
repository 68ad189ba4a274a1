''' <summary>
''' Builds the general sewing steps of a guide sheet by appending text to the caller's sBodyText,
''' which every routine takes ByRef and extends in place. Each routine bumps the shared
''' giStepCounter and writes a divider and a step title. It then opens a numbered list with
''' SetListCounter, adds items with AppendListItem and closes the list with CreateNumberedList, and
''' only after that places one or two illustrations. Image paths join udtImagePath.GuideSheets with
''' a folder and file name, and some names are assembled from the style, neckline, closure and
''' stretch settings held in the shared udtStyleText, udtStyle and udtSetting. The module-level
''' strings are scratch values that each routine assigns before it reads them, so no routine relies
''' on what another left behind, though MakeStyleStraps does write back to udtStyleText.StrapStyle.
''' </summary>
Module modGSGeneral
	''' <summary>
	''' Path for steps that show a single picture; it is reassigned just before each
	''' PlaceImageWithCaptionAbove call.
	''' </summary>
	Dim sImageName As String = ""
	''' <summary>
	''' sImageName1 and sImageName2 hold the first and second paths handed to
	''' PlaceImagesTwoWithCaption.
	''' </summary>
	Dim sImageName1 As String = ""
	Dim sImageName2 As String = ""
	''' <summary>
	''' Heading passed to InsertStepTitle, set near the top of each routine before the title is
	''' written.
	''' </summary>
	Dim sStepTitle As String = ""
	''' <summary>
	''' The same span value goes to every SetListCounter call in this module, so all lists in these
	''' steps are opened alike.
	''' </summary>
	Private ReadOnly sColSpan As String = "3"
	''' <summary>
	''' sFNeck and sFStyle are fragments spliced into attachment image file names; an empty fragment
	''' simply drops out of the name.
	''' </summary>
	Dim sFNeck As String = ""
	Dim sFStyle As String = ""
	
	''' <summary>
	''' Five fixed list items, then two pictures, with no settings consulted.
	''' </summary>
	Friend Sub SewBiasPlacket(ByRef sBodyText As String)
		' As in every routine here, the counter is bumped before InsertStepTitle runs, so the
		' shared count already includes this step while its heading is written.
		giStepCounter += 1
		sStepTitle = "Sew Bias Placket"
		Call InsertImageDivider()
		Call InsertStepTitle(sStepTitle, sBodyText)
		Call SetListCounter(True, sColSpan, sBodyText)

		Call AppendListItem("To reinforce the opening, machine stitch along the marking lines with small stitches.", sBodyText)
		Call AppendListItem("Slash down the center of the opening to but not through the machine stitches.", sBodyText)
		Call AppendListItem("With RIGHT side of bias binding to WRONG side of the garment, " _
				& "align the reinforcement stitches along a 1/4 inch (0.6 cm) seam allowance " _
				& "on the bias binding and stitch.", sBodyText)
		Call AppendListItem("Turn under 1/4 inch (0.6 cm) on the other long edge of the bias binding " _
				& "and stitch it over the seam on the RIGHT side.  ", sBodyText)
		Call AppendListItem("Fold the bias binding in half and stitch diagonally across the upper end.", sBodyText)
		Call CreateNumberedList(sBodyText)
		sImageName = udtImagePath.GuideSheets & "GENERAL\BiasPlacket1.png"
		Call PlaceImageWithCaptionAbove(sImageName, "")
		' The second placket picture follows its own divider instead of being paired with the
		' first through PlaceImagesTwoWithCaption, as other steps do.
		Call InsertImageDivider()
		sImageName = udtImagePath.GuideSheets & "GENERAL\BiasPlacket2.png"
		Call PlaceImageWithCaptionAbove(sImageName, "")
	End Sub
	
	''' <summary>
	''' Pleat step: two generic instructions and two glossary pictures captioned with the pleat
	''' types.
	''' </summary>
	Friend Sub SewPleats(ByRef sBodyText As String)
		giStepCounter += 1
		sStepTitle = "Sew Pleats"
		Call InsertImageDivider()
		Call InsertStepTitle(sStepTitle, sBodyText)
		Call SetListCounter(True, sColSpan, sBodyText)

		Call AppendListItem("Fold, baste, and press the pleats as desired.", sBodyText)
		Call AppendListItem("Baste pleats along top seam or topstitch, as desired.", sBodyText)
		Call CreateNumberedList(sBodyText)
		sImageName1 = udtImagePath.GuideSheets & "GLOSSARY\KnifePleats.png"
		sImageName2 = udtImagePath.GuideSheets & "GLOSSARY\BoxPleats.png"
		Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "Knife Pleats", "Box or Inverted Pleats")
	End Sub
	
	''' <summary>
	''' Cover-up strap step: the front style and neckline choose the title and the attachment image,
	''' while StrapStyle chooses which instruction list is written.
	''' </summary>
	Friend Sub MakeStyleStraps(ByRef sBodyText As String)
		'  *******************************************
		'  HANDLE VARIOUS STRAPS USED WITH COVER-UP TOPS
		'  *******************************************
		sFStyle = GetGSFrontStyle()
		sFNeck = GetGSFNeckAbbr()
		' A Bra Top is treated as a Bandeau, so it gets the optional-straps title and the Bandeau
		' attachment image.
		If udtStyleText.UStyle = "Bra Top" Then sFStyle = "Bandeau"
		giStepCounter += 1

		Select Case sFStyle
			' Clearing sFNeck drops the neckline from the image name, so a Bandeau gives
			' "GENERAL\AttachBandeauStraps.png" whatever GetGSFNeckAbbr returned.
			Case "Bandeau", "Body Shaper"
				'  *******************************************
				' Bandeau has the option of straps too
				'  *******************************************
				sFNeck = ""
				sStepTitle = "Sew Straps - OPTIONAL"
			Case "StrappedScoop"
				' A StrappedScoop with spaghetti straps yields
				' "AttachStrappedScoopKnitStraps.png", and any other bodice keeps the abbreviation
				' from GetGSFNeckAbbr.
				If udtStyleText.BodiceStyle = "Spaghetti Strap" Then sFNeck = "Knit"
				sStepTitle = "Sew Straps"
			Case Else
				sStepTitle = "Sew Straps"
		End Select

		Call InsertImageDivider()
		Call InsertStepTitle(sStepTitle, sBodyText)

		' A StretchType of zero or more adds the zigzag note. A value above zero also adds the
		' serger note below, so a stretch fabric gets both notes and a negative value gets
		' neither.
		If Not udtSetting.StretchType < 0 Then
			Call InsertNote("Use a narrow zigzag stitch to add stretch " _
					& "and strengthen the seam.", sBodyText)
		End If
		If udtSetting.StretchType > 0 Then
			Call InsertNote("Use a serger, overlock, or narrow zigzag stitch.  " _
					& "The straight stitch is not recommended for stretchy fabrics.", sBodyText)
		End If

		' Any StrapStyle other than "Shaped", including an empty one, is rewritten to "Straight"
		' in the shared udtStyleText, so the normalized value persists after this routine returns.
		Select Case udtStyleText.StrapStyle
			Case = "Shaped"
				udtStyleText.StrapStyle = "Shaped"
				Call SetListCounter(True, sColSpan, sBodyText)
				Call AppendListItem("With RIGHT sides together, pin the strap lining to the strap.", sBodyText)
				Call AppendListItem("Position a rectangle of padding behind the shaped section, if desired.", sBodyText)
				Call AppendListItem("Stitch around the strap leaving an opening for turning.", sBodyText)
				Call AppendListItem("Trim the seam allowance and cut the corners diagonally.", sBodyText)
				Call AppendListItem("Trim the padding close to the stitching line.", sBodyText)
				Call AppendListItem("Before turning, open out the seam allowances and press one side " _
						& "back along the stitching lines with the tip of the iron on all sides.", sBodyText)
				Call AppendListItem("Using a loop turner, bodkin, or bobby pin, turn the strap right side out and press.", sBodyText)
				Call AppendListItem("Stitch the opening closed and top stitch, if desired.", sBodyText)
				Call AppendListItem("Attach strap adjusters as described below, if desired.", sBodyText)
				Call AppendListItem("Pin the straps to the desired location on the front and back.", sBodyText)
				Call AppendListItem("Try the garment on and adjust the length of the straps, as necessary.", sBodyText)
				Call AppendListItem("Stitch the straps in place.", sBodyText)
				Call CreateNumberedList(sBodyText)
			Case Else
				udtStyleText.StrapStyle = "Straight"
				Call SetListCounter(True, sColSpan, sBodyText)
				Call AppendListItem("Apply interfacing to straps, if desired.", sBodyText)
				Call AppendListItem("With RIGHT sides together, fold the strap in half lengthwise.", sBodyText)
				Call AppendListItem("Stitch along the long seam line and across one short end.", sBodyText)
				Call AppendListItem("Trim the seam allowance and cut the corner diagonally.", sBodyText)
				Call AppendListItem("Before turning, open out the seam allowance and press one side back along the stitching line with the tip of the iron.", sBodyText)
				Call AppendListItem("Using a loop turner, bodkin, or bobby pin, turn the strap right side out.", sBodyText)
				Call AppendListItem("Trim off the close end.", sBodyText)
				Call AppendListItem("Position the seamline down the center of the strap and press.", sBodyText)
				Call AppendListItem("Attach strap adjusters as described below, if desired.", sBodyText)
				Call AppendListItem("Pin the straps to the desired location on the front and back.", sBodyText)
				Call AppendListItem("Try the garment on and adjust the length of the straps, as necessary.", sBodyText)
				Call AppendListItem("Stitch the straps in place.", sBodyText)
				Call CreateNumberedList(sBodyText)
		End Select

		' This second Select reads the value just normalized. Shaped straps use one image
		' regardless of fabric, while straight straps pick the knit image only when StretchType is
		' above zero, so zero counts as woven.
		Select Case udtStyleText.StrapStyle
			Case = "Shaped"
				sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeStrapsShaped.png"
			Case Else
				If udtSetting.StretchType > 0 Then
					sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeKnitStraps.png"
				Else
					sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeWovenStraps.png"
				End If
		End Select
		' Built from sFStyle and sFNeck as adjusted above. For example, a front style "Bandeau"
		' with sFNeck cleared gives "GENERAL\AttachBandeauStraps.png".
		sImageName2 = udtImagePath.GuideSheets & "GENERAL\Attach" & sFStyle & sFNeck & "Straps.png"
		Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
	End Sub
	
	''' <summary>
	''' Adjustable strap step: fixed note, list and image, with no style or stretch settings read.
	''' </summary>
	Friend Sub MakeAdjustableStraps(ByRef sBodyText As String)
		giStepCounter += 1
		sStepTitle = "Adjustable Straps - OPTIONAL"
		Call InsertImageDivider()
		Call InsertStepTitle(sStepTitle, sBodyText)
		Call InsertNote("Use a narrow zigzag stitch to secure the ends of the straps.", sBodyText)

		Call SetListCounter(True, sColSpan, sBodyText)
		Call AppendListItem("Attach the ring to the garment.", sBodyText)
		Call AppendListItem("Thread one end of a strap up through the bottom of a slider, " _
				& "over the center bar, and down through the other side of the slider.", sBodyText)
		Call AppendListItem("Fold one end over about 1 inch (2.5 cm) and topstitch to secure.", sBodyText)
		Call AppendListItem("Slide the loose end of the strap through the ring attached to the garment " _
				& "making certain that the back side of the strap is to the back side of " _
				& "the ring attachment.", sBodyText)
		Call AppendListItem("Feed the loose end of the strap up through the slider and over the " _
				& "center bar and down through the other side.", sBodyText)
		Call AppendListItem("Stitch the loose end of the strap to the front of the garment.", sBodyText)
		Call CreateNumberedList(sBodyText)
		sImageName = udtImagePath.GuideSheets & "GENERAL\StrapAdjusters.png"
		Call PlaceImageWithCaptionAbove(sImageName, "")
	End Sub
	
	''' <summary>
	''' Sundress tie step; it shows the same MakeBelt.png picture that SewBelt uses.
	''' </summary>
	Friend Sub MakeSundressTie(ByRef sBodyText As String)
		sStepTitle = "Sew Sundress Tie"
		giStepCounter += 1
		Call InsertImageDivider()
		Call InsertStepTitle(sStepTitle, sBodyText)

		Call SetListCounter(True, sColSpan, sBodyText)
		Call AppendListItem("With RIGHT sides together, fold tie in half lengthwise.", sBodyText)
		Call AppendListItem("Stitch along the long seam line and both short ends " _
				& "leaving and opening for turning along the long side.", sBodyText)
		Call AppendListItem("Trim the seam allowance and turn right side out and press.", sBodyText)
		Call AppendListItem("Stitch the opening closed and top stitch, if desired.", sBodyText)
		Call AppendListItem("Thread the tie through the bodice casing and tie.", sBodyText)
		Call CreateNumberedList(sBodyText)
		sImageName = udtImagePath.GuideSheets & "GENERAL\MakeBelt.png"
		Call PlaceImageWithCaptionAbove(sImageName, "")
	End Sub
	
	''' <summary>
	''' Sundress strap step: a fixed seven-item list, a construction image chosen by stretch, and an
	''' attachment image chosen by style, garment type and neckline.
	''' </summary>
	Friend Sub MakeSundressStraps(ByRef sBodyText As String)
		'  *******************************************
		'  HANDLE VARIOUS STRAPS USED WITH SUNDRESSES
		'  *******************************************
		sFStyle = RemoveSpaces(udtStyleText.UStyle)
		' Mapping the sari blouse variant to "Sundress" makes it build the same attachment file
		' name as a plain sundress.
		If udtStyleText.UStyle = "Sari Blouse Sundress" Then sFStyle = "Sundress"
		sStepTitle = "Make and Attach Straps"
		giStepCounter += 1
		sFNeck = GetGSFNeckAbbr()

		Call InsertImageDivider()
		Call InsertStepTitle(sStepTitle, sBodyText)
		Call InsertNote("You can choose to use the straps that draft " _
				& "with this style or substitute ribbon or other trim.", sBodyText)

		Call SetListCounter(True, sColSpan, sBodyText)
		Call AppendListItem("Apply interfacing to straps, if desired.", sBodyText)
		Call AppendListItem("With RIGHT sides together, fold strap in half lengthwise.", sBodyText)
		Call AppendListItem("Stitch along the long seam line.", sBodyText)
		Call AppendListItem("Trim the seam allowance and turn right side out and press.", sBodyText)
		Call AppendListItem("Pin the straps to the desired location on the front and back.", sBodyText)
		Call AppendListItem("Try the garment on and adjust the length of the straps as necessary.", sBodyText)
		Call AppendListItem("Baste the straps in place.", sBodyText)
		Call CreateNumberedList(sBodyText)

		' Only a StretchType above zero selects the knit image; zero and negative values fall to
		' the woven one.
		If udtSetting.StretchType > 0 Then
			sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeKnitStraps.png"
		Else
			sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeWovenStraps.png"
		End If

		' The Select tests the original UStyle rather than sFStyle. "Sari Blouse Sundress"
		' therefore lands in Case Else, which still builds "AttachSundress" & sFNeck &
		' "Straps.png" because of the mapping above.
		Select Case udtStyleText.UStyle
			Case "Sundress"
				' Garment type 9 uses one fixed straight-neck image and ignores the neckline
				' fragment.
				If giGarmentType = 9 Then
					sImageName2 = udtImagePath.GuideSheets & "GENERAL\AttachStraightNeckStraps.png"
				Else
					sImageName2 = udtImagePath.GuideSheets & "GENERAL\Attach" & sFStyle & sFNeck & "Straps.png"
				End If
			' Playsuit and Bib Top share a fixed clean-finish image, so sFStyle and sFNeck are not
			' used for them.
			Case "Playsuit", "Bib Top"
				sImageName2 = udtImagePath.GuideSheets & "GENERAL\AttachStraightCleanFinishStraps.png"
			Case Else
				sImageName2 = udtImagePath.GuideSheets & "GENERAL\Attach" & sFStyle & sFNeck & "Straps.png"
		End Select
		Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
	End Sub

	''' <summary>
	''' Halter tie step: the notes say that only the straight vee neck is illustrated, and the image
	''' names below stay fixed whatever sFNeck holds.
	''' </summary>
	Friend Sub MakeHalterTies(ByRef sBodyText As String)
		'  *******************************************
		'  HANDLE VARIOUG TIES AND STRAPS USED WITH HALTER TOPS
		'  *******************************************
		sStepTitle = "Make and Attach Ties"
		giStepCounter += 1
		sFNeck = GetGSFNeckAbbr()

		Call InsertImageDivider()
		Call InsertStepTitle(sStepTitle, sBodyText)
		Call InsertNote("The halter with straight vee neck is shown in the diagrams.  " _
				& "Steps to complete the other variations are the same but will look " _
				& "slightly different from the illustrations.", sBodyText)
		Call InsertNote("You can choose to use the ties that draft " _
				& "with this style or substitute ribbon or other trim.", sBodyText)

		Call SetListCounter(True, sColSpan, sBodyText)
		Call AppendListItem("With RIGHT sides together, stitch tie ends as shown.", sBodyText)
		Call AppendListItem("Trim the seam allowances, clip corners diagonally, and " _
				& "turn right side out and press.", sBodyText)
		Call AppendListItem("Pin the tie ends to the halter front and baste in place.", sBodyText)
		Call CreateNumberedList(sBodyText)

		' Garment type 10 and every other type receive the same pair of images.
		Select Case giGarmentType
			Case 10
				sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeHalterTies.png"
				sImageName2 = udtImagePath.GuideSheets & "GENERAL\AttachHalterTies.png"
			Case Else
				sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeHalterTies.png"
				sImageName2 = udtImagePath.GuideSheets & "GENERAL\AttachHalterTies.png"
		End Select
		Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
	End Sub
	
	''' <summary>
	''' Surplice belt step: the construction picture is always the woven-strap image, with no
	''' stretch check, paired with a fixed attachment image.
	''' </summary>
	Friend Sub MakeSurpliceBelt(ByRef sBodyText As String)
		'  *******************************************
		'  HANDLE VARIOUG TIES AND STRAPS USED WITH Surplice TOPS
		'  *******************************************
		sStepTitle = "Make and Attach Belt"
		giStepCounter += 1

		Call InsertImageDivider()
		Call InsertStepTitle(sStepTitle, sBodyText)

		Call SetListCounter(True, sColSpan, sBodyText)
		Call AppendListItem("With RIGHT sides together, stitch around belt as shown, " _
				& "as shown leaving one short end open for turning.", sBodyText)
		Call AppendListItem("Trim the seam allowances, clip corners diagonally, and " _
				& "turn right side out and press.", sBodyText)
		Call AppendListItem("Pin one belt section to the RIGHT front neckline " _
				& "at center front and baste in place.", sBodyText)
		Call AppendListItem("Pin the other belt section to the LEFT front sideseam " _
				& "and baste in place.", sBodyText)
		Call CreateNumberedList(sBodyText)
		sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeWovenStraps.png"
		sImageName2 = udtImagePath.GuideSheets & "GENERAL\AttachSurpliceBelt.png"
		Call PlaceImagesTwoWithCaption(sImageName1, sImageName2, "", "")
	End Sub
	
	''' <summary>
	''' Belt step: an empty step label after the title, four list items and one picture.
	''' </summary>
	Friend Sub SewBelt(ByRef sBodyText As String)
		giStepCounter += 1
		sStepTitle = "Sew Belt"
		Call InsertImageDivider()
		Call InsertStepTitle(sStepTitle, sBodyText)
		Call InsertStepLabel("", sBodyText)

		Call SetListCounter(True, sColSpan, sBodyText)
		Call AppendListItem("With RIGHT sides together, fold belt in half lengthwise.", sBodyText)
		Call AppendListItem("Stitch both short ends and the long side of " _
				& "the belt leaving an opening for turning.", sBodyText)
		Call AppendListItem("Trim the seams and cut the corners diagonally.", sBodyText)
		Call AppendListItem("Turn right side out and press.", sBodyText)
		Call CreateNumberedList(sBodyText)
		sImageName = udtImagePath.GuideSheets & "General\MakeBelt.png"
		Call PlaceImageWithCaptionAbove(sImageName, "")
	End Sub
	
	''' <summary>
	''' Lining step for pants or skirts. LClosure picks the opening seam wording and the direction
	''' suffix, and the garment type picks the crotch steps and the image folder name.
	''' </summary>
	Friend Sub SewSkirtPantsLining(ByRef sBodyText As String)
		' Besides choosing the wording, this value is upper-cased into the image file name below.
		Dim sFGType As String = GetGSGarmentType()
		Dim sFLClosure As String = GetGSLowerClosureAbbr()
		Dim sDirection As String = ""
		giStepCounter += 1
		sStepTitle = "Sew Lining"
		Call InsertImageDivider()
		Call InsertStepTitle(sStepTitle, sBodyText)

		Call SetListCounter(True, sColSpan, sBodyText)
		If sFGType = "Pants" Then
			' Closures 3, 9 and 10 open at center front, 4 at center back and 5 at the left
			' sideseam. Any other value adds no seam item and leaves sDirection empty, so the
			' image becomes "PANTSLining.png".
			Select Case udtStyle.LClosure
				Case 3, 9, 10
					sDirection = "CF"
					Call AppendListItem("With RIGHT sides together, stitch the lining center front seam " _
							& "from the crotch point to the zipper marking and back stitch.", sBodyText)
				Case 4
					sDirection = "CB"
					Call AppendListItem("With RIGHT sides together, stitch the lining center back seam " _
							& "from the crotch point to the zipper marking and back stitch.", sBodyText)
				Case 5
					sDirection = "Sideseam"
					Call AppendListItem("With RIGHT sides together, stitch the lining LEFT sideseam " _
							& "from the hemline to the zipper marking and back stitch.", sBodyText)
			End Select
			Call AppendListItem("Reinforce the crotch curve to the zipper marking.", sBodyText)
			Call AppendListItem("Clip the seam allowance at the zipper marking.", sBodyText)
			Call AppendListItem("Trim the crotch seam allowances and clip the curves.", sBodyText)
		ElseIf sFGType = "Skirt" Then
			Select Case udtStyle.LClosure
				Case 3, 9, 10
					sDirection = "CF"
					Call AppendListItem("With RIGHT sides together, stitch the lining center front seam " _
							& "from the hemline to the zipper marking and back stitch.", sBodyText)
				Case 4
					sDirection = "CB"
					Call AppendListItem("With RIGHT sides together, stitch the lining center back seam " _
							& "from the hemline to the zipper marking and back stitch.", sBodyText)
				Case 5
					sDirection = "Sideseam"
					Call AppendListItem("With RIGHT sides together, stitch the lining LEFT sideseam " _
							& "from the hemline to the zipper marking and back stitch.", sBodyText)
			End Select
			Call AppendListItem("Clip the seam allowance at the zipper marking.", sBodyText)
		End If
		' These items follow for both garments. A garment type that is neither "Pants" nor "Skirt"
		' gets only these items under the title.
		Call AppendListItem("Press the seam open along the seamline above the zipper marking.", sBodyText)
		Call AppendListItem("Complete the remainder of the lining in the same manner as the garment.", sBodyText)
		Call AppendListItem("With WRONG sides together, insert the lining into the garment " _
				& "matching the waistline raw edges, centers, and sideseams.", sBodyText)
		Call AppendListItem("Baste around the waistline to secure.", sBodyText)
		Call AppendListItem("Slip stitch lining around the zipper tape.", sBodyText)
		Call AppendListItem("Hem lining 1/2 inch (1.25 cm) shortern than garment.", sBodyText)
		Call AppendListItem("Tack lining to sideseams and center seams.", sBodyText)
		Call CreateNumberedList(sBodyText)
		' For example, a Skirt with LClosure 4 gives udtImagePath.GuideSheets &
		' "CLOSURES\SKIRTLiningCB.png".
		sImageName = udtImagePath.GuideSheets & "CLOSURES\" & sFGType.ToUpper & "Lining" & sDirection & ".png"
		Call PlaceImageWithCaptionAbove(sImageName, "")
	End Sub
End Module
