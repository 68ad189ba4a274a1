''' <summary>
''' Turns a clicked style-tree label into the numeric codes in udtStyle and, through the caller, the
''' label text in udtStyleText. Labels are matched as exact strings, so a renamed tree node silently
''' stops matching and leaves the earlier code in place.
''' </summary>
Module modStyleOptions

	'   9/22/10 - this routine replaces each Case Statement that was in the Tree View Click event.
	'   It passed two variables: The Root Node Text and the New Node clicked.
	'   As I converted each Selection I would remove the case statement.
	'   The idea is to get the Sewing Styles from a Tablet PC.
	'   At that time I would just send the Number of the Option and this routine would look up the option.
	' June 2012 - moved mouse move out of sub and into separate subs.
	'   This was done to allow FI functioning via mouse move events.
	' April 2013 - Last Update.
	'  Developer can now reference Style Options with Arrays.
	' November 2013 - Completed addition of Single Click Events and connected to Tree View in frmStyle.vb
	Friend Sub SetTreeListOptions(ByVal sRootNode As String, ByVal sNodeText As String, ByVal iNodeIndex As Integer)
		' zalvaNia 7.1 Dec 2011
		' this module replaces each Case statement that used to be here
		' oo to single click on a tree list node and change a parameter
		' where possible each case statement will be placed here
		' Then the text sent to select code elsewhere
		' Only one text string is available to identify the change
		' If there are gready degrees of change available
		' A number is passed as well.
		' sRootNode - specifies which parameter to change
		' sNodeText - The selected value to choose
		' iNodeIndex - Numeric value identifying choice position (Top = 0, Bottom = 1, etc.)

		Select Case sRootNode
			' Each root name picks one parameter. A root that matches no Case falls through and
			' changes nothing. Most branches run the setter before storing the label.
			Case "UStyle" ' can reference the following information
				udtStyleText.UStyle = sNodeText

			Case "LStyle" ' can reference the following information
				udtStyleText.LStyle = sNodeText

			Case "ULength" ' can reference the following information
				Call SetULength(sNodeText)
				udtStyleText.ULength = sNodeText

			Case "LWaist" ' can reference the following information
				Call SetLWaist(sNodeText)
				udtStyleText.LWaistline = sNodeText

			' Both closure roots go through one setter that writes UClosure, LClosure and BClosure
			' together. Either tree therefore changes the upper and lower closure, and both text
			' fields are set to the same label.
			Case "UClosure", "LClosure" ' can reference the following information
				Call SetClosures(sNodeText)
				udtStyleText.UClosure = sNodeText
				udtStyleText.LClosure = sNodeText

			Case "FNeckline" ' can reference the following information
				' SetFNeckline first resets udtStyle.BNeckline to 1, so picking a front neckline
				' discards any earlier back choice. Boat, Funnel and Built Up then set their own
				' back code. ChangeFrontNeckDepth must follow so it sees the new code.
				Call SetFNeckline(sNodeText)
				udtStyleText.FNeckline = sNodeText
				' change neckline depth if a dress form over
				Call ChangeFrontNeckDepth()

			Case "BNeckline" ' can reference the following information
				' SetBNeckline knows only seven names. Any other back label leaves BNeckline at
				' its previous value, which is 1 if a front neckline was clicked since.
				Call SetBNeckline(sNodeText)
				udtStyleText.BNeckline = sNodeText
				' change neckline depth if a dress form over
				Call ChangeBackNeckDepth()

			' SetFWaistDarts writes NumFWaistDarts and NumFTorsoDarts together, so the torso and
			' waist counts always end equal. Only the text field records which root was clicked.
			Case "NumFTorsoDarts" ' can reference the following information
				Call SetFWaistDarts(sNodeText)
				udtStyleText.NumFTorsoDarts = sNodeText

			' SetBWaistDarts likewise keeps NumBTorsoDarts and NumBWaistDarts equal.
			Case "NumBTorsoDarts" ' can reference the following information
				Call SetBWaistDarts(sNodeText)
				udtStyleText.NumBTorsoDarts = sNodeText

			Case "NumFWaistDarts" ' can reference the following information
				Call SetFWaistDarts(sNodeText)
				udtStyleText.NumFWaistDarts = sNodeText

			Case "NumBWaistDarts" ' can reference the following information
				Call SetBWaistDarts(sNodeText)
				udtStyleText.NumBWaistDarts = sNodeText

			Case "FDarts" ' can reference the following information
				Call SetUpperFrontDarts(sNodeText)
				udtStyleText.FDarts = sNodeText

			Case "BDarts" ' can reference the following information
				Call SetUpperBackDarts(sNodeText)
				udtStyleText.BDarts = sNodeText

			Case "LDarts" ' can reference the following information
				Call SetLDarts(sNodeText)
				udtStyleText.LDarts = sNodeText

				'   8/30/11 - manage crotch cuts.
			Case "CrotchCut" ' can reference the following information
				Call SetCrotchCut(sNodeText)
				udtStyleText.CrotchCut = sNodeText

				' 7/14/13 - set single click for sleeve options.
			Case "CollarStyle" ' can reference the following information
				Call SetCollars(sNodeText)
				udtStyleText.CollarStyle = sNodeText

			Case "SleeveStyle" ' can reference the following information
				Call SetSleeves(sNodeText)
				udtStyleText.SleeveStyle = sNodeText

			Case "SleeveCuff" ' can reference the following information
				Call SetSleeveCuffs(sNodeText)
				udtStyleText.SleeveCuff = sNodeText

			Case "SkirtLenOption" ' can reference the following information
				Call SetSkirtLenOption(sNodeText)
				udtStyleText.SkirtLenOption = sNodeText

			Case "SheathLenOption" ' can reference the following information
				Call SetSheathLenOption(sNodeText)
				udtStyleText.SheathLenOption = sNodeText

			Case "PantLenOption" ' can reference the following information
				Call SetPantLenOption(sNodeText)
				udtStyleText.PantLenOption = sNodeText

			Case "SleeveLenOption" ' can reference the following information
				Call SetSleeveLenOption(sNodeText)
				udtStyleText.SleeveLenOption = sNodeText

			Case "NumTiers"   ' can reference the following information
				udtStyleText.NumTiers = sNodeText
				' Code is the tier count minus two: "3 Tiers" gives 1 and "5 Tiers" gives 3. Any
				' other label updates only the text and leaves udtStyle.NumTiers unchanged.
				Select Case sNodeText
					Case "3 Tiers"
						udtStyle.NumTiers = 1

					Case "4 Tiers"
						udtStyle.NumTiers = 2

					Case "5 Tiers"
						udtStyle.NumTiers = 3
				End Select

			Case "NumGores" ' can reference the following information
				udtStyleText.NumGores = sNodeText
				' The codes are keyed on the same "N Tiers" labels as NumTiers, also giving count
				' minus two. Any other label updates the text while udtStyle.NumGores keeps its
				' old value.
				Select Case sNodeText
					Case "3 Tiers"
						udtStyle.NumGores = 1

					Case "4 Tiers"
						udtStyle.NumGores = 2

					Case "5 Tiers"
						udtStyle.NumGores = 3
				End Select


			Case "PeplumStyle" ' can reference the following information
				udtStyleText.PeplumStyle = sNodeText

			Case "UPocket" ' can reference the following information
				Call SetUPocketStyleOption(sNodeText)
				udtStyleText.UPocket = sNodeText

			Case "LPocket" ' can reference the following information
				Call SetLPocketStyleOption(sNodeText)
				udtStyleText.LPocket = sNodeText

			Case "UFlap" ' can reference the following information
				Call SetUFlapStyleOption(sNodeText)
				udtStyleText.UFlap = sNodeText

			Case "LFlap" ' can reference the following information
				Call SetLFlapStyleOption(sNodeText)
				udtStyleText.LFlap = sNodeText

			Case "HemlineTreatment" ' can reference the following information
				udtStyleText.HemlineTreatment = sNodeText

			Case "HemlineSweep" ' can reference the following information
				' The code is the node position plus one, so the top node (index 0) stores 1.
				' Reordering nodes in this branch changes the stored code.
				udtStyle.HemlineSweep = iNodeIndex + 1
				udtStyleText.HemlineSweep = sNodeText

			Case "FHemShape" ' can reference the following information
				udtStyleText.HemShape = sNodeText
				' Position-based like HemlineSweep. The third node (index 2) stores 3.
				udtStyle.HemShape = iNodeIndex + 1

			Case "LegCut" ' can reference the following information
				Call SetPantLegCut(sNodeText)
				udtStyleText.LegCut = sNodeText

			Case "PantsHemline" ' can reference the following information
				' SetPantsHemTreatmentStyleOption only stores this text, so the next line writes
				' the same value a second time.
				Call SetPantsHemTreatmentStyleOption(sNodeText) ' order of these variables is important
				udtStyleText.PantsHemline = sNodeText

			Case "SkirtWrapShape" ' can reference the following information
				' The setter writes udtStyleText.SkirtWrapShape itself and then switches on that
				' field. The text must be stored inside the setter before the Select, and the
				' assignment that follows repeats the same value.
				Call SetSkirtWrapShapeStyleOption(sNodeText)	' order of these variables is important
				udtStyleText.SkirtWrapShape = sNodeText

			Case "SkirtFlounce" ' can reference the following information
				Call SetSkirtFlounceStyleOption(sNodeText)
				udtStyleText.SkirtFlounce = sNodeText

			Case "LeotardLegStyle" ' can reference the following information
				Call SetLeotardLegStyleOption(sNodeText)
				udtStyleText.LeotardLegStyle = sNodeText

			Case "MidriffStyle" ' can reference the following information
				Call SetMidriffStyleOption(sNodeText)
				udtStyleText.MidriffStyle = sNodeText

			Case "KimonoStyle" ' can reference the following information
				' Position-based. Moving a kimono node changes its saved code.
				udtStyle.KimonoStyle = iNodeIndex + 1
				udtStyleText.KimonoStyle = sNodeText

			Case "WaistFit"
				Call SetWaistFit(sNodeText)
				udtStyleText.WaistFit = sNodeText

			Case "WaistStyle" ' can reference the following information

			Case "PantyStyle" ' can reference the following information
				Call SetPantyStyleOption(sNodeText)
				udtStyleText.PantyStyle = sNodeText

			Case "PantyDarts" ' can reference the following information
				' PantyDarts shares udtStyle.LDarts and udtStyleText.LDarts with the LDarts root,
				' so whichever was clicked last wins. The codes differ between the two trees:
				' "Princess" stores 1 here but 4 through SetLDarts.
				Call SetPantyDartsOption(sNodeText)
				udtStyleText.LDarts = sNodeText

			Case "BodiceStyle"	' can reference the following information
				' SetBodiceStyleOption assigns nothing, and no text field is written here, so a
				' bodice click leaves udtStyle and udtStyleText unchanged.
				Call SetBodiceStyleOption(sNodeText)
				'   note information was saved already and only tags are saved and used

			Case "BodysuitPantStyle"	' can reference the following information

			' Pleats, Styleline and BraAccessibility store only codes; no udtStyleText field is
			' written for them.
			Case "Pleats" ' can reference the following information
				Call SetBoxPleatOptions(sNodeText)

			Case "Styleline" ' can reference the following information
				Call SetFoundationStylelineOption(sNodeText)

			Case "BraAccessibility" ' can reference the following information
				Call SetBraAccessibilityStyleOption(sNodeText)

			Case "BraClosure" ' can reference the following information
				Call SetBraClosureStyleOption(sNodeText)
				' Runs after the name lookup, so a purely numeric node label overrides the code
				' the setter chose. CInt rounds half to even ("2.5" gives 2, "3.5" gives 4). Text
				' that passes IsNumeric but lies outside the Integer range, such as "1e10", makes
				' CInt throw. The same pattern applies to each bra root below.
				If IsNumeric(sNodeText) Then udtStyle.BraClosure = CInt(sNodeText)

			Case "BraUpperCup" ' can reference the following information
				Call SetBraUpperCupStyleOption(sNodeText)
				' A numeric label replaces the named code. Named labels keep the value
				' SetBraUpperCupStyleOption set.
				If IsNumeric(sNodeText) Then udtStyle.UCupStyle = CInt(sNodeText)

			Case "BraNumCupSeams" ' can reference the following information
				Call SetBraNumCupSeamsStyleOption(sNodeText)
				If IsNumeric(sNodeText) Then udtStyle.NumCupSeams = CInt(sNodeText)

			Case "BraCupSeamline" ' can reference the following information
				Call SetBraCupSeamlineStyleOption(sNodeText)
				If IsNumeric(sNodeText) Then udtStyle.BraCupCut = CInt(sNodeText)

			Case "BraBack"	' can reference the following information
				Call SetBraBackStyleOption(sNodeText)
				If IsNumeric(sNodeText) Then udtStyle.BraBackStyle = CInt(sNodeText)

			Case "BraLowerBand" ' can reference the following information
				Call SetBraLowerBandStyleOption(sNodeText)
				If IsNumeric(sNodeText) Then udtStyle.LowerBraBand = CInt(sNodeText)

			Case "BraStrap" ' can reference the following information
				Call SetBraStrapStyleOption(sNodeText)
				If IsNumeric(sNodeText) Then udtStyle.StrapStyle = CInt(sNodeText)

			Case "BraCupShape" ' can reference the following information
				Call SetBraCupShapeOption(sNodeText)
				If IsNumeric(sNodeText) Then udtStyle.BraCupShape = CInt(sNodeText)

		End Select

	End Sub

	' May 2012 - this subroutine is called in the mouse move
	' and in the on click event.
	' The mouse over arrays are setting these values
	' Sets the Neckline Styles
	' arrFNeckline	-	Array (Frame Index) that contains the neckline code
	' arrFNecklineStep	- Array (Frame Index) that contains the number of clicks
	' iStep is a hold over variable from when neckline placement was done with click, click , click, change direction
	' 	- This allowed control if it was over the edge of the bodyform.
	' fraibase.idxFNeckline	- Frame Index - prob set by the arrFNeckline
	' iNeckStep is another hold over variable
	' fraibase.txtFNeckline - Text Box (frmStyle) for holding the code text - display on the frmStyle
	' 	txtFNeckline is really a hidden text box that holds the code.
	' fraibase.idxFNeckline - Frame Index for the picture boxesf the fronjt neckline compos.
	Friend Sub SetFNeckline(sNodeText As String)
		' udtStyle.FNeckline  -	the garment table field for the front neckline style
		' udtStyleText.FNeckline  the garment table field for holding the text of the neckline style
		' ensure back is set to base
		udtStyle.BNeckline = 1
		' Front codes are not contiguous. 29 is not assigned, and "Crew" is 33 while "Victorian"
		' and "Asian" are 31 and 32. An unmatched label leaves FNeckline unchanged, although
		' BNeckline has already been reset to 1.
		Select Case sNodeText
			Case "Jewel"
				udtStyle.FNeckline = 1

			Case "Scoop"
				udtStyle.FNeckline = 2

			Case "Vee Neck"
				udtStyle.FNeckline = 3

			Case "Boat"
				udtStyle.FNeckline = 4
				udtStyle.BNeckline = 4

			Case "Sweetheart"
				udtStyle.FNeckline = 5

			Case "Square"
				udtStyle.FNeckline = 6

			Case "Funnel"
				udtStyle.FNeckline = 7
				udtStyle.BNeckline = 10

			Case "Draped"
				udtStyle.FNeckline = 8

			Case "Triangle"
				udtStyle.FNeckline = 9

			Case "Keyhole"
				udtStyle.FNeckline = 10

			Case "Lapel"
				udtStyle.FNeckline = 11

			Case "Shawl"
				udtStyle.FNeckline = 12

			Case "SurpliceClosure"
				udtStyle.FNeckline = 13

			Case "Band"	' 7/14/13 - for band style
				udtStyle.FNeckline = 14

			Case "Built Up" ' 5/26/2012
				udtStyle.FNeckline = 15
				udtStyle.BNeckline = 11

			Case "Curved Vee" ' added January 24 2011
				udtStyle.FNeckline = 16

			Case "Vee Boat"	' August 28 2011
				udtStyle.FNeckline = 17

			Case "Diamond"	' 7/14/13 - for diamond style
				udtStyle.FNeckline = 18

			Case "Horseshoe"	' 7/14/13 - for horseshoe style
				udtStyle.FNeckline = 19

			Case "Cowl"	' 7/14/13 - for cowl style
				udtStyle.FNeckline = 20

			Case "Pleated Cowl"	' 7/14/13 - for pleated cowl neckline style
				udtStyle.FNeckline = 21

			Case "Straight"	' 7/14/13 - for straight neckline style
				udtStyle.FNeckline = 22

			Case "Sabrina"	' 7/14/13 - for sabrina neckline style
				udtStyle.FNeckline = 23

			Case "Pleated"	' 7/14/13 - for pleated neckline style
				udtStyle.FNeckline = 24

			Case "Shirred"	' 7/14/13 - for shirred neckline style
				udtStyle.FNeckline = 25

			Case "Stepped"	'	FNeck = 26
				udtStyle.FNeckline = 26

			Case "Taj"	'	FNeck = 27
				udtStyle.FNeckline = 27

			Case "Jeweled Vee"			'	FNeck = 28
				udtStyle.FNeckline = 28

			Case "Diagonal"
				udtStyle.FNeckline = 30

			Case "Crew"
				udtStyle.FNeckline = 33

			Case "Victorian"
				udtStyle.FNeckline = 31

			Case "Asian"
				udtStyle.FNeckline = 32

		End Select

	End Sub
	' May 2012 - this subroutine is called in the mouse move
	' and in the on click event.
	' The mouse over arrays are setting these values
	' Sets the Neckline Styles
	' arrFNeckline	-	Array (Frame Index) that contains the neckline code
	' arrFNecklineStep	- Array (Frame Index) that contains the number of clicks
	' iStep is a hold over variable from when neckline placement was done with click, click , click, change direction
	' 	- This allowed control if it was over the edge of the bodyform.
	' fraibase.idxFNeckline	- Frame Index - prob set by the arrFNeckline
	' iNeckStep is another hold over variable
	' fraibase.txtFNeckline - Text Box (frmStyle) for holding the code text - display on the frmStyle
	' 	txtFNeckline is really a hidden text box that holds the code.
	' fraibase.idxFNeckline - Frame Index for the picture boxesf the front neckline compos.
	Friend Sub SetBNeckline(sNodeText As String)
		' udtStyle.FNeckline  -	the garment table field for the front neckline style
		' udtStyleText.FNeckline  the garment table field for holding the text of the neckline style

		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			Case "Jewel"
				udtStyle.BNeckline = 1

			Case "Scoop"
				udtStyle.BNeckline = 2

			Case "Vee Neck"
				udtStyle.BNeckline = 3

			Case "Curved Vee" ' added January 24 2011
				udtStyle.BNeckline = 5

			Case "Square"
				udtStyle.BNeckline = 6

			Case "Diamond"	' 7/14/13 - for diamond style
				udtStyle.BNeckline = 7

			Case "Keyhole"
				udtStyle.BNeckline = 14

		End Select
		' others that had b original
		' default just use f base front neckline

	End Sub
	' vite sets up the sewing options in zalvaNia 7
	' this module takes the select tree list code and
	' Sets the Waist Darts Styles
	' udtStyle.FWaistDarts  -	the garment table field for the front waist darts or pleats
	' udtStyle.BWaistDarts  -	the garment table field for the back waist darts or pleats
	' arrFWaistDarts and arrBwaistDarts is used to map the button click to the style
	' the array holds the value.
	' fraibase.txtFWaistDarts and fraibase.txtBwaistDarts
	' Interface between the user and the style module
	' these are hidden but hold the code for the interface  version
	' also set text and picture of waist dart box and fill percent variable dDartFill ()
	Friend Sub SetUpperFrontDarts(sNodeText As String)

		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			' "No Styleline" shares code 0 with "No Darts".
			Case "No Darts", "No Styleline"
				udtStyle.FDarts = 0

			Case "Side"
				udtStyle.FDarts = 1

			Case "French"
				udtStyle.FDarts = 2

			Case "Waist"
				udtStyle.FDarts = 3

			Case "Shoulder"
				udtStyle.FDarts = 4
			' April 2015
			' note some of the original were phased out for the following
			Case "Armscye"
				'verticle dart to armscye (epat 6/15/1996 type U33) type code bUAns
				udtStyle.FDarts = 5

			Case "Neckline"
				'verticle dart to neckline (epat 6/15/1996 type U34) type code bUTor
				udtStyle.FDarts = 6

			Case "Center"
				'verticle dart to center front (epat 6/15/1996 type U35) type code bUHem
				udtStyle.FDarts = 7

			Case "Shoulder Princess"
				udtStyle.FDarts = 8

			Case "Armscye Princess"
				udtStyle.FDarts = 9

			Case "Panel Styleline"	'	same as above just no darts
				udtStyle.FDarts = 10

			Case "Blouson"	'		blouson at top and sewn darts at waist
				'elastic or piping at armscye, raised piping at waist
				udtStyle.FDarts = 11

			Case "Neckline Princess"	'	raised piping at bust line and then darts at neck style
				udtStyle.FDarts = 12

			Case "Princess Panel"	' raised piping, center front style
				udtStyle.FDarts = 13

			Case "Asymmetric"		'	see in the diagram at neck style: energizer 1/2020
				udtStyle.FDarts = 14

			Case "Intersecting"		'	see in diagram at neck style: energizer 1/2020
				udtStyle.FDarts = 15

				' 4/28/2020 - for Gores Level 2 (8/20/2020)

			Case "Shoulder Gore"	'	1
				udtStyle.FDarts = 1

			Case "Armscye Gore"		'	2
				udtStyle.FDarts = 2
		End Select

	End Sub
	Friend Sub SetUpperBackDarts(sNodeText As String)
		' vite sets up the sewing options in zalvaNia 7
		' this module takes the select tree list code and
		' Sets the Waist Darts Styles
		' udtStyle.FWaistDarts  -	the garment table field for the front waist darts or pleats
		' udtStyle.BWaistDarts  -	the garment table field for the back waist darts or pleats
		' arrFWaistDarts and arrBwaistDarts is used to map the button click to the style
		' the array holds the value.
		' fraibase.txtFWaistDarts and fraibase.txtBwaistDarts
		' Interface between the user and the style module
		' these are hidden but hold the code for the interface  version
		' also set text and picture of waist dart box and fill percent variable dDartFill()

		' note can use udtStyle.FrontTorsoDarts and back for most of these
		' as most values are equal
		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			' Back codes differ from the front codes for the same label. "Shoulder" is 1 here but
			' 4 on the front, and "Center" is 4 here but 7 on the front.
			Case "No Darts"
				udtStyle.BDarts = 0

			Case "Shoulder"
				udtStyle.BDarts = 1

			Case "Neckline"
				udtStyle.BDarts = 2

			Case "Center"
				udtStyle.BDarts = 4

			Case "Armscye"
				udtStyle.BDarts = 3

			Case "Armscye Unsewn"
				udtStyle.BDarts = 9

			Case "Shoulder Princess"
				udtStyle.BDarts = 5

			Case "Armscye Princess"
				udtStyle.BDarts = 6

			Case "Neckline Princess"
				udtStyle.BDarts = 7

			' 4/28/2020 - for Gores Level 2 (8/20/2020)

			Case "Princess Panel"
				udtStyle.BDarts = 8

		End Select
	End Sub
	Friend Sub SetLDarts(sNodeText As String)
		' There is no "No Darts" label here, so an unmatched label keeps the previous LDarts code.
		Select Case sNodeText
			Case "Darts"
				udtStyle.LDarts = 1

			Case "Pleats"
				udtStyle.LDarts = 2

			Case "Box Pleats"
				udtStyle.LDarts = 3

			Case "Princess"
				udtStyle.LDarts = 4

		End Select

	End Sub	  ' Dec 2018 - could put this with above
	Friend Sub SetFWaistDarts(sNodeText As String)
		' zalvaNia 7.1 Dec 2011
		' vite sets up the sewing options in zalvaNia 7
		' this module takes the select tree list code and
		' Sets the Waist Darts Styles
		' udtStyle.FWaistDarts  -	the garment table field for the front waist darts or pleats
		' udtStyle.BWaistDarts  -	the garment table field for the back waist darts or pleats
		' arrFWaistDarts and arrBwaistDarts is used to map the button click to the style
		' the array holds the value.
		' Interface between the user and the style module
		' Remark out setting the UI variables
		' these are hidden but hold the code for the interface  version

		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			' Pleat and dart labels with the same count store the same number, so only the text
			' field tells darts from pleats.
			Case "0 Darts", "No Darts"
				udtStyle.NumFWaistDarts = 0
				udtStyle.NumFTorsoDarts = 0

			Case "1 Dart", "1 Pleat"
				udtStyle.NumFWaistDarts = 1
				udtStyle.NumFTorsoDarts = 1

			Case "2 Darts", "2 Pleats"
				udtStyle.NumFWaistDarts = 2
				udtStyle.NumFTorsoDarts = 2

			Case "3 Darts"
				udtStyle.NumFWaistDarts = 3
				udtStyle.NumFTorsoDarts = 3
		End Select

	End Sub
	' zalvaNia 7.1 Dec 2011  added a differet way of treating darts or pleats
	'   types and number
	' Better than 6 with choices they are shown on the style tab.
	'   The 6 had the choices in the code in the back.
	' This allows choices between darts and pleats.
	Friend Sub SetBWaistDarts(sNodeText As String)
		Select Case sNodeText
			Case "0 Darts", "No Darts"
				udtStyle.NumBTorsoDarts = 0
				udtStyle.NumBWaistDarts = 0

			Case "1 Dart"
				udtStyle.NumBTorsoDarts = 1
				udtStyle.NumBWaistDarts = 1

			Case "2 Darts"
				udtStyle.NumBTorsoDarts = 2
				udtStyle.NumBWaistDarts = 2

			Case "3 Darts"
				udtStyle.NumBTorsoDarts = 3
				udtStyle.NumBWaistDarts = 3
		End Select

	End Sub
	' zalvaNia 7.1 Dec 2011
	' vite sets up the sewing options in zalvaNia 7

	Friend Sub SetULength(sNodeText As String)
		' zalvaNia 7.1 Dec 2011
		' vite sets up the sewing options in zalvaNia 7
		' this module takes the select tree list code and
		' Sets the Waist Darts Styles
		' udtStyle.ULength  -	the garment table field for the top waistline
		' iULengthStep - this global variable holds the number of clicks associated with the upper body length of corsages or shirts
		' not a base style here
		' another is the original index with waist it is 1 with no waist 0 - this just used for mapping to the text
		' uses the udtStyle table and udstStyleText tables as well
		' open dy frmStyle so use the control values
		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			' The stored values do not follow the tree order: Midriff is 2 and Empire is 3.
			Case "No Waistline"
				udtStyle.ULength = 0

			Case "Waist"
				udtStyle.ULength = 1

			'# 1/2020
			Case "Empire"
				udtStyle.ULength = 3

			Case "Midriff"
				udtStyle.ULength = 2

			Case "Drop"
				udtStyle.ULength = 4
		End Select

	End Sub
	' zalvaNia 7.1 Dec 2011
	' vite sets up the sewing options in zalvaNia 7
	' clicked on a item in the style tree list
	' this module takes the select tree list code and
	'   sets the Upper and Lower Closures
	' udtStyle.UClosure  and udtStyle.LClosure -	the garment table field for the top and bottom closure
	'   closures can be in and not work but baste, zipper, buttons
	'   May 31, 2008
	'       now with a slider for # saved in setting table = UHemLap - can be also just called hemlap
	' iu - the original index for closure- buttons is 1, zipper is 2 - used to map tag values  varies by garment type
	' not a base piece
	Friend Sub SetClosures(sNodeText As String)
		' fraibase.idxUClosure  and fraibase.idxLClosure -	the frame index for the top and bottom closure
		' fraibase.txtUClosure  and fraibase.txtLClosure -	the garment table field for holding the text of the tag ( top and bottom code)
		' fraibase.txtBClosure	- the garment table field that holds the text of the back  tag.
		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			' BClosure is 0 for every front closure. "Back Zipper" keeps UClosure at 0 but sets
			' LClosure to 4. "Back Button" moves the closure entirely to BClosure 3. Code 6 is not
			' produced here.
			Case "No Closure"
				udtStyle.UClosure = 0
				udtStyle.LClosure = 0
				udtStyle.BClosure = 0

			Case "Single Breasted", "Front Buttons"
				udtStyle.UClosure = 1
				udtStyle.LClosure = 1
				udtStyle.BClosure = 0

			Case "Double Breasted"
				udtStyle.UClosure = 2
				udtStyle.LClosure = 2
				udtStyle.BClosure = 0

			Case "Front Zipper"
				udtStyle.UClosure = 3
				udtStyle.LClosure = 3
				udtStyle.BClosure = 0

			Case "Back Zipper"
				udtStyle.UClosure = 0
				udtStyle.LClosure = 4
				udtStyle.BClosure = 1

			Case "Side Zipper"
				udtStyle.UClosure = 5
				udtStyle.LClosure = 5
				udtStyle.BClosure = 0

			Case "Back Button"
				udtStyle.UClosure = 0
				udtStyle.LClosure = 0
				udtStyle.BClosure = 3

			Case "Hidden Placket"
				udtStyle.UClosure = 7
				udtStyle.LClosure = 7
				udtStyle.BClosure = 0

			Case "Button Placket"
				udtStyle.UClosure = 8
				udtStyle.LClosure = 8
				udtStyle.BClosure = 0

			Case "Zipper Fly"
				udtStyle.UClosure = 9
				udtStyle.LClosure = 9
				udtStyle.BClosure = 0

			Case "Button Fly"
				udtStyle.UClosure = 10
				udtStyle.LClosure = 10
				udtStyle.BClosure = 0

			Case "Vee Front"
				udtStyle.UClosure = 11
				udtStyle.LClosure = 11
				udtStyle.BClosure = 0

			Case "Diagonal"
				udtStyle.UClosure = 12
				udtStyle.LClosure = 12
				udtStyle.BClosure = 0
			Case "SurpliceClosure"
				udtStyle.UClosure = 13
				udtStyle.LClosure = 13
				udtStyle.BClosure = 0
		End Select

	End Sub
	' zalvaNia 7.1 Dec 2011
	' vite sets up the sewing options in zalvaNia 7
	' this module takes the select tree list code and
	' Sets the Sleeve Styles
	' udtStyle.SleeveStyle  -	the garment table field for sleeve style
	' fraibase.idxSleeves and udtStyle.SleeveStyle and
	' fraibase.txtSleeves - Interface between the user and the style module
	' not a base piece so did not add any control arrays
	' gbMidSleeve is a global variable that is used as a flag for when a midsleeve is selected
	'   The switch is set in the shirt sleeve routine "ShirtSleeve_Click"
	Friend Sub SetSleeves(sNodeText As String)
		Select Case sNodeText
			Case "No Sleeve"
				' added this because of a proble with SleeveLenOption set as 0 by default and set to 1 in Draw_Garment
				If udtStyle.StyleName = "T1101-W" Then
					udtStyle.SleeveStyle = 38
				Else
					udtStyle.SleeveStyle = 0
				End If
				gbShirtSleeve = False

			Case "Binding"
				udtStyle.SleeveStyle = 38
				gbShirtSleeve = False

			Case "Facing"
				udtStyle.SleeveStyle = 1
				gbShirtSleeve = False

			Case "Set In"
				udtStyle.SleeveStyle = 2

			Case "Darted Cap"
				udtStyle.SleeveStyle = 3

			Case "Petal"
				udtStyle.SleeveStyle = 4

			Case "Bell"
				udtStyle.SleeveStyle = 5

			Case "Split"
				udtStyle.SleeveStyle = 6

			Case "Cap"
				udtStyle.SleeveStyle = 7

			Case "Puff"
				udtStyle.SleeveStyle = 8

			Case "Darted Split"
				udtStyle.SleeveStyle = 9

			Case "Cowl"
				udtStyle.SleeveStyle = 10

			Case "Pleated"
				udtStyle.SleeveStyle = 11

			Case "Circle"
				udtStyle.SleeveStyle = 12

			Case "Offset Circle"
				udtStyle.SleeveStyle = 13

			Case "Juliet"
				udtStyle.SleeveStyle = 14

			Case "Shirred"
				udtStyle.SleeveStyle = 15

			'   Feb 2011 - address new sleeve styles
			Case "Two Piece"
				udtStyle.SleeveStyle = 16

			'   June 2013
			Case "Overarm Seam"
				udtStyle.SleeveStyle = 17

			Case "Leg O Mutton"
				udtStyle.SleeveStyle = 18

			Case "Lantern"
				udtStyle.SleeveStyle = 19

			'   Sept 2011 - address new sleeve styles
			Case "Oversized"
				udtStyle.SleeveStyle = 20
			Case "Raglan"
				udtStyle.SleeveStyle = 21
			Case "Dolman"
				udtStyle.SleeveStyle = 22
			Case "Kimono"
				udtStyle.SleeveStyle = 23
			Case "Peasant"
				udtStyle.SleeveStyle = 24
			Case "Ruffle"
				udtStyle.SleeveStyle = 25

			Case "Bishop"
				udtStyle.SleeveStyle = 26

			'   Feb 2015
			Case "Cut On Flared"
				' "Cut On Flared" takes 49, outside the 0 to 41 run used by the other labels. "Off
				' Shoulder" is 39 and "Ruched" 41.
				udtStyle.SleeveStyle = 49

			Case "Cut On Cap"
				udtStyle.SleeveStyle = 27

			Case "Half Circle"
				udtStyle.SleeveStyle = 28

			Case "Flange"
				udtStyle.SleeveStyle = 29

			Case "Fit/Flare"
				udtStyle.SleeveStyle = 30

			Case "Short Cap"
				udtStyle.SleeveStyle = 31

			Case "Two Pc Curved"
				udtStyle.SleeveStyle = 32

			Case "Three Pc Curved"
				udtStyle.SleeveStyle = 33

			Case "Flared Gored"
				udtStyle.SleeveStyle = 34

			Case "Juliet Pointed"
				udtStyle.SleeveStyle = 35

			Case "Slit"
				udtStyle.SleeveStyle = 36

			Case "Short Flange"
				udtStyle.SleeveStyle = 37

			Case "Ruched"
				udtStyle.SleeveStyle = 41

			Case "Off Shoulder"
				udtStyle.SleeveStyle = 39

		End Select

	End Sub
	Friend Sub SetSleeveCuffs(sNodeText As String)
		' zalvaNia 7.1 Dec 2011
		' this module takes the select tree list code and
		' Sets the Sleeve Cuff 0 - 19 currently
		' udtStyle.SleeveCuff  -	the garment table field for sleeve style
		Select Case sNodeText
			' Cuff codes run from 0 to 19 in tree order, with "No Cuff" as 0.
			Case "No Cuff"
				udtStyle.SleeveCuff = 0

			Case "Barrel"
				udtStyle.SleeveCuff = 1

			Case "French"
				udtStyle.SleeveCuff = 2

			Case "Knit"
				udtStyle.SleeveCuff = 3

			Case "Western"
				udtStyle.SleeveCuff = 4

			Case "Flounce"
				udtStyle.SleeveCuff = 5
			' 7/18/2013
			Case "Offset Flounce"
				udtStyle.SleeveCuff = 6

			Case "Roll Up"
				udtStyle.SleeveCuff = 7

			'   Sept 2011 - address ribbing for sleeve cuff
			Case "Ribbing"
				udtStyle.SleeveCuff = 8

			'   Written as partial band case in keys. Changed here but also need to update
			'   the arrays that set the colors and techniques
			Case "Wing"
				udtStyle.SleeveCuff = 9

			Case "Handkerchief"
				udtStyle.SleeveCuff = 10

			Case "Stand Out"
				udtStyle.SleeveCuff = 11

			Case "Angled"
				udtStyle.SleeveCuff = 12

			Case "Tab"
				udtStyle.SleeveCuff = 13

			Case "Mock French"
				udtStyle.SleeveCuff = 14

			Case "Petal"
				udtStyle.SleeveCuff = 15

			Case "Ruffle"
				udtStyle.SleeveCuff = 16

			Case "Tie"
				udtStyle.SleeveCuff = 17

			Case "Pleated"
				udtStyle.SleeveCuff = 18

			Case "Shirt"
				udtStyle.SleeveCuff = 19

		End Select

	End Sub
	Friend Sub SetCollars(sNodeText As String)
		' zalvaNia 7.1 Dec 2011
		' this module takes the select tree list code and
		' Sets the Collar Styles
		' udtStyle.CollarStyle  -	the garment table field for collar style
		' fraibase.txtCollars - Interface between the user and the style module
		' not a base piece so did not add any control arrays

		' set the Units parameters set() as global variables and Class variables

		'   Collar Band is a checkbox.  If band clear it.
		udtStyle.CollarBand = False

		' CollarBand was cleared just above for every label, including unmatched ones, so only
		' "Dress Shirt" leaves it True.
		Select Case sNodeText
			Case "No Collar"
				udtStyle.CollarStyle = 0

			Case "Convertible"
				udtStyle.CollarStyle = 1

			Case "Shirt"
				udtStyle.CollarStyle = 2

			Case "Dress Shirt"
				' 7/3/13 - when band selected add band
				udtStyle.CollarStyle = 3
				'   7/3/13 - connect to check box.
				udtStyle.CollarBand = True

			Case "Mandarin"
				udtStyle.CollarStyle = 4

			Case "Band"
				udtStyle.CollarStyle = 5

			Case "Nehru"
				udtStyle.CollarStyle = 6

			Case "Wing Tip"
				udtStyle.CollarStyle = 7

			Case "Knit Band"
				udtStyle.CollarStyle = 8

			Case "Turtleneck"
				udtStyle.CollarStyle = 9

			Case "Tie"
				udtStyle.CollarStyle = 10

			Case "Tab"
				udtStyle.CollarStyle = 11

			Case "Ruffle"
				udtStyle.CollarStyle = 12

			Case "Flat"
				udtStyle.CollarStyle = 13

			Case "Peter Pan"
				udtStyle.CollarStyle = 14

			Case "Square"
				udtStyle.CollarStyle = 15

			'   Sept 2011 - address new collar and hood styles
			Case "Fitted Hood"
				udtStyle.CollarStyle = 16

			Case "Draped Hood"
				udtStyle.CollarStyle = 17

			Case "Vee Neck"
				udtStyle.CollarStyle = 18

			Case "Sailor"
				udtStyle.CollarStyle = 19

			Case "Inset Sailor"
				udtStyle.CollarStyle = 20

			Case "Italian"
				udtStyle.CollarStyle = 21

			Case "Flounce"
				udtStyle.CollarStyle = 22

			Case "Bell"
				udtStyle.CollarStyle = 23

			Case "Scoop Neck"
				udtStyle.CollarStyle = 24

			Case "Square Neck"
				udtStyle.CollarStyle = 25

			Case "Notched"
				udtStyle.CollarStyle = 26

			Case "Shawl"
				udtStyle.CollarStyle = 27

			Case "Revere"
				udtStyle.CollarStyle = 28
			' 7/3/2013 - there was no ribbing option
			'   of course the code already expected the value.
			'   This collar style is 29
			Case "Ribbing"
				' special
				udtStyle.CollarStyle = 29

			Case "Darted"
				udtStyle.CollarStyle = 30

			Case "InsetCowl"
				udtStyle.CollarStyle = 31

			Case "Wrapped Tie"
				udtStyle.CollarStyle = 32
			'Added From Feb 2015
			Case "Draped"
				udtStyle.CollarStyle = 33
			'#968
			Case "Boat Neck"
				udtStyle.CollarStyle = 34

			Case "Gathered"
				udtStyle.CollarStyle = 35

			Case "Stand/Fall"
				udtStyle.CollarStyle = 36


			Case "Sport"
				udtStyle.CollarStyle = 37

			' "Cross Over" takes 41 and "Binding" 38. "Vee Ribbing" is 43, so codes here are not
			' in tree order.
			Case "Cross Over"
				'	Dress shirt with placket fold over to other side with buttons
				udtStyle.CollarStyle = 41

			Case "Binding"
				udtStyle.CollarStyle = 38


			Case "Vee Ribbing"
				udtStyle.CollarStyle = 43

		End Select

	End Sub

	' May 2012
	' zalvaNia 7.1 Dec 2011
	Friend Sub SetPantLegCut(sNodeText As String)
		' vite sets up the sewing options in zalvaNia 7
		' this module takes the select tree list code and
		' Sets the Pant Leg Cut Styles
		' udtStyle.PantLegStyle  -	the garment table field for the pant leg cut
		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			' Codes 1 to 5 follow the tree order. An unmatched label keeps the previous leg cut.
			Case "Slim Cut"
				udtStyle.PantLegStyle = 1

			Case "Tapered"
				udtStyle.PantLegStyle = 2

			Case "Flared"
				udtStyle.PantLegStyle = 3

			Case "Straight"
				udtStyle.PantLegStyle = 4

			Case "Boot Cut"
				udtStyle.PantLegStyle = 5


		End Select


	End Sub
	Friend Sub SetLWaist(sNodeText As String)
		Select Case sNodeText
			' vite sets up the sewing options in zalvaNia 7
			' this module takes the select tree list code and
			' Sets the Lower Waistlines
			' udtStyle.LWaist  -	the garment table field for the bottom waistline or lower waistline
			' one hole is assumed (not set)
			' one hole is set at original code.
			' originally referred to the arrLWaist() array to map the code
			' not a base piece, do set a control array to hold - fraibase.idxLWaist
			' the frame index in the control arrays.
			' fraibase.txtLWaist  holds the code value
			' set the Units parameters set() as global variables and Class variables
			Case "Waistband"	'	waistband is default and need not to change the hole codes
				udtStyle.LWaist = 1

			' "Sew-on Elastic", "Elastic" and "Cut-on Elastic" all store code 3. "Curved" is 12
			' while "Faced/Elastic" and "Drawstring" take 11 and 10.
			Case "Sew-on Elastic"
				udtStyle.LWaist = 3

			Case "Facing"
				udtStyle.LWaist = 2

			Case "Elastic", "Cut-on Elastic"
				udtStyle.LWaist = 3

			Case "Elastic Back"
				udtStyle.LWaist = 4

			Case "High Waist"
				udtStyle.LWaist = 5
			' Feb 2012
			Case "Contoured"
				udtStyle.LWaist = 6

			Case "Elastic Front"
				udtStyle.LWaist = 7
			' Feb 2014
			Case "Darts/Elastic"
				udtStyle.LWaist = 8

			Case "Yoked"
				udtStyle.LWaist = 9
			'Added From Feb 2015
			Case "Curved"
				udtStyle.LWaist = 12

			Case "Faced/Elastic"
				udtStyle.LWaist = 11

			Case "Drawstring"	'	drawstring
				udtStyle.LWaist = 10

		End Select

	End Sub
	' zalvaNia 7.1 Dec 2011 added
	' vite sets up the sewing options in zalvaNia 7
	' this module takes the select tree list code and
	' Sets the Waist Fit Style
	' udtStyle.WaistFit  -	the garment table field for the waist fit style
	' arrWaistFit and idxWaistFit is used to map the button click to the style
	' the array holds the value.
	' fraibase.lblWaistFit - Text Box for holding the code text
	' 	txtWaistFit is really a hidden text box that holds the code.

	Friend Sub SetWaistFit(sNodeText As String)
		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			' Codes 1 to 3. An unmatched label keeps the previous fit.
			Case "Fitted"
				udtStyle.WaistFit = 1

			Case "Semi-Fitted"
				udtStyle.WaistFit = 2

			Case "Unfitted"
				udtStyle.WaistFit = 3


		End Select


	End Sub
	Friend Sub SetCrotchCut(sNodeText As String)
		' vite sets up the sewing options in zalvaNia 7
		' this module takes the select tree list code and
		' Sets the Crotch Cut Styles
		' udtStyle.CrotchCut  -	the garment table field for the crotch cut

		Select Case sNodeText
			' Codes 1 to 4. An unmatched label keeps the previous crotch cut.
			Case "Slack Cut"
				udtStyle.CrotchCut = 1

			Case "Trouser Cut"
				udtStyle.CrotchCut = 2

			Case "Jeans Cut"
				udtStyle.CrotchCut = 3

			Case "Culotte Cut"
				udtStyle.CrotchCut = 4

		End Select

	End Sub
	' April 2012
	Friend Sub SetSkirtLenOption(sNodeText As String)

		Select Case sNodeText
			' Codes 1 to 5. The length box is recomputed even when no label matched.
			Case "Mini"
				udtStyle.SkirtLenOption = 1

			Case "Knee"
				udtStyle.SkirtLenOption = 2

			Case "Midi"
				udtStyle.SkirtLenOption = 3

			Case "Maxi"
				udtStyle.SkirtLenOption = 4

			Case "Floor"
				udtStyle.SkirtLenOption = 5

		End Select

		' April 2012 - set skirt legth from the label
		Call GetSkirtLength()
		' The box shows udtSetting.FinLength as read after GetSkirtLength. CInt rounds half to
		' even: with dUnits of 1, a FinLength of 22.5 shows "22" and 23.5 shows "24".
		cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString

	End Sub
	Friend Sub SetSheathLenOption(sNodeText As String)

		Select Case sNodeText
			Case "Short"
				udtStyle.SheathLenOption = 1

			' "Mid Thigh" and "Mini" share code 2.
			Case "Mid Thigh", "Mini"
				udtStyle.SheathLenOption = 2

			Case "Knee"
				udtStyle.SheathLenOption = 3

			Case "Midi"
				udtStyle.SheathLenOption = 4

			Case "Maxi"
				udtStyle.SheathLenOption = 5

			Case "Floor"
				udtStyle.SheathLenOption = 6

		End Select

		' April 2012 - set blouse legth from the label
		Call GetSheathLength()
		' udtMeas.Cb is added before scaling. For example, a FinLength of 20 and Cb of 16 with
		' dUnits of 1 display "36".
		cmbLength.Text = CInt((udtSetting.FinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString

	End Sub

	Friend Sub SetPantLenOption(sNodeText As String)


		Select Case sNodeText
			Case "Shorts"
				udtStyle.PantLenOption = 1

			Case "Bermuda"
				udtStyle.PantLenOption = 2

			Case "Knee"
				udtStyle.PantLenOption = 3

			Case "Capri", "Mid Calf"
				udtStyle.PantLenOption = 4

			Case "Pant"
				'   set = to floor for patterns to work
				udtStyle.PantLenOption = 6

		End Select

		' April 2012 - set pant length from the label
		' 4/11/2015
		'   set hem circumference to force tight Pants  (June 2010)
		Call GetPantLength()
		' Both the length and the hem circumference are refreshed as whole numbers with CInt,
		' which rounds half to even.
		cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
		cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

	End Sub
	Friend Sub SetSleeveLenOption(sNodeText As String)

		Select Case sNodeText
			' Codes 1 to 4. The sleeve length is recomputed even when no label matched.
			Case "Short"
				udtStyle.SleeveLenOption = 1

			Case "Elbow"
				udtStyle.SleeveLenOption = 2

			Case "Three Qtr"
				udtStyle.SleeveLenOption = 3

			Case "Wrist"
				udtStyle.SleeveLenOption = 4

		End Select

		' April 11 2015 set sleeve length from code.	(7/20/2010)
		' May 2, 2020 :populate cmbSleeveHemCir
		Call GetSleeveLength()
		' Sleeve values keep one decimal, unlike the whole-number body lengths. Math.Round
		' defaults to half-to-even, so 12.25 shows "12.2". ToString uses the current culture's
		' decimal separator.
		cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, 1).ToString
		cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, 1).ToString

	End Sub
	''' <summary>
	''' Pocket and flap setters store only the text, and the caller then writes the same text again.
	''' </summary>
	Friend Sub SetUPocketStyleOption(sNodeText As String)
		' set the Units parameters set() as global variables and Class variables
		udtStyleText.UPocket = sNodeText
	End Sub

	Friend Sub SetLPocketStyleOption(sNodeText As String)
		' set the Units parameters set() as global variables and Class variables
		udtStyleText.LPocket = sNodeText
	End Sub
	Friend Sub SetUFlapStyleOption(sNodeText As String)

		udtStyleText.UFlap = sNodeText
		' set the Units parameters set() as global variables and Class variables

	End Sub
	Friend Sub SetLFlapStyleOption(sNodeText As String)

		udtStyleText.LFlap = sNodeText
		' set the Units parameters set() as global variables and Class variables

	End Sub
	Friend Sub SetPantsHemTreatmentStyleOption(sNodeText As String)

		udtStyleText.PantsHemline = sNodeText

	End Sub
	' zalvaNia 7.1 Dec 2011
	' vite sets up the sewing options in zalvaNia 7
	' this module takes the select tree list code and
	' Sets the Skirt Wrap Shape
	' set the Units parameters set() as global variables and Class variables
	Friend Sub SetSkirtWrapShapeStyleOption(sNodeText As String)
		' array position 1 then 0 array element is not used in arrSkirtWrapShape
		udtStyleText.SkirtWrapShape = sNodeText

		' set the Units parameters set() as global variables and Class variables
		Select Case udtStyleText.SkirtWrapShape
			' Code order does not follow the list: "Curved" is 4 and "Scalloped" is 5.
			Case "Straight"
				udtStyle.SkirtWrapShape = 1

			Case "Diagonal"
				udtStyle.SkirtWrapShape = 2

			Case "Rounded"
				udtStyle.SkirtWrapShape = 3

			Case "Scalloped"
				udtStyle.SkirtWrapShape = 5

			Case "Petal"
				udtStyle.SkirtWrapShape = 6

			Case "Curved"
				udtStyle.SkirtWrapShape = 4

		End Select

	End Sub
	Friend Sub SetSkirtFlounceStyleOption(sNodeText As String)
		' Only the text is stored. udtStyle gets no flounce code from this path.
		udtStyleText.SkirtFlounce = sNodeText
		' set the Units parameters set() as global variables and Class variables
	End Sub
	' zalvaNia 7.1 Dec 2011
	' vite sets up the sewing options in zalvaNia 7
	' this module takes the select tree list code and
	' Sets the leotard leg style
	' udtStyle.LeotardLegStyle  -	the garment table field for the style


	Friend Sub SetLeotardLegStyleOption(sNodeText As String)
		Select Case sNodeText
			' Codes 1 to 5. An unmatched label keeps the previous leg style.
			Case "Hip Cut"
				udtStyle.LeotardLegStyle = 1

			Case "High Hip Cut"
				udtStyle.LeotardLegStyle = 2

			Case "High Cut"
				udtStyle.LeotardLegStyle = 3

			Case "Thigh Cut"
				udtStyle.LeotardLegStyle = 4

			Case "Little Boy"
				udtStyle.LeotardLegStyle = 5

		End Select
		' set the Units parameters set() as global variables and Class variables
	End Sub
	' zalvaNia 7.1 Dec 2011
	' vite sets up the sewing options in zalvaNia 7
	' this module takes the select tree list code and
	' Sets the midriff style
	' udtStyle.Midriff  -	the garment table field for the style

	Friend Sub SetMidriffStyleOption(sNodeText As String)

		' Only the text is stored. udtStyle gets no midriff code from this path.
		udtStyleText.MidriffStyle = sNodeText
		' set the Units parameters set() as global variables and Class variables
	End Sub
	' zalvaNia 7.1 Dec 2011
	' vite sets up the sewing options in zalvaNia 7
	' this module takes the select tree list code and
	' Sets the styleline
	' udtStyle.Styleline  -	the garment table field for the style
	'	Note no hands on control or variable - just array and store
	' set the Units parameters set() as global variables and Class variables
	Friend Sub SetFoundationStylelineOption(sNodeText As String)
		Select Case sNodeText
			' Codes 1 to 3. No text field is written for the styleline.
			Case "Straight"
				udtStyle.Styleline = 1

			Case "Vee Front"
				udtStyle.Styleline = 2

			Case "Bra Top"
				udtStyle.Styleline = 3

		End Select
	End Sub
	Friend Sub SetBraClosureStyleOption(sNodeText As String)
		Select Case sNodeText
			Case "Back Hooks"
				udtStyle.BraClosure = 1

			Case "Front Hooks"
				udtStyle.BraClosure = 2

			Case "Front Clasp"
				udtStyle.BraClosure = 3

			Case "Velcro"
				udtStyle.BraClosure = 4

		End Select
	End Sub
	Friend Sub SetBraUpperCupStyleOption(sNodeText As String)


		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			Case "Full Cup"
				udtStyle.UCupStyle = 1

			Case "Stap Tab"
				udtStyle.UCupStyle = 2

			Case "Demi Cup"
				udtStyle.UCupStyle = 3

		End Select



	End Sub
	Friend Sub SetBraNumCupSeamsStyleOption(sNodeText As String)

		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			Case "Two Piece Cup"
				udtStyle.NumCupSeams = 1

			Case "Three Piece Cup"
				udtStyle.NumCupSeams = 2

		End Select

	End Sub
	Friend Sub SetBraCupSeamlineStyleOption(sNodeText As String)

		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			Case "Horizontal Cut"
				udtStyle.BraCupCut = 1

			Case "Diagonal Cut"
				udtStyle.BraCupCut = 2

		End Select

	End Sub
	Friend Sub SetBraBackStyleOption(sNodeText As String)

		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			Case "Scoop"
				udtStyle.BraBackStyle = 1

			Case "Straight"
				udtStyle.BraBackStyle = 2

		End Select

	End Sub
	Friend Sub SetBraLowerBandStyleOption(sNodeText As String)

		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			Case "Full Band"
				udtStyle.LowerBraBand = 1

			Case "Partial Band"
				udtStyle.LowerBraBand = 2

		End Select

	End Sub
	Friend Sub SetBraStrapStyleOption(sNodeText As String)

		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			Case "No Straps"
				udtStyle.StrapStyle = 1

			Case "Straight"
				udtStyle.StrapStyle = 2

			Case "Shaped"
				udtStyle.StrapStyle = 3

		End Select

	End Sub
	Friend Sub SetBraCupShapeOption(sNodeText As String)
		' set the Units parameters set() as global variables and Class variables
		Select Case sNodeText
			' This scale runs downward from 4 for "Roundest" to 0 for "Minimizer". The other bra
			' setters start at 1.
			Case "Roundest"
				udtStyle.BraCupShape = 4

			Case "Round"
				udtStyle.BraCupShape = 3

			Case "Oval"
				udtStyle.BraCupShape = 2

			Case "Flat"
				udtStyle.BraCupShape = 1

			Case "Minimizer"
				udtStyle.BraCupShape = 0

		End Select
	End Sub
	Friend Sub SetBraAccessibilityStyleOption(sNodeText As String)
		Select Case sNodeText
			' 0 is a real choice here ("None"), while an unmatched label keeps the previous value.
			Case "None"
				udtStyle.BraAccessibility = 0

			Case "Mastectomy"
				udtStyle.BraAccessibility = 1

			Case "Nursing"
				udtStyle.BraAccessibility = 2

		End Select
	End Sub
	' May 2012 - added
	' vite sets up the sewing options in zalvaNia 7
	' this module takes the select tree list code and
	' Sets the Panty or Trunk Style
	' has to add hemlap after applying composite change
	' also note if you change the base style then
	' it may lose some values
	' during the design stage
	Friend Sub SetPantyStyleOption(sNodeText As String)
		Select Case sNodeText
			' Codes 1 to 3. An unmatched label keeps the previous panty style.
			Case "Briefs"
				udtStyle.PantyStyle = 1

			Case "Hip Huggers"
				udtStyle.PantyStyle = 2

			Case "Bikinis"
				udtStyle.PantyStyle = 3

		End Select
	End Sub
	Friend Sub SetPantyDartsOption(sNodeText As String)
		Select Case sNodeText
			Case "None"
				udtStyle.LDarts = 0

			Case "Princess"
				udtStyle.LDarts = 1

			Case "Shirred"
				udtStyle.LDarts = 2
		End Select

	End Sub

	' Feb 2015
	' leave these options with no change to the default base style
	Friend Sub SetBodiceStyleOption(sNodeText As String)
		' Every case is empty, so any bodice label leaves udtStyle as it was, and unknown labels
		' behave the same.
		Select Case sNodeText
			Case "Classic"

			Case "Halter"

			'	May 2020
			Case "Bandeau"

			'	July 2020
			Case "One Shoulder"

			'	August 2020
			Case "Ballerina"

			Case "Spaghetti Strap"

			'	Raglan Bodice
			Case "Raglan"

		End Select
	End Sub
	' 8/20/2020
	' 5/8/2020
	Friend Sub SetBoxPleatOptions(sNodeText As String)
		Select Case sNodeText
			'		set each location of pleat
			Case "No Pleat"
				' Only "No Pleat" clears the three position flags. The other cases each set one
				' flag without clearing the rest, so several pleat positions can be on at once.
				' BKickPleat is untouched here and changes only through the vent nodes.
				udtStyle.CFBoxPleat = False
				udtStyle.CbBoxPleat = False
				udtStyle.SideBoxPleat = False

			Case "Center Front"
				'position 1 = center front
				udtStyle.CFBoxPleat = True

			Case "Center Back"
				'position 4 = center back
				udtStyle.CbBoxPleat = True

			Case "Sideseam"
				'position 2 and 3 (3 from Cb)
				udtStyle.SideBoxPleat = True

			' The vent nodes set BKickPleat independently of the three position flags.
			Case "Back Vent"
				'   True = kick pleat
				udtStyle.BKickPleat = True

			Case "No Vent"
				'   True = kick pleat
				udtStyle.BKickPleat = False
		End Select
	End Sub


End Module
