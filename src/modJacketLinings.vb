' Draws the lining and facing pattern pieces for jackets, capelets and capes from the body
' measurements in udtMeas, the ease and length settings in udtSetting and the style choices in
' udtStyle. Each front procedure works out shoulder, armhole, facing and hem points into the
' module fields below, draws the front facing and front lining on their own CAD layers, adds seam
' allowances and labels, and then calls a back procedure; CapeletLining and CapeLining draw front
' and back themselves. The back and side-panel procedures read values the front left behind, such
' as gdFShLth, gdFSideseamLength, FArmDepth, FrontFinLength and the style-line offsets. They must
' therefore run after their front and in the order the fronts call them. Points are placed with
' the centre front at X = 0, the centre back at X = -gdBodyWidth, and the waist and side-waist
' points on the line Y = 0.
Option Explicit On

Module modJacketLinings

	''' <summary>
	''' Centre-front and centre-back hem ends, set and used only by CapeletLining and CapeLining as
	''' the centre end of the hemline.
	''' </summary>
	Dim FCenterHem As Point2d
	Dim BCenterHem As Point2d
	''' <summary>
	''' Facing width for the piece being drawn, chosen again in each procedure. Most procedures cap
	''' it at half the front shoulder length less ch4, so the facing stays short of the shoulder:
	''' with a 5 shoulder it can be no wider than 2.5 less ch4, whatever udtSetting.FacingWidth asks
	''' for.
	''' </summary>
	Dim dFacingWidth As Double

	''' <summary>
	''' Side-seam hem corner of the front lining, set only by JacketLiningGathersFront and
	''' CapeLining and then moved by the seam-allowance step in the gathers front.
	''' </summary>
	Dim FSideHem As Point2d
	''' <summary>
	''' Filled by GetExtensions only in BoxJacketLiningFront, where it is the X of the closure
	''' line's start when udtStyle.UClosure is 11.
	''' </summary>
	Dim FExtension As Double '//cf extension
	Dim BExtension As Double
	Dim BSideHem As Point2d
	Dim BArmscyeTop As Point2d
	''' <summary>
	''' Hem level (Y) for the front pieces. Several procedures set it to -udtSetting.FinLength,
	''' others take it from GetSkirtFinLength, and CapeletLining sets it to Depth. The value carries
	''' over into PanelJacketLiningBack and LiningUnderarmPanel, which draw their hems at it.
	''' </summary>
	Dim FrontFinLength As Double
	Dim SideFrontFinLength As Double '//length of front section of skirt (if skirt has side fin)
	Dim SideBackFinLength As Double
	Dim BLDartPoint As Point2d
	Dim FUDartPoint As Point2d
	Dim BArmDepth As Point2d
	Dim BackFinLength As Double
	Dim BUDartPoint As Point2d
	Dim UarmMid As Point2d
	Dim ArmscyeTop As Point2d

	Dim FSideHip As Point2d
	''' <summary>
	''' Both names are Double, since a VB.NET declarator list shares the trailing As clause.
	''' LiningPanelStyleFront stores in them the horizontal and vertical gaps between MidSideTop and
	''' MidSideBottom; LiningUnderarmPanel shifts the armhole by them and then reuses XOffset for
	''' the back shift.
	''' </summary>
	Dim XOffset, YOffset As Double
	Dim BNeckPt As Point2d
	''' <summary>
	''' MidFStyleline.Y stays at FUDartPoint.Y - 2, but its X can be replaced by a hem intersection
	''' in LiningPanelStyleFront and again in LiningUnderarmPanel, so later readers see the latest
	''' X.
	''' </summary>
	Dim MidFStyleline As Point2d 'midpoint of front styleline
	Dim MidBStyleline As Point2d
	Dim MidSideTop As Point2d 'location on top part of side seam that intersects with the armscyetop-midfstyleline
	Dim MidSideBottom As Point2d 'location on bottom part of side seam that intersects with midfstyleline
	''' <summary>
	''' Set and used only in LiningUnderarmPanel, where the shifted armhole points are turned about
	''' MidSideBottom by this angle.
	''' </summary>
	Dim dPanelAngle As Double 'angle between top of side seam and seam line on bottom part of side seam
	Dim SideDartAngle As Double
	Dim FArmDepth As Point2d
	Dim FLDartPoint As Point2d
	Dim BWDart As Double
	Dim ArmscyeBottom As Point2d
	Dim ShoulderLeft As Point2d '//starting point for left front dart
	Dim ShoulderRight As Point2d '//starting point for right front dart
	Dim NeckPt As Point2d
	Dim ShoulderPt As Point2d
	Dim WaistRightDart As Point2d
	Dim WaistLeftDart As Point2d
	Dim LArmMid As Point2d   '//Location of midpoint of lower armhole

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
	''' Scratch points reused for line ends, label spots and separation offsets. Their values carry
	''' from one step to the next, so a branch that does not assign one leaves the earlier value in
	''' place.
	''' </summary>
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d

	Dim FChest As Double
	Dim HemAllowance As Double
	Dim Depth As Double
	Dim BChest As Double
	Dim FWaist As Double '//front waist
	Dim FSideWaist As Point2d
	Dim LegLength As Double

	''' <summary>
	''' LiningPanelStyleFront keeps a side-dart leg end in P0 from the rotation that sets it until
	''' the line to ArmscyeTop is drawn, so nothing may reuse P0 in between.
	''' </summary>
	Dim P0 As Point2d '//general purpose locate point
	Dim P1 As Point2d '//general purpose locate point
	Dim P2 As Point2d '//general purpose locate point

	''' <summary>
	''' Corners of the facing edge. The back procedures reuse them for the back facing, where
	''' FacingMidPt sits ch4 in from the centre back at the same height as FacingBotPt.
	''' </summary>
	Dim FacingTopPt As Point2d
	Dim FacingMidPt As Point2d
	Dim FacingBotPt As Point2d
	Dim Int1 As Point2d '//locate point for intersection of 2 lines

	''' <summary>
	''' Bust cup amount. Doubled, it is added to FArmDepth.Y: a BustAdj of 0.25 raises FArmDepth.Y
	''' by 0.5.
	''' </summary>
	Dim BustAdj As Double
	Dim BWaist As Double
	Dim dAngle As Double


	''' <summary>
	''' Front lining with a side bust dart and a straight front facing. It gets the measurements and
	''' side dart points, draws the facing on layer 129 and the lining on layer 177, hands the waist
	''' point to DrawLiningFrontSkirt, and then calls JacketLiningBack, which reads gdFShLth set
	''' here.
	''' </summary>
	Friend Sub JacketLiningFront()
		Try
			'*******************************************************************************************************
			'*  JacketLiningFront
			'*  This procedure will draw the front lining for a jacket. This style also includes a front facing.
			'*  It consists of 2 pieces, the front and front of side seam section.
			'*
			'*  Drawn for 1:1 scale printout
			'*******************************************************************************************************
			'//lining set at same levels as dress/skirt
			'//eliminates dart at princess seam

			'//calculate skirt and cape skirt fin lengths
			giFBodySide = 0
			' Set before GetSkirtFinLength and the measurement helpers, all of which run after it.
			giComponentFlag = 2
			' HemAllowance is passed here but replaced by udtSetting.SeamAll further down, before
			' LiningNecklines reads it.
			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
			' Only BodyType 0 gets a cup adjustment. Other body types keep BustAdj at 0.
			BustAdj = 0
			' BustAdj is reset to 0 just above, so body types other than 0 get no cup change and
			' no armhole shift.
			If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(BustAdj) '//bust adjustment for cups B-F
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			' The lining variant of the side-dart helper also fills FUDartPoint; SideDartAngle is
			' then measured from FUDartPoint, SideTop and SideBottom, the two dart leg ends.
			Call CalcLiningSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			'//adjust depth of armhole for bust cups (B to F)
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

			'//for body cfdistance
			Depth = udtMeas.Cf / 3 * 2

			'//add hem to seams and various other allowances
			HemAllowance = udtSetting.SeamAll

			' Runs after the armhole depth and hem allowance are final, since both BustAdj and
			' HemAllowance are handed to it; the neck and shoulder points read next come from
			' gdpFNeckPt and gdpFShldPt.
			Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj, HemAllowance)

			'//draw front facing
			gActiveCAD.SetLayer(-1, 129)
			' Everything drawn until the next SetLayer goes to layer 129, which is labelled
			' "Facing Front" below.
			gActiveCAD.SetColor(-1, colFacingFront)

			' The global neck and shoulder points are copied field by field, so the shoulder
			' changes below alter only these copies.
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			' With a positive ShoulderLength the shoulder is first raised by ch4 and then moved
			' along the neck line by -ShoulderLength. With ShoulderLength 0 the Locate call still
			' runs, with a zero distance.
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = ShoulderPt.Y + ch4
			Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			' gdFShLth is shared: the back procedures use it to cap the back facing width and to
			' decide the ease marks on the back shoulder.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			' The upper armhole guide sits 0.125 across and 0.75 below the shoulder point.
			' ArmscyeTop is set halfway in Y between the shoulder and the armhole depth and then
			' shifted by the chest level: with a shoulder at Y 16 and FArmDepth at Y 8 it lands at
			' Y 12 plus udtSetting.FChestLevel.
			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UarmMid.X + ch4 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

			LArmMid.X = FArmDepth.X + ch4
			LArmMid.Y = FArmDepth.Y

			' With the dart kept at the side seam, the armhole has no gap, so its lower start is
			' the same point as its top.
			ArmscyeBottom.X = ArmscyeTop.X '//set the bottom of armhole to where it intersects the dart leg facing
			ArmscyeBottom.Y = ArmscyeTop.Y

			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			' HemShape 6 fixes the facing at 3. Other shapes take the setting, capped at half the
			' front shoulder less ch4.
			Select Case udtStyle.HemShape
				Case 6
					dFacingWidth = 3
				Case Else
					If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
						dFacingWidth = (gdFShLth / 2) - ch4
					Else
						dFacingWidth = udtSetting.FacingWidth
					End If
			End Select

			' The facing's top corner lies dFacingWidth along the shoulder from the neck. Its
			' inner edge then drops straight at X = -dFacingWidth, from the bust-point height down
			' to the hem.
			Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
			AddLineBP(NeckPt, FacingTopPt)

			FacingMidPt.X = -dFacingWidth
			FacingMidPt.Y = FUDartPoint.Y
			AddLineBP(FacingTopPt, FacingMidPt)

			FacingBotPt.X = -dFacingWidth
			FacingBotPt.Y = FrontFinLength
			AddLineBP(FacingMidPt, FacingBotPt)

			' The same facing edge is drawn again on layer 177, so the lining piece has its own
			' copy of the seam it shares with the facing before seams are added per layer.
			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)
			AddLineBP(FacingTopPt, FacingMidPt)
			AddLineBP(FacingMidPt, FacingBotPt)
			AddLineBP(FacingTopPt, ShoulderPt)

			' ArmscyeTop and ArmscyeBottom are equal here, so the lining armhole is drawn as one
			' unbroken curve.
			Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

			' Both dart legs run from SideDartPt to the leg ends on the side seam; the upper side
			' seam then joins the armhole depth to the top leg.
			Call TrueSideDartEnd(SideDartCenter, SideDartPt, SideTop, SideBottom)
			Call DrawDartLeg(SideDartPt, SideTop)
			Call DrawDartLeg(SideDartPt, SideBottom)
			AddLineBP(FArmDepth, SideTop)

			' Only fitted waists 1 and 2 get a lower side-seam line here; for waist fit 3 the
			' waist point is moved onto the bodice below instead.
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
				AddLineBP(SideBottom, FSideWaist)
			End If

			' Both lengths are measured before waist fit 3 moves FSideWaist, so SideBottomLength
			' always comes from the waist point the dart helper gave.
			SideTopLength = LINELENGTH(FArmDepth, SideTop)
			SideBottomLength = LINELENGTH(SideBottom, FSideWaist)

			' For waist fit 3 the side waist moves to the armhole depth when there are no front
			' darts, and otherwise to the lower dart leg end. DrawLiningFrontSkirt then starts the
			' skirt from there.
			If udtStyle.WaistFit = 3 Then
				If udtStyle.FDarts = 0 Then
					FSideWaist.X = FArmDepth.X
					FSideWaist.Y = FArmDepth.Y
				Else
					FSideWaist.X = SideBottom.X
					FSideWaist.Y = SideBottom.Y
				End If
			End If

			' Torso darts are added only when the style asks for at least one.
			If (udtStyle.NumFTorsoDarts > 0) Then
				Call SheathFrontLiningWaistDarts()
			End If

			' The skirt starts at the facing's hem corner and the side waist point, so both must
			' be final before this call.
			Call DrawLiningFrontSkirt(FacingBotPt, FSideWaist, FHip)

			' Seam allowances are added one layer at a time and only when the allowance is
			' positive; with 0 the pieces stay on the stitching line.
			If (udtSetting.SeamAll > 0) Then AddSeams(129, colFacingFront, True)
			If (udtSetting.SeamAll > 0) Then AddSeams(177, colFacingSideFront, True)

			' Labels go 2 inside the centre front and 4 inside the armhole depth, one unit below
			' its height, each on its own piece's layer.
			dpP0.X = -2
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Facing Front"
			DrawText(dpP0, 129)

			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Lining Front"
			DrawText(dpP0, 177)

			' Only the lining layer is handed an offset here; the facing layer is left where it
			' was drawn.
			dpP0.X = -3
			dpP0.Y = 0
			Call SeparatePieces(177, dpP0)

			' Called inside the Try, so an error thrown in the back procedure is caught and
			' reported by this Catch.
			JacketLiningBack()
		Catch ex As Exception
			' GetCurrentMethod is evaluated in this method, so the report names the front
			' procedure even when the error came from a procedure it called.
			Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(currentMethodName, ex)
		End Try
	End Sub
	''' <summary>
	''' Front lining with a shoulder princess line and no Try block. The side dart is closed by
	''' turning the armhole side of the bodice about FUDartPoint by SideDartAngle, which opens the
	''' same angle at the shoulder. Layer 129 becomes the centre-front lining and layer 177 the side
	''' front, and the procedure ends by calling JacketLiningBack.
	''' </summary>
	Friend Sub JacketLiningShoulderPrincessFront()
		giComponentFlag = 2
		'//calculate skirt and cape skirt fin lengths
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
		BustAdj = 0
		If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(BustAdj) '//bust adjustment for cups B-F
		'//get bust dart part location
		Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		' Half of the hip-less-waist surplus after a 3/4 allowance: an FHip of 10 and an FWaist of
		' 7.25 give (10 - 0.75 - 7.25) / 2 = 1.
		FWDart = ((FHip - (3 / 4) - FWaist) / 2) '//full waist darts
		' Unlike the lining variant, this helper does not return FUDartPoint, so the bust point
		' comes from GetFrontDartPoint above.
		Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
		SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

		'//adjust depth of armhole for bust cups (B to F)
		FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

		'//for body cfdistance
		Depth = udtMeas.Cf / 3 * 2

		' The waist dart legs sit on Y = 0, half the dart width each side of the bust point; an
		' FWDart of 1 puts them 0.5 either side.
		WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
		WaistRightDart.Y = 0
		WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
		WaistLeftDart.Y = 0

		'//eliminate side dart
		If udtStyle.WaistFit = 3 Then
			' Only X moves here. The full move onto FArmDepth waits until after the rotation
			' below, once FArmDepth itself has been turned.
			FSideWaist.X = FArmDepth.X
		End If

		Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj, HemAllowance)

		'//draw front facing
		gActiveCAD.SetLayer(-1, 129)
		gActiveCAD.SetColor(-1, colFacingFront)

		NeckPt.X = gdpFNeckPt.X
		NeckPt.Y = gdpFNeckPt.Y

		ShoulderPt.X = gdpFShldPt.X
		ShoulderPt.Y = gdpFShldPt.Y

		' The result is the same as in JacketLiningFront: raised ch4 from the global shoulder
		' point, then moved by -ShoulderLength.
		If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + ch4
		Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
		gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

		UarmMid.X = ShoulderPt.X + 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UarmMid.X + ch4 - udtSetting.FChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

		LArmMid.X = FArmDepth.X + ch4
		LArmMid.Y = FArmDepth.Y

		LegLength = LINELENGTH(NeckPt, ShoulderPt)
		' The shoulder dart leg sits at half the shoulder length plus ShoulderDartPos from the
		' neck: a 5 shoulder with a position of 0.5 puts ShoulderRight 3 from the neck point.
		LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
		Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

		LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
		' Each armhole-side point is turned about FUDartPoint by SideDartAngle at its own
		' distance. The turned ArmscyeTop is stored in ArmscyeBottom, so this must run before
		' ArmscyeTop is overwritten below.
		Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

		LegLength = LINELENGTH(FUDartPoint, LArmMid)
		' The output is the input variable, so LArmMid and, next, FArmDepth are replaced by their
		' turned positions.
		Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

		LegLength = LINELENGTH(FUDartPoint, FArmDepth)
		Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

		' From here both armhole tops hold the turned point, which the armhole drawing below
		' starts from.
		ArmscyeTop.X = ArmscyeBottom.X
		ArmscyeTop.Y = ArmscyeBottom.Y

		LegLength = LINELENGTH(FUDartPoint, UarmMid)
		Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

		LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
		Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

		LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
		' ShoulderRight itself is not moved; its turned copy becomes ShoulderLeft, so the two
		' shoulder dart legs open by SideDartAngle at the bust point.
		Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

		' Layer 129 gets the centre-front side of both darts: neck to shoulder dart leg, down to
		' the bust point, and down to the right waist dart leg.
		AddLineBP(NeckPt, ShoulderRight)
		AddLineBP(ShoulderRight, FUDartPoint)
		AddLineBP(FUDartPoint, WaistRightDart)

		' The notch runs ch4 sideways from the waist end of the right dart leg.
		dpP1.X = WaistRightDart.X + ch4
		dpP1.Y = WaistRightDart.Y

		Call DrawNotch(WaistRightDart, dpP1)

		' Matching marks sit 2 from the bust point along the shoulder leg and the waist leg.
		Call Locate(FUDartPoint, ShoulderRight, 2, P0)
		Call Locate(FUDartPoint, WaistRightDart, 2, P1)
		Call FilledRectangleMarking(P0)
		Call FilledRectangleMarking(P1)

		gActiveCAD.SetLayer(-1, 177)
		gActiveCAD.SetColor(-1, colFacingSideFront)
		'*****************************************************************************************************
		'//Left dart     Left dart      Left dart      Left dart      Left dart      Left dart    Left dart
		'*****************************************************************************************************
		AddLineBP(ShoulderLeft, ShoulderPt)
		' Armhole type 3 is drawn in one call; other types draw the upper and lower parts
		' separately, the lower one starting from the turned ArmscyeBottom.
		Select Case udtStyle.ArmholeType
			Case 3
				Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
			Case Else
				Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
				Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
		End Select

		Call Locate(FUDartPoint, ShoulderLeft, 2, P0)

		Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
		' P2 lies 1.75 along the left waist leg. The arc through P0, P2 and P1 replaces the last 2
		' of both left legs near the bust point, so the side-front piece gets a rounded edge there
		' instead of a point.
		Call Locate(FUDartPoint, WaistLeftDart, (2 - (2 / 8)), P2)
		Call FilledRectangleMarking(P0)
		Call FilledRectangleMarking(P1)

		' The straight parts of the left legs stop at the 2 marks, where the arc takes over.
		AddLineBP(ShoulderLeft, P0)
		AddLineBP(WaistLeftDart, P1)

		dpP1.X = WaistLeftDart.X - ch4
		dpP1.Y = WaistLeftDart.Y
		Call DrawNotch(WaistLeftDart, dpP1)

		AddArcBP(P0, P2, P1)

		Call FilledRectangleMarking(P0)
		Call FilledRectangleMarking(P1)

		' Waist fits 1 and 2 draw the side seam straight from the turned armhole depth; waist fit
		' 3 moves the waist point onto it.
		If (udtStyle.WaistFit = 1) Or (udtStyle.WaistFit = 2) Then
			AddLineBP(FArmDepth, FSideWaist)
		Else
			If udtStyle.WaistFit = 3 Then
				FSideWaist.X = FArmDepth.X
				FSideWaist.Y = FArmDepth.Y
			End If
		End If

		' The grainline runs 3 inside the armhole depth, from that height down to 3 above the hem.
		dpP0.X = FArmDepth.X + 3
		dpP0.Y = FArmDepth.Y
		dpP1.X = FArmDepth.X + 3
		dpP1.Y = FrontFinLength + 3
		Call DrawGrainline(dpP0, dpP1)

		' Called without the NumFTorsoDarts check that JacketLiningFront makes.
		Call SheathFrontLiningWaistDarts()
		Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

		If (udtSetting.SeamAll > 0) Then AddSeams(129, colFacingFront, True)
		If (udtSetting.SeamAll > 0) Then AddSeams(177, colFacingSideFront, True)

		' "Lining Front" goes on layer 129 here, placed 2 outside the shoulder dart leg, because
		' in this style that layer is the centre-front lining.
		dpP0.X = ShoulderRight.X + 2
		dpP0.Y = FArmDepth.Y - 1
		gsPieceName = "Lining Front"
		DrawStyleText(dpP0, 129)

		dpP0.X = FArmDepth.X + 4
		dpP0.Y = FArmDepth.Y - 1
		gsPieceName = "Lining Side Front"
		DrawText(dpP0, 177)

		' Sweep 1 or 3 gives an offset of (-4, 0), and sweep 2 moves a further HemFlare plus 1: a
		' flare of 2 gives -7. Any other sweep leaves dpP0 at the label spot just set.
		Select Case udtStyle.HemlineSweep
			Case 1, 3
				dpP0.X = -4
				dpP0.Y = 0
			Case 2
				dpP0.X = -5 - udtSetting.HemFlare
				dpP0.Y = 0
		End Select

		Call SeparatePieces(177, dpP0)

		JacketLiningBack()
	End Sub
	''' <summary>
	''' Back lining and back facing for the three darted and no-dart jacket fronts. It needs
	''' gdFShLth, gdFSideseamLength and gdpFArmDepth from the front pass. It draws the facing on
	''' layer 178 and the lining on layer 139 and, unlike the fronts, has no Try of its own.
	''' </summary>
	Friend Sub JacketLiningBack()
		giBBodySide = 0
		giComponentFlag = 2
		'//calculate skirt and cape skirt fin lengths
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)

		'//for body cfdistance
		Depth = udtMeas.Cf / 3 * 2

		'//back side seam wasit
		BArmDepth.X = -(gdBodyWidth - BChest)
		' The centre back is at X = -gdBodyWidth, so BArmDepth sits BChest in from it: a body
		' width of 30 and a BChest of 10 give X = -20.
		BArmDepth.Y = Depth
		' The side waist sits at the back hip less 3/4 from the centre back: a BHip of 10 puts it
		' at -(30 - 9.25) = -20.75.
		BSideWaist.X = -(gdBodyWidth - (BHip - (3 / 4)))
		BSideWaist.Y = 0

		' A straight waist with no front darts copies the front armhole depth height; otherwise
		' the height comes from the front side seam length.
		If (udtStyle.WaistFit = 3) And (udtStyle.FDarts = 0) Then
			BArmDepth.Y = gdpFArmDepth.Y
		Else
			' ArmscyeTop still holds the front piece's value here, since it is only set for the
			' back further down.
			Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
		End If

		' X and the side waist are set again after the call, so any change the call made to them
		' is replaced.
		BArmDepth.X = -(gdBodyWidth - BChest)
		If udtStyle.WaistFit = 3 Then
			BSideWaist.X = BArmDepth.X
			BSideWaist.Y = 0
		Else
			BSideWaist.X = -(gdBodyWidth - (BHip - (3 / 4)))
			BSideWaist.Y = 0
		End If

		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		' Mirrored from the front: the guide point moves 0.125 toward the centre back, and
		' BChestWidth is added instead of subtracted.
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UarmMid.X - ch4 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

		Call CalcBackShoulderDarts()

		gActiveCAD.SetLayer(-1, 178)
		gActiveCAD.SetColor(-1, colFacingSideBack)

		' Front darts 8, 9, 12 and 13 give a facing of exactly half the front shoulder with no ch4
		' cap; other styles use the capped setting. Both use the front length gdFShLth.
		Select Case udtStyle.FDarts
			Case 8, 9, 12, 13
				dFacingWidth = gdFShLth / 2
			Case Else
				If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
					dFacingWidth = (gdFShLth / 2) - ch4
				Else
					dFacingWidth = udtSetting.FacingWidth
				End If
		End Select

		Call Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
		AddLineBP(BNeckPt, FacingTopPt)

		' Back necklines 10 and 11 ignore BNeckDepth: with Cb 16 and a facing width of 3, the
		' facing bottom sits at Y 13 instead of 12 for a neck depth of 1.
		Select Case udtStyle.BNeckline
			Case 10, 11
				FacingBotPt.X = -gdBodyWidth
				FacingBotPt.Y = udtMeas.Cb - udtSetting.FacingWidth
			Case Else
				FacingBotPt.X = -gdBodyWidth
				FacingBotPt.Y = udtMeas.Cb - udtSetting.FacingWidth - udtSetting.BNeckDepth
		End Select

		' FacingMidPt lies ch4 toward the side from the centre-back point, so the facing arc meets
		' the centre back level.
		FacingMidPt.X = FacingBotPt.X + ch4
		FacingMidPt.Y = FacingBotPt.Y
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		' Measured along the back facing path from neck to shoulder. If it exceeds the front
		' shoulder, ease marks go at FacingTopPt and at the excess beyond it: 5.375 against 5 puts
		' the second mark 0.375 toward the shoulder.
		LegLength = LINELENGTH(BNeckPt, FacingTopPt) + LINELENGTH(FacingTopPt, ShoulderPt)
		If LegLength > gdFShLth Then
			Call Locate(FacingTopPt, ShoulderPt, LegLength - gdFShLth, dpP0)
			Call EaseCircleMarking(dpP0)
			Call EaseCircleMarking(FacingTopPt)
		End If
		AddLineBP(FacingTopPt, ShoulderPt)

		' The same facing arc is drawn on layer 139, so the lining piece has its own copy of the
		' shared edge.
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

		' Only waist fit 1 gets a back side seam line. Dart style 2 also marks the armhole depth
		' and a point gdFLowerSideLength up from the waist, overwriting the SideBottom the front
		' left.
		If udtStyle.WaistFit = 1 Then
			AddLineBP(BArmDepth, BSideWaist)
			If udtStyle.DartStyle = 2 Then
				Call Locate(BSideWaist, BArmDepth, gdFLowerSideLength, SideBottom)
				Call FilledCircleMarking(BArmDepth)
				Call FilledCircleMarking(SideBottom)
			End If
		Else
			' Other waist fits move the side waist onto the armhole depth, and the back skirt
			' starts from there.
			BSideWaist.X = BArmDepth.X
			BSideWaist.Y = BArmDepth.Y
		End If

		If (udtStyle.NumBTorsoDarts > 0) Then
			Call SheathBackLiningWaistDarts()
		End If

		' The back skirt is drawn onto the lining layer from the side waist point chosen above.
		Call DrawLiningBackSkirt(BSideWaist, BHip, 139, colFacingBack)

		If (udtSetting.SeamAll > 0) Then AddSeams(139, colFacingBack, True)
		If (udtSetting.SeamAll > 0) Then AddSeams(178, colFacingSideBack, True)

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = FacingBotPt.Y + 2
		gsPieceName = "Facing Back"
		DrawText(dpP0, 178)

		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2
		gsPieceName = "Lining Back"
		DrawText(dpP0, 139)

		' The facing gets the lining's X offset but a fixed Y of 3.
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(139, dpP0)

		dpP0.Y = 3
		Call SeparatePieces(178, dpP0)

	End Sub
	''' <summary>
	''' Front lining with no waist darts. It works out its own armhole depth and side waist instead
	''' of calling a side-dart helper, sets gdFSideseamLength for JacketLiningBack, and then draws
	''' the facing and lining the same way as JacketLiningFront.
	''' </summary>
	Friend Sub JacketLiningNoDartsFront()
		Try
			'***********************************************************************************************************************
			'*  JacketLiningNoDartsFront
			'*  This procedure will draw the front lining for a jacket. This style also includes a front facing.
			'*  It consists of 2 pieces, the front and front of side seam section.,  This is just like the other front
			'*  lining. The only difference is that there are no waist darts.
			'*
			'*  Drawn for 1:1 scale printout
			'***********************************************************************************************************************

			'//draw front facing
			giComponentFlag = 2
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)
			'//calculate skirt and cape skirt fin lengths
			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
			' BustAdj is not reset here, so it keeps whatever value it already held, 0 if no
			' procedure has set it.
			If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(BustAdj) '//bust adjustment for cups B-F
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			Call GetChest(FChest, BChest)
			Call GetHip(FHip, BHip)
			Call GetWaist(FWaist, BWaist)

			Depth = udtMeas.Cf / 3 * 2
			Dim FrontLength As Double
			' Depth starts at two thirds of Cf and is then lowered by FrontLength less 0.375: with
			' Cf 15 and Cb 16, Depth 10 gives FrontLength 10 + 1 - 8 = 3 and a final Depth of
			' 7.375.
			FrontLength = Depth + 1 - (udtMeas.Cb / 2)
			Depth = Depth - (FrontLength - 0.375)

			dpP0.X = -FChest
			dpP0.Y = Depth
			dpP1.X = -FHip
			dpP1.Y = FrontFinLength

			' The armhole depth lies Armdrop along the line from the chest corner at Depth to the
			' hip corner at hem level.
			Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
			' Waist fit 3 keeps the side seam vertical; otherwise the side waist sits at the front
			' hip less 0.75.
			If udtStyle.WaistFit = 3 Then
				FSideWaist.X = FArmDepth.X
			Else
				FSideWaist.X = -(FHip - 0.75)
			End If

			' FArmDepth is raised by ch2 only after FSideWaist.X was taken from it, so waist fit
			' 3's side waist keeps the unraised X, and X does not change anyway.
			FArmDepth.Y = FArmDepth.Y + ch2
			FSideWaist.Y = 0

			' JacketLiningBack passes this length to CalcBackArmDepth, so it must be set before
			' the back runs.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

			Call LiningNoDartNecklines(FrontFinLength, BackFinLength, HemAllowance)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + ch4
			Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UarmMid.X + ch4 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

			' With no dart, the lower armhole starts at its top, and the lower midpoint is placed
			' ch4 below it rather than beside FArmDepth.
			ArmscyeBottom.X = ArmscyeTop.X
			ArmscyeBottom.Y = ArmscyeTop.Y

			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - ch4

			Select Case udtStyle.HemShape
				Case 6
					dFacingWidth = 3
				Case Else
					If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
						dFacingWidth = (gdFShLth / 2) - ch4
					Else
						dFacingWidth = udtSetting.FacingWidth
					End If
			End Select

			Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
			AddLineBP(NeckPt, FacingTopPt)

			' The facing mid point takes its height from the bust point FUDartPoint.
			FacingMidPt.X = -dFacingWidth
			FacingMidPt.Y = FUDartPoint.Y
			AddLineBP(FacingTopPt, FacingMidPt)

			FacingBotPt.X = -dFacingWidth
			FacingBotPt.Y = FrontFinLength
			AddLineBP(FacingMidPt, FacingBotPt)

			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)

			AddLineBP(FacingTopPt, FacingMidPt)
			AddLineBP(FacingMidPt, FacingBotPt)
			AddLineBP(FacingTopPt, ShoulderPt)
			Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

			' Sweeps 1 and 3 draw the side seam from the armhole depth. Sweep 2 with waist fit 3
			' moves the waist onto the armhole depth instead. Other combinations draw no side line
			' here.
			Select Case udtStyle.HemlineSweep
				Case 1, 3
					AddLineBP(FArmDepth, FSideWaist)
				Case 2
					If udtStyle.WaistFit = 3 Then
						FSideWaist.X = FArmDepth.X
						FSideWaist.Y = FArmDepth.Y
					End If
			End Select

			If (udtStyle.NumFTorsoDarts > 0) Then
				' This calls the non-lining sheath dart helper, unlike JacketLiningFront.
				Call SheathFrontWaistDarts()
			End If

			Call DrawLiningFrontSkirt(FacingBotPt, FSideWaist, FHip)

			If (udtSetting.SeamAll > 0) Then AddSeams(129, colFacingFront, True)
			If (udtSetting.SeamAll > 0) Then AddSeams(177, colFacingSideFront, True)

			dpP0.X = -2
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Facing Front"
			DrawText(dpP0, 129)

			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Lining Front"
			DrawText(dpP0, 177)

			dpP0.X = -3
			dpP0.Y = 0
			Call SeparatePieces(177, dpP0)

			JacketLiningBack()
		Catch ex As Exception
			Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(currentMethodName, ex)
		End Try
	End Sub
	''' <summary>
	''' Front lining for a gathered jacket with a flared side seam. It draws the facing and its hem
	''' marks on layer 129, then swings the side seam out about the bust point to get a flared hem
	''' corner, and stores the final side seam length in gdFSideseamLength for
	''' JacketLiningGathersBack, which it calls at the end.
	''' </summary>
	Friend Sub JacketLiningGathersFront()
		Try
			'*****************************************************************************************************************************
			'*  JacketLiningGathersFront
			'*  This procedure will draw the front lining for a jacket. This style also includes a front facing.
			'*  It consists of 2 pieces, the front and front of side seam section.
			'*
			'*  Drawn for 1:1 scale printout
			'*****************************************************************************************************************************
			'//draw front facing
			giComponentFlag = 2
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)
			'//calculate skirt and cape skirt fin lengths
			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(BustAdj) '//bust adjustment for cups B-F
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			' Measured at FUDartPoint between the two side-dart leg ends, and used below to turn
			' the side waist back.
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

			'//for body cfdistance
			Depth = udtMeas.Cf / 3 * 2

			'//adjust depth of armhole for bust cups (B to F)
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
			Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj, HemAllowance)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + ch4
			Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UarmMid.X + ch4 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

			LArmMid.X = FArmDepth.X + ch4
			LArmMid.Y = FArmDepth.Y

			' The facing width has no hem-shape case here: it is always the setting, capped at
			' half the front shoulder less ch4.
			If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
				dFacingWidth = (gdFShLth / 2) - ch4
			Else
				dFacingWidth = udtSetting.FacingWidth
			End If

			Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
			AddLineBP(NeckPt, FacingTopPt)

			FacingMidPt.X = -dFacingWidth
			FacingMidPt.Y = FUDartPoint.Y
			AddLineBP(FacingTopPt, FacingMidPt)

			FacingBotPt.X = -dFacingWidth
			FacingBotPt.Y = FrontFinLength
			AddLineBP(FacingMidPt, FacingBotPt)

			' The facing hem runs level from the facing's bottom corner to the centre front at X =
			' 0.
			dpP0.X = 0
			dpP0.Y = FacingBotPt.Y
			Call DrawHemline(FacingBotPt, dpP0)

			' Hem allowance marks: a level line HemAllowance up from the hem, and a short upright
			' SeamAll outside the facing edge.
			If udtSetting.SeamAll > 0 Then
				dpP0.X = 0
				dpP0.Y = FrontFinLength - HemAllowance
				dpP1.X = FacingBotPt.X - udtSetting.SeamAll
				dpP1.Y = FacingBotPt.Y - HemAllowance
				Call DrawHemlineSeam(dpP0, dpP1)

				dpP0.X = FacingBotPt.X - udtSetting.SeamAll
				dpP0.Y = FrontFinLength
				dpP1.X = FacingBotPt.X - udtSetting.SeamAll
				dpP1.Y = FacingBotPt.Y - HemAllowance
				Call DrawHemlineSeam(dpP0, dpP1)
			End If

			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)
			' The shared shoulder piece and facing edge are drawn again on the lining layer so
			' that piece closes on its own.
			AddLineBP(FacingTopPt, ShoulderPt)

			FacingMidPt.X = -dFacingWidth
			FacingMidPt.Y = FUDartPoint.Y
			AddLineBP(FacingTopPt, FacingMidPt)

			FacingBotPt.X = -dFacingWidth
			FacingBotPt.Y = FrontFinLength
			AddLineBP(FacingMidPt, FacingBotPt)

			Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

			'*****************************************************************************************************************
			'//for front of lining, side seam
			'//armdepth will have a lower seam allowance because it is a factor of the front skirt sweep
			'*****************************************************************************************************************
			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = 0
			dpP1.Y = udtMeas.Cf
			' The flare angle is taken for 1.3 times the hem-flare setting over the Cf length: a
			' flare of 2 is worked as 2.6.
			dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare * 1.3)

			dpP1.X = FArmDepth.X
			dpP1.Y = 0

			' dpP1 sits straight below the armhole depth on the waist line, and LegLength is its
			' distance from the bust point.
			LegLength = LINELENGTH(dpP1, FUDartPoint)

			' Turning that waist point back by the side dart angle gives P0, and the
			' armhole-depth-to-P0 distance is held for the next steps.
			Call LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
			gdFSideseamLength = LINELENGTH(FArmDepth, P0)

			' The same waist point turned the other way by the flare angle gives the flared side
			' waist direction.
			Call LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
			' The hem corner lies along the flared line at the held length less FrontFinLength, so
			' a negative FrontFinLength makes the seam longer than the held length.
			Call Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem)

			AddLineBP(FArmDepth, FSideHem)
			' The final side seam length is measured before the seam-allowance step moves the end
			' points, and JacketLiningGathersBack reads it to cut the back seam to the same
			' length.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

			' The hem curve starts at the facing edge, CfExtension above FrontFinLength, and ends
			' at the flared side hem corner.
			dpP0.X = FacingBotPt.X
			dpP0.Y = FrontFinLength - udtSetting.CfExtension
			dpP1.X = FacingBotPt.X - ch4
			dpP1.Y = FrontFinLength - udtSetting.CfExtension
			Call DrawHemlineCurve(dpP0, dpP1, FSideHem)

			' Seam allowance: points SeamAll in from each seam end are turned by gdRAngle, and
			' FArmDepth and FSideHem are overwritten with the results. Later code, including the
			' label spot, uses the moved FArmDepth.
			If udtSetting.SeamAll > 0 Then
				Call Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P0)
				Call Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P1)
				Call LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
				Call LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, FSideHem)
				' P0 is placed HemAllowance beyond the moved hem corner, measured away from the
				' armhole depth, and the hem seam curve ends there.
				Call Locate(FSideHem, FArmDepth, -HemAllowance, P0)

				Call DrawHemlineSeam(FSideHem, P0)

				dpP0.X = FacingBotPt.X + udtSetting.SeamAll
				dpP0.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
				dpP1.X = FacingBotPt.X - ch4
				dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
				Call DrawHemlineSeamCurve(dpP0, dpP1, P0)

				dpP0.X = FacingBotPt.X + udtSetting.SeamAll
				dpP0.Y = FrontFinLength - udtSetting.CfExtension
				dpP1.X = FacingBotPt.X + udtSetting.SeamAll
				dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
				Call DrawHemlineSeam(dpP0, dpP1)

				' Seams for both layers are added only inside this block, so with no seam
				' allowance neither layer gets them.
				Call AddSeams(129, colFacingFront, True)
				Call AddSeams(177, colFacingSideFront, True)
			End If
			'**************************************************************************************************************
			dpP0.X = FacingMidPt.X
			' Both labels sit at the Depth height, not at the armhole depth as in the other
			' fronts.
			dpP0.Y = Depth
			gsPieceName = "Facing Front"
			DrawText(dpP0, 129)

			dpP0.X = FArmDepth.X + 4
			dpP0.Y = Depth
			gsPieceName = "Lining Front"
			DrawText(dpP0, 177)

			dpP0.X = -3
			dpP0.Y = 0
			Call SeparatePieces(177, dpP0)

			' The gathered back depends on gdFShLth and gdFSideseamLength set above, so it must
			' follow this front.
			JacketLiningGathersBack()
		Catch ex As Exception
			Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(currentMethodName, ex)
		End Try
	End Sub
	''' <summary>
	''' Back lining for the gathered jacket. The side seam is angled out and cut to the front side
	''' seam length held in gdFSideseamLength. It then draws the facing, armhole, flared hem and
	''' seam allowances, and separates the pieces. It has no Try of its own, so its errors reach the
	''' caller's Catch.
	''' </summary>
	Friend Sub JacketLiningGathersBack()
		giComponentFlag = 2

		'//draw front facing
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		'//calculate skirt and cape skirt fin lengths
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)

		'//for body cfdistance
		Depth = udtMeas.Cf / 3 * 2

		BArmDepth.X = -(gdBodyWidth - BChest)
		' Here the armhole depth is lowered by Armdrop from Depth, and this Y also drives
		' ArmscyeTop below.
		BArmDepth.Y = Depth - udtSetting.Armdrop

		BSideWaist.X = -(gdBodyWidth - (BHip - (3 / 4)))
		BSideWaist.Y = 0

		dAngle = INCHtoRAD(BArmDepth, BSideWaist, 4)
		LegLength = LINELENGTH(BArmDepth, BSideWaist)
		' The side waist is turned about the armhole depth by the angle for 4 at that distance,
		' then the armhole depth moves 1.5 along the new seam toward it.
		Call LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)
		Call Locate(BArmDepth, BSideWaist, 1.5, BArmDepth)

		' Cutting the back seam to the front's length keeps the two side seams the same length for
		' sewing.
		Call Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideHem)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = udtMeas.Cf
		dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UarmMid.X - ch4 + udtSetting.BChestWidth
		' The back armhole top takes a further 1 and another Armdrop off the halfway height, on
		' top of the Armdrop already in BArmDepth.Y.
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) - 1 + udtSetting.BChestLevel - udtSetting.Armdrop

		'if you rework the front, you will need to recheck what side the facing is and adjust this part
		gActiveCAD.SetLayer(-1, 178)
		gActiveCAD.SetColor(-1, colFacingSideBack)

		' Capped by the front shoulder length, the same way as the front facing.
		If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
			dFacingWidth = (gdFShLth / 2) - ch4
		Else
			dFacingWidth = udtSetting.FacingWidth
		End If

		Call Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
		AddLineBP(BNeckPt, FacingTopPt)

		FacingBotPt.X = -gdBodyWidth
		' The back facing bottom lies a facing width plus the back neck depth below Cb on the
		' centre back.
		FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth

		FacingMidPt.X = FacingBotPt.X + ch4
		FacingMidPt.Y = FacingBotPt.Y
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		' Ease marks follow the same rule as JacketLiningBack: back path longer than the front
		' shoulder gives two marks the excess apart.
		LegLength = LINELENGTH(BNeckPt, FacingTopPt) + LINELENGTH(FacingTopPt, ShoulderPt)
		If LegLength > gdFShLth Then
			Call Locate(FacingTopPt, ShoulderPt, LegLength - gdFShLth, dpP0)
			Call EaseCircleMarking(dpP0)
			Call EaseCircleMarking(FacingTopPt)
		End If
		AddLineBP(FacingTopPt, ShoulderPt)

		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
		Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

		' The side seam is drawn from the moved armhole depth to the length-matched hem corner.
		AddLineBP(BArmDepth, BSideHem)
		'*****************************************************************************************************
		'// Draw back hem allowance
		'*****************************************************************************************************
		dpP0.X = -gdBodyWidth
		' The back hem curve starts at the centre back, CbExtension above FrontFinLength, and runs
		' through a point ch4 toward the side.
		dpP0.Y = FrontFinLength - udtSetting.CbExtension
		dpP1.X = -gdBodyWidth + ch4
		dpP1.Y = FrontFinLength - udtSetting.CbExtension
		Call DrawHemlineCurve(dpP0, dpP1, BSideHem)

		' The back hemline length is the arc length plus gdBHemlineExt.
		gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + gdBHemlineExt

		If udtSetting.SeamAll > 0 Then
			Call Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P0)
			Call Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P1)
			' The seam-allowance turns use the opposite signs from the front, since the back seam
			' runs the other way; BArmDepth and BSideHem are overwritten.
			Call LinePt(BArmDepth, P0, udtSetting.SeamAll, gdRAngle, BArmDepth)
			Call LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, BSideHem)
			Call Locate(BSideHem, BArmDepth, -HemAllowance, P0)
			Call DrawHemlineSeam(BSideHem, P0)

			dpP0.X = -gdBodyWidth
			dpP0.Y = FrontFinLength - HemAllowance - udtSetting.CbExtension
			dpP1.X = -gdBodyWidth + ch4
			dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CbExtension
			Call DrawHemlineSeamCurve(dpP0, dpP1, P0)
		End If

		If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)
		If udtSetting.SeamAll > 0 Then Call AddSeams(178, colFacingSideBack, True)

		dpP0.X = -(gdBodyWidth - 0.5)
		dpP0.Y = FacingBotPt.Y + 2
		gsPieceName = "Facing Back"
		DrawText(dpP0, 178)

		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth
		gsPieceName = "Lining Back"
		DrawText(dpP0, 139)

		' The facing reuses the lining offset's X with Y fixed at 3.
		Call GetSeparatePiecesBackOffset(dpP0)
		Call SeparatePieces(139, dpP0)

		dpP0.Y = 3
		Call SeparatePieces(178, dpP0)
	End Sub
	''' <summary>
	''' Capelet facing and lining, front and back in one procedure. The hem sits at Depth, two
	''' thirds of Cf less 2, and the shoulder edge is an arc through the neck and a point near the
	''' arm. The facing and lining edges are found on that arc by LocatePtArc, the lining's 0.25
	''' further out.
	''' </summary>
	Friend Sub CapeletLining()
		Try
			'//************************************************************************************************
			'//* Caplet Facing
			'//*
			'//* Drawn for 1:1 scale printout
			'//************************************************************************************************
			'//draw front facing
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			Depth = (udtMeas.Cf / 3 * 2) - 2
			' A quarter of chest plus ease, plus ch2; FChest + FChest / 4 then sets the cape
			' width, so a quarter chest of 10 gives 12.5 before ch2 is counted.
			FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + ch2
			FrontFinLength = Depth

			FArmDepth.X = -(FChest + (FChest / 4))
			FArmDepth.Y = Depth
			HemAllowance = udtSetting.HemWidth
			' The same hem level is passed for both front and back fin lengths.
			Call LiningNoDartNecklines(FrontFinLength, FrontFinLength, HemAllowance)

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)
			'//Draw front flare facing
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			' Set again to the same values after the neckline call.
			FArmDepth.X = -(FChest + (FChest / 4))
			FArmDepth.Y = Depth

			dFacingWidth = udtSetting.FacingWidth
			dpP1.X = -((FChest + (FChest / 4)) - 0.25)
			dpP1.Y = Depth + 1

			' The facing's top corner is found on the arc from the neck through dpP1 to the arm
			' corner, dFacingWidth being the distance handed in.
			Call LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth, FacingTopPt)
			AddLineBP(NeckPt, FacingTopPt)

			' The facing edge runs straight down from that corner to the hem at X = -dFacingWidth.
			FacingBotPt.X = -dFacingWidth
			FacingBotPt.Y = FrontFinLength

			AddLineBP(FacingTopPt, FacingBotPt)

			FCenterHem.X = 0
			FCenterHem.Y = FrontFinLength
			Call DrawHemline(FCenterHem, FacingBotPt)

			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)

			AddLineBP(FacingTopPt, FacingBotPt)
			dpP1.X = -((FChest + (FChest / 4)) - 0.25)
			dpP1.Y = Depth + 1

			' The lining's shoulder arc passes through P0, found with 0.25 more than the facing
			' width, and ends at the arm corner.
			Call LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth + 0.25, P0)
			AddArcBP(FacingTopPt, P0, FArmDepth)

			Call DrawHemline(FArmDepth, FacingBotPt)

			' The front hem helper is called only when there is a seam allowance.
			If udtSetting.SeamAll > 0 Then Call DrawLiningStraightFrontHemline(FacingBotPt, FArmDepth)

			If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
			If udtSetting.SeamAll > 0 Then Call AddSeams(177, colFacingSideFront, True)

			dpP0.X = -2
			dpP0.Y = FArmDepth.Y + 2
			gsPieceName = "Facing Front"
			DrawText(dpP0, 129)

			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y + 2
			gsPieceName = "Lining Front"
			DrawText(dpP0, 177)

			dpP0.X = -3
			dpP0.Y = 0
			Call SeparatePieces(177, dpP0)
			'//****************************************************************************************************************
			'//Draw back facing
			gActiveCAD.SetLayer(-1, 178)
			gActiveCAD.SetColor(-1, colFacingSideBack)
			NeckPt.X = gdpBNeckPt.X
			NeckPt.Y = gdpBNeckPt.Y
			' The back arm corner sits 1.25 FChest less 0.5 in from the centre back, with its arc
			' guide 0.75 in.
			BArmDepth.X = -(gdBodyWidth - ((FChest + (FChest / 4)) - 0.5))
			BArmDepth.Y = Depth
			dpP1.X = -(gdBodyWidth - ((FChest + (FChest / 4)) - 0.75))
			dpP1.Y = Depth + 1
			Call LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth, FacingTopPt)
			AddLineBP(NeckPt, FacingTopPt)
			FacingBotPt.X = -gdBodyWidth
			' The back facing bottom uses BNeckDepth for every back neckline here, unlike
			' JacketLiningBack.
			FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
			FacingMidPt.X = FacingBotPt.X + ch4
			FacingMidPt.Y = FacingBotPt.Y
			AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

			gActiveCAD.SetLayer(-1, 139)
			gActiveCAD.SetColor(-1, colFacingBack)
			dpP1.X = -(gdBodyWidth - ((FChest + (FChest / 4)) - 0.75))
			dpP1.Y = Depth + 1
			Call LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth + 0.25, P0)
			AddArcBP(FacingTopPt, P0, BArmDepth)

			AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
			BCenterHem.X = -gdBodyWidth
			BCenterHem.Y = FrontFinLength

			' The back hem runs from the arm corner to the centre-back hem point at the front's
			' hem level.
			Call DrawHemline(BArmDepth, BCenterHem)

			If udtSetting.SeamAll > 0 Then Call DrawStraightBackHemline(BArmDepth)

			If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
			If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)

			dpP0.X = -(gdBodyWidth - 1)
			dpP0.Y = FacingBotPt.Y + 1
			gsPieceName = "Facing Back"
			DrawText(dpP0, 178)

			dpP0.X = -(gdBodyWidth - 2)
			dpP0.Y = FrontFinLength + 3
			gsPieceName = "Lining Back"
			DrawText(dpP0, 139)

			Call GetSeparatePiecesBackOffset(dpP0)
			Call SeparatePieces(139, dpP0)

			dpP0.Y = 3
			Call SeparatePieces(178, dpP0)
		Catch ex As Exception
			Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(currentMethodName, ex)
		End Try
	End Sub
	''' <summary>
	''' Box jacket front with no darts. The facing and lining both reach a hem at -FinLength. The
	''' hem line is chosen by extension, tummy adjustment, hem shape and closure, in that order of
	''' priority, and the procedure ends by calling BoxJacketLiningBack.
	''' </summary>
	Friend Sub BoxJacketLiningFront()
		Try
			'*****************************************************************************************************************************
			'*  BoxJacketLiningFront
			'*  This style includes a front and a back lining. These 2 pieces have no darts and are basically a box.
			'*
			'*  Drawn for 1:1 scale printout
			'*****************************************************************************************************************************
			'//has no darts, just the basic shape so that it clears the dress and cape skirt
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			Call GetExtensions(FExtension, BExtension)
			Call GetChest(FChest, BChest)
			Call GetHip(FHip, BHip)

			' The hem allowance is the hem width setting here, not the seam allowance.
			HemAllowance = udtSetting.HemWidth
			FrontFinLength = -udtSetting.FinLength  '//same length as lower body waist to finlength
			'*************************************************************************************************
			'*          Front Face
			'*************************************************************************************************
			Depth = udtMeas.Cf / 3 * 2
			Dim FrontLength As Double
			FrontLength = Depth + 1 - (udtMeas.Cb / 2)
			' Same depth working as JacketLiningNoDartsFront; the armhole depth then drops Armdrop
			' and rises ch2.
			Depth = Depth - (FrontLength - 0.375)
			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - udtSetting.Armdrop + ch2
			Call LiningNoDartNecklines(FrontFinLength, FrontFinLength, HemAllowance)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			' Only a positive ShoulderLength shortens the shoulder, and then it also raises it by
			' half that length: 1 gives a rise of 0.5.
			If udtSetting.ShoulderLength > 0 Then
				Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
				ShoulderPt.Y = ShoulderPt.Y + udtSetting.ShoulderLength / 2
			End If
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			' Capped at half the shoulder less ch4, using the length just measured.
			If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
				dFacingWidth = (gdFShLth / 2) - ch4
			Else
				dFacingWidth = udtSetting.FacingWidth
			End If
			Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
			AddLineBP(NeckPt, FacingTopPt)
			FacingMidPt.X = -dFacingWidth
			FacingMidPt.Y = FUDartPoint.Y
			AddLineBP(FacingTopPt, FacingMidPt)
			FacingBotPt.X = -dFacingWidth
			FacingBotPt.Y = FrontFinLength
			AddLineBP(FacingMidPt, FacingBotPt)
			'//if extension draw hemline as if extension, otherwise skip
			'//draw some type of curve
			If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
				' A centre-front extension or tummy adjustment takes priority: the hem becomes an
				' arc from the centre front, raised by CfExtension, through a point ch4 in, to the
				' facing corner.
				dpP0.X = 0
				dpP0.Y = FrontFinLength - udtSetting.CfExtension
				dpP1.X = -ch4
				dpP1.Y = FrontFinLength - udtSetting.CfExtension
				Call AddArcBP(dpP0, dpP1, FacingBotPt) '//this curve needs to change
			Else
				' Without those, hem shape 6 gets a straight hem from the centre front.
				If udtStyle.HemShape = 6 Then
					dpP0.X = 0
					dpP0.Y = FrontFinLength
					Call AddLineBP(dpP0, FacingBotPt)
				Else
					' Closure 11 draws two lines from the extension point on the waist line down
					' to a point DartPtHorz in and FrontHemDepth above the hem, then to the facing
					' corner.
					Select Case udtStyle.UClosure
						Case 11 '//if squaredart is undefined then you will need to correct the collar
							dpP0.X = FExtension '//cf extension
							dpP0.Y = 0
							dpP1.X = -udtSetting.DartPtHorz
							dpP1.Y = FrontFinLength - udtSetting.FrontHemDepth
							Call AddLineBP(dpP0, dpP1)
							Call AddLineBP(FacingBotPt, dpP1)
						Case Else
							dpP0.X = 0
							dpP0.Y = FrontFinLength
							Call DrawHemline(dpP0, FacingBotPt)
					End Select
				End If
			End If
			If udtSetting.SeamAll > 0 Then
				' The facing's hem marks are skipped by the text name "Round Front", while the
				' lining's marks below are skipped by the numeric hem shape 6.
				If udtStyleText.HemShape <> "Round Front" Then
					dpP0.X = FacingBotPt.X - udtSetting.SeamAll
					dpP0.Y = FrontFinLength - udtSetting.HemWidth
					dpP1.X = 0
					dpP1.Y = FrontFinLength - udtSetting.HemWidth
					Call DrawHemlineSeam(dpP0, dpP1) '//draw hemmaker

					dpP0.X = FacingBotPt.X - udtSetting.SeamAll
					dpP0.Y = FrontFinLength
					dpP1.X = FacingBotPt.X - udtSetting.SeamAll
					dpP1.Y = FrontFinLength - udtSetting.HemWidth
					Call DrawHemlineSeam(dpP0, dpP1) '//draw hemmaker
				End If
			End If
			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)
			AddLineBP(FacingTopPt, FacingMidPt)
			AddLineBP(FacingMidPt, FacingBotPt)
			AddLineBP(FacingTopPt, ShoulderPt)
			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UarmMid.X + ch4 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
			LArmMid.X = FArmDepth.X + ch4
			LArmMid.Y = FArmDepth.Y
			' ArmscyeTop is passed for both armhole tops, so the armhole has no dart gap.
			Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)
			' In this procedure the name holds the lining's side hem corner, straight below the
			' armhole depth at hem level.
			FSideWaist.X = FArmDepth.X
			FSideWaist.Y = FrontFinLength
			AddLineBP(FArmDepth, FSideWaist)
			If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
				dpP0.X = 0
				dpP0.Y = FrontFinLength - udtSetting.CfExtension
				dpP1.X = -ch4
				dpP1.Y = FrontFinLength - udtSetting.CfExtension
				Call AddArcBP(dpP0, dpP1, FSideWaist)
			Else
				' Hem shape 6 gives the lining a straight hem from 3 inside the centre front.
				If udtStyle.HemShape = 6 Then
					dpP0.X = -3
					dpP0.Y = FrontFinLength
					Call AddLineBP(dpP0, FSideWaist)
				Else
					Select Case udtStyle.UClosure
						Case 11
							dpP0.X = FExtension '//cf extension
							dpP0.Y = 0
							dpP1.X = -udtSetting.DartPtHorz
							dpP1.Y = FrontFinLength - udtSetting.FrontHemDepth
							Call AddLineBP(dpP0, dpP1)
							Call AddLineBP(FSideWaist, dpP1)
						Case Else
							' Other closures draw the lining hem from the facing edge to the side
							' corner.
							Call DrawHemline(FacingBotPt, FSideWaist)
					End Select
				End If
			End If
			If udtSetting.SeamAll > 0 Then
				' The three hem marks run SeamAll inside the facing edge and the side seam,
				' HemWidth above the hem.
				If udtStyle.HemShape <> 6 Then
					dpP0.X = FacingBotPt.X + udtSetting.SeamAll
					dpP0.Y = FrontFinLength - udtSetting.HemWidth
					dpP1.X = FSideWaist.X - udtSetting.SeamAll
					dpP1.Y = FrontFinLength - udtSetting.HemWidth
					Call DrawHemlineSeam(dpP0, dpP1) '//draw hemmaker

					dpP0.X = FSideWaist.X - udtSetting.SeamAll
					dpP0.Y = FrontFinLength
					dpP1.X = FSideWaist.X - udtSetting.SeamAll
					dpP1.Y = FrontFinLength - udtSetting.HemWidth
					Call DrawHemlineSeam(dpP0, dpP1) '//draw hemmaker

					dpP0.X = FacingBotPt.X + udtSetting.SeamAll
					dpP0.Y = FrontFinLength
					dpP1.X = FacingBotPt.X + udtSetting.SeamAll
					dpP1.Y = FrontFinLength - udtSetting.HemWidth
					Call DrawHemlineSeam(dpP0, dpP1) '//draw hemmaker
				End If
			End If
			dpP0.X = FacingMidPt.X + ch2
			dpP0.Y = Depth + 2
			gsPieceName = "Facing Front"
			DrawText(dpP0, 129)
			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Lining Front"
			DrawText(dpP0, 177)
			If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
			If udtSetting.SeamAll > 0 Then Call AddSeams(177, colFacingSideFront, True)

			dpP0.X = -3
			dpP0.Y = 0
			Call SeparatePieces(177, dpP0)
			BoxJacketLiningBack()
		Catch ex As Exception
			Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(currentMethodName, ex)
		End Try
	End Sub
	''' <summary>
	''' Box jacket back: a square back lining and an arced facing. It uses gdFShLth from
	''' BoxJacketLiningFront to cap the facing, so it must run after that front.
	''' </summary>
	Friend Sub BoxJacketLiningBack()
		'*************************************************************************************************
		'*          Back Face
		'*************************************************************************************************
		BackFinLength = -udtSetting.FinLength '//same length as lower body waist to finlength
		' Only chest and hip are fetched; no back dart or waist data is needed for a box.
		Call GetChest(FChest, BChest)
		Call GetHip(FHip, BHip)

		Depth = udtMeas.Cf / 3 * 2
		Dim FrontLength As Double
		FrontLength = Depth + 1 - (udtMeas.Cb / 2)
		Depth = Depth - (FrontLength - 0.375)
		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		BArmDepth.X = -(gdBodyWidth - BChest)
		' Same depth working and arm drop as the box front, so front and back side seams start at
		' the same height.
		BArmDepth.Y = Depth - udtSetting.Armdrop + ch2
		ArmscyeTop.X = UarmMid.X - ch4 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

		gActiveCAD.SetLayer(-1, 178)
		gActiveCAD.SetColor(-1, colFacingSideBack)
		If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
			dFacingWidth = (gdFShLth / 2) - ch4
		Else
			dFacingWidth = udtSetting.FacingWidth
		End If
		Call Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
		AddLineBP(BNeckPt, FacingTopPt)
		FacingBotPt.X = -gdBodyWidth
		FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
		FacingMidPt.X = FacingBotPt.X + ch4
		FacingMidPt.Y = FacingBotPt.Y
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		AddLineBP(FacingTopPt, ShoulderPt)
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
		Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

		' The side seam drops straight from the armhole depth to the hem.
		dpP1.X = BArmDepth.X
		dpP1.Y = BackFinLength
		AddLineBP(BArmDepth, dpP1)

		dpP0.X = -gdBodyWidth
		dpP0.Y = BackFinLength
		dpP1.X = BArmDepth.X
		dpP1.Y = BackFinLength
		' The back hem runs level from the centre back to the side seam.
		Call DrawHemline(dpP0, dpP1)

		' The kick pleat is drawn at the hem level when the style asks for one.
		If udtStyle.BKickPleat Then DrawBackKickPleat(BackFinLength)

		If udtSetting.SeamAll > 0 Then
			dpP0.X = -gdBodyWidth
			dpP0.Y = BackFinLength - udtSetting.HemWidth
			dpP1.X = BArmDepth.X + udtSetting.SeamAll
			dpP1.Y = BackFinLength - udtSetting.HemWidth
			Call DrawHemlineSeam(dpP0, dpP1) '//draw hemmaker

			dpP0.X = BArmDepth.X + udtSetting.SeamAll
			dpP0.Y = BackFinLength
			dpP1.X = BArmDepth.X + udtSetting.SeamAll
			dpP1.Y = BackFinLength - udtSetting.HemWidth
			Call DrawHemlineSeam(dpP0, dpP1)

			Call AddSeams(139, colFacingBack, True)
			Call AddSeams(178, colFacingSideBack, True)
		End If

		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2
		gsPieceName = "Back"
		DrawText(dpP0, 139)

		' The lining is offset by the back hip in X; the facing keeps that X with Y set to 3.
		dpP0.X = -BHip
		dpP0.Y = 0
		Call SeparatePieces(139, dpP0)

		dpP0.Y = 3
		Call SeparatePieces(178, dpP0)
	End Sub
	''' <summary>
	''' Cape facing and flared lining, front and back. The shoulder edge is an arc found with
	''' LocatePtArc as in CapeletLining, but the hem is at -FinLength, and each side seam flares 3
	''' out at the hem.
	''' </summary>
	Friend Sub CapeLining()
		Try
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			FrontFinLength = -udtSetting.FinLength
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			' The same width and depth working as CapeletLining, but the hem is the fin length,
			' not Depth.
			Depth = (udtMeas.Cf / 3 * 2) - 2
			FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + ch2

			FArmDepth.X = -(FChest + (FChest / 4))
			FArmDepth.Y = Depth
			HemAllowance = udtSetting.HemWidth

			Call LiningNoDartNecklines(FrontFinLength, FrontFinLength, HemAllowance)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)
			'//Draw front flare facing
			dFacingWidth = udtSetting.FacingWidth
			dpP1.X = -((FChest + (FChest / 4)) - 0.25)
			dpP1.Y = Depth + 1

			Call LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth, FacingTopPt)
			AddLineBP(NeckPt, FacingTopPt)

			FacingMidPt.X = -dFacingWidth
			' The facing edge breaks at the bust-point height before dropping to the hem.
			FacingMidPt.Y = FUDartPoint.Y
			AddLineBP(FacingTopPt, FacingMidPt)

			FacingBotPt.X = -dFacingWidth
			FacingBotPt.Y = FrontFinLength

			AddLineBP(FacingMidPt, FacingBotPt)

			FCenterHem.X = 0
			FCenterHem.Y = FrontFinLength
			Call DrawHemline(FCenterHem, FacingBotPt)
			'//*********************************************************************************************
			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)

			AddLineBP(FacingTopPt, FacingMidPt)
			AddLineBP(FacingMidPt, FacingBotPt)
			dpP1.X = -((FChest + (FChest / 4)) - 0.25)
			dpP1.Y = Depth + 1

			' As in CapeletLining, the lining's shoulder arc passes 0.25 outside the facing width.
			Call LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth + 0.25, P0)
			AddArcBP(FacingTopPt, P0, FArmDepth)
			dpP1.X = -(FChest + (FChest / 4) + 3)
			dpP1.Y = FrontFinLength
			' dpP1 sits 3 beyond the arm corner at hem level, and the side hem corner is ch2 along
			' from it toward the arm corner.
			Call Locate(dpP1, FArmDepth, ch2, FSideHem)
			AddLineBP(FArmDepth, FSideHem)

			dpP0.X = -(FChest + (FChest / 4) - 4)
			dpP0.Y = 4.5
			dpP1.X = -(FChest + (FChest / 4) - 4)
			dpP1.Y = -3
			' The markings run upright 4 inside the arm corner, from Y 4.5 down to Y -3.
			Call DrawMarkings(dpP0, dpP1)

			dpP1.X = FacingBotPt.X - ch4
			dpP1.Y = FrontFinLength
			' The hem curves from the flared side corner through a point ch4 outside the facing
			' edge to the facing corner.
			Call DrawHemlineCurve(FSideHem, dpP1, FacingBotPt)

			If udtSetting.SeamAll > 0 Then Call DrawLiningFlaredFrontHemline(FacingBotPt, FArmDepth, FSideHem, FrontFinLength, HemAllowance)

			If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
			If udtSetting.SeamAll > 0 Then Call AddSeams(177, colFacingSideFront, True)

			dpP0.X = -2
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Facing Front"
			DrawText(dpP0, 129)

			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Lining Front"
			DrawText(dpP0, 177)

			dpP0.X = -3
			dpP0.Y = 0
			Call SeparatePieces(177, dpP0)
			'//*********************************************************************************************
			gActiveCAD.SetLayer(-1, 178)
			gActiveCAD.SetColor(-1, colFacingSideBack)
			NeckPt.X = gdpBNeckPt.X
			NeckPt.Y = gdpBNeckPt.Y
			BArmDepth.X = -(gdBodyWidth - ((FChest + (FChest / 4)) - 0.5))
			BArmDepth.Y = Depth
			dpP1.X = -(gdBodyWidth - ((FChest + (FChest / 4)) - 0.75))
			dpP1.Y = Depth + 1
			Call LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth, FacingTopPt)
			AddLineBP(NeckPt, FacingTopPt)
			FacingBotPt.X = -gdBodyWidth
			FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
			FacingMidPt.X = FacingBotPt.X + ch4
			FacingMidPt.Y = FacingBotPt.Y
			AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

			gActiveCAD.SetLayer(-1, 139)
			gActiveCAD.SetColor(-1, colFacingBack)
			dpP1.X = -(gdBodyWidth - ((FChest + (FChest / 4)) - 0.75))
			dpP1.Y = Depth + 1
			Call LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth + 0.25, P0)
			AddArcBP(FacingTopPt, P0, BArmDepth)
			AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
			dpP1.X = -(gdBodyWidth - ((FChest + (FChest / 4)) + 3))
			dpP1.Y = FrontFinLength
			' Mirrored for the back: the hem guide sits 3 beyond the back arm corner, and the hem
			' corner ch2 from it toward the arm.
			Call Locate(dpP1, BArmDepth, ch2, BSideHem)
			AddLineBP(BArmDepth, BSideHem)

			BCenterHem.X = -gdBodyWidth
			BCenterHem.Y = FrontFinLength
			dpP1.X = -(gdBodyWidth - 3)
			dpP1.Y = FrontFinLength

			Call DrawHemlineCurve(BSideHem, dpP1, BCenterHem)

			' The pleat uses the front hem level, which is also this cape's back hem.
			If udtStyle.BKickPleat Then DrawBackKickPleat(FrontFinLength)

			If udtSetting.SeamAll > 0 Then
				Call DrawFlaredBackHemline(BArmDepth, BSideHem, BCenterHem)
				Call AddSeams(139, colFacingBack, True)
				Call AddSeams(178, colFacingSideBack, True)
			End If

			dpP0.X = -(gdBodyWidth - 1)
			dpP0.Y = FacingBotPt.Y + 1
			gsPieceName = "Facing Back"
			DrawText(dpP0, 178)

			dpP0.X = -(gdBodyWidth - 2)
			dpP0.Y = Depth
			gsPieceName = "Lining Back"
			DrawText(dpP0, 139)
			Call GetSeparatePiecesBackOffset(dpP0)
			Call SeparatePieces(139, dpP0)

			' The facing's offset moves 3 further left than the lining's, with Y 4.
			dpP0.X = dpP0.X - 3
			dpP0.Y = 4
			Call SeparatePieces(178, dpP0)
		Catch ex As Exception
			Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(currentMethodName, ex)
		End Try
	End Sub
	''' <summary>
	''' Panel jacket front with a straight dartless bodice. Its armhole ends at a fixed point, kept
	''' in sC, that is handed to PanelJacketLiningBack and on to the underarm panel, so all three
	''' pieces meet at the same armhole points. It also sets gdFArmTop and gdFHemline for the panel
	''' to finish.
	''' </summary>
	Friend Sub PanelJacketLiningFront()
		Try
			'******************************************************************************************
			'* This style does not have a fcenter seam
			'*
			'* This style uses a recatangular bodice section (no darts) extending 3 inches below the
			'* waist. To give shape the underarm seam, a panel is made with set armsyce.
			'* Also, it has no waist darts.
			'* If dart length is 0 then no founds set on this component.
			'* Needs to draw hemline slightly lower than finlength because there are no waist darts
			'******************************************************************************************
			'//*********************************************************************************************
			'//*******************************96 QUICK GUIDE PAGE 61 **************************************
			'//*********************************************************************************************
			giComponentFlag = 2
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			' The side depth comes from Cf less a third of Cb less 7/4: Cf 15 and Cb 16.5 give 15
			' - 5.5 - 1.75 = 7.75.
			Depth = udtMeas.Cf - (udtMeas.Cb / 3) - (7 / 4) ' side finlength measurement
			' The larger of hip or chest plus ease sets the width, so the box clears both: hip 40
			' + 4 against chest 36 + 4 gives 44 / 4 = 11.
			If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
				FChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
			Else
				FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
			End If

			FArmDepth.X = -FChest
			' BustAdj is not set in this procedure, so the armhole moves by whatever value an
			' earlier procedure left, 0 if none has run.
			FArmDepth.Y = Depth - udtSetting.Armdrop + (BustAdj * 2) 'adjust armhole down for B cup and above
			FrontFinLength = -udtSetting.FinLength '//same length as lower body waist to finlength
			HemAllowance = udtSetting.HemWidth '//add hem to seams and various other allowances
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

			Call LiningNoDartNecklines(FrontFinLength, FrontFinLength, HemAllowance)

			' Unlike the other fronts, the global shoulder point itself is shortened and raised,
			' so any later reader of gdpFShldPt sees the moved point.
			If udtSetting.ShoulderLength > 0 Then
				Call Locate(gdpFShldPt, gdpFNeckPt, -udtSetting.ShoulderLength, gdpFShldPt) 'shorten shoulder to set sleeve
				gdpFShldPt.Y = gdpFShldPt.Y + udtSetting.ShoulderLength / 2
			End If
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - (3 / 4)

			ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel 'for chest width and chest level

			LArmMid.X = FArmDepth.X + 0.25
			LArmMid.Y = FArmDepth.Y

			' gdFShLth is not measured again here; the cap uses the value held when this runs.
			If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
				dFacingWidth = (gdFShLth / 2) - ch4
			Else
				dFacingWidth = udtSetting.FacingWidth
			End If

			Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
			AddLineBP(NeckPt, FacingTopPt)

			FacingMidPt.X = -dFacingWidth
			FacingMidPt.Y = FUDartPoint.Y
			AddLineBP(FacingTopPt, FacingMidPt)

			FacingBotPt.X = -dFacingWidth
			FacingBotPt.Y = FrontFinLength
			AddLineBP(FacingMidPt, FacingBotPt)

			dpP0.X = 0
			dpP0.Y = FrontFinLength
			Call DrawHemline(dpP0, FacingBotPt)

			If udtSetting.SeamAll > 0 Then
				dpP0.X = 0
				dpP0.Y = FrontFinLength - HemAllowance
				dpP1.X = FacingBotPt.X - udtSetting.SeamAll
				dpP1.Y = FrontFinLength - HemAllowance
				Call DrawHemlineSeam(dpP0, dpP1)

				dpP0.X = FacingBotPt.X - udtSetting.SeamAll
				dpP0.Y = FrontFinLength
				dpP1.X = FacingBotPt.X - udtSetting.SeamAll
				dpP1.Y = FrontFinLength - HemAllowance
				Call DrawHemlineSeam(dpP0, dpP1)
			End If

			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)

			AddLineBP(FacingTopPt, FacingMidPt)
			AddLineBP(FacingMidPt, FacingBotPt)

			AddLineBP(FacingTopPt, ShoulderPt)
			AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
			' The upper armhole length is stored for the underarm panel, which adds the lower part
			' to get the full front armhole.
			gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

			Dim sC As Point2d
			' sC keeps its own copy of the armhole end, which is passed to the back and the panel
			' as the front armhole point.
			sC.X = ArmscyeTop.X
			sC.Y = ArmscyeTop.Y
			Call FilledRectangleMarking(ArmscyeTop)
			'//*********************************************************************************************
			' //Draw underarm curve
			'//*********************************************************************************************
			dpP1.X = sC.X + 0.05
			' The underarm curve runs from ArmscyeTop through a point 0.05 across and 0.25 down to
			' a point 0.25 beyond it on the Y = 0 line.
			dpP1.Y = sC.Y - 0.25
			dpP2.X = sC.X + 0.25
			dpP2.Y = 0
			AddArcBP(dpP2, dpP1, ArmscyeTop)

			'//**************************************************************************************
			'//Draw side curve down to finlength
			'//**************************************************************************************
			dpP0.X = ArmscyeTop.X + 0.25
			' The side curve runs from 0.25 beyond the armhole end on Y = 0 to 0.5 inside it at
			' the hem, bending through a point 0.25 above the hem.
			dpP0.Y = 0
			dpP1.X = ArmscyeTop.X - 0.51
			dpP1.Y = FrontFinLength + 0.25
			dpP2.X = ArmscyeTop.X - 0.5
			dpP2.Y = FrontFinLength
			AddArcBP(dpP0, dpP1, dpP2)

			' Hem shape 6 draws a plain line from 3 inside the centre front; other shapes draw a
			' hemline from the facing corner. Both end ch2 inside the armhole point.
			If udtStyle.HemShape = 6 Then
				dpP0.X = -3
				dpP0.Y = FrontFinLength
				dpP1.X = sC.X - ch2
				dpP1.Y = FrontFinLength
				AddLineBP(dpP0, dpP1)
			Else
				'//****************************************************************************************************************
				'//Draw hem allowance
				'//****************************************************************************************************************
				dpP0.X = FacingBotPt.X
				dpP0.Y = FacingBotPt.Y
				dpP1.X = sC.X - ch2
				dpP1.Y = FrontFinLength
				Call DrawHemline(FacingBotPt, dpP1)
			End If
			' The hem length is taken between dpP0 and dpP1, which are set in both branches, and
			' the underarm panel later adds half its own hem.
			gdFHemline = LINELENGTH(dpP0, dpP1)

			If udtSetting.SeamAll > 0 Then
				If udtStyle.HemShape <> 6 Then
					dpP0.X = ArmscyeTop.X - ch2 - udtSetting.SeamAll
					dpP0.Y = FrontFinLength
					dpP1.X = ArmscyeTop.X - ch2 - udtSetting.SeamAll
					dpP1.Y = FrontFinLength - udtSetting.HemWidth
					Call DrawHemlineSeam(dpP0, dpP1)

					dpP0.X = FacingBotPt.X + udtSetting.SeamAll
					dpP0.Y = FrontFinLength - udtSetting.HemWidth
					dpP1.X = ArmscyeTop.X - ch2 - udtSetting.SeamAll
					dpP1.Y = FrontFinLength - udtSetting.HemWidth
					Call DrawHemlineSeam(dpP0, dpP1)

					dpP0.X = FacingBotPt.X + udtSetting.SeamAll
					dpP0.Y = FrontFinLength
					dpP1.X = dpP0.X
					dpP1.Y = FrontFinLength - udtSetting.HemWidth
					Call DrawHemlineSeam(dpP0, dpP1)
				End If
				Call AddSeams(129, colFacingFront, True)
			End If
			If udtSetting.SeamAll > 0 Then Call AddSeams(177, colFacingSideFront, True)

			dpP0.X = -2
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Facing Front"
			DrawText(dpP0, 129)

			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Lining Front"
			DrawText(dpP0, 177)

			dpP0.X = -3
			dpP0.Y = 0
			Call SeparatePieces(177, dpP0)

			' sC is the front armhole point the back and the panel must match.
			PanelJacketLiningBack(sC)
		Catch ex As Exception
			Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(currentMethodName, ex)
		End Try
	End Sub
	''' <summary>
	''' Panel jacket back: a straight back lining whose armhole ends at a point kept in BArmPoint.
	''' It passes that point with the front's FArmPoint to the underarm panel. It uses
	''' FrontFinLength and gdFShLth from the front pass, and sets gdBArmTop and gdBHemline.
	''' </summary>
	Friend Sub PanelJacketLiningBack(ByVal FArmPoint As Point2d)
		giComponentFlag = 2
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		Dim BArmPoint As Point2d
		Dim FrontLength As Double
		Depth = udtMeas.Cf / 3 * 2
		FrontLength = Depth + 1 - (udtMeas.Cb / 2)

		' The same larger-of-hip-or-chest rule as the front, so both halves have the same width.
		If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
			BChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
		Else
			BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		End If
		BArmDepth.X = -(gdBodyWidth - BChest)
		' With Cf 15, Cb 16 and an Armdrop of 1: Depth 10, FrontLength 3, and a back armhole depth
		' at Y 6.
		BArmDepth.Y = Depth - FrontLength - udtSetting.Armdrop
		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
		UarmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop - FrontLength

		ArmscyeTop.X = UarmMid.X - 0.01
		' The back armhole top sits 0.4 of the shoulder-to-Depth drop below the shoulder: a
		' shoulder at Y 17 and Depth 10 give 17 - 2.8 = 14.2, then the chest level, arm drop and
		' FrontLength shift it.
		ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - Depth) * 0.4) + udtSetting.BChestLevel - udtSetting.Armdrop - FrontLength

		' BArmPoint is a copy of the armhole top handed on to the underarm panel.
		BArmPoint.X = ArmscyeTop.X
		BArmPoint.Y = ArmscyeTop.Y

		Call CalcBackShoulderDarts()
		gActiveCAD.SetLayer(-1, 178)
		gActiveCAD.SetColor(-1, colFacingSideBack)
		If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
			dFacingWidth = (gdFShLth / 2) - ch4
		Else
			dFacingWidth = udtSetting.FacingWidth
		End If
		Call Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
		AddLineBP(BNeckPt, FacingTopPt)
		FacingBotPt.X = -gdBodyWidth
		FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
		FacingMidPt.X = FacingBotPt.X + ch4
		FacingMidPt.Y = FacingBotPt.Y
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		' The same ease-mark rule as JacketLiningBack applies to the back shoulder.
		LegLength = LINELENGTH(BNeckPt, FacingTopPt) + LINELENGTH(FacingTopPt, ShoulderPt)
		If LegLength > gdFShLth Then
			Call Locate(FacingTopPt, ShoulderPt, LegLength - gdFShLth, dpP0)
			Call EaseCircleMarking(dpP0)
			Call EaseCircleMarking(FacingTopPt)
		End If
		AddLineBP(FacingTopPt, ShoulderPt)
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
		' The upper back armhole length is stored for the panel, which adds the lower part.
		gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

		Call FilledCircleMarking(BArmPoint)
		'//**************************************************************************************
		' //Draw underarm curve
		'//*********************************************************************************************
		dpP1.X = BArmPoint.X - 1.25
		' The underarm curve runs from the armhole point to 1.25 toward the centre back on Y = 0,
		' through a point 0.25 above.
		dpP1.Y = 0.25
		dpP2.X = BArmPoint.X - 1.25
		dpP2.Y = 0
		Call AddArcBP(BArmPoint, dpP1, dpP2)

		'//**************************************************************************************
		'//Draw side curve down to finlength
		'//************************************************************************************
		dpP0.X = BArmPoint.X - 1.25
		' The side curve is drawn from the hem up to that same point, so the two curves meet on Y
		' = 0.
		dpP0.Y = 0
		dpP1.X = BArmPoint.X
		dpP1.Y = FrontFinLength + 0.25
		dpP2.X = BArmPoint.X
		dpP2.Y = FrontFinLength
		Call AddArcBP(dpP2, dpP1, dpP0)

		dpP0.X = -gdBodyWidth
		dpP0.Y = FrontFinLength
		dpP1.X = BArmPoint.X
		dpP1.Y = FrontFinLength
		Call DrawHemline(dpP0, dpP1)
		' The back hem length is the straight hem from the centre back to the armhole point's X;
		' the panel adds half its own hem to it.
		gdBHemline = LINELENGTH(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then
			dpP0.X = BArmPoint.X + udtSetting.SeamAll
			dpP0.Y = FrontFinLength
			dpP1.X = BArmPoint.X + udtSetting.SeamAll
			dpP1.Y = FrontFinLength - udtSetting.HemWidth
			Call DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = -gdBodyWidth
			dpP0.Y = FrontFinLength - udtSetting.HemWidth
			dpP1.X = BArmPoint.X + udtSetting.SeamAll
			dpP1.Y = FrontFinLength - udtSetting.HemWidth
			Call DrawHemlineSeam(dpP0, dpP1)

			Call AddSeams(139, colFacingBack, True)
		End If

		If udtSetting.SeamAll > 0 Then Call AddSeams(178, colFacingSideBack, True)

		If udtStyle.BKickPleat Then DrawBackKickPleat(FrontFinLength)

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = Depth
		gsPieceName = "Back"
		DrawText(dpP0, 139)

		dpP0.X = BArmPoint.X - udtSetting.ChestEase
		dpP0.Y = 0
		' The offset is the armhole point's X less the chest ease.
		Call SeparatePieces(139, dpP0)
		'*******************************************************************************************
		' call piece to draw side panel with set armpts to ensure both match
		'*******************************************************************************************
		PanelJacketLiningUnderArmPanel(FArmPoint, BArmPoint)
	End Sub
	''' <summary>
	''' Underarm side panel for the panel jacket, joining the front and back armhole points it is
	''' given. It shifts the back points so the back armhole depth lines up with FArmDepth, draws
	''' both lower armhole curves and side curves, and finishes the front and back armhole and hem
	''' totals.
	''' </summary>
	Friend Sub PanelJacketLiningUnderArmPanel(ByVal FArmPoint As Point2d, ByVal BArmPoint As Point2d)
		giComponentFlag = 2
		' The hem level is set again from FinLength, matching the front and back panels.
		FrontFinLength = -udtSetting.FinLength '//same length as lower body waist to finlength
		If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
			FChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
		Else
			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		End If
		gActiveCAD.SetLayer(-1, 103)
		gActiveCAD.SetColor(-1, colUSSFront)
		'//**********************************************************************************************
		' //Draw underarm curve
		'//*********************************************************************************************
		dpP1.X = FArmPoint.X - 0.05
		dpP1.Y = FArmPoint.Y - 0.25
		Call AddArcBP(FArmPoint, dpP1, FArmDepth) 'curve the same as the top
		gdFArmBot = LENGTHOFARC(FArmPoint, dpP1, FArmDepth)
		' The full front armhole length is the upper part stored by the front plus this lower
		' curve.
		gdFArmLength = gdFArmTop + gdFArmBot   '//armscye length
		'**************************************************************************************
		' //Draw the side curve
		'**************************************************************************************
		Call FilledRectangleMarking(FArmPoint)
		' The front side of the panel drops 0.25 to the Y = 0 line and then curves to 0.5 outside
		' the armhole point at the hem, mirroring the front lining's side curve.
		dpP1.X = FArmPoint.X - 0.25
		dpP1.Y = 0
		Call AddLineBP(FArmPoint, dpP1)

		dpP0.X = FArmPoint.X - 0.25
		dpP0.Y = 0
		dpP1.X = FArmPoint.X + 0.51
		dpP1.Y = FrontFinLength + 0.25
		dpP2.X = FArmPoint.X + 0.5
		dpP2.Y = FrontFinLength
		Call AddArcBP(dpP2, dpP1, dpP0)
		'**********************************************************************************************
		'//Draw the side curve on the back panel that attaches to the other panel of the lining
		'//This curve is in actuall drawn from the front panel to the back panel, but to make it easier
		'//use the same back curve.
		' //Draw underarm curve - same as the top
		'//*********************************************************************************************
		'//**************************************************************************************
		'//Draw side curve down to finlength
		'//********************************************************************************************
		Dim armDif As Double
		' The back points move sideways by the gap between the front and back armhole depths, so
		' the back lower armhole meets FArmDepth: a front at -11 and a back at -19 move the back
		' points 8 toward the front.
		armDif = (FArmDepth.X - BArmDepth.X)
		BArmDepth.X = BArmDepth.X + armDif
		BArmPoint.X = BArmPoint.X + armDif

		dpP1.X = FArmDepth.X - 0.25
		dpP1.Y = FArmDepth.Y
		Call AddArcBP(BArmPoint, dpP1, FArmDepth)

		gdBArmBot = LENGTHOFARC(BArmPoint, dpP1, FArmDepth)
		' The full back armhole length is the upper part stored by the back plus this lower curve.
		gdBArmLength = gdBArmTop + gdBArmBot

		Call FilledCircleMarking(BArmPoint)
		dpP1.X = BArmPoint.X - 0.76
		dpP1.Y = 0.25
		' The back side of the panel reaches Y = 0 at 3/4 in from the moved back point, then runs
		' straight to 1 in at the hem.
		BArmDepth.X = BArmPoint.X - (3 / 4)
		BArmDepth.Y = 0
		Call AddArcBP(BArmPoint, dpP1, BArmDepth)
		Call FilledCircleMarking(BArmPoint)
		'//**************************************************************************************
		'//Draw side curve down to finlength
		'//***************************************************************************************
		dpP0.X = BArmPoint.X - (3 / 4)
		dpP0.Y = 0
		dpP1.X = BArmPoint.X - 1
		dpP1.Y = FrontFinLength
		Call AddLineBP(dpP0, dpP1)
		'**************************************************************************************************************************
		' //Draw back hem allowance
		'//* *************************************************************************************************************************
		dpP0.X = FArmPoint.X + 0.5
		' The panel hem runs between the two side seams' hem ends.
		dpP0.Y = FrontFinLength
		dpP1.X = BArmPoint.X - 1
		dpP1.Y = FrontFinLength

		Call DrawHemline(dpP0, dpP1)
		' Half of the panel hem goes to each of the front and back totals below.
		LegLength = LINELENGTH(dpP0, dpP1)

		' A notch 1/4 below FArmDepth marks where the two lower armhole curves meet.
		dpP1.X = FArmDepth.X
		dpP1.Y = FArmDepth.Y - (1 / 4)
		Call DrawNotch(FArmDepth, dpP1)

		dpP0.X = FArmDepth.X
		dpP0.Y = FArmDepth.Y - 1
		dpP1.X = FArmDepth.X
		dpP1.Y = FrontFinLength + 2
		Call DrawGrainline(dpP0, dpP1) '//bottom styleline

		' Hem marks run SeamAll outside each side seam's hem end and HemWidth above the hem.
		If udtSetting.SeamAll > 0 Then
			dpP0.X = FArmPoint.X + 0.5 + udtSetting.SeamAll
			dpP0.Y = FrontFinLength
			dpP1.X = FArmPoint.X + 0.5 + udtSetting.SeamAll
			dpP1.Y = FrontFinLength - udtSetting.HemWidth
			Call DrawHemlineSeam(dpP0, dpP1) '//draw hemmaker

			dpP0.X = BArmPoint.X - 1 - udtSetting.SeamAll
			dpP0.Y = FrontFinLength
			dpP1.X = BArmPoint.X - 1 - udtSetting.SeamAll
			dpP1.Y = FrontFinLength - udtSetting.HemWidth
			Call DrawHemlineSeam(dpP0, dpP1) '//draw hemmaker

			dpP0.X = FArmPoint.X + 0.5 + udtSetting.SeamAll
			dpP0.Y = FrontFinLength - udtSetting.HemWidth
			dpP1.X = BArmPoint.X - 1 - udtSetting.SeamAll
			dpP1.Y = FrontFinLength - udtSetting.HemWidth
			Call DrawHemlineSeam(dpP0, dpP1) '//draw hemmaker
			Call AddSeams(103, colUSSFront, True)
		End If

		' A panel hem of 4 adds 2 to both the front and back hemline totals.
		gdFHemline = gdFHemline + (LegLength / 2)
		gdBHemline = gdBHemline + (LegLength / 2)
		dpP0.X = BArmPoint.X + 1
		dpP0.Y = FArmDepth.Y - 2
		gsPieceName = "Side Panel"
		DrawText(dpP0, 103)

		' The offset grows with the chest ease: an ease of 4 gives -10.
		dpP0.X = -(8 + (udtSetting.ChestEase / 2))
		dpP0.Y = 0
		Call SeparatePieces(103, dpP0)
	End Sub
	''' <summary>
	''' Front lining with a side-dart style line. It finds where an upright style line through
	''' MidFStyleline crosses the two side-dart legs, stores those crossings and their offsets in
	''' module fields, and draws the dart ending on that line. It then calls LiningPanelStyleBack,
	''' which calls LiningUnderarmPanel to draw the side panel from those stored values.
	''' </summary>
	Friend Sub LiningPanelStyleFront()
		Try
			'********************************************************************************************
			'* This style uses a fitted bodice with ONE side dart and ONE waist dart.
			'* It also has a seam at center front on top section. With this type you can eliminate the fsdart.
			'* Cut 2 sides of upper bodice. Join with zipper to make one piece.
			'* Divide dart into 2 to cut panel.
			'********************************************************************************************
			giComponentFlag = 2
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)

			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(BustAdj) '//bust adjustment for cups B-F
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			Call GetChest(FChest, BChest)
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)

			Depth = udtMeas.Cf / 3 * 2
			' Same working as the shoulder-princess front: half of hip less 3/4 less waist.
			FWDart = ((FHip - (3 / 4) - FWaist) / 2) '//full waist darts
			' FSideHip is used only at the end of LiningUnderarmPanel, to place that piece.
			FSideHip.X = -FHip
			FSideHip.Y = FrontFinLength
			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			'//adjust depth of armhole for bust cups (B to F)
			FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

			' Depth is set again to the same value; the bust-cup shift above went into FArmDepth,
			' not into Depth.
			Depth = udtMeas.Cf / 3 * 2
			SideTopLength = LINELENGTH(FArmDepth, SideTop)
			SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
			' The combined side seam length feeds CalcBackArmDepth in LiningUnderarmPanel.
			gdFSideseamLength = SideTopLength + SideBottomLength

			'//use true side dart location on fstyleline to find end of dart
			MidFStyleline.X = gdpFShldPt.X + ch2
			' The style line sits ch2 beyond the shoulder point in X and 2 below the bust point.
			MidFStyleline.Y = FUDartPoint.Y - 2

			P0.X = MidFStyleline.X
			' P0 is a point 10 straight above MidFStyleline, so the two lines used in FindInt are
			' upright.
			P0.Y = MidFStyleline.Y + 10
			' The waist end of the style line sits half the waist dart width from MidFStyleline.X:
			' an FWDart of 1 gives 0.5.
			WaistRightDart.X = MidFStyleline.X + (FWDart / 2)
			WaistRightDart.Y = 0

			' The upright line crosses each side-dart leg once, giving MidSideTop on the upper leg
			' and MidSideBottom on the lower one.
			Call FindInt(MidFStyleline, P0, FUDartPoint, SideTop, MidSideTop)
			Call FindInt(MidFStyleline, P0, FUDartPoint, SideBottom, MidSideBottom)

			' Absolute gaps, used by the panel to shift the armhole by the dart's opening at the
			' style line.
			XOffset = Math.Abs(MidSideTop.X - MidSideBottom.X)
			YOffset = Math.Abs(MidSideTop.Y - MidSideBottom.Y)

			dAngle = CalcAngle(FUDartPoint, MidSideTop, MidSideBottom)

			LegLength = LINELENGTH(FUDartPoint, MidFStyleline)
			' P0 becomes MidFStyleline turned about the bust point by the angle between the two
			' crossings, so P0 and MidFStyleline are the dart's leg ends on the style line.
			Call LinePt(FUDartPoint, MidFStyleline, LegLength, -dAngle, P0)

			Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj, HemAllowance)

			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y

			' Unlike the other fronts, the shoulder is not shortened by ShoulderLength here.
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			UarmMid.X = ShoulderPt.X + 0.125
			UarmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UarmMid.X + ch4 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel 'for chest width and level

			LArmMid.X = FArmDepth.X + ch4
			LArmMid.Y = FArmDepth.Y

			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
				dFacingWidth = (gdFShLth / 2) - ch4
			Else
				dFacingWidth = udtSetting.FacingWidth
			End If

			Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
			AddLineBP(NeckPt, FacingTopPt)

			FacingMidPt.X = -dFacingWidth
			FacingMidPt.Y = FUDartPoint.Y
			AddLineBP(FacingTopPt, FacingMidPt)

			FacingBotPt.X = -dFacingWidth
			FacingBotPt.Y = FrontFinLength
			AddLineBP(FacingMidPt, FacingBotPt)

			dpP0.X = 0
			dpP0.Y = FrontFinLength
			Call DrawHemline(dpP0, FacingBotPt)

			If udtSetting.SeamAll > 0 Then
				dpP0.X = FacingBotPt.X - udtSetting.SeamAll
				dpP0.Y = FrontFinLength
				dpP1.X = FacingBotPt.X - udtSetting.SeamAll
				dpP1.Y = FrontFinLength - HemAllowance
				Call DrawHemlineSeam(dpP0, dpP1)

				dpP0.X = 0
				dpP0.Y = FrontFinLength - HemAllowance
				dpP1.X = FacingBotPt.X - udtSetting.SeamAll
				dpP1.Y = FrontFinLength - HemAllowance
				Call DrawHemlineSeam(dpP0, dpP1)
			End If

			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)

			AddLineBP(FacingTopPt, FacingMidPt)
			AddLineBP(FacingMidPt, FacingBotPt)
			AddLineBP(FacingTopPt, ShoulderPt)

			Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
			' The dart centre lies midway between the two leg ends, and SideDartPt is 1/2 from the
			' bust point toward it.
			Call LocateMid(P0, MidFStyleline, SideDartCenter)
			Call Locate(FUDartPoint, SideDartCenter, 1 / 2, SideDartPt)

			Call DrawDartLeg(SideDartPt, P0)
			Call DrawDartLeg(SideDartPt, MidFStyleline)
			Call TrueSideDartEnd(SideDartCenter, SideDartPt, P0, MidFStyleline) '//draws true side dart leg

			' The upper style-line edge runs from the upper leg end to the armhole top.
			AddLineBP(P0, ArmscyeTop)

			Call FilledRectangleMarking(MidFStyleline)
			' The style line drops from the lower leg end to the waist, with a mark at each end.
			AddLineBP(WaistRightDart, MidFStyleline)
			Call FilledRectangleMarking(WaistRightDart)

			'//create left line
			If FrontFinLength > -udtSetting.LFDartLength Then
				' When the hem is above the dart's end, the line from the waist is cut where it
				' meets the hem, and that crossing becomes the style line's hem X: a dart length
				' of 5 with the hem at -4 takes this branch.
				P0.X = 0
				P0.Y = FrontFinLength
				P1.X = -FHip
				P1.Y = FrontFinLength
				dpP1.X = MidFStyleline.X
				dpP1.Y = -udtSetting.LFDartLength

				Call FindInt(WaistRightDart, dpP1, P0, P1, Int1)
				AddLineBP(WaistRightDart, Int1)
				MidFStyleline.X = Int1.X '//dart length is longer than lining, so adjust left line
			Else
				'//dart length is greater than lining length set so create new location for line
				dpP1.X = MidFStyleline.X
				' Otherwise the line runs to the dart end, and a further upright is added to reach
				' the hem when the two levels differ.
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

			' Peplum gets a plain line without hem marks, and gdHemLength is then not set, so
			' LiningUnderarmPanel adds whatever value it already held.
			Select Case udtStyle.StyleName
				Case "Peplum"
					dpP1.X = MidFStyleline.X
					dpP1.Y = FrontFinLength
					AddLineBP(FacingBotPt, dpP1)
				Case Else
					dpP1.X = MidFStyleline.X
					dpP1.Y = FrontFinLength
					Call DrawHemline(FacingBotPt, dpP1)
					' This lining hem length is stored for LiningUnderarmPanel to add to the front
					' hemline total.
					gdHemLength = LINELENGTH(FacingBotPt, dpP1)

					If udtSetting.SeamAll > 0 Then '//draw hemmaker
						dpP0.X = MidFStyleline.X - udtSetting.SeamAll
						dpP0.Y = FrontFinLength
						dpP1.X = MidFStyleline.X - udtSetting.SeamAll
						dpP1.Y = FrontFinLength - HemAllowance

						Call DrawHemlineSeam(dpP0, dpP1)

						dpP0.X = FacingBotPt.X + udtSetting.SeamAll
						dpP0.Y = FrontFinLength - HemAllowance
						dpP1.X = MidFStyleline.X - udtSetting.SeamAll
						dpP1.Y = FrontFinLength - HemAllowance
						Call DrawHemlineSeam(dpP0, dpP1)

						dpP0.X = FacingBotPt.X + udtSetting.SeamAll
						dpP0.Y = FrontFinLength
						dpP1.X = FacingBotPt.X + udtSetting.SeamAll
						dpP1.Y = FrontFinLength - HemAllowance
						Call DrawHemlineSeam(dpP0, dpP1)
					End If
			End Select

			If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(177, colFacingSideFront, True)

			dpP0.X = -2
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Facing Front"
			DrawText(dpP0, 129)

			dpP0.X = FArmDepth.X + 4
			dpP0.Y = FArmDepth.Y - 1
			gsPieceName = "Lining Front"
			DrawText(dpP0, 177)

			dpP0.X = -3
			dpP0.Y = 0
			Call SeparatePieces(177, dpP0)

			' The back and the side panel read the style-line offsets and crossings stored here.
			LiningPanelStyleBack()
		Catch ex As Exception
			Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(currentMethodName, ex)
		End Try
	End Sub
	''' <summary>
	''' Back lining for the style-line front, ending its hem at the back dart line. Its armhole top
	''' is kept in BArmscyeTop, so ArmscyeTop still holds the front value for the panel. BSideWaist,
	''' BUDartPoint, MidBStyleline and BWDart are left for LiningUnderarmPanel, which it calls last.
	''' </summary>
	Friend Sub LiningPanelStyleBack()
		giComponentFlag = 2
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		Depth = udtMeas.Cf / 3 * 2
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
		Call GetBackDartPoint(BUDartPoint, BLDartPoint)
		Call GetChest(FChest, BChest)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		'//use true style to find end of dart
		BWDart = GetBackDartWidth(BWaist, BHip)

		' BSideWaist is not drawn here; LiningUnderarmPanel passes it to CalcBackArmDepth.
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth
		BSideWaist.X = -(gdBodyWidth - (BHip - (3 / 4)))
		BSideWaist.Y = 0

		'//use true side dart location on styleline to find end of dart
		MidBStyleline.X = BUDartPoint.X
		' Only the X of MidBStyleline is used in drawing; the underarm curve ends at the bust
		' point's height, not at this Y.
		MidBStyleline.Y = BUDartPoint.Y - 2

		' The back waist dart leg sits half the back dart width toward the centre back.
		WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
		WaistLeftDart.Y = 0

		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		UarmMid.X = ShoulderPt.X - 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75
		BArmscyeTop.X = UarmMid.X - ch4 + udtSetting.BChestWidth
		' The same extra 1 and arm drop as the gathered back are taken off the halfway height.
		BArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) - 1 + udtSetting.BChestLevel - udtSetting.Armdrop

		gActiveCAD.SetLayer(-1, 178)
		gActiveCAD.SetColor(-1, colFacingSideBack)
		' Capped by the front shoulder length, the same way as the front facing.
		If ((gdFShLth / 2) - ch4) < udtSetting.FacingWidth Then
			dFacingWidth = (gdFShLth / 2) - ch4
		Else
			dFacingWidth = udtSetting.FacingWidth
		End If
		Call Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
		AddLineBP(BNeckPt, FacingTopPt)
		FacingBotPt.X = -gdBodyWidth
		FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
		FacingMidPt.X = FacingBotPt.X + ch4
		FacingMidPt.Y = FacingBotPt.Y
		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		LegLength = LINELENGTH(BNeckPt, FacingTopPt) + LINELENGTH(FacingTopPt, ShoulderPt)
		If LegLength > gdFShLth Then
			Call Locate(FacingTopPt, ShoulderPt, LegLength - gdFShLth, dpP0)
			Call EaseCircleMarking(dpP0)
			Call EaseCircleMarking(FacingTopPt)
		End If
		AddLineBP(FacingTopPt, ShoulderPt)

		AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
		Call DrawUpperBackArmhole(ShoulderPt, UarmMid, BArmscyeTop)
		Call FilledCircleMarking(BArmscyeTop)

		'//Draw underarm curve
		dpP1.X = MidBStyleline.X
		' The underarm curve bends through a point 0.25 above the back bust point's height and
		' ends at that height on the dart line.
		dpP1.Y = BUDartPoint.Y + 0.25
		dpP2.X = MidBStyleline.X
		dpP2.Y = BUDartPoint.Y
		Call AddArcBP(BArmscyeTop, dpP1, dpP2)
		Call FilledCircleMarking(dpP2)

		' The dart line drops from the bust point to the waist leg.
		AddLineBP(BUDartPoint, WaistLeftDart)
		Call FilledCircleMarking(WaistLeftDart)

		' Same rule as the front: when the hem is above the dart end, the line is cut at the hem
		' and the crossing's X replaces MidBStyleline.X.
		If BackFinLength > -udtSetting.LBDartLength Then
			P0.X = -gdBodyWidth
			P0.Y = BackFinLength
			P1.X = -BHip
			P1.Y = BackFinLength
			dpP1.X = BUDartPoint.X
			dpP1.Y = -udtSetting.LBDartLength

			Call FindInt(WaistLeftDart, dpP1, P0, P1, Int1)
			AddLineBP(WaistLeftDart, Int1)
			MidBStyleline.X = Int1.X '//dart length is longer than lining, so adjust left line
		Else
			'//dart length is greater than lining length set so create new location for line
			dpP1.X = MidBStyleline.X
			dpP1.Y = -udtSetting.LBDartLength
			AddLineBP(WaistLeftDart, dpP1)

			' An upright reaches the hem only when the dart end and the hem differ.
			If -udtSetting.LBDartLength <> BackFinLength Then
				dpP0.X = MidBStyleline.X
				dpP0.Y = -udtSetting.LBDartLength
				dpP1.X = MidBStyleline.X
				dpP1.Y = BackFinLength
				AddLineBP(dpP0, dpP1)
			End If
		End If

		Select Case udtStyle.StyleName
			Case "Peplum"
				dpP0.X = -gdBodyWidth
				dpP0.Y = BackFinLength
				dpP1.X = MidBStyleline.X
				dpP1.Y = BackFinLength
				AddLineBP(dpP0, dpP1)
			Case Else
				dpP0.X = -gdBodyWidth
				dpP0.Y = BackFinLength
				dpP1.X = MidBStyleline.X
				dpP1.Y = BackFinLength
				Call DrawHemline(dpP0, dpP1)
				' The back hemline total is the straight hem to the dart line plus gdBHemlineExt.
				gdBHemline = LINELENGTH(dpP0, dpP1) + gdBHemlineExt
				If udtSetting.SeamAll > 0 Then
					dpP0.X = MidBStyleline.X + udtSetting.SeamAll
					dpP0.Y = BackFinLength
					dpP1.X = MidBStyleline.X + udtSetting.SeamAll
					dpP1.Y = BackFinLength - HemAllowance
					Call DrawHemlineSeam(dpP0, dpP1)

					dpP0.X = -gdBodyWidth
					dpP0.Y = BackFinLength - HemAllowance
					dpP1.X = MidBStyleline.X + udtSetting.SeamAll
					dpP1.Y = BackFinLength - HemAllowance
					Call DrawHemlineSeam(dpP0, dpP1)
				End If
		End Select

		If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)
		If udtStyle.BKickPleat Then DrawBackKickPleat(BackFinLength)

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = FacingBotPt.Y + 2
		gsPieceName = "Facing Back"
		DrawText(dpP0, 178)

		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth
		gsPieceName = "Lining Back"
		DrawText(dpP0, 139)

		' A body width of 30 gives an offset of -20.
		dpP0.X = -(gdBodyWidth / 1.5)
		dpP0.Y = 0
		Call SeparatePieces(139, dpP0)

		dpP0.Y = 3
		Call SeparatePieces(178, dpP0)
		LiningUnderarmPanel()
	End Sub
	Friend Sub LiningUnderarmPanel()
		giComponentFlag = 2
		gActiveCAD.SetLayer(-1, 101)
		gActiveCAD.SetColor(-1, colUCFront)

		' The hem allowance is reset to the hem width, replacing the value GetSkirtFinLength gave
		' the front and back.
		HemAllowance = udtSetting.HemWidth

		' MidFStyleline.X may already hold the hem crossing from the front, so the panel's waist
		' leg is measured from that X.
		WaistLeftDart.X = MidFStyleline.X - (FWDart / 2)
		WaistLeftDart.Y = 0

		'//top and bottom section of side seam meet at midkoint of bottom part of seam
		dpP0.X = SideTop.X + XOffset
		' SideTop is shifted by the style-line offsets, and dPanelAngle is measured at
		' MidSideBottom toward the shifted point and SideBottom.
		dpP0.Y = SideTop.Y - YOffset
		dPanelAngle = CalcAngle(MidSideBottom, dpP0, SideBottom)

		' ArmscyeTop still holds the front lining's value here, since the back kept its own top in
		' BArmscyeTop.
		ArmscyeTop.X = ArmscyeTop.X + XOffset
		ArmscyeTop.Y = ArmscyeTop.Y - YOffset

		' LArmMid is built from the unshifted FArmDepth, so it must stay ahead of the FArmDepth
		' shift or the offset would count twice.
		LArmMid.X = FArmDepth.X + ch4 + XOffset
		LArmMid.Y = FArmDepth.Y - YOffset

		FArmDepth.X = FArmDepth.X + XOffset
		FArmDepth.Y = FArmDepth.Y - YOffset

		LegLength = LINELENGTH(MidSideBottom, ArmscyeTop)
		' Each armhole point is turned about MidSideBottom by dPanelAngle at its own distance,
		' closing the dart between the upper and lower side pieces.
		Call LinePt(MidSideBottom, ArmscyeTop, LegLength, dPanelAngle, ArmscyeTop)

		LegLength = LINELENGTH(MidSideBottom, LArmMid)
		Call LinePt(MidSideBottom, LArmMid, LegLength, dPanelAngle, LArmMid)

		LegLength = LINELENGTH(MidSideBottom, FArmDepth)
		Call LinePt(MidSideBottom, FArmDepth, LegLength, dPanelAngle, FArmDepth)

		AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

		gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
		' The full front armhole length is the upper part stored earlier plus this lower curve.
		gdFArmLength = gdFArmTop + gdFArmBot

		Call FilledRectangleMarking(ArmscyeTop)
		' The panel's style-line edge curves from the style line through MidSideBottom to the
		' turned armhole top.
		AddArcBP(MidFStyleline, MidSideBottom, ArmscyeTop)

		Call FilledRectangleMarking(MidFStyleline)
		AddLineBP(WaistLeftDart, MidFStyleline)

		Call FilledRectangleMarking(WaistLeftDart)
		'//extend left line down to finlength
		If FrontFinLength > -udtSetting.LFDartLength Then
			' The same hem rule as the front style line, applied to the panel's waist leg.
			P0.X = 0
			P0.Y = FrontFinLength
			P1.X = -FHip
			P1.Y = FrontFinLength
			dpP1.X = MidFStyleline.X
			dpP1.Y = -udtSetting.LFDartLength
			Call FindInt(WaistLeftDart, dpP1, P0, P1, Int1)
			AddLineBP(WaistLeftDart, Int1)
			MidFStyleline.X = Int1.X '//dart length is longer than lining, so adjust left line
		Else
			'//dart length is greater than lining length set so create new location for line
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

		' The back armhole depth comes from the combined front side seam length and the back side
		' waist, measured toward the turned armhole top.
		Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)

		' XOffset is reused: from here it holds the shift that brings the back armhole depth onto
		' FArmDepth, and the back points move by it.
		XOffset = FArmDepth.X - BArmDepth.X
		BArmscyeTop.X = BArmscyeTop.X + XOffset
		BArmscyeTop.Y = BArmscyeTop.Y

		BArmDepth.X = BArmDepth.X + XOffset
		BUDartPoint.X = BUDartPoint.X + XOffset
		MidBStyleline.X = MidBStyleline.X + XOffset

		' The back waist leg is placed from the shifted bust point.
		WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
		WaistRightDart.Y = 0
		dpP1.X = BArmscyeTop.X
		dpP1.Y = BArmscyeTop.Y - (1 / 4)

		' The lower back armhole joins the shifted back armhole top to FArmDepth, so front and
		' back meet at one point.
		Call AddArcBP(BArmscyeTop, dpP1, FArmDepth)

		gdBArmBot = LENGTHOFARC(BArmscyeTop, dpP1, FArmDepth)
		' The full back armhole length is the back's upper part plus this lower curve.
		gdBArmLength = gdBArmTop + gdBArmBot

		Call FilledCircleMarking(BArmscyeTop)

		'//Draw underarm curve
		dpP1.X = MidBStyleline.X
		dpP1.Y = BUDartPoint.Y + 0.25
		dpP2.X = MidBStyleline.X
		dpP2.Y = BUDartPoint.Y
		' The back underarm curve ends at the shifted dart line, at the back bust point's height.
		Call AddArcBP(BArmscyeTop, dpP1, dpP2)
		Call FilledCircleMarking(dpP2)

		dpP0.X = MidBStyleline.X
		dpP0.Y = BUDartPoint.Y
		Call AddLineBP(dpP0, WaistRightDart)

		dpP0.X = BUDartPoint.X + (BWDart / 2)
		dpP0.Y = 0
		Call FilledCircleMarking(dpP0)

		' The back half is tested against FrontFinLength, the panel's single hem level, with the
		' back dart length.
		If FrontFinLength > -udtSetting.LBDartLength Then
			P0.X = -gdBodyWidth
			P0.Y = FrontFinLength
			P1.X = -BHip
			P1.Y = FrontFinLength
			dpP1.X = MidBStyleline.X
			dpP1.Y = -udtSetting.LBDartLength

			Call FindInt(WaistRightDart, dpP1, P0, P1, Int1)
			AddLineBP(WaistRightDart, Int1)
			MidBStyleline.X = Int1.X '//dart length is longer than lining, so adjust left line
		Else
			'//dart length is greater than lining length set so create new location for line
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

		' The grainline runs straight down through FArmDepth, from 2 below it to 2 above the hem.
		dpP0.X = FArmDepth.X
		dpP0.Y = FArmDepth.Y - 2
		dpP1.X = FArmDepth.X
		dpP1.Y = FrontFinLength + 2
		Call DrawGrainline(dpP0, dpP1) '//bottom styleline

		dpP0.X = FArmDepth.X + 1
		dpP0.Y = FArmDepth.Y - 2
		gsPieceName = "Lining Side Panel"
		DrawText(dpP0, 101)

		' Peplum gets a plain hem line, and the hemline totals are not updated.
		Select Case udtStyle.StyleName
			Case "Peplum"
				dpP0.X = MidBStyleline.X
				dpP0.Y = FrontFinLength
				dpP1.X = MidFStyleline.X
				dpP1.Y = FrontFinLength
				AddLineBP(dpP0, dpP1)
			Case Else
				dpP0.X = MidBStyleline.X
				dpP0.Y = FrontFinLength
				dpP1.X = MidFStyleline.X
				dpP1.Y = FrontFinLength

				Call DrawHemline(dpP0, dpP1)
				' The front hemline total is this panel hem plus the front lining hem stored
				' earlier plus gdFHemlineExt.
				gdFHemline = LINELENGTH(dpP0, dpP1) + gdHemLength + gdFHemlineExt

				If udtSetting.SeamAll > 0 Then
					dpP0.X = MidFStyleline.X + udtSetting.SeamAll
					dpP0.Y = FrontFinLength
					dpP1.X = MidFStyleline.X + udtSetting.SeamAll
					dpP1.Y = FrontFinLength - HemAllowance
					Call DrawHemlineSeam(dpP0, dpP1)

					dpP0.X = MidBStyleline.X - udtSetting.SeamAll
					dpP0.Y = FrontFinLength
					dpP1.X = MidBStyleline.X - udtSetting.SeamAll
					dpP1.Y = FrontFinLength - HemAllowance
					Call DrawHemlineSeam(dpP0, dpP1)

					dpP0.X = MidBStyleline.X - udtSetting.SeamAll
					dpP0.Y = FrontFinLength - HemAllowance
					dpP1.X = MidFStyleline.X + udtSetting.SeamAll
					dpP1.Y = FrontFinLength - HemAllowance
					Call DrawHemlineSeam(dpP0, dpP1)
				End If
		End Select

		If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

		' The panel is placed 3 inside the front side hip.
		dpP0.X = FSideHip.X + 3
		dpP0.Y = 0
		Call SeparatePieces(101, dpP0)
	End Sub
End Module
