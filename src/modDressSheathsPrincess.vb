Module modDressSheathsPrincess

	''' <summary>
	''' Back armhole point used only by the panel style. DressPanelStyleBack sets it, and
	''' DressUnderarmPanel shifts it sideways by the front-to-back offset and ends the back lower
	''' armhole there.
	''' </summary>
	Dim BArmscyeTop As Point2d
	Dim BLDartPoint As Point2d
	Dim FLDartPoint As Point2d
	Dim FUDartPoint As Point2d
	Dim BArmDepth As Point2d
	Dim BackFinLength As Double
	Dim BUDartPoint As Point2d
	Dim UarmMid As Point2d
	Dim ArmscyeTop As Point2d
	Dim FSideHip As Point2d
	''' <summary>
	''' Horizontal gap between the points where the front style line crosses the two side-dart legs.
	''' DressPanelStyleFront sets it, and DressUnderarmPanel adds it to the side panel's armhole
	''' points before overwriting it with the gap between the front and back arm depths.
	''' </summary>
	Dim XOffset As Double '(Front and Back)
	''' <summary>
	''' Vertical gap between the same two crossings; DressUnderarmPanel subtracts it from the Y of
	''' the shifted side panel points.
	''' </summary>
	Dim YOffset As Double '(Front and Back)
	Dim BNeckPt As Point2d
	Dim MidFStyleline As Point2d
	Dim MidBStyleline As Point2d
	Dim MidSideTop As Point2d
	Dim MidSideBottom As Point2d
	''' <summary>
	''' Angle used only in DressUnderarmPanel to turn the shifted armhole points about
	''' MidSideBottom.
	''' </summary>
	Dim dPanelAngle As Double
	Dim SideDartAngle As Double
	Dim FArmDepth As Point2d
	Dim LArmMid As Point2d
	Dim ArmscyeBottom As Point2d
	Dim ShoulderLeft As Point2d
	Dim ShoulderRight As Point2d
	Dim NeckPt As Point2d
	Dim ShoulderPt As Point2d
	Dim WaistRightDart As Point2d
	Dim WaistLeftDart As Point2d
	Dim WaistDartAngle As Double
	Dim SideTop As Point2d
	Dim SideBottom As Point2d
	Dim BSideWaist As Point2d
	Dim SideTopLength As Double
	Dim SideBottomLength As Double
	Dim SideDartCenter As Point2d
	Dim SideDartPt As Point2d
	Dim FWDart As Double
	Dim FHip As Double
	Dim BHip As Double
	''' <summary>
	''' Scratch points reused throughout for grainline ends, arc through points, label positions and
	''' separation offsets.
	''' </summary>
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d
	Dim FChest As Double
	Dim HemAllowance As Double
	Dim Depth As Double
	Dim BChest As Double
	Dim FWaist As Double
	Dim FSideWaist As Point2d
	Dim LegLength As Double
	''' <summary>
	''' Scratch points for notches and curved seams; where all three are set, P2 is the through
	''' point of the arc between notches P0 and P1.
	''' </summary>
	Dim P0 As Point2d
	Dim P1 As Point2d
	Dim P2 As Point2d
	Dim FrontFinLength As Double
	Dim SideFUDartPoint As Point2d
	Dim SideBUDartPoint As Point2d
	Dim SideWaistRightDart As Point2d
	Dim SideWaistLeftDart As Point2d
	Dim Int1 As Point2d
	''' <summary>
	''' Back waist dart width; DressUnderarmPanel places the back panel's waist notch with the value
	''' DressPanelStyleBack left here.
	''' </summary>
	Dim BWDart As Double
	Dim BustAdj As Double
	Dim BWaist As Double
	Dim dAngle As Double

	''' <summary>
	''' Draws the front side of the Dress with Princess seams starting at the armhole.
	''' </summary>
	''' <remarks> Also draws Peplum
	''' </remarks>
	Friend Sub DressArmscyePrincessFront()

		'this is used for Dress with Armscye princess seam
		Try

			' Layer 100 holds the Front piece; everything drawn until the switch to layer 102
			' belongs to it.
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)

			' Fills both finished lengths. The front ones are used here for the grainline end and
			' the neckline, and both are passed on to the empire routines below.
			GetDressWaistLength(FrontFinLength, BackFinLength)
			' Only BodyType 0 gets a cup adjustment. Other body types keep BustAdj at 0.
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)
			GetFrontDartPoint(FUDartPoint, FLDartPoint)

			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)

			HemAllowance = udtSetting.SeamAll
			' SideDartAngle is the angle at the bust point between the two side-dart legs. Every
			' later rotation uses it to swing the side part of the bodice so the side dart closes
			' into the princess seam.
			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt) 'Also sets FSideWaist
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			' Arm depth is lowered by twice the cup adjustment only after the dart angle has been
			' measured, so the angle is unaffected; with BustAdj 0.5 the Y moves by 1.
			FArmDepth.Y += (BustAdj * 2)

			' Depth is two thirds of the Cf measurement; with Cf 15 it is 10.
			Depth = udtMeas.Cf / 3 * 2
			' The empire dart routine leaves the waist dart ends in gdpEmpireFRDart and
			' gdpEmpireFLDart, which are copied into the local dart points next.
			CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

			WaistRightDart.X = gdpEmpireFRDart.X
			WaistRightDart.Y = gdpEmpireFRDart.Y

			WaistLeftDart.X = gdpEmpireFLDart.X
			WaistLeftDart.Y = gdpEmpireFLDart.Y

			'check finLength and adjust if necessary
			GetEmpireFinLength(FrontFinLength, BackFinLength)
			' The neckline routine publishes gdpFNeckPt and gdpFShldPt, so both must be read only
			' after this call.
			DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y


			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			' A positive ShoulderLength setting first raises the shoulder tip by 0.25. Locate then
			' measures the negated length from the tip along the line toward the neck and writes
			' the result back into ShoulderPt.
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt) 'function call
			' The final shoulder length is kept in gdFShLth for code outside this routine.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


			' The upper armhole passes 1/8 outside and 3/4 below the shoulder tip.
			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			'adjust front armscye
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			' The armhole notch sits halfway between shoulder height and arm depth, adjusted by
			' the chest settings; with ShoulderPt.Y 16 and FArmDepth.Y 8 it lands at 12 plus
			' FChestLevel.
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

			LegLength = LINELENGTH(NeckPt, ShoulderPt) 'function call
			' ShoulderRight is half the shoulder length plus ShoulderDartPos from the neck; a 5
			' shoulder with position 0.25 gives 2.75.
			LegLength = ((LegLength / 2) + udtSetting.ShoulderDartPos)
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight) 'function call
			'rotate the rest edge to the current angle
			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			' LinePt keeps the distance from the bust point and turns by SideDartAngle.
			' ArmscyeBottom is therefore where ArmscyeTop falls on the side front once the side
			' dart is closed.
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom) 'function call

			' LArmMid and FArmDepth are turned in place by the same angle, so the lower armhole
			' and the side seam drawn later follow the closed dart.
			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid) 'function call

			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth) 'function call

			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

			' On the Front piece the upper armhole runs to ArmscyeTop, and the princess seam then
			' runs straight from there down to the bust point.
			DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

			'dart from armscye to dart
			AddLineBP(ArmscyeTop, FUDartPoint)

			' Notches sit 2 from the bust point, one toward the armhole and one toward the waist
			' dart, so both seam edges can be matched when sewing.
			Locate(FUDartPoint, ArmscyeTop, 2, P0) 'function call
			Locate(FUDartPoint, WaistRightDart, 2, P1) 'function call

			FilledRectangleMarking(P0) 'calls modMarkings
			FilledRectangleMarking(P1)

			DrawBustPt(BustAdj)

			' Layer 102 is the Side Front; the lower armhole starts at the rotated ArmscyeBottom.
			gActiveCAD.SetLayer(-1, 102)
			gActiveCAD.SetColor(-1, colUSFront)
			DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)

			' P2 lies 1.75 toward the waist dart, just short of P1, and serves as the through
			' point that curves the side-front seam around the bust instead of running straight.
			Locate(FUDartPoint, ArmscyeBottom, 2, P0) 'function call
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)
			AddLineBP(ArmscyeBottom, P0)


			' The arc replaces the straight segment between the two notches on the side-front
			' seam.
			AddArcBP(P0, P2, P1)


			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			' The grainline runs 3 to the side of arm depth, from arm depth down to FrontFinLength
			' + 3.
			dpP0.X = FArmDepth.X + 3.0#
			dpP0.Y = FArmDepth.Y
			dpP1.X = FArmDepth.X + 3.0#
			dpP1.Y = FrontFinLength + 3
			DrawGrainline(dpP0, dpP1)

			' For semi-fitted styles the side waist is moved directly below arm depth, giving a
			' vertical side seam. The global copy is updated too, so other code sees the same
			' point.
			If udtStyle.WaistFit = 3 Then 'semi-fitted
				FSideWaist.X = FArmDepth.X
				gdpFSideWaist.X = FSideWaist.X
			End If

			AddLineBP(FArmDepth, FSideWaist)
			' The side seam length recorded here is what the back routines use to place BArmDepth,
			' so the back side seam matches the front.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)


			' The waistline routine gets the waist-side notch and the bust point to finish the
			' front waist seam.
			EmpirePrincessFrontWaistline(P1, FUDartPoint)

			dpP0.X = ShoulderRight.X + 2
			dpP0.Y = FArmDepth.Y - 1

			' The piece name is passed through gsPieceName, so it is set just before each text
			' call.
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1

			gsPieceName = "Side Front"
			DrawText(dpP0, 102)


			' Seam allowance is added per layer, and only when SeamAll is above zero.
			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

			' Only the Side Front layer is moved away; the Front stays where it was drawn.
			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(102, dpP0)

			' A peplum is drawn only for style T1104-W, picked by PeplumStyle; any other style
			' name or peplum value draws none.
			Select Case udtStyle.StyleName

				Case "T1104-W"
					Select Case udtStyleText.PeplumStyle

						Case "Flounce"
							CircularPeplum()

						Case "Split"
							StraightPeplumFront(FSideWaist, FHip)

						Case "Petal"
							PetalPeplumFront()
					End Select

			End Select


		Catch ex As Exception
			' Exceptions are reported through GeneralError with this method's name and do not
			' reach the caller.
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try

	End Sub

	''' <summary>
	''' Draws the Back (layer 104) and Side Back (layer 105) for the armhole princess seam. It has
	''' no Try block, so an exception here goes to the caller, and it reads gdFSideseamLength, which
	''' the front routine records.
	''' </summary>
	Friend Sub DressArmscyePrincessBack()


		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		GetDressWaistLength(FrontFinLength, BackFinLength)
		GetBackDartPoint(BUDartPoint, BLDartPoint)

		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)

		Depth = udtMeas.Cf / 3 * 2

		' Back points are measured in from -gdBodyWidth. With gdBodyWidth 20 and BChest 9, arm
		' depth X is -11; with BHip 10, side waist X is -(20 - 9.25) = -10.75.
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0

		CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

		'check finLength and adjust if necessary
		GetEmpireFinLength(FrontFinLength, BackFinLength)
		' Moving arm depth along the side seam by the front side-seam length makes the two side
		' seams the same length.
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth) 'function call to set Armdepth at the correct height

		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
		' Layer and color are set again after the neckline call, so the following lines land on
		' layer 104 whatever that routine left active.
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)


		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y


		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		'adjust back armscye
		ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

		' ArmscyeBottom starts on the same point as ArmscyeTop; the back princess dart routine
		' receives both and may separate them.
		ArmscyeBottom.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeBottom.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

		CalcBackArmscyePrincessDarts(ArmscyeTop, ArmscyeBottom)


		DrawBackShoulderLine(NeckPt, ShoulderPt)


		' And binds tighter than Or, so ease marks are drawn when FDartShape is 2 with FDarts 4,
		' or when giGarmentType is 4, each 0.5 in from one end of the shoulder.
		If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then

			Locate(NeckPt, ShoulderPt, 0.5, P1)
			FilledEaseCircleMarking(P1)

			'marking on armscye side
			Locate(ShoulderPt, NeckPt, 0.5, P1)
			FilledEaseCircleMarking(P1)

		End If

		' The through point for the curved seams lies 0.1 across and 0.25 above the back dart
		' point.
		dpP1.X = BUDartPoint.X + 0.1
		dpP1.Y = BUDartPoint.Y + 0.25

		LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
		Dim dLength = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)
		' Both armhole ends are moved so that each curve to the dart point has the average of the
		' two arc lengths; lengths 6 and 5 give 6 - 0.5 = 5.5 for both, so the seams match.
		LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, (LegLength - ((LegLength - dLength) / 2)), ArmscyeTop)
		LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, (LegLength - ((LegLength - dLength) / 2)), ArmscyeBottom)

		DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
		' The Back piece gets the upper armhole and its own curve from ArmscyeTop to the dart
		' point.
		AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

		FilledCircleMarking(BUDartPoint)

		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)

		' The Side Back gets the lower armhole, and gdpBArmDepth publishes the adjusted arm depth
		' for other code.
		DrawLowerBackArmhole(ArmscyeBottom, BArmDepth)

		gdpBArmDepth.X = BArmDepth.X
		gdpBArmDepth.Y = BArmDepth.Y


		' The same through point is rebuilt, so the Side Back curve to the dart point bends the
		' same way as the Back curve.
		dpP1.X = BUDartPoint.X + 0.1
		dpP1.Y = BUDartPoint.Y + 0.25
		AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
		FilledCircleMarking(BUDartPoint)

		' Semi-fitted styles drop the side waist straight below arm depth, as on the front.
		If udtStyle.WaistFit = 3 Then 'semi-fitted
			BSideWaist.X = BArmDepth.X
			gdpBSideWaist.X = BSideWaist.X
		End If

		AddLineBP(BArmDepth, BSideWaist)


		' The grainline runs 2 inside arm depth, down to BackFinLength + 3.
		dpP0.X = BArmDepth.X - 2
		dpP0.Y = BArmDepth.Y

		dpP1.X = BArmDepth.X - 2.0#
		dpP1.Y = BackFinLength + 3

		DrawGrainline(dpP0, dpP1)

		EmpirePrincessBackWaistline()

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = Depth

		gsPieceName = "Back"
		DrawText(dpP0, 104)

		dpP0.X = BUDartPoint.X + 2
		dpP0.Y = BUDartPoint.Y + 1
		gsPieceName = "Side Back"
		DrawText(dpP0, 105)

		If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

		' The Side Back goes to the offset returned by GetSeparatePiecesBackOffset and the Back 3
		' further left; both X offsets are stored, so an offset of -10 gives -10 and -13.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.X

		dpP0.X -= 3
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X


		' For T1104-W, both Split and Petal draw the straight back peplum; Flounce and other
		' values draw nothing here.
		Select Case udtStyle.StyleName
			Case "T1104-W"
				Select Case udtStyleText.PeplumStyle
					Case "Split"
						StraightPeplumBack(BSideWaist, BHip)

					Case "Petal"
						StraightPeplumBack(BSideWaist, BHip)
				End Select

		End Select

	End Sub

	''' <summary>
	''' Draws the Front and Side Front for a princess seam that starts on the shoulder. Besides the
	''' armhole points, it turns UarmMid, ShoulderPt and ShoulderRight about the bust point, so the
	''' whole shoulder-to-side part closes the side dart.
	''' </summary>
	Friend Sub DressShoulderPrincessFront()
		'this is used for Dress with Shoulder princess seam
		Try

			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)

			GetDressWaistLength(FrontFinLength, BackFinLength)
			' Only BodyType 0 gets a cup adjustment; other body types keep BustAdj at 0.
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)

			HemAllowance = udtSetting.SeamAll
			Depth = udtMeas.Cf / 3 * 2

			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			' Arm depth is lowered by twice BustAdj after the dart angle is measured, as in the
			' armhole version.
			FArmDepth.Y += (BustAdj * 2)


			Depth = udtMeas.Cf / 3 * 2
			CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

			WaistRightDart.X = gdpEmpireFRDart.X
			WaistRightDart.Y = gdpEmpireFRDart.Y

			WaistLeftDart.X = gdpEmpireFLDart.X
			WaistLeftDart.Y = gdpEmpireFLDart.Y


			'check finLength and adjust if necessary
			GetEmpireFinLength(FrontFinLength, BackFinLength)

			DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y


			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			' A positive ShoulderLength raises the shoulder tip by 0.25 before Locate moves it by
			' the negated length along the neck line.
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			'adjust front armscye
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel


			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			LegLength = ((LegLength / 2) + udtSetting.ShoulderDartPos)
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)


			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			' ArmscyeBottom is ArmscyeTop turned by SideDartAngle about the bust point, keeping
			' its distance.
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

			'rotate the rest edge to the current angle

			ArmscyeTop.X = ArmscyeBottom.X
			' ArmscyeTop now takes the turned position, so both armhole drawing paths below start
			' from the side-front location.
			ArmscyeTop.Y = ArmscyeBottom.Y

			LegLength = LINELENGTH(FUDartPoint, UarmMid)
			LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

			LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
			' The shoulder tip itself is turned, so the armhole is drawn on the side front in its
			' closed-dart position.
			LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

			LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
			' The turned copy of ShoulderRight goes into ShoulderLeft. ShoulderRight stays on the
			' Front and ShoulderLeft is its matching point on the Side Front.
			LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

			' The Front piece runs from the neck to ShoulderRight and then straight down to the
			' bust point.
			AddLineBP(NeckPt, ShoulderRight)

			DrawBustPt(BustAdj)

			AddLineBP(ShoulderRight, FUDartPoint)

			' The notches sit 2 from the bust point toward the shoulder seam point and toward the
			' waist dart.
			Locate(FUDartPoint, ShoulderRight, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			' Layer 102 is the Side Front: the rest of the shoulder, the armhole and the curved
			' seam.
			gActiveCAD.SetLayer(-1, 102)
			gActiveCAD.SetColor(-1, colUSFront)

			AddLineBP(ShoulderLeft, ShoulderPt)
			' ArmholeType 3 draws the armhole in one call; any other value draws it as upper and
			' lower parts.
			Select Case udtStyle.ArmholeType ' spell out round, square, or Asian armholes
				Case 3
					DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
				Case Else
					DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
					DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
			End Select

			' Side-front notches mirror the front ones, and P2, 1.75 toward the waist dart, curves
			' the seam between them.
			Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			AddLineBP(ShoulderLeft, P0)

			AddArcBP(P0, P2, P1)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			' The side seam length is recorded for the back routine, which uses it to set arm
			' depth.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			AddLineBP(FArmDepth, FSideWaist)


			dpP0.X = FArmDepth.X + 3.0#
			dpP0.Y = FArmDepth.Y
			dpP1.X = FArmDepth.X + 3.0#
			dpP1.Y = FrontFinLength + 3
			DrawGrainline(dpP0, dpP1)

			' Unlike the armhole version, no peplum is drawn after this front.
			EmpirePrincessFrontWaistline(P1, FUDartPoint)

			dpP0.X = ShoulderRight.X + 2
			dpP0.Y = FArmDepth.Y - 1

			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1

			gsPieceName = "Side Front"
			DrawText(dpP0, 102)

			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(102, dpP0)


		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try

	End Sub

	''' <summary>
	''' Draws the Back and Side Back for the shoulder princess seam. The back shoulder dart points
	''' come from CalcBackShoulderDarts, and arm depth comes from the front side-seam length; there
	''' is no Try block.
	''' </summary>
	Friend Sub DressShoulderPrincessBack()

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		GetDressWaistLength(FrontFinLength, BackFinLength)
		GetBackDartPoint(BUDartPoint, BLDartPoint)

		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)

		Depth = udtMeas.Cf / 3 * 2
		' Same start as the armhole back: arm depth at BChest in from -gdBodyWidth, and the side
		' waist at BHip less 0.75.
		BWDart = GetBackDartWidth(BWaist, BHip)

		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0

		CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

		'check finLength and adjust if necessary
		GetEmpireFinLength(FrontFinLength, BackFinLength)
		' Sliding arm depth along the side seam by gdFSideseamLength makes the back side seam
		' equal the front.
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth) 'function call to set Armdepth at the correct height

		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		' CalcBackShoulderDarts supplies gdpLeftBackDt, gdpRightBackDt and gdpBShoulderDtPt, which
		' all the seam lines below are drawn from.
		CalcBackShoulderDarts()
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y


		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		'adjust back armscye
		ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 0.25
		' The Back piece runs from the back neck to the left shoulder dart point.
		AddLineBP(gdpBNeckPt, gdpLeftBackDt)

		' Same ease-mark test as the other backs (And before Or); the mark sits 0.5 from the neck
		' along the back shoulder.
		If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
			Locate(NeckPt, gdpLeftBackDt, 0.5, P1)
			FilledEaseCircleMarking(P1)

		End If

		' The left dart leg, then the princess curve from the dart tip down to BUDartPoint, bent
		' through a point 0.25 above it.
		AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
		dpP1.X = BUDartPoint.X
		dpP1.Y = BUDartPoint.Y + 0.25
		AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

		FilledCircleMarking(BUDartPoint)

		'select new layer for the right back
		gActiveCAD.SetLayer(-1, 105)
		' Layer 105 is the Side Back; it gets the right dart leg and the outer shoulder.
		gActiveCAD.SetColor(-1, colUSBack)

		AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
		AddLineBP(ShoulderPt, gdpRightBackDt)

		' The ease mark on the Side Back sits 0.5 from the shoulder tip.
		If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then

			Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
			FilledEaseCircleMarking(P0)

		End If
		' ArmholeType 3 draws the armhole in one call; other values draw upper and lower parts,
		' both ending at the arm depth placed above.
		Select Case udtStyle.ArmholeType ' spell out round, square, or Asian armholes
			Case 3
				DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
			Case Else
				DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
				DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
		End Select

		' The same princess curve is drawn again on layer 105, so each piece holds its own copy of
		' the shared seam.
		dpP1.X = BUDartPoint.X
		dpP1.Y = BUDartPoint.Y + 0.25
		AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
		FilledCircleMarking(BUDartPoint)

		If udtStyle.WaistFit = 3 Then 'semi-fitted
			BSideWaist.X = BArmDepth.X
			gdpBSideWaist.X = BSideWaist.X
		End If
		AddLineBP(BArmDepth, BSideWaist)



		' The grainline here runs 3 inside arm depth.
		dpP0.X = BArmDepth.X - 3
		dpP0.Y = BArmDepth.Y

		dpP1.X = BArmDepth.X - 3
		dpP1.Y = BackFinLength + 3

		DrawGrainline(dpP0, dpP1)

		EmpirePrincessBackWaistline()

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = Depth

		gsPieceName = "Back"
		DrawText(dpP0, 104)

		dpP0.X = BUDartPoint.X + 2
		dpP0.Y = BUDartPoint.Y + 1
		gsPieceName = "Side Back"
		DrawText(dpP0, 105)

		If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

		' The Side Back goes to the returned offset and the Back 3 further left; both offsets are
		' saved in globals.
		GetSeparatePiecesBackOffset(dpP0)


		SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.X

		dpP0.X -= 3
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

	End Sub


	''' <summary>
	''' Draws the Front and Side Front with a princess seam that starts at the neckline.
	''' CalcUpperFrontDarts does the dart rotation that the other fronts do inline, and the seam
	''' ends come from gdpNeckBottom and gdpNeckTop.
	''' </summary>
	Friend Sub DressNecklinePrincessFront()


		Try

			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)

			GetDressWaistLength(FrontFinLength, BackFinLength)
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)

			HemAllowance = udtSetting.SeamAll
			Depth = udtMeas.Cf / 3 * 2
			' Side bust dart and angle are set up as in the other princess fronts; arm depth is
			' lowered by twice BustAdj afterwards.
			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			FArmDepth.Y += (BustAdj * 2)

			Depth = udtMeas.Cf / 3 * 2
			CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

			WaistRightDart.X = gdpEmpireFRDart.X
			WaistRightDart.Y = gdpEmpireFRDart.Y

			WaistLeftDart.X = gdpEmpireFLDart.X
			WaistLeftDart.Y = gdpEmpireFLDart.Y

			'check finLength and adjust if necessary
			GetEmpireFinLength(FrontFinLength, BackFinLength)

			DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y


			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			'adjust front armscye
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

			' CalcUpperFrontDarts receives the turning angle and fills ShoulderRight,
			' ShoulderLeft, ArmscyeTop and ArmscyeBottom; gdpNeckBottom and gdpNeckTop are read
			' right after it.
			CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

			' The Front piece's princess seam runs straight from the bust point to gdpNeckBottom
			' on the neckline.
			AddLineBP(FUDartPoint, gdpNeckBottom)
			DrawBustPt(BustAdj)

			' The notches sit 2 from the bust point, toward the neck end and toward the waist
			' dart.
			Locate(FUDartPoint, gdpNeckBottom, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			' Layer 102 is the Side Front, which in this style carries the whole shoulder and
			' armhole.
			gActiveCAD.SetLayer(-1, 102)
			gActiveCAD.SetColor(-1, colUSFront)

			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

			Select Case udtStyle.ArmholeType ' spell out round, square, or Asian armholes
				Case 3
					DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
				Case Else
					DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
					DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
			End Select


			' The Side Front seam starts at gdpNeckTop, the neckline point matching gdpNeckBottom
			' after rotation.
			Locate(FUDartPoint, gdpNeckTop, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)
			' A straight run from the neck to the upper notch, then an arc through P2 to the waist
			' notch.
			AddLineBP(gdpNeckTop, P0)


			AddArcBP(P0, P2, P1)


			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			' The side seam length is recorded for the back routine.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			AddLineBP(FArmDepth, FSideWaist)

			dpP0.X = FArmDepth.X + 3.0#
			dpP0.Y = FArmDepth.Y
			dpP1.X = FArmDepth.X + 3.0#
			dpP1.Y = FrontFinLength + 3
			DrawGrainline(dpP0, dpP1)

			EmpirePrincessFrontWaistline(P1, FUDartPoint)


			dpP0.X = ShoulderRight.X + 2
			dpP0.Y = FArmDepth.Y - 1

			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1

			gsPieceName = "Side Front"
			DrawText(dpP0, 102)

			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(102, dpP0)


		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try

	End Sub

	''' <summary>
	''' Draws the Back and Side Back for the neckline princess seam. Straight seams run from
	''' BUDartPoint to gdpLeftBackDt on layer 104 and to gdpRightBackDt on layer 105. There is no
	''' Try block.
	''' </summary>
	Friend Sub DressNecklinePrincessBack()

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		' Depth is two thirds of Cf here too and sets the starting arm depth height.
		Depth = udtMeas.Cf / 3 * 2
		GetDressWaistLength(FrontFinLength, BackFinLength)
		GetBackDartPoint(BUDartPoint, BLDartPoint)
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)

		' Back arm depth and side waist are placed as in the other backs, before the empire darts
		' are worked out.
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0

		CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

		'check finLength and adjust if necessary
		GetEmpireFinLength(FrontFinLength, BackFinLength)
		' Arm depth is slid along the side seam by the front side-seam length, so both side seams
		' match.
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth) 'function call to set Armdepth at the correct height

		' Layer and color are restated after the neckline call before the Back seam is drawn.
		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)


		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		' The Back piece's seam runs straight from the back dart point to the left neckline dart
		' point.
		AddLineBP(BUDartPoint, gdpLeftBackDt)
		FilledCircleMarking(BUDartPoint)

		'select new layer for the right back
		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)

		' The Side Back carries the right seam leg and the whole back shoulder line.
		AddLineBP(BUDartPoint, gdpRightBackDt)
		DrawBackShoulderLine(gdpBNeckPt, gdpBShldPt)

		' Ease marks are placed 0.5 in from each end of the shoulder when the style test passes
		' (And before Or).
		If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then

			Locate(gdpBNeckPt, gdpBShldPt, 0.5, P1)
			FilledEaseCircleMarking(P1)
			'marking on armscye side

			Locate(gdpBShldPt, gdpBNeckPt, 0.5, P1)
			FilledEaseCircleMarking(P1)


		End If

		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		' Armhole helper points use the same offsets as the other backs: 1/8 in and 3/4 down from
		' the shoulder tip.
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		'adjust back armscye
		ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 0.25

		' ArmholeType 3 draws the armhole in one call; other values draw upper and lower parts.
		Select Case udtStyle.ArmholeType ' spell out round, square, or Asian armholes
			Case 3
				DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
			Case Else
				DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
				DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
		End Select


		FilledCircleMarking(BUDartPoint)


		' Semi-fitted styles drop the side waist straight below arm depth.
		If udtStyle.WaistFit = 3 Then 'semi-fitted
			BSideWaist.X = BArmDepth.X
			gdpBSideWaist.X = BSideWaist.X
		End If

		AddLineBP(BArmDepth, BSideWaist)

		dpP0.X = BArmDepth.X - 2
		dpP0.Y = BArmDepth.Y

		dpP1.X = BArmDepth.X - 2.0#
		dpP1.Y = BackFinLength + 3

		DrawGrainline(dpP0, dpP1)
		EmpirePrincessBackWaistline()

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = Depth

		gsPieceName = "Back"
		DrawText(dpP0, 104)

		dpP0.X = BUDartPoint.X + 2
		dpP0.Y = BUDartPoint.Y + 1
		gsPieceName = "Side Back"
		DrawText(dpP0, 105)

		If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

		' The Side Back goes to the returned offset and the Back 3 further left; both X values are
		' stored.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.X

		dpP0.X -= 3
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

	End Sub

	''' <summary>
	''' Draws the Front of the panel dress, turning the side bust dart into a vertical style line,
	''' then calls DressPanelStyleBack, which calls DressUnderarmPanel, so this one call draws all
	''' three pieces. MidFStyleline, MidSideTop, MidSideBottom, XOffset, YOffset, FWDart, SideTop,
	''' SideBottom and FSideHip are set here for the side panel.
	''' </summary>
	Friend Sub DressPanelStyleFront()

		Try
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)

			GetDressWaistLength(FrontFinLength, BackFinLength)
			' Blousing is taken off both fin lengths; FrontFinLength -20 with Blousing 1 becomes
			' -21.
			FrontFinLength -= udtSetting.Blousing
			BackFinLength -= udtSetting.Blousing
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)


			HemAllowance = udtSetting.SeamAll
			Depth = udtMeas.Cf / 3 * 2

			' The front waist dart width comes from waist and hip and sets the gap between the
			' style lines of the Front and the side panel at the waist.
			FWDart = GetFrontDartWidth(FWaist, FHip)
			' FSideHip sits at the hip width on the hem line; DressUnderarmPanel later separates
			' the panel by half of its X.
			FSideHip.X = -FHip
			FSideHip.Y = FrontFinLength

			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			FArmDepth.Y += (BustAdj * 2)

			SideTopLength = LINELENGTH(FArmDepth, SideTop)
			SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
			' The side seam length is the sum of the segments above and below the side dart, so
			' the dart intake is not counted.
			gdFSideseamLength = SideTopLength + SideBottomLength


			'create Stylelines
			MidFStyleline.X = gdpFShldPt.X + 0.5
			' The style line sits 0.5 outside the shoulder point's X and 2 below the bust point.
			' P0, 10 above it, makes a vertical line for the intersections that follow.
			MidFStyleline.Y = FUDartPoint.Y - 2
			P0.X = MidFStyleline.X
			P0.Y = MidFStyleline.Y + 10

			' The waist end of the Front style line sits half the dart width to the right of the
			' style line at waist level 0; FWDart 1.5 gives +0.75.
			WaistRightDart.X = MidFStyleline.X + (FWDart / 2)
			WaistRightDart.Y = 0.0#

			' FindInt crosses the vertical style line with each side-dart leg from the bust point.
			' The X and Y gaps between the two crossings become XOffset and YOffset.
			FindInt(MidFStyleline, P0, FUDartPoint, SideTop, MidSideTop) 'function call
			FindInt(MidFStyleline, P0, FUDartPoint, SideBottom, MidSideBottom) 'function call
			XOffset = Math.Abs(MidSideTop.X - MidSideBottom.X)
			YOffset = Math.Abs(MidSideTop.Y - MidSideBottom.Y)

			' dAngle is the dart's opening as seen on the style line; turning MidFStyleline about
			' the bust point by minus that angle gives P0, the upper end of the closed dart.
			dAngle = CalcAngle(FUDartPoint, MidSideTop, MidSideBottom)

			LegLength = LINELENGTH(FUDartPoint, MidFStyleline) 'function call

			'locate a vector to the styleline
			LinePt(FUDartPoint, MidFStyleline, LegLength, -dAngle, P0)

			' The neckline is drawn after the style line points are set; neck and shoulder points
			' are read from the globals it publishes.
			DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			'adjust front armscye
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel


			DrawBustPt(BustAdj)
			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
			DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

			' The dart centre is the midpoint of the two style-line ends, and the drawn tip is 0.5
			' from the bust point toward it, so the dart stops short of the apex.
			LocateMid(P0, MidFStyleline, SideDartCenter)
			Locate(FUDartPoint, SideDartCenter, 0.5, SideDartPt)
			DrawDartLeg(SideDartPt, P0)
			DrawDartLeg(SideDartPt, MidFStyleline)
			' TrueSideDartEnd receives the dart centre, tip and both leg ends to finish the dart's
			' open end.
			TrueSideDartEnd(SideDartCenter, SideDartPt, P0, MidFStyleline)
			' The Front's upper edge runs from the upper dart end straight to the armhole notch.
			AddLineBP(P0, ArmscyeTop)

			'determine if FinLength is possible and shorter then Dart length

			FilledRectangleMarking(MidFStyleline)
			' The style line runs from the bust-side notch down to the waist dart end at Y 0.
			AddLineBP(WaistRightDart, MidFStyleline)
			FilledRectangleMarking(WaistRightDart)

			' If the hem is above the lower dart end, the style line follows the waist-dart slant
			' only until it meets the hem, and Int1's X becomes the new hem end. With LFDartLength
			' 6 and FrontFinLength -4, -4 > -6 selects this case.
			If FrontFinLength > (-udtSetting.LFDartLength) Then
				P0.X = 0
				P0.Y = FrontFinLength

				P1.X = -FHip
				P1.Y = FrontFinLength

				dpP1.X = MidFStyleline.X
				dpP1.Y = -udtSetting.LFDartLength
				FindInt(WaistRightDart, dpP1, P0, P1, Int1) 'function call

				AddLineBP(WaistRightDart, Int1)
				MidFStyleline.X = Int1.X
			Else
				' Otherwise the style line runs to the dart end, then straight down to the hem
				' unless the dart end already lies on it.
				dpP1.X = MidFStyleline.X
				dpP1.Y = -udtSetting.LFDartLength
				AddLineBP(WaistRightDart, dpP1)

				If -udtSetting.LFDartLength <> FrontFinLength Then
					dpP0.X = MidFStyleline.X
					dpP0.Y = -udtSetting.LFDartLength
					dpP1.X = MidFStyleline.X
					dpP1.Y = FrontFinLength
					AddLineBP(dpP0, dpP1)
				End If
			End If

			' The hem runs from centre front at X 0 to the style line's final X, which the branch
			' above may have changed.
			dpP0.X = 0.0#
			dpP0.Y = FrontFinLength
			dpP1.X = MidFStyleline.X
			dpP1.Y = FrontFinLength
			AddLineBP(dpP0, dpP1)

			' Seam allowance is added before the back and side panel are drawn, and the Front
			' label is drawn after them.
			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

			' The back and underarm panel are drawn here, while the fields above still hold the
			' front's values.
			DressPanelStyleBack()

			dpP0.X = FUDartPoint.X
			dpP0.Y = FUDartPoint.Y - 1

			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)


		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try

	End Sub

	''' <summary>
	''' Draws the Back of the panel dress and then the side panel through DressUnderarmPanel,
	''' leaving BArmscyeTop, BUDartPoint, MidBStyleline and BWDart for that routine.
	''' </summary>
	Friend Sub DressPanelStyleBack()

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		' The fin lengths are fetched again and reduced by Blousing, exactly as the front did.
		GetDressWaistLength(FrontFinLength, BackFinLength)
		FrontFinLength -= udtSetting.Blousing
		BackFinLength -= udtSetting.Blousing

		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)


		Depth = udtMeas.Cf / 3 * 2

		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0
		BWDart = GetBackDartWidth(BWaist, BHip)

		' The back dart point comes from half the back width; gdBodyWidth 20 and BWidth 14 give
		' -(20 - 6.5) - 0.5 = -14.
		BUDartPoint.X = -(gdBodyWidth - ((udtMeas.BWidth / 2) - 0.5)) - 0.5
		BUDartPoint.Y = Depth

		' The back style line starts 2 below the dart point, and its waist end lies half the back
		' dart width toward centre back.
		MidBStyleline.X = BUDartPoint.X
		MidBStyleline.Y = BUDartPoint.Y - 2

		WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
		WaistLeftDart.Y = 0.0#

		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		DrawBackShoulderLine(gdpBNeckPt, gdpBShldPt)


		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		'adjust back armscye
		BArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
		' The back armhole notch sits 1 below the halfway point and is lowered further by Armdrop.
		BArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) - 1 + udtSetting.BChestLevel - udtSetting.Armdrop
		DrawUpperBackArmhole(ShoulderPt, UarmMid, BArmscyeTop)

		FilledCircleMarking(BArmscyeTop)
		' The curve runs from the notch through a point 0.25 above the dart level and ends on the
		' style line at the dart point's height.
		dpP1.X = MidBStyleline.X
		dpP1.Y = BUDartPoint.Y + 0.25
		dpP2.X = MidBStyleline.X
		dpP2.Y = BUDartPoint.Y
		AddArcBP(BArmscyeTop, dpP1, dpP2)

		FilledCircleMarking(dpP2)
		' The style line continues straight from the dart point to the waist dart end.
		AddLineBP(BUDartPoint, WaistLeftDart)
		FilledCircleMarking(WaistLeftDart)
		'add styleline
		If BackFinLength > (-udtSetting.LBDartLength) Then
			' The same two hem cases as the front, using LBDartLength, with the hem crossing
			' between centre back and -BHip.
			P0.X = -gdBodyWidth
			P0.Y = BackFinLength

			P1.X = -BHip
			P1.Y = BackFinLength

			dpP1.X = BUDartPoint.X
			dpP1.Y = -udtSetting.LBDartLength
			FindInt(WaistLeftDart, dpP1, P0, P1, Int1) 'function call

			AddLineBP(WaistLeftDart, Int1)
			' Int1's X becomes the hem end of the back style line.
			MidBStyleline.X = Int1.X
		Else
			' Hem below the dart end: straight to the dart end, then down to the hem unless they
			' already meet.
			dpP1.X = MidBStyleline.X
			dpP1.Y = -udtSetting.LBDartLength
			AddLineBP(WaistLeftDart, dpP1)

			If -udtSetting.LBDartLength <> BackFinLength Then
				dpP0.X = MidBStyleline.X
				dpP0.Y = -udtSetting.LBDartLength
				dpP1.X = MidBStyleline.X
				dpP1.Y = BackFinLength
				AddLineBP(dpP0, dpP1)
			End If
		End If

		' The hem runs from centre back to the style line's final X.
		dpP0.X = -gdBodyWidth
		dpP0.Y = BackFinLength
		dpP1.X = MidBStyleline.X
		dpP1.Y = BackFinLength
		AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2
		gsPieceName = "Back"
		DrawText(dpP0, 104)
		' A back kick pleat is added only when the style asks for it.
		If udtStyle.BKickPleat Then

			DrawBackKickPleat(BackFinLength)

		End If
		' The Back moves left by the front chest plus half the chest ease; FChest 10 with ease 2
		' gives -11.
		dpP0.X = -(FChest + (udtSetting.ChestEase / 2))
		dpP0.Y = 0.0#

		SeparatePieces(104, dpP0)

		' The side panel is drawn last, after the Back has been separated.
		DressUnderarmPanel()


	End Sub

	Friend Sub DressUnderarmPanel()
		'this is used for Sheath Dress with Front waist dart style and curved ArmHole
		'the dress is left on the layer (102)
		gActiveCAD.SetLayer(-1, 102)
		' The side panel shares layer 102 with nothing else in this style chain.
		gActiveCAD.SetColor(-1, colUSFront)

		' The panel's front edge starts half the front dart width left of the style line,
		' mirroring the Front's waist end.
		WaistLeftDart.X = MidFStyleline.X - (FWDart / 2)
		WaistLeftDart.Y = 0.0#


		' SideTop shifted by the crossing offsets stands for the closed dart. dPanelAngle,
		' measured at MidSideBottom between it and SideBottom, is the turn that brings the panel's
		' armhole into line.
		dpP0.X = SideTop.X + XOffset
		dpP0.Y = SideTop.Y - YOffset
		dPanelAngle = CalcAngle(MidSideBottom, dpP0, SideBottom) 'dangle from the newer Mid-StyleLine

		' The armhole points are first shifted by the same offsets and then turned about
		' MidSideBottom, so the panel's upper edge meets the style line.
		ArmscyeTop.X = ArmscyeTop.X + XOffset
		ArmscyeTop.Y = ArmscyeTop.Y - YOffset
		LArmMid.X = FArmDepth.X + 0.25 + XOffset
		LArmMid.Y = FArmDepth.Y - YOffset
		FArmDepth.X = FArmDepth.X + XOffset
		FArmDepth.Y = FArmDepth.Y - YOffset

		'rotate the rest edge to the current angle
		LegLength = LINELENGTH(MidSideBottom, ArmscyeTop)
		LinePt(MidSideBottom, ArmscyeTop, LegLength, dPanelAngle, ArmscyeTop)

		LegLength = LINELENGTH(MidSideBottom, LArmMid)
		LinePt(MidSideBottom, LArmMid, LegLength, dPanelAngle, LArmMid)

		LegLength = LINELENGTH(MidSideBottom, FArmDepth)
		LinePt(MidSideBottom, FArmDepth, LegLength, dPanelAngle, FArmDepth)

		' The lower front armhole is drawn on the panel, and its length completes the front
		' armhole total with gdFArmTop.
		AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
		gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
		gdFArmLength = gdFArmTop + gdFArmBot

		FilledRectangleMarking(ArmscyeTop)
		' The panel's front seam curves from the style line through MidSideBottom to the armhole
		' notch.
		AddArcBP(MidFStyleline, MidSideBottom, ArmscyeTop)
		FilledRectangleMarking(MidFStyleline)

		AddLineBP(WaistLeftDart, MidFStyleline)

		FilledRectangleMarking(WaistLeftDart)

		' When FrontFinLength is 0 the panel ends at the waist and the hem X is just the waist
		' dart end. Otherwise the same hem-above or hem-below dart cases as the Front apply.
		If FrontFinLength = 0 Then
			MidFStyleline.X = WaistLeftDart.X
		ElseIf FrontFinLength > (-udtSetting.LFDartLength) Then
			P0.X = 0
			P0.Y = FrontFinLength

			P1.X = -FHip
			P1.Y = FrontFinLength

			dpP1.X = MidFStyleline.X
			dpP1.Y = -udtSetting.LFDartLength
			FindInt(WaistLeftDart, dpP1, P0, P1, Int1)  'function call

			AddLineBP(WaistLeftDart, Int1)
			MidFStyleline.X = Int1.X
		Else
			dpP1.X = MidFStyleline.X
			dpP1.Y = -udtSetting.LFDartLength
			AddLineBP(WaistLeftDart, dpP1)

			If -udtSetting.LFDartLength <> FrontFinLength Then
				dpP0.X = MidFStyleline.X
				dpP0.Y = -udtSetting.LFDartLength
				dpP1.X = MidFStyleline.X
				dpP1.Y = FrontFinLength
				AddLineBP(dpP0, dpP1)
			End If
		End If
		'switch to the back panel
		CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
		'do the offset for the rest of the Back Panel

		XOffset = FArmDepth.X - BArmDepth.X


		' CalcBackArmDepth sets BArmDepth from the side seam length, and XOffset now holds the gap
		' from it to FArmDepth; FArmDepth.X -12 and BArmDepth.X -14 give 2. Each back panel point
		' slides by that gap so the back edge joins the front at the underarm.
		BArmscyeTop.X = BArmscyeTop.X + XOffset
		BArmscyeTop.Y = BArmscyeTop.Y
		BArmDepth.X = BArmDepth.X + XOffset
		BUDartPoint.X = BUDartPoint.X + XOffset
		MidBStyleline.X = MidBStyleline.X + XOffset
		' WaistRightDart is reused for the back panel's waist end, half the back dart width on the
		' side of the shifted back dart point.
		WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
		WaistRightDart.Y = 0.0#

		dpP1.X = BArmscyeTop.X
		dpP1.Y = BArmscyeTop.Y - 0.25
		' The back lower armhole ends at FArmDepth, so both armhole halves of the panel meet at
		' one underarm point; its length completes gdBArmLength.
		AddArcBP(BArmscyeTop, dpP1, FArmDepth)
		gdBArmBot = LENGTHOFARC(BArmscyeTop, dpP1, FArmDepth)

		gdBArmLength = gdBArmTop + gdBArmBot

		FilledCircleMarking(BArmscyeTop)
		dpP1.X = MidBStyleline.X
		dpP1.Y = BUDartPoint.Y + 0.25
		dpP2.X = MidBStyleline.X
		dpP2.Y = BUDartPoint.Y


		' The back seam curve matches the one drawn on the Back, now shifted by XOffset.
		AddArcBP(BArmscyeTop, dpP1, dpP2)
		FilledCircleMarking(dpP2)
		dpP0.X = MidBStyleline.X
		dpP0.Y = BUDartPoint.Y
		' The back style line continues straight from dart level to the waist end, which gets a
		' circle notch.
		AddLineBP(dpP0, WaistRightDart)


		dpP0.X = BUDartPoint.X + (BWDart / 2)
		dpP0.Y = 0.0#
		FilledCircleMarking(dpP0)

		' The back edge uses FrontFinLength for its hem and the LBDartLength cases, so the panel's
		' hem stays at one height.
		If FrontFinLength = 0 Then
			MidBStyleline.X = WaistRightDart.X
		ElseIf FrontFinLength > (-udtSetting.LBDartLength) Then
			P0.X = -gdBodyWidth
			P0.Y = FrontFinLength

			P1.X = -BHip
			P1.Y = FrontFinLength

			dpP1.X = MidBStyleline.X
			dpP1.Y = -udtSetting.LBDartLength
			FindInt(WaistRightDart, dpP1, P0, P1, Int1)
			AddLineBP(WaistRightDart, Int1)
			MidBStyleline.X = Int1.X
		Else
			dpP1.X = BUDartPoint.X
			dpP1.Y = -udtSetting.LBDartLength
			AddLineBP(WaistRightDart, dpP1)

			If -udtSetting.LBDartLength <> FrontFinLength Then
				dpP0.X = MidBStyleline.X
				dpP0.Y = -udtSetting.LBDartLength
				dpP1.X = MidBStyleline.X
				dpP1.Y = FrontFinLength
				AddLineBP(dpP0, dpP1)
			End If
		End If


		' The panel grainline is vertical through the shared underarm point.
		dpP0.X = FArmDepth.X
		dpP0.Y = FArmDepth.Y - 2
		dpP1.X = FArmDepth.X
		dpP1.Y = FrontFinLength + 2
		DrawGrainline(dpP0, dpP1)

		' The panel hem runs from the back style line's final X to the front one's.
		dpP0.X = MidBStyleline.X
		dpP0.Y = FrontFinLength
		dpP1.X = MidFStyleline.X
		dpP1.Y = FrontFinLength
		AddLineBP(dpP0, dpP1)

		dpP0.X = FArmDepth.X + 1
		dpP0.Y = FArmDepth.Y - 2
		gsPieceName = "Side Panel"
		DrawText(dpP0, 102)

		If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

		' The panel moves to half the side hip X.
		dpP0.X = FSideHip.X / 2
		dpP0.Y = 0.0#

		SeparatePieces(102, dpP0)

	End Sub

	''' <summary>
	''' Draws three front pieces: Front (100), Front Center Panel (102) and Side Front (103).
	''' Straight seams run from the shoulder through the bust point to the hem, plus a second seam 3
	''' toward the side.
	''' </summary>
	Friend Sub DressPrincessPanelFront()

		Try

			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)

			GetDressWaistLength(FrontFinLength, BackFinLength)
			FrontFinLength -= udtSetting.Blousing
			BackFinLength -= udtSetting.Blousing
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)

			HemAllowance = udtSetting.SeamAll
			Depth = udtMeas.Cf / 3 * 2

			' The dart width is half the hip excess over the waist after 0.75; FHip 11 and FWaist
			' 8 give (11 - 0.75 - 8) / 2 = 1.125.
			FWDart = (FHip - 0.75 - FWaist) / 2

			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			FArmDepth.Y += (BustAdj * 2)

			Depth = udtMeas.Cf / 3 * 2

			' The dart ends are placed on the hem line rather than at the waist, so each seam runs
			' straight from its upper point to the hem.
			WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
			WaistRightDart.Y = FrontFinLength

			WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
			WaistLeftDart.Y = FrontFinLength

			' The second seam sits 3 toward the side, has the same dart width, and its upper point
			' lies UFDartLength + 1 below the bust point.
			SideWaistLeftDart.X = FUDartPoint.X - 3 - (FWDart / 2)
			SideWaistLeftDart.Y = FrontFinLength

			SideWaistRightDart.X = FUDartPoint.X - 3 + (FWDart / 2)
			SideWaistRightDart.Y = FrontFinLength

			SideFUDartPoint.X = FUDartPoint.X - 3
			SideFUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength - 1

			DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt) 'function call
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			'adjust front armscye
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

			' The lower armhole's middle point starts 0.25 outside arm depth before being turned
			' with the other side points.
			LArmMid.X = FArmDepth.X + 0.25
			LArmMid.Y = FArmDepth.Y

			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			LegLength = ((LegLength / 2) + udtSetting.ShoulderDartPos)
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
			'rotate the rest edge to the current angle
			ArmscyeTop.X = ArmscyeBottom.X
			' As in the shoulder princess front, the turned armhole notch becomes ArmscyeTop, and
			' the shoulder points are turned about the bust point by SideDartAngle.
			ArmscyeTop.Y = ArmscyeBottom.Y

			LegLength = LINELENGTH(FUDartPoint, UarmMid)
			LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

			LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
			LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

			LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
			LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

			AddLineBP(NeckPt, ShoulderRight)


			DrawBustPt(BustAdj)


			' The Front runs from ShoulderRight down through the bust point to its hem end, and
			' its hem runs to centre front.
			AddLineBP(ShoulderRight, FUDartPoint)
			AddLineBP(FUDartPoint, WaistRightDart)

			Locate(FUDartPoint, ShoulderRight, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			dpP0.X = 0
			dpP0.Y = WaistRightDart.Y

			AddLineBP(WaistRightDart, dpP0)
			' This segment is the first of three hem lengths that are added into gdFStWaistLen.
			Dim dpLength = LINELENGTH(WaistRightDart, dpP0)

			' Layer 102, the Front Center Panel, lies between the two seams.
			gActiveCAD.SetLayer(-1, 102)
			gActiveCAD.SetColor(-1, colUSFront)

			AddLineBP(ShoulderLeft, ShoulderPt)
			DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

			Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			AddLineBP(ShoulderLeft, P0)
			AddLineBP(WaistLeftDart, P1)
			AddArcBP(P0, P2, P1)


			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			dpP0.X = WaistLeftDart.X - 2
			dpP0.Y = P0.Y


			dpP1.X = WaistLeftDart.X - 2
			dpP1.Y = FrontFinLength + 1
			DrawGrainline(dpP0, dpP1)

			' The panel's side edge runs from the armhole notch to the second seam's upper point
			' and down to the hem, and its hem between the two seams is measured.
			AddLineBP(ArmscyeBottom, SideFUDartPoint)
			AddLineBP(SideFUDartPoint, SideWaistRightDart)
			FilledRectangleMarking(ArmscyeBottom)
			FilledRectangleMarking(SideFUDartPoint)
			AddLineBP(SideWaistRightDart, WaistLeftDart)
			Dim dpLength2 = LINELENGTH(SideWaistRightDart, WaistLeftDart)

			' Layer 103, the Side Front, gets the same armhole-to-hem edge drawn again as its own
			' copy of the shared seam.
			gActiveCAD.SetLayer(-1, 103)
			gActiveCAD.SetColor(-1, colUSSFront)

			AddLineBP(ArmscyeBottom, SideFUDartPoint)


			FilledRectangleMarking(SideFUDartPoint)

			AddLineBP(SideFUDartPoint, SideWaistLeftDart)

			DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
			' The side waist is moved to the hem before measuring, so gdFSideseamLength here runs
			' from arm depth to the hem.
			FSideWaist.Y = FrontFinLength
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			AddLineBP(FArmDepth, FSideWaist)

			AddLineBP(SideWaistLeftDart, FSideWaist)
			Dim dpLength3 = LINELENGTH(SideWaistLeftDart, FSideWaist)
			' The three hem segments add up to the total front hem length, with the dart gaps
			' excluded.
			gdFStWaistLen = dpLength + dpLength2 + dpLength3

			dpP0.X = SideWaistLeftDart.X - 2
			dpP0.Y = FArmDepth.Y

			dpP1.X = SideWaistLeftDart.X - 2
			dpP1.Y = FrontFinLength + 1
			DrawGrainline(dpP0, dpP1)

			dpP0.X = ShoulderRight.X + 2
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			dpP0.X = SideWaistRightDart.X + 0.5
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Front Center Panel"
			DrawText(dpP0, 102)

			dpP0.X = FArmDepth.X + 1
			dpP0.Y = FArmDepth.Y - 1

			gsPieceName = "Side Front"
			DrawText(dpP0, 103)

			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

			' The Center Panel goes to the returned offset and the Side Front 3 further left; the
			' Front stays put.
			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(102, dpP0)

			dpP0.X -= 3
			SeparatePieces(103, dpP0)


		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try

	End Sub

	''' <summary>
	''' Draws the Back (104), Back Center Panel (105) and Side Back (106) with straight seams from
	''' the back shoulder darts to the hem, mirroring DressPrincessPanelFront. There is no Try
	''' block.
	''' </summary>
	Friend Sub DressPrincessPanelBack()

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		GetDressWaistLength(FrontFinLength, BackFinLength)
		FrontFinLength -= udtSetting.Blousing
		BackFinLength -= udtSetting.Blousing

		GetBackDartPoint(BUDartPoint, BLDartPoint)

		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)

		Depth = udtMeas.Cf / 3 * 2
		BWDart = GetBackDartWidth(BWaist, BHip)

		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0

		' The dart width used from here on is half the hip excess over the waist after 0.75; BHip
		' 10 and BWaist 7 give 1.125.
		BWDart = (BHip - 0.75 - BWaist) / 2
		WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
		WaistRightDart.Y = BackFinLength
		WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
		WaistLeftDart.Y = BackFinLength

		' The second seam sits 3 toward the side seam, since side X values are larger than centre
		' back at -gdBodyWidth.
		SideWaistLeftDart.X = BUDartPoint.X + 3 - (BWDart / 2)
		SideWaistLeftDart.Y = BackFinLength
		SideWaistRightDart.X = BUDartPoint.X + 3 + (BWDart / 2)
		SideWaistRightDart.Y = BackFinLength
		SideBUDartPoint.X = BUDartPoint.X + 3
		SideBUDartPoint.Y = BUDartPoint.Y


		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

		'set the current layer
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		' Only the Y that CalcBackArmDepth gives for arm depth is kept; the X is reset to the
		' chest position.
		CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
		BArmDepth.X = -(gdBodyWidth - BChest)
		CalcBackShoulderDarts()

		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		'adjust back armscye
		ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
		' The armhole notch is lowered by Armdrop as well as adjusted by the chest settings.
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel - udtSetting.Armdrop

		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 0.25

		' The Back piece holds the neck-to-dart line, the left dart leg, the curve to the dart
		' point and a straight run to its hem end.
		AddLineBP(gdpBNeckPt, gdpLeftBackDt)
		AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)


		AddLineBP(BUDartPoint, WaistLeftDart)

		dpP1.X = BUDartPoint.X
		dpP1.Y = BUDartPoint.Y + 0.25
		AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

		FilledCircleMarking(BUDartPoint)

		' The Back hem runs from the dart end to centre back and is the first of three lengths in
		' gdBStWaistLen.
		dpP0.X = -gdBodyWidth
		dpP0.Y = WaistLeftDart.Y
		AddLineBP(WaistLeftDart, dpP0)
		Dim dpLength = LINELENGTH(WaistLeftDart, dpP0)


		'select new layer for the right back
		gActiveCAD.SetLayer(-1, 105)
		' Layer 105, the Back Center Panel, lies between the two seams and holds the upper
		' armhole.
		gActiveCAD.SetColor(-1, colUSBack)

		AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
		AddLineBP(ShoulderPt, gdpRightBackDt)

		DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

		AddLineBP(BUDartPoint, WaistRightDart)

		dpP1.X = BUDartPoint.X
		dpP1.Y = BUDartPoint.Y + 0.25
		AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

		FilledCircleMarking(BUDartPoint)

		dpP0.X = WaistRightDart.X + 1
		dpP0.Y = ArmscyeTop.Y

		dpP1.X = WaistRightDart.X + 1
		dpP1.Y = BackFinLength + 1
		DrawGrainline(dpP0, dpP1)


		' The panel's side edge runs from the armhole notch through the second seam point to the
		' hem.
		AddLineBP(ArmscyeTop, SideBUDartPoint)
		AddLineBP(SideBUDartPoint, SideWaistLeftDart)
		FilledCircleMarking(ArmscyeTop)
		AddLineBP(WaistRightDart, SideWaistLeftDart)
		Dim dpLength2 = LINELENGTH(WaistRightDart, SideWaistLeftDart)


		' Layer 106, the Side Back, redraws that edge and adds the lower armhole and the side
		' seam.
		gActiveCAD.SetLayer(-1, 106)
		gActiveCAD.SetColor(-1, colUSSBack)

		' The side waist is moved to the hem, and arm depth is then placed gdFSideseamLength up
		' the seam, matching the front, which was also measured to the hem.
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = BackFinLength
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth) 'function call to set Armdepth at the correct height


		AddLineBP(ArmscyeTop, SideBUDartPoint)
		AddLineBP(SideBUDartPoint, SideWaistRightDart)
		DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
		If udtStyle.WaistFit = 3 Then 'semi-fitted
			BSideWaist.X = BArmDepth.X
			gdpBSideWaist.X = BSideWaist.X
		End If
		AddLineBP(BArmDepth, BSideWaist)

		' The three back hem segments sum to gdBStWaistLen.
		AddLineBP(SideWaistRightDart, BSideWaist)
		Dim dpLength3 = LINELENGTH(SideWaistRightDart, BSideWaist)
		gdBStWaistLen = dpLength + dpLength2 + dpLength3

		dpP0.X = BArmDepth.X - 2
		dpP0.Y = BArmDepth.Y

		dpP1.X = BArmDepth.X - 2.0#
		dpP1.Y = BackFinLength + 1

		DrawGrainline(dpP0, dpP1)


		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = Depth

		gsPieceName = "Back"
		DrawText(dpP0, 104)

		dpP0.X = BUDartPoint.X + 1
		dpP0.Y = BUDartPoint.Y + 1
		gsPieceName = "Back Center Panel"
		DrawText(dpP0, 105)

		dpP0.X = BArmDepth.X - 3
		dpP0.Y = BArmDepth.Y - 2
		gsPieceName = "Side Back"
		DrawText(dpP0, 106)

		If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)

		' The three layers step left by 3: with a returned offset of -10 the pieces land at -10,
		' -13 and -16, and gdBackXOffset keeps -16.
		GetSeparatePiecesBackOffset(dpP0)

		SeparatePieces(106, dpP0)
		gdSideBackXOffset = dpP0.X

		dpP0.X -= 3
		SeparatePieces(105, dpP0)

		dpP0.X -= 3
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

	End Sub

	''' <summary>
	''' Draws a waist-length Victorian front in four layers (100, 101 Front, 102 Mid Side Front, 103
	''' Side Front) with two curved style lines, then calls BodiceVictorianBack inside the same Try
	''' block.
	''' </summary>
	Friend Sub BodiceVictorianFront()

		' These locals hold the upper and lower ends of the second style line and the waist points
		' filled by CalcBodiceSideBustDart.
		Dim UOtherDartPoint As Point2d
		Dim LOtherDartPoint As Point2d
		Dim UWaistPoint As Point2d
		Dim LWaistPoint As Point2d

		Try

			' Only BodyType 0 gets a cup adjustment, and it also shifts the bust point's height
			' below.
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)

			Depth = udtMeas.Cf / 3 * 2

			' The bust point set by GetFrontDartPoint is replaced. With Cf 14, DartPtVert 4 and
			' BustAdj 0.5 the Y is 14 + 2.75 - 4 + 0.5 = 13.25.
			FUDartPoint.X = -udtSetting.DartPtHorz
			FUDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj


			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			'calc the new waist dart pt
			CalcBodiceSideBustDart(WaistLeftDart, WaistRightDart, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt, UWaistPoint, LWaistPoint)

			' The side waist is reset to the hip line at waist level; FHip 10 gives X -9.25.
			FSideWaist.X = -(FHip - 0.75)
			FSideWaist.Y = 0
			'get the waist dart angle
			WaistDartAngle = CalcAngle(FUDartPoint, WaistLeftDart, WaistRightDart)
			' Adding the waist dart angle to the side dart angle makes the upper rotation close
			' both darts.
			SideDartAngle += WaistDartAngle

			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)


			' Both fin lengths equal minus Blousing, so the bodice stops at the waist plus any
			' blousing.
			FrontFinLength = -udtSetting.Blousing
			BackFinLength = -udtSetting.Blousing
			HemAllowance = udtSetting.SeamAll
			DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			'adjust front armscye
			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel


			LArmMid.X = FArmDepth.X + 0.25
			LArmMid.Y = FArmDepth.Y

			gdFShLth = LINELENGTH(NeckPt, ShoulderPt) 'function call

			' The upper front rotation uses the combined angle; gdpNeckBottom and gdpNeckTop come
			' from it.
			CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
			Depth = udtMeas.Cf / 3 * 2

			' The side waist is moved along an arc from the left dart end by the waist left after
			' the right dart's offset; FWaist 8 with WaistRightDart.X -3 gives 5.
			dpP1.X = WaistLeftDart.X - 0.25
			dpP1.Y = WaistLeftDart.Y
			LegLength = FWaist - Math.Abs(WaistRightDart.X)
			LocatePtArc(WaistLeftDart, dpP1, FSideWaist, LegLength, FSideWaist) 'function call
			' The side waist is then turned about the bust point by the waist dart angle, keeping
			' its distance.
			LegLength = LINELENGTH(FUDartPoint, FSideWaist)
			'locate a vector to the side waist
			LinePt(FUDartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)

			' The centre front piece's seam runs from the bust point to the neckline.
			AddLineBP(FUDartPoint, gdpNeckBottom)

			'draw the lower half of the other lines

			LOtherDartPoint.X = WaistRightDart.X / 2
			' The second style line's lower end is halfway from centre front to the right dart end
			' at the same height, and the curve reaches it through a point 0.25 above.
			LOtherDartPoint.Y = WaistRightDart.Y
			dpP1.X = LOtherDartPoint.X
			dpP1.Y = LOtherDartPoint.Y + 0.25
			AddArcBP(FUDartPoint, dpP1, LOtherDartPoint)

			Locate(FUDartPoint, gdpNeckBottom, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)
			FilledRectangleMarking(FUDartPoint)
			AddLineBP(UOtherDartPoint, LOtherDartPoint)


			'draw the neck and others points
			dpP0.X = FUDartPoint.X + 0.5
			dpP0.Y = gdpNeckBottom.Y - 4.0#

			gsPieceName = "Center Front"
			DrawStyleText(dpP0, 100) 'sets Center Front Pattern Name

			'select new layer to create a shoulder line
			gActiveCAD.SetLayer(-1, 101)
			' Layer 101 is the Front piece between the two style lines.
			gActiveCAD.SetColor(-1, colUCFront)

			' ShoulderRight is half the shoulder length plus ShoulderDartPos from the neck.
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			LegLength = ((LegLength / 2) + udtSetting.ShoulderDartPos)
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight) 'function call

			AddLineBP(NeckPt, ShoulderRight)

			' The Front's centre edge runs from the neckline point down to the bust point and
			' curves to the lower style line end.
			AddLineBP(gdpNeckTop, FUDartPoint)

			dpP1.X = LOtherDartPoint.X
			dpP1.Y = LOtherDartPoint.Y + 0.25
			AddArcBP(FUDartPoint, dpP1, LOtherDartPoint)

			LegLength = LINELENGTH(FSideWaist, LOtherDartPoint)
			' WaistLeftDart is reused as the outer waist point, a third of the way from
			' LOtherDartPoint to the side waist; a 6 gap gives 2.
			Locate(LOtherDartPoint, FSideWaist, LegLength / 3, WaistLeftDart)

			' P0 is 0.25 from ShoulderRight toward the neck, turned by -gdRAngle, and is the
			' through point of the outer curve down to WaistLeftDart.
			Locate(ShoulderRight, NeckPt, 0.25, P0)
			LinePt(ShoulderRight, P0, 0.25, -gdRAngle, P0)

			AddArcBP(ShoulderRight, P0, WaistLeftDart)

			FilledRectangleMarking(FUDartPoint)

			' A waist line closes the Front between its two lower points.
			AddLineBP(WaistLeftDart, LOtherDartPoint)
			'draw the center Front grainline
			dpP0.X = gdpNeckTop.X
			' The Front grainline runs from just below the neck point down to arm depth.
			dpP0.Y = gdpNeckTop.Y - 0.5
			dpP1.X = gdpNeckTop.X
			dpP1.Y = FArmDepth.Y
			DrawGrainline(dpP0, dpP1)

			dpP0.X = gdpNeckTop.X - 1
			dpP0.Y = gdpNeckBottom.Y - 3
			gsPieceName = "Front"
			DrawText(dpP0, 101)

			'select new layer to derive the side style lines
			gActiveCAD.SetLayer(-1, 102)
			' Layer 102 gets the outer shoulder and the same outer curve; P0 still holds its
			' through point.
			gActiveCAD.SetColor(-1, colUSFront)
			AddLineBP(ShoulderPt, ShoulderRight)
			AddArcBP(ShoulderRight, P0, WaistLeftDart)

			' The next style line starts at the middle of the lower armhole arc and ends midway
			' between WaistLeftDart and the side waist.
			LocateMidArc(ArmscyeBottom, LArmMid, FArmDepth, UOtherDartPoint)
			LocateMid(WaistLeftDart, FSideWaist, LOtherDartPoint)
			dpP1.X = LOtherDartPoint.X - 0.1
			dpP1.Y = LOtherDartPoint.Y + 0.25
			AddArcBP(UOtherDartPoint, dpP1, LOtherDartPoint)
			AddLineBP(WaistLeftDart, LOtherDartPoint)

			DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

			LegLength = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
			' The through point for the arc to ArmscyeBottom lies half the lower armhole plus 0.25
			' from arm depth. If that lands below UOtherDartPoint, half minus 0.25 is used
			' instead; an arc of 4 gives 2.25, or else 1.75.
			LocatePtArc(FArmDepth, LArmMid, ArmscyeBottom, LegLength / 2 + 0.25, P0)
			'adjust for the closest point on arc
			If P0.Y < UOtherDartPoint.Y Then
				LocatePtArc(FArmDepth, LArmMid, ArmscyeBottom, LegLength / 2 - 0.25, P0)
			End If
			AddArcBP(UOtherDartPoint, P0, ArmscyeBottom)

			'draw the grainline

			dpP0.X = UOtherDartPoint.X + 1.0#
			dpP0.Y = gdpNeckTop.Y - 3
			dpP1.X = UOtherDartPoint.X + 1.0#
			dpP1.Y = FArmDepth.Y - 1
			DrawGrainline(dpP0, dpP1)
			dpP0.X = UOtherDartPoint.X + 1.0#
			dpP0.Y = gdpNeckBottom.Y - 3
			gsPieceName = "Mid Side Front"
			DrawText(dpP0, 102)

			'draw the side
			gActiveCAD.SetLayer(-1, 103)
			' Layer 103 is the Side Front; gdFArmBot records the whole lower armhole from
			' ArmscyeBottom to arm depth for the armhole total.
			gActiveCAD.SetColor(-1, colUSSFront)
			AddArcBP(UOtherDartPoint, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
			gdFArmLength = gdFArmTop + gdFArmBot

			dpP1.X = LOtherDartPoint.X - 0.1
			dpP1.Y = LOtherDartPoint.Y + 0.25
			AddArcBP(UOtherDartPoint, dpP1, LOtherDartPoint)
			Locate(FUDartPoint, gdpNeckTop, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

			dpP0.X = FSideWaist.X - 0.05
			dpP0.Y = FSideWaist.Y + 0.25
			' The side seam is drawn and its length recorded for BodiceVictorianBack, which sets
			' its side waist from it.
			AddLineBP(FArmDepth, FSideWaist)
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			AddLineBP(LOtherDartPoint, FSideWaist)

			dpP0.X = UOtherDartPoint.X + 1.0#
			dpP0.Y = UOtherDartPoint.Y - 2
			dpP1.X = UOtherDartPoint.X + 1.0#
			dpP1.Y = LOtherDartPoint.Y + 4
			DrawGrainline(dpP0, dpP1)

			dpP0.X = UOtherDartPoint.X - 1.0#
			dpP0.Y = UOtherDartPoint.Y - 2
			gsPieceName = "Side Front"
			DrawText(dpP0, 103)

			' Seam allowance is added to each of the four layers when SeamAll is above zero.
			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

			'separate from the pattern
			dpP0.X = -4.0#
			' The pieces move to fixed offsets of -4, -8 and -12, while layer 100 stays.
			dpP0.Y = 0.0#
			SeparatePieces(101, dpP0)

			dpP0.X = -8.0#
			dpP0.Y = 0.0#
			SeparatePieces(102, dpP0)

			dpP0.X = -12.0#
			dpP0.Y = 0.0#
			SeparatePieces(103, dpP0)

			' The back is drawn inside this Try, so its exceptions are reported under this
			' method's name.
			BodiceVictorianBack()

		Catch ex As Exception
			Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(st, ex)
		End Try
	End Sub

	'***********************************************************************************************************
	Friend Sub BodiceVictorianBack()

		' Starts the Victorian back: the back waist dart is closed by turning the shoulder and
		' armhole points about the dart point, and the back is then cut into four curved pieces on
		' layers 104, 107, 105 and 106.
		giBBodySide = 0 '0 is right side
		'Get side body information
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetBackDartPoint(BUDartPoint, BLDartPoint)

		' The back waist dart width sets the turn angle and the dart on the middle pieces.
		BWDart = GetBackDartWidth(BWaist, BHip)

		Depth = udtMeas.Cf / 3 * 2

		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0
		BArmDepth.X = -(gdBodyWidth - BChest)
		' Arm depth is then lowered toward the side waist by Armdrop.
		BArmDepth.Y = Depth

		'modify the arm depth
		Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth) 'function call

		' The neckline routine publishes gdpBShldPt and gdpBNeckPt, read just below.
		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		' BNeckPt is set 2 in from the shoulder tip toward the neck.
		Locate(gdpBShldPt, gdpBNeckPt, 2, BNeckPt) 'function call

		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		'adjust back armscye
		ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 0.25

		' The dart point is raised to the armscye level, and its dart opens at the waist (Y 0);
		' dAngle is that dart's angle at the point.
		BUDartPoint.Y = ArmscyeTop.Y
		WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
		WaistLeftDart.Y = 0#

		WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
		WaistRightDart.Y = 0#

		dAngle = CalcAngle(BUDartPoint, WaistLeftDart, WaistRightDart) 'function call

		'locate a vector to the Shoulder
		LegLength = LINELENGTH(BUDartPoint, BNeckPt)

		'rotate entire shoulder
		LinePt(BUDartPoint, BNeckPt, LegLength, -dAngle, BNeckPt) 'function call

		' Each upper point is turned by -dAngle about the dart point, keeping its distance, so the
		' waist dart closes.
		LegLength = LINELENGTH(BUDartPoint, ShoulderPt)
		LinePt(BUDartPoint, ShoulderPt, LegLength, -dAngle, ShoulderPt) 'function call

		LegLength = LINELENGTH(BUDartPoint, UarmMid)
		LinePt(BUDartPoint, UarmMid, LegLength, -dAngle, UarmMid) 'function call

		LegLength = LINELENGTH(BUDartPoint, ArmscyeTop)
		LinePt(BUDartPoint, ArmscyeTop, LegLength, -dAngle, ArmscyeTop) 'function call

		LegLength = LINELENGTH(BUDartPoint, LArmMid)
		LinePt(BUDartPoint, LArmMid, LegLength, -dAngle, LArmMid) 'function call


		LegLength = LINELENGTH(BUDartPoint, BArmDepth)
		LinePt(BUDartPoint, BArmDepth, LegLength, -dAngle, BArmDepth) 'function call

		' ShoulderLeft is the midpoint between BNeckPt and the turned shoulder tip, and the back
		' style lines start there.
		LocateMid(BNeckPt, ShoulderPt, ShoulderLeft)
		dpP1.X = BSideWaist.X - 0.25
		dpP1.Y = BSideWaist.Y + 0.05

		'locate Sidewaist
		LegLength = BWaist - (gdBodyWidth - (Math.Abs(WaistLeftDart.X)))
		' The side waist lies along an arc from the right dart end, using the back waist left
		' after the part inside the dart; BWaist 7, gdBodyWidth 20 and WaistLeftDart.X -17 give 7
		' - 3 = 4.
		LocatePtArc(WaistRightDart, dpP1, BSideWaist, LegLength, BSideWaist) 'function call


		Dim BNeckDepthAdj As Double
		Dim Int1 As Point2d
		Dim NeckFeed As Point2d
		Dim CBPanelWaist As Point2d
		Dim CBWaist As Point2d
		Dim WaistMid As Point2d
		Dim SideWaistMid As Point2d
		Dim lExitStatus As Long
		' The neck depth setting is capped at 6 in the setting itself, so the cap persists; Cb 16
		' with depth 6 gives a neck height of 10.
		If udtSetting.BNeckDepth > 6 Then udtSetting.BNeckDepth = 6


		BNeckDepthAdj = udtMeas.Cb - udtSetting.BNeckDepth

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		' The back neck starts at centre back and passes 0.5 in at the same height.
		dpP0.X = -gdBodyWidth
		dpP0.Y = BNeckDepthAdj
		dpP1.X = -(gdBodyWidth - 0.5)
		dpP1.Y = BNeckDepthAdj

		'locate the neck arc
		P0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition / 2.0#) - 1)
		' A vertical line half the torso dart position plus 1 from centre back is crossed with the
		' neck arc, giving Int1.
		P0.Y = 0
		P1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition / 2.0#) - 1)
		P1.Y = BUDartPoint.Y + 5.0#
		FindArcInt(P0, P1, dpP0, dpP1, BNeckPt, Int1, NeckFeed, lExitStatus)
		LegLength = LENGTHOFARC(dpP0, dpP1, Int1)

		' NeckFeed is placed 0.25 past Int1 along the neck arc; if it falls on the centre side of
		' Int1, it is measured back from BNeckPt with a negated length.
		LocatePtArc(dpP0, dpP1, BNeckPt, LegLength + 0.25, NeckFeed)
		If NeckFeed.X < Int1.X Then
			LocatePtArc(BNeckPt, dpP1, dpP0, -(LegLength + 0.25), NeckFeed) 'undoes a 'less than' change of sign
		End If
		' The Center Back keeps the neck from centre back to Int1, then curves down to a waist
		' point half the torso dart position in.
		AddArcBP(dpP0, dpP1, Int1)

		'center back panel
		CBPanelWaist.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition / 2)
		' With BTorsoDartPosition 4 and gdBodyWidth 20, the centre back panel's waist sits at -18.
		CBPanelWaist.Y = WaistLeftDart.Y
		dpP1.X = CBPanelWaist.X
		dpP1.Y = CBPanelWaist.Y + 0.25
		AddArcBP(Int1, dpP1, CBPanelWaist)

		' The centre back waist line closes the Center Back piece.
		CBWaist.X = -gdBodyWidth
		CBWaist.Y = 0
		AddLineBP(CBWaist, CBPanelWaist)

		dpP0.X = -(gdBodyWidth - 0.5)
		dpP0.Y = Int1.Y - 2
		gsPieceName = "Center Back"
		DrawText(dpP0, 104)

		'select new layer for the back
		gActiveCAD.SetLayer(-1, 107)
		' Layer 107 is the Back piece, between the centre back panel and the first curved seam.
		gActiveCAD.SetColor(-1, colUCBack)

		dpP1.X = CBPanelWaist.X
		dpP1.Y = CBPanelWaist.Y + 0.25
		' The centre panel curve is redrawn as this piece's own copy of the shared seam.
		AddArcBP(Int1, dpP1, CBPanelWaist)
		AddLineBP(BNeckPt, ShoulderLeft)
		AddArcBP(Int1, NeckFeed, BNeckPt)

		' WaistMid is halfway between centre back and the side waist, and the back waist dart is
		' centred on it.
		dpP0.X = -gdBodyWidth
		dpP0.Y = BSideWaist.Y
		LocateMid(dpP0, BSideWaist, WaistMid)

		' The Back's outer seam curves from ShoulderLeft to the dart's centre-side end.
		P0.X = WaistMid.X - (BWDart / 2)
		P0.Y = 0
		dpP1.X = P0.X
		dpP1.Y = P0.Y + 0.25
		AddArcBP(ShoulderLeft, dpP1, P0)
		AddLineBP(CBPanelWaist, P0)

		dpP0.X = Int1.X
		dpP0.Y = Int1.Y - 0.5
		dpP1.X = Int1.X
		dpP1.Y = BArmDepth.Y - 3
		DrawGrainline(dpP0, dpP1)

		'add the name for the Back piece
		dpP0.X = Int1.X + 0.5
		dpP0.Y = Int1.Y - 2

		gsPieceName = "Back"
		DrawText(dpP0, 107)

		'select new layer for the right back
		gActiveCAD.SetLayer(-1, 105)
		' Layer 105, the Mid Side Back, has the outer shoulder, the upper armhole and a curve to
		' the dart's side end.
		gActiveCAD.SetColor(-1, colUSBack)
		AddLineBP(ShoulderPt, ShoulderLeft)
		AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

		P0.X = WaistMid.X + (BWDart / 2)
		P0.Y = 0
		dpP1.X = P0.X
		dpP1.Y = P0.Y + 0.25
		AddArcBP(ShoulderLeft, dpP1, P0)

		' The next seam ends halfway between WaistMid and the side waist, forced onto the waist
		' line at Y 0.
		LocateMid(WaistMid, BSideWaist, SideWaistMid)
		SideWaistMid.Y = 0#
		dpP1.X = SideWaistMid.X
		dpP1.Y = SideWaistMid.Y + 0.25
		AddArcBP(ArmscyeTop, dpP1, SideWaistMid)
		AddLineBP(SideWaistMid, P0)

		dpP0.X = WaistMid.X + 2
		dpP0.Y = Int1.Y - 0.5
		dpP1.X = WaistMid.X + 2
		dpP1.Y = BArmDepth.Y
		DrawGrainline(dpP0, dpP1)


		'draw the name for the right side of the Back
		dpP0.X = WaistMid.X + 1.5
		dpP0.Y = Int1.Y - 0.5

		gsPieceName = "Mide Side Back"
		DrawText(dpP0, 105)

		'select new layer for the backside
		gActiveCAD.SetLayer(-1, 106)
		' Layer 106, the Side Back, has the lower armhole, the shared curve and the side seam.
		gActiveCAD.SetColor(-1, colUSSBack)

		AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		dpP1.X = SideWaistMid.X
		dpP1.Y = SideWaistMid.Y + 0.25
		AddArcBP(ArmscyeTop, dpP1, SideWaistMid)
		'set the side waist from the side seam length
		Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist) 'function call

		' The side waist was first placed gdFSideseamLength from arm depth along the seam, so the
		' back matches the front side seam; the result is published in gdpBSideWaist.
		AddLineBP(BArmDepth, BSideWaist)
		gdpBSideWaist.X = BSideWaist.X
		gdpBSideWaist.Y = BSideWaist.Y
		AddLineBP(SideWaistMid, BSideWaist)

		dpP0.X = BArmDepth.X - 2
		dpP0.Y = Int1.Y - 3
		dpP1.X = BArmDepth.X - 2
		dpP1.Y = BArmDepth.Y - 5
		DrawGrainline(dpP0, dpP1)

		'label the side piece
		dpP0.X = BArmDepth.X - 2.25
		dpP0.Y = BArmDepth.Y

		gsPieceName = "Side Back"
		DrawText(dpP0, 106)

		' Seam allowance is added to all four back layers when SeamAll is above zero.
		If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)

		'save all of the Back Pattern Pieces, MUST be done in order or
		'else data will be written over with the next piece
		dpP0.X = -28.0#
		' The pieces are placed at fixed offsets 4 apart, from -28 for layer 104 to -16 for layer
		' 106.
		dpP0.Y = 0.0#
		SeparatePieces(104, dpP0)

		dpP0.X = -24.0#
		dpP0.Y = 0.0#
		SeparatePieces(107, dpP0)

		dpP0.X = -20.0#
		dpP0.Y = 0.0#
		SeparatePieces(105, dpP0)

		dpP0.X = -16.0#
		dpP0.Y = 0.0#
		SeparatePieces(106, dpP0)

	End Sub
End Module
