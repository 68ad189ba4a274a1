Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module modSleeves
#Region "Shirred Sleeve"
	Friend Sub ShirredSleeve()
		Try
			' This is cleared before anything can fail, so it is False even when drawing throws.
			gbShirtSleeve = False
			' Begin Sleeve Cap Height Code
			' Use average armscye values of back & front & user cap height input in GuideText.
			Call GetSleeveCapline(FCapline, BCapline, CapHeight)
			' Cap must stay below both BCapline and FCapline. Otherwise the Math.Sqrt calls below
			' get a negative argument and return NaN, which spreads into every point without
			' raising an exception. Example: caplines 18 and 17 with CapHeight 0.3 give 17.5 * 0.3
			' = 5.25, plus SleeveCapHeight.
			Cap = CDbl((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
			' Subtract cap length and the sleeve cap height from the back Armscye.  Find sides of a right triangle.
			BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
			' Subtract cap length and the sleeve cap height from the front Armscye.  Find sides of a right triangle.
			FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
			' Get sleeve bicep by adding the back and front bicep.
			Bicep = BBicep + FBicep
			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - 0.125
			Else
				Elbow = Bicep - 0.25
			End If
			' Set elbow dimensions
			FElbow = udtSetting.SleeveElbowCir / 2
			' Each half is half the elbow circumference, so the elbow line spans the full
			' SleeveElbowCir.
			BElbow = udtSetting.SleeveElbowCir / 2
			' Shirred Sleeve Code
			' Changing the code below to get the elbow measure as input.  This should
			' should result in a better fit.
			' Get the base sleeve length
			SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
			UArmLength = udtSetting.SleeveLength
			' Get the center of the bicep to line up to the Armscye
			CenterBicep = -(BBicep - (Bicep / 2))
			' Get ShldElbow using user setting to determine
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
			' Use hem width / 4 for wrist.
			Wrist = udtSetting.SleeveHemCir / 4
			' Begin sleeve geometry
			gActiveCAD.SetLayer((-1), 119)
			' Layer 119 is passed again to DrawText and AddSeams, so change all three together.
			gActiveCAD.SetColor((-1), colSleeve)

			dpP0.X = -(BBicep - (BBicep / 8)) ' separate cap into six points.
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength
			Distance = BBicep / 8
			Call Locate(dpP0, dpP1, Distance, Cap1)
			PtA.X = -(BBicep - (BBicep / 2))
			PtA.Y = UArmLength
			PtB.X = -(Elbow / 4)
			PtB.Y = ShldElbow
			PtC.X = -(Bicep / 8)
			PtC.Y = SlvLength
			PtD.X = -(BBicep - (BBicep / 8))
			PtD.Y = UArmLength
			Call FindInt(PtA, PtB, PtC, PtD, Cap2)
			Call Locate(Cap2, PtA, -0.25, Cap2)
			dpP0.X = -(Bicep / 8)
			dpP0.Y = SlvLength
			dpP1.X = -(BBicep - (BBicep / 8.0#))
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Call Locate(dpP0, dpP1, Distance, Cap3)

			dpP0.X = (FBicep / 2) + (FBicep / 4)
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8
			dpP1.Y = SlvLength
			Distance = FBicep / 4
			Call Locate(dpP0, dpP1, Distance, Cap4)
			dpP0.X = Bicep / 8.0#
			dpP0.Y = SlvLength
			dpP1.X = (FBicep / 2) + (FBicep / 4)
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Call Locate(dpP0, dpP1, Distance, Cap5)
			' UARMPT
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength
			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow
			' elbow wrist points
			' Modifications 7/7/00
			' Make the wrist points go through both the front and back lower arm points.
			FWristPt.X = CenterBicep + (Wrist * 3)
			FWristPt.Y = (BUArmPt.Y - udtSetting.SleeveLength)
			' Exploring code that handles the back cap and upper arm differently.
			dpP1.X = CDbl(-(BBicep - 0.25))
			dpP1.Y = CDbl(BUArmPt.Y)
			Call AddArcBP(BUArmPt, dpP1, Cap1)
			' LENGTHOFARC gets the same three points as AddArcBP, so the measured length matches
			' the drawn arc. Change both together.
			BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
			Call AddLineBP(Cap1, Cap3)
			BCap2 = LINELENGTH(Cap1, Cap3)
			Call Locate(Cap1, Cap3, 1.5, dpEasePt)
			Call EaseCircleMarking(dpEasePt)
			' The mark sits where the cap length from the underarm reaches gdBArmBot. Example:
			' gdBArmBot 4 and BCap1 1.5 give 2.5 along Cap1 to Cap3. P0 is reused for the wrist
			' further down, so this marking must come first.
			Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
			Call FilledCircleMarking(P0)
			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = -0.25
			dpP1.Y = SlvLength
			Call AddArcBP(dpP0, dpP1, Cap3)
			BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
			gdBCapLength = BCap1 + BCap2 + BCap3

			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = 0.25
			dpP1.Y = SlvLength
			Call AddArcBP(dpP0, dpP1, Cap5)
			FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
			Call AddLineBP(Cap4, Cap5)
			FCap2 = LINELENGTH(Cap4, Cap5)
			dpP1.X = FBicep - 0.25
			dpP1.Y = UArmLength
			Call AddArcBP(Cap4, dpP1, FUarmPt)
			FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
			gdFCapLength = FCap1 + FCap2 + FCap3
			Call EaseCircleMarking(Cap4)
			' dpP1 is reused here for the front mark at gdFArmBot less the front arc length.
			Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
			Call FilledRectangleMarking(dpP1)
			' Allow the shoulder Dart to fit considering the lower arm.
			Call AddLineBP(FUarmPt, FElbowPt)
			Call AddLineBP(BUArmPt, BElbowPt)
			LegLength = LINELENGTH(FElbowPt, FWristPt)
			dpP0.X = 0
			dpP0.Y = BUArmPt.Y - udtSetting.SleeveLength
			dpP1.X = -(BElbow / 2)
			dpP1.Y = ShldElbow
			Call Locate(dpP0, dpP1, Wrist, P0)
			Call LinePt(dpP0, P0, Wrist, gdRAngle, BWristPt)
			Call LinePt(dpP0, P0, Wrist, -gdRAngle, P2)

			' LegLength still holds the front elbow-to-wrist length from above, so the back lower
			' arm is sized against the front. It is reassigned right after.
			Call Locate(BWristPt, BElbowPt, LegLength, P3)
			dpP0.X = -(BElbow - (BElbow / 2))
			dpP0.Y = ShldElbow
			LegLength = LINELENGTH(dpP0, BElbowPt)
			Call Locate(dpP0, P3, LegLength, P3)
			' The same dAngle turns P2 and BWristPt about dpP0, so the two keep their relative
			' position.
			dAngle = CalcAngle(dpP0, BElbowPt, P3)
			dpP1.X = P2.X + Wrist
			dpP1.Y = P2.Y
			Call LocatePtArc(BWristPt, P2, dpP1, 2, P1)
			LegLength = LINELENGTH(dpP0, P1)
			Call LinePt(dpP0, P1, LegLength, -dAngle, P2)
			LegLength = LINELENGTH(dpP0, BWristPt)
			Call LinePt(dpP0, BWristPt, LegLength, -dAngle, BWristPt)

			Call AddLineBP(BWristPt, BElbowPt)
			' fold lines
			Call FilledCircleMarking(BElbowPt)
			Call FilledCircleMarking(FElbowPt)

			Call AddLineBP(BWristPt, P2)
			Call RectangleMarking(BWristPt)
			Call AddLineBP(dpP0, P2)
			Call FilledRectangleMarking(P2)
			dpP1.X = P1.X + Wrist
			dpP1.Y = P1.Y + 0.25
			' This arc length is taken before P1 and FWristPt are moved on the next two lines.
			' LocatePtArc uses it afterwards, so these steps must keep their order.
			LegLength = LENGTHOFARC(P1, dpP1, FWristPt)
			Call Locate(P1, dpP0, -6, P1)
			Call Locate(FWristPt, FElbowPt, -6, FWristPt)
			Call AddLineBP(FElbowPt, FWristPt)
			dpP1.X = P1.X + Wrist
			dpP1.Y = P1.Y
			Call LocatePtArc(FWristPt, dpP1, P1, LegLength, P1)
			Call AddLineBP(P1, FWristPt)
			Call RectangleMarking(FWristPt)
			Call AddLineBP(dpP0, P1)
			Call FilledRectangleMarking(P1)

			' Get FCapDiff and BCapDiff to compare against each other to get the difference.  This will be subtracted from the
			' front piece to square off the grainline.
			Select Case udtGlobal.iUnits
				' Half the gap between front and back cap ease becomes the grainline shift.
				' Example: front 9.6 - 9.1 = 0.5 and back 10.4 - 10.0 = 0.4 give CapDiff 0.05 and
				' gdCapDiff 0.9. Inches rounds each difference, while Metric scales by dUnits and
				' rounds only the sum.
				Case eUnits.Inches
					gdCapDiff = System.Math.Round(gdFCapLength - gdFArmLength, 2)
					gdBCapDiff = System.Math.Round(gdBCapLength - gdBArmLength, 2)
					CapDiff = System.Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
					gdCapDiff = gdCapDiff + gdBCapDiff
				Case eUnits.Metric
					gdCapDiff = CDbl((gdFCapLength - gdFArmLength) * udtGlobal.dUnits)
					gdBCapDiff = CDbl((gdBCapLength - gdBArmLength) * udtGlobal.dUnits)
					CapDiff = System.Math.Round(((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2, 3)
					gdCapDiff = System.Math.Round(CDbl(gdCapDiff + gdBCapDiff), 2)
			End Select
			gdSleeveSloperYOffset = CDbl(SlvLength)
			' Get BicepWidth to fit the dartLocation
			gdBicepWidth = (LINELENGTH(BUArmPt, FUarmPt))
			' IMPLEMENTATION:	Draw the grainline
			dpP0.X = -CapDiff
			dpP0.Y = BWristPt.Y + 1.0#
			dpP1.X = -CapDiff
			dpP1.Y = SlvLength - 2.0#
			Call DrawGrainline(dpP0, dpP1)
			' IMPLEMENTATION:	Draw the notch
			dpP0.X = -CapDiff
			dpP0.Y = SlvLength
			dpP1.X = -CapDiff
			dpP1.Y = SlvLength - 0.25
			Call DrawNotch(dpP0, dpP1)
			dpP0.X = -1.0#
			dpP0.Y = SlvLength - 3.0#
			' IMPLEMENTATION:	Draw the piece name
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
			' IMPLEMENTATION:	Draw the text
			Call DrawText(dpP0, 119)
			' Call Module to add seams
			If udtSetting.SeamAll > 0.0 Then
				Call AddSeams(119, colSleeve, True)
			End If
		Catch exc As System.Exception
			' Entities added before an exception are not removed here.
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, exc)
		End Try
	End Sub
#End Region
#Region "Cowl Sleeve"
	''' <summary>
	''' Produces a cowl type sleeve.
	''' </summary>
	''' <remarks>If something is changed here it may need to be changed in the 
	''' HangingSleeve</remarks>
	Friend Sub CowlSleeve()
		Dim PivotPt As Point2d
		Dim BCapTop As Point2d
		Dim FCapTop As Point2d
		Try
			gbShirtSleeve = False
			' Begin Sleeve Cap Height Code
			' Different code needed for a cowl sleeve because the sleeve cap height needs to be used in the front too.
			FCapline = CDbl(gdFArmLength + 0.15 + udtSetting.SleeveCapEase)
			BCapline = CDbl(gdBArmLength + 0.15 + udtSetting.SleeveCapEase)
			' Example: a gdCapIncrement of 0.1 gives 0.6.
			CapHeight = 0.7 - gdCapIncrement
			' Begin Modification 4/19/01
			Cap = CDbl((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
			' Subtract cap length and the sleeve cap height from the back Armscye.  Find sides of a right triangle.
			BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
			' Subtract cap length and the sleeve cap height from the front Armscye.  Find sides of a right triangle.
			FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
			' Get sleeve bicep by adding the back and front bicep.
			Bicep = BBicep + FBicep
			If Bicep > udtMeas.Bicep Then
				Elbow = udtMeas.Bicep - 0.125
			Else
				Elbow = Bicep - 0.25
			End If
			' Set elbow dimensions
			FElbow = udtSetting.SleeveElbowCir / 2
			BElbow = udtSetting.SleeveElbowCir / 2
			' Cowl Sleeve Code
			' Get the base sleeve length
			SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
			UArmLength = udtSetting.SleeveLength
			' Get the center of the bicep to line up to the Armscye
			CenterBicep = -(BBicep - (Bicep / 2))
			' Get ShldElbow using user setting to determine
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
			' Use hem width / 4 for wrist.
			Wrist = udtSetting.SleeveHemCir / 4
			' Wrist becomes half the smaller of Bicep and SleeveHemCir, since equal values give
			' the same result. Example: Bicep 13 and hem 10 give 5, a wrist 10 wide.
			If Bicep > udtSetting.SleeveHemCir Then
				Wrist = udtSetting.SleeveHemCir / 2
			Else
				Wrist = Bicep / 2
			End If
			' Begin sleeve geometry
			gActiveCAD.SetLayer((-1), 119)
			gActiveCAD.SetColor((-1), colSleeve)
			dpP0.X = -(BBicep - (BBicep / 8)) ' separate cap into six points.
			dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8)
			dpP1.Y = SlvLength
			Distance = BBicep / 8
			Call Locate(dpP0, dpP1, Distance, Cap1)
			PtA.X = -(BBicep - (BBicep / 2))
			PtA.Y = UArmLength
			PtB.X = -(Elbow / 4)
			PtB.Y = ShldElbow
			PtC.X = -(Bicep / 8)
			PtC.Y = SlvLength
			PtD.X = -(BBicep - (BBicep / 8))
			PtD.Y = UArmLength
			Call FindInt(PtA, PtB, PtC, PtD, Cap2)
			Call Locate(Cap2, PtA, -0.25, Cap2)
			dpP0.X = -(Bicep / 8)
			dpP0.Y = SlvLength
			dpP1.X = -(BBicep - (BBicep / 8.0#))
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Call Locate(dpP0, dpP1, Distance, Cap3)

			dpP0.X = (FBicep / 2) + (FBicep / 4)
			dpP0.Y = UArmLength
			dpP1.X = Bicep / 8
			dpP1.Y = SlvLength
			Distance = FBicep / 4
			Call Locate(dpP0, dpP1, Distance, Cap4)
			dpP0.X = Bicep / 8.0#
			dpP0.Y = SlvLength
			dpP1.X = (FBicep / 2) + (FBicep / 4)
			dpP1.Y = UArmLength
			Distance = Bicep / 8
			Call Locate(dpP0, dpP1, Distance, Cap5)
			Cap0.X = 0
			Cap0.Y = SlvLength
			' UARMPT
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength
			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow
			' elbow wrist points
			' Modifications 7/7/00
			' Make the wrist points go through both the front and back lower arm points.
			FWristPt.X = Wrist
			FWristPt.Y = (BUArmPt.Y - udtSetting.SleeveLength)
			BWristPt.X = -Wrist
			BWristPt.Y = (BUArmPt.Y - udtSetting.SleeveLength)
			'  Use for shoulder dart connection to sleeve.
			dpP0.X = 0
			dpP0.Y = SlvLength
			dpP1.X = 0
			dpP1.Y = 0
			DartAngle = INCHtoRAD(dpP0, dpP1, 8)
			PivotPt.X = 0
			PivotPt.Y = ShldElbow
			LegLength = LINELENGTH(PivotPt, BUArmPt)
			' Back points are passed to LinePt with PivotPt and +DartAngle, front points with
			' -DartAngle. A new cap point must get the same treatment for its side, or it will not
			' meet its neighbours.
			Call LinePt(PivotPt, BUArmPt, LegLength, DartAngle, BUArmPt)
			dpP1.X = CDbl(BUArmPt.X + 0.25)
			dpP1.Y = CDbl(BUArmPt.Y)
			LegLength = LINELENGTH(PivotPt, Cap1)
			Call LinePt(PivotPt, Cap1, LegLength, DartAngle, Cap1)
			Call AddArcBP(BUArmPt, dpP1, Cap1)
			BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
			LegLength = LINELENGTH(PivotPt, Cap2)
			Call LinePt(PivotPt, Cap2, LegLength, DartAngle, Cap2)
			LegLength = LINELENGTH(PivotPt, Cap3)
			Call LinePt(PivotPt, Cap3, LegLength, DartAngle, Cap3)
			Call AddLineBP(Cap1, Cap3)
			BCap2 = LINELENGTH(Cap1, Cap3)
			Call Locate(Cap1, Cap3, 1.5, dpEasePt)
			Call EaseCircleMarking(dpEasePt)
			Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
			Call FilledCircleMarking(P0)
			LegLength = LINELENGTH(PivotPt, Cap0)
			Call LinePt(PivotPt, Cap0, LegLength, DartAngle, BCapTop)
			dpP1.X = CDbl(BCapTop.X - 0.25)
			dpP1.Y = CDbl(BCapTop.Y - 0.1)
			Call AddArcBP(BCapTop, dpP1, Cap3)
			' Both tops use the Cap0 distance from PivotPt, so they sit at equal radius.
			Call LinePt(PivotPt, Cap0, LegLength, -DartAngle, FCapTop)
			dpP1.X = CDbl(FCapTop.X + 0.25)
			dpP1.Y = CDbl(FCapTop.Y - 0.1)
			LegLength = LINELENGTH(PivotPt, Cap5)
			Call LinePt(PivotPt, Cap5, LegLength, -DartAngle, Cap5)
			Call AddArcBP(FCapTop, dpP1, Cap5)
			LegLength = LINELENGTH(PivotPt, Cap4)
			Call LinePt(PivotPt, Cap4, LegLength, -DartAngle, Cap4)
			Call AddLineBP(Cap4, Cap5)
			LegLength = LINELENGTH(PivotPt, FUarmPt)
			Call LinePt(PivotPt, FUarmPt, LegLength, -DartAngle, FUarmPt)
			dpP1.X = CDbl(FUarmPt.X - 0.25)
			dpP1.Y = CDbl(FUarmPt.Y)
			Call AddArcBP(Cap4, dpP1, FUarmPt)
			FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
			Call EaseCircleMarking(Cap4)
			Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
			Call FilledRectangleMarking(dpP1)
			' Add a back Dart and lower arm fold line.
			Call AddLineBP(FCapTop, BCapTop)
			XOffset = 0
			' IMPLEMENTATION:	Draw sleeve underarm seam line.
			Call DrawSleeveUnderarmSeam(SlvLength, XOffset)
			' IMPLEMENTATION:	Draw the grainline
			dpP0.X = CDbl(0.0#)
			dpP0.Y = CDbl(BWristPt.Y + 2.0#)
			dpP1.X = CDbl(0.0#)
			dpP1.Y = CDbl(SlvLength - 2.0#)
			Call DrawGrainline(dpP0, dpP1)
			' IMPLEMENTATION:	Draw the notch
			dpP1.X = CDbl(FCapTop.X)
			dpP1.Y = CDbl(FCapTop.Y - 0.25)
			Call DrawNotch(FCapTop, dpP1)
			' IMPLEMENTATION:	Draw the notch
			dpP1.X = CDbl(BCapTop.X)
			dpP1.Y = CDbl(BCapTop.Y - 0.25)
			Call DrawNotch(BCapTop, dpP1)
			' The cowl has no grainline shift, so the grainline and the underarm seam stay at X =
			' 0.
			gdCapDiff = 0.0#
			' Get sleeveSlopeYOffset to fit pattern markings
			gdSleeveSloperYOffset = CDbl(SlvLength)
			' Get BicepWidth to fit the dartLocation
			gdBicepWidth = (LINELENGTH(BUArmPt, FUarmPt))
			' IMPLEMENTATION:	Draw the piece name
			dpP0.X = CDbl(-1.0#)
			dpP0.Y = CDbl(SlvLength - 3.0#)
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
			' IMPLEMENTATION:	Draw the text
			Call DrawText(dpP0, 119)
			' Call Module to add seams
			If udtSetting.SeamAll > 0.0 Then
				Call AddSeams(119, colSleeve, True)
			End If
		Catch exc As System.Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, exc)
		End Try
	End Sub
#End Region
End Module
