Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module modSleeves
 
    Friend Sub CenterPlacketSleeve()

	'PURPOSE: Draw a sleeve with a center placket sleeve cap
	'Drawing: earlier version p_Setup131
	'Revisions:
	'copied from SleeveDif 7/20/03
	'Adjust sleeve elbow by 2.5/8" to give slightly more ease above elbow for stilettoes
	'Center front shirt sleeve point easement should not be changed; It is the throat
	'   of the sleeve cap
	'Use Centerpoint three point arc to give continuous curve at center front
	'Designer may want to adjust defaults for W1, W2 and place to adjust sleeve cap length
	'Revised 6/17/06 to move 1/4 seam on wrist to zero

		Try

			'Get the sleeve cap length, circumference and the cap height
			GetSleeveCapline(FCapline, BCapline, CapHeight)
			'This is important. The cap heights isn't exact so the line lengths are far off
			'Get the average and apply it to the CapHeight plus the cap ease(if any)
			'And Im using the front cap height.
			Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight

			' The cap line is the hypotenuse and Cap the rise, so each bicep half is the run. For
			' example, capline 5 and Cap 3 give 4. If Cap exceeds a capline, Math.Sqrt returns NaN
			' rather than throwing.
			BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
			FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
			Bicep = BBicep + FBicep

			'Elbow is determined based on the bicep and then the bicep check is made. The elbow compared to the bicep
            'should be close together and the elbow should not be more than the bicep 
			If Bicep > udtMeas.Bicep Then
				' The elbow always stays below a bicep width: 1/8 under the measured bicep when
				' the drafted one is larger, otherwise 1/4 under the drafted one. For example, a
				' drafted 12 against a measured 11 gives 10.875.
				Elbow = udtMeas.Bicep - 1 / 8
			Else
				Elbow = Bicep - 1 / 4
			End If

			'This determines the amount of ease from the front and back sleeve to the elbow
			FElbow = udtSetting.SleeveElbowCir / 2
			' Elbow only feeds PtB. The elbow points use half of SleeveElbowCir on each side.
			BElbow = udtSetting.SleeveElbowCir / 2

			' Y runs up the sleeve. The underarm line sits at y = SleeveLength and the cap top at
			' SleeveLength + Cap; for example, 23 + 5.5 = 28.5.
			SlvLength = Cap + udtSetting.SleeveLength
			UArmLength = udtSetting.SleeveLength
			CenterBicep = -(BBicep - (Bicep / 2))

			'Location for the plumbline intersection
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

			'Is the bicep larger than the hemcircumference
			If Bicep > udtSetting.SleeveHemCir Then
				'This is assuming that the user puts in what the sleeve hemcircumference is.

                'The wrist is the hem
                Wrist = udtSetting.SleeveHemCir / 2
            Else
				'If the bicep is less than the hemcircumference, then the hemcir = the bicep
				'Therefore the wrist is half of the bicep
				Wrist = Bicep / 2
			End If

			'Backsleeve Cap
			dpP0.X = -(BBicep - (BBicep / 8))
            ' Back side x values are negative. dpP0.X is 7/8 of BBicep, so -7 for a BBicep of 8.
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            '-------------------------------------------------------
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            'Front Sleeve Cap
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            'Bicep change to Fbicep 12/10/13
            dpP0.X = FBicep / 2 + FBicep / 4
            ' dpP0.X above is 3/4 of FBicep, so 6 for an FBicep of 8.
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            Dim CapTopPt As Point2d
            CapTopPt.X = 0
            ' X = 0 is the center placket line. Back pieces lie at negative x and front pieces at
            ' positive x.
            CapTopPt.Y = SlvLength

            'Save Point B and Point A for pattern matching
            GetWristPts(0, BWristPt, FWristPt)
            ' Everything up to the layer switch below belongs to the back piece on layer 119.
            ' AddSeams and SeparatePieces later select it by that layer number.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            ' The middle arc point lies on the underarm line, 1/4 inside the back underarm point,
            ' because SlvLength - Cap equals UArmLength.
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = SlvLength - Cap
			'Start : backsleeve Cap
            AddArcBP(BUArmPt, dpP1, Cap1)
            ' These three lengths add up to gdBCapLength for the cap difference. BCap1 also
            ' positions the notch below.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
			'End : backsleeve Cap

			'Start : Cap2
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
			'End : Cap2

			'Start : Cap4
			'This is a three point Centerpoint arc
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(CapTopPt, dpP1, Cap3)
            BCap3 = LENGTHOFARC(CapTopPt, dpP1, Cap3)
			'End : Cap4

            gdBCapLength = BCap1 + BCap2 + BCap3

            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)

            ' Subtracting the arc already used puts the marking gdBArmBot of cap length from the
            ' underarm. For example, gdBArmBot 3 and BCap1 2.2 leave 0.8 along the straight
            ' segment.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            'Wrist/Backof Sleeve at dart
            'Point A to B
            AddLineBP(BUArmPt, BWristPt)

            'Backsleeve Inseam
            Dim WristPtMidPt As Point2d
            LocateMid(BWristPt, FWristPt, WristPtMidPt)
            ' The bottom seam is forced to end on the center line, whatever the wrist points'
            ' midpoint x is.
            WristPtMidPt.X = CapTopPt.X
            AddLineBP(BWristPt, WristPtMidPt)

            dpP0.X = BWristPt.X + 2
            dpP0.Y = BUArmPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            Dim dOffset As Double
            ' The back placket extends to the right of the center line by one button width plus
            ' 1/4; for example, 0.5 gives 0.75.
            dOffset = udtSetting.ButtonWidth + 0.25
            DrawMarkings(CapTopPt, WristPtMidPt)

            dpP0.X = CapTopPt.X + dOffset
            dpP0.Y = CapTopPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = WristPtMidPt.Y
            AddLineBP(CapTopPt, dpP0)
            AddLineBP(WristPtMidPt, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CapTopPt, WristPtMidPt)

            dpP0.X = 0.0#
            dpP0.Y = SlvLength
            dpP1.X = 0.0#
            dpP1.Y = SlvLength - 0.25
            DrawCircleMarking(dpP0, dpP1)

            dpP0.X = 0.0#
            dpP0.Y = WristPtMidPt.Y
            dpP1.X = 0.0#
            dpP1.Y = WristPtMidPt.Y - 0.25
            DrawCircleMarking(dpP0, dpP1)

            ' From here on, drawing goes to the front piece on layer 120.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            '----------------------------------------------------
            '                   Front Sleeve                    '
            '----------------------------------------------------
            'Start : Cap3
            'This is a three point Centerpoint arc
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(CapTopPt, dpP1, Cap5)
            FCap1 = LENGTHOFARC(CapTopPt, dpP1, Cap5)
            'End : Cap3

            'Start : Cap4
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            'End : Cap4

            'Start : FCap5
            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            'End : FCap5

            gdFCapLength = FCap1 + FCap2 + FCap3

            EaseCircleMarking(Cap4)

            ' This mirrors the back notch. FCap3 is the arc from Cap4 to the underarm, and the
            ' rectangle marking tells front from back.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            'Sleeve Top to Wrist@dart
            AddLineBP(FUarmPt, FWristPt)
            'Bottom of Sleeve
            AddLineBP(WristPtMidPt, FWristPt)

            '--------------------------------------------------
            'Print Marking to the BACK of sleeve

            dOffset = udtSetting.ButtonWidth * 2 + 0.375
            DrawMarkings(CapTopPt, WristPtMidPt)

            dpP0.X = CapTopPt.X - dOffset
            dpP0.Y = CapTopPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = WristPtMidPt.Y
            AddLineBP(CapTopPt, dpP0)
            AddLineBP(WristPtMidPt, dpP1)
            AddLineBP(dpP0, dpP1)

            dpP0.X = CapTopPt.X - (dOffset / 2)
            dpP0.Y = CapTopPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = WristPtMidPt.Y
            DrawMarkings(dpP0, dpP1)


            ' CapDiff must be taken before gdCapDiff is overwritten with the front plus back
            ' total. Unit values other than 0 and 1 leave all three globals untouched. Case 0
            ' rounds each side before summing, while Case 1 rounds only the sum.
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = System.Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = System.Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = System.Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = System.Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = System.Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)


            dpP0.X = 1
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            ' These repeat the centre markings on layer 120; the earlier pair went to layer 119.
            dpP0.X = 0.0#
            dpP0.Y = SlvLength
            dpP1.X = 0.0#
            dpP1.Y = SlvLength - 0.25
            DrawCircleMarking(dpP0, dpP1)
            dpP0.X = 0.0#
            dpP0.Y = WristPtMidPt.Y
            dpP1.X = 0.0#
            dpP1.Y = WristPtMidPt.Y - 0.25
            DrawCircleMarking(dpP0, dpP1)

            dpP0.X = CapTopPt.X + 2
            dpP0.Y = SlvLength - 3
            ' DrawText reads the label from gsPieceName, so it is set before each call.
            gsPieceName = "Sleeve Front"
            DrawText(dpP0, 120)

            dpP0.X = CapTopPt.X - 3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Back"
            DrawText(dpP0, 119)


            ' A zero or negative SeamAll draws no seam allowance on either piece.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            'Separate the pieces
            dpP0.X = -5.0#
            dpP0.Y = 0.0#
            ' Only the back layer is passed, with an x offset of -5.
            SeparatePieces(119, dpP0)

        Catch ex As System.Exception
            ' The error is reported under this method's name and not rethrown. Anything drawn
            ' before the failure stays on the layers.
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' No error handling wraps this sub. It draws a single piece on layer 119 with equal halves.
    ''' </summary>
    Friend Sub HistoricTaperedSleeve()

		'PURPOSE: Draws and historic century and more sleeve
		'Drawing:
		'Revisions:

		gActiveCAD.SetLayer(-1, 119)
		gActiveCAD.SetColor(-1, colSleeve)

		gbShirtSleeve = False

		Dim SleeveLength As Double = udtSetting.SleeveLength
		Select Case udtStyle.StyleName
			Case "Classic Chemise"
				' Classic Chemise adds 3 of ease to the bicep; for example, 11 gives ±7. Other
				' styles use the armhole lengths as half widths.
				BUArmPt.X = -((udtMeas.Bicep + 3) / 2)
				FUarmPt.X = (udtMeas.Bicep + 3) / 2
			Case Else
				BUArmPt.X = -gdBArmLength
				FUarmPt.X = gdFArmLength
		End Select

		BUArmPt.Y = SleeveLength
		FUarmPt.Y = SleeveLength
		BBicep = LINELENGTH(BUArmPt, FUarmPt) / 2
		FBicep = BBicep
		Bicep = BBicep + FBicep
		AddLineBP(BUArmPt, FUarmPt)

		Select Case udtStyle.StyleName
			' Classic Chemise gets no armhole notches.
			Case "Classic Chemise"
			Case Else
				Locate(BUArmPt, FUarmPt, gdBArmBot, dpP0)
				FilledCircleMarking(dpP0)
				Locate(FUarmPt, BUArmPt, gdFArmBot, dpP0)
				FilledRectangleMarking(dpP0)
		End Select

		DrawSleeveUnderarmSeam(SleeveLength, 0)
		gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

		'Label and Rectangle marking for sleeve
		dpP0.X = 0
		dpP0.Y = SleeveLength
		RectangleMarking(dpP0)


		dpP0.X = -1
		dpP0.Y = SleeveLength - 2
		gsPieceName = "Sleeve"
		DrawText(dpP0, 119)

		' These globals are reset so later cap ease and cap difference use start from zero for
		' this sleeve.
		udtSetting.SleeveCapEase = 0
		gdBCapDiff = 0
		gdSleeveSloperYOffset = SleeveLength
		If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

	End Sub
	'****************************************************************
	Friend Sub SetShirtSleeve(ByRef bShirtSleeve As Boolean)

		'Get the sleeve cap length, circumference and the cap height
		GetSleeveCapline(FCapline, BCapline, CapHeight)
		'This is important. The cap heights isn't exact so the line lengths are far off
		'Get the average and apply it to the CapHeight plus the cap ease(if any)
		'And Im using the front cap height.
		Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight

		' A cap rise of 4 or less counts as a shirt sleeve. For example, an average capline of 9
		' times a CapHeight of 0.4 gives 3.6.
		If Cap <= 4 Then
			bShirtSleeve = True
		Else
			bShirtSleeve = False
		End If

	End Sub

End Module
