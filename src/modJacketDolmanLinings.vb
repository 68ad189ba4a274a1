' Drafts the lining and facing pattern pieces for a princess garment with a dolman or kimono
' sleeve cut in one with the bodice, and draws them into the active CAD drawing. Each front
' routine builds the bodice points from the measurement and setting records. It draws the front
' facing on layer 129 and the side front lining on layer 177, then calls its matching back
' routine, which draws the back lining on layer 139 and the back facing on layer 178. The
' module-level points and lengths are shared between these routines and keep their values between
' calls. The back routines read values the front left behind, notably gdFShLth, so a back routine
' has to run after its front. The kimono routines match the dolman ones except that they tilt the
' sleeve line a few degrees off the shoulder line.
Option Strict Off
Option Explicit On
Module modJacketDolmanLinings
	
	''' <summary>
	''' Set to half the front shoulder length; the back facing edge starts this far from the back
	''' neck point along the back shoulder line, e.g. a 5 shoulder gives 2.5.
	''' </summary>
	Private dFacingWidth As Double
	''' <summary>
	''' Top point sits on the back shoulder line, bottom point on centre back, and mid point 0.25 in
	''' from the bottom; the arc through these three points is the edge shared by the back facing
	''' and the back lining.
	''' </summary>
	Dim FacingTopPt As Point2d
	Dim FacingMidPt As Point2d
	Dim FacingBotPt As Point2d
	
	'SEAMS
	Private FrontFinLength As Double
	Private BackFinLength As Double
	Private SideFrontFinLength As Double
	Private SideBackFinLength As Double
	Dim BArmDepth As Point2d
	'DARTS
	Private FLDartPoint As Point2d
	
	''' <summary>
	''' Reset to 0 on every front run and filled only by BustCupAdjustment for one body type, then
	''' passed on to LiningNecklines.
	''' </summary>
	Dim BustAdj As Double
	Private SideDartAngle As Double
	
	'NECKLINE
	Private ShoulderLeft As Point2d
	Private ShoulderRight As Point2d
	Private NeckPt As Point2d
	Private ShoulderPt As Point2d
	
	'WAISTLINE - SIDEBODY
	Private BSideWaist As Point2d
	Private SideDartCenter As Point2d
	Private SideDartPt As Point2d
	Private SideTop As Point2d
	Private SideBottom As Point2d
	
	''' <summary>
	''' Waist ends of the two dart legs, set by the front routines; the back routines subtract
	''' Blousing from whatever values are left here, so their values depend on call order.
	''' </summary>
	Private WaistLeftDart As Point2d
	Private WaistRightDart As Point2d
	''' <summary>
	''' Top and bottom ends of the sleeve hem line at the wrist.
	''' </summary>
	Dim TopWristPt As Point2d
	Private BottomWristPt As Point2d
	Private FWDart As Double
	Dim BHip As Double
	Private FArmDepth As Point2d
	Private BChest As Double
	Private HemAllowance As Double
	''' <summary>
	''' Reused for the waist edge end, the grainline ends, the text positions and the separation
	''' offsets, so each use must set both coordinates first.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private dAngle As Double
	Private FChest As Double
	Private Depth As Double
	Private FHip As Double
	Private FWaist As Double
	Private BWaist As Double
	Private LegLength As Double
	Private FSideWaist As Point2d
	''' <summary>
	''' Scratch points reused by each marking, underarm and dart step; nothing reads them across
	''' steps.
	''' </summary>
	Private P0 As Point2d
	Private P1 As Point2d
	Private P2 As Point2d
	''' <summary>
	''' Apex where the princess seam from the shoulder meets the waist dart legs; filled by
	''' GetFrontDartPoint.
	''' </summary>
	Private FUDartPoint As Point2d
	
	'*********************************************************************
	' * Proc:      LiningDolmanShoulderPrincessFront
	' * Purpose:   This code draws the Lining Dolman Shoulder
	' *            Princess Lining Front Bodice and Princess Skirt.
	' *********************************************************************
	Friend Sub LiningDolmanShoulderPrincessFront()
		
		' LiningDolmanBack is called inside this Try and has no handler of its own, so its
		' exceptions are also reported here under this method's name.
		Try
			' Everything drawn until the switch to layer 177 belongs to the front facing piece.
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)
			
			' Fills the four fin lengths and the hem allowance through ByRef arguments; only
			' FrontFinLength and HemAllowance are used in this routine.
			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
			
			BustAdj = 0
			If udtGlobal.BodyType = F2.Hourglass Then Call BustCupAdjustment(BustAdj)
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			' Quarter of chest plus ease, e.g. (36 + 4) / 4 = 10, placing the armpit 10 to the
			' side of centre front at X = 0.
			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			
			' Two thirds of Cf; the armpit sits 2 plus Armdrop below it, e.g. Cf 15 gives Depth
			' 10, and Armdrop 1 puts the armpit at Y = 7 above the waist line at Y = 0.
			Depth = (udtMeas.Cf) / 3 * 2
			
			' Only SideTop and SideBottom are used afterward, for the dart angle; the FArmDepth
			' and FSideWaist it returns are replaced just below.
			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			
			FArmDepth.X = -(FChest)
			FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
			
			' Side waist sits 0.75 in from the quarter hip; X runs negative toward the side seam.
			FSideWaist.X = -(FHip - 0.75)
			FSideWaist.Y = 0
			
			'(Front Waist Measurement /2)
			FWDart = ((FHip - 0.75) - (FWaist)) / 2
			
			WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
			WaistRightDart.Y = 0
			
			WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
			WaistLeftDart.Y = 0
			
			' Blousing lowers both dart leg ends below the waist line, adding length for the
			' bodice to blouse over.
			WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
			WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
			
			' Must run before the next lines, which read the neck and shoulder points it leaves in
			' gdpFNeckPt and gdpFShldPt.
			Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj, HemAllowance)
			
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			
			' Stored globally because the back routines use the front shoulder length to size the
			' back shoulder, facing and sleeve.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			' The wrist top lies on the extended shoulder line, e.g. SleeveLength 23 plus 6 plus a
			' 5 shoulder puts it 34 from the neck point.
			Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			' First placed half the hem circumference back toward the neck; LinePt then rebuilds
			' it at that distance turned by -gdRAngle from the sleeve line.
			Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
			
			' The shoulder dart point sits at half the shoulder length plus ShoulderDartPos, e.g.
			' 5 / 2 + 0.5 = 3 from the neck; ShoulderLeft copies it, so both seam edges meet at
			' one point.
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
			Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			ShoulderLeft.X = ShoulderRight.X
			ShoulderLeft.Y = ShoulderRight.Y
			
			' Neck to shoulder dart point, down to the apex and the right waist leg: the edge of
			' the facing piece.
			Call AddLineBP(NeckPt, ShoulderRight)
			Call AddLineBP(ShoulderRight, FUDartPoint)
			Call AddLineBP(FUDartPoint, WaistRightDart)
			
			' Notch marks 2 from the apex on each leg so the facing and the side front can be
			' matched.
			Call Locate(FUDartPoint, ShoulderRight, 2, P0)
			Call Locate(FUDartPoint, WaistRightDart, 2, P1)
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(P1)
			
			' The waist edge is closed to centre front only when no skirt continues below: type 3
			' without ULength 4, or type 5 with ULength 1.
			Select Case giGarmentType
				Case 3 'princess
					If udtStyle.ULength <> 4 Then
						dpP0.X = 0
						dpP0.Y = WaistRightDart.Y
						Call AddLineBP(WaistRightDart, dpP0)
					End If
				Case 5 'one piece dress
					If udtStyle.ULength = 1 Then
						dpP0.X = 0
						dpP0.Y = WaistRightDart.Y
						Call AddLineBP(WaistRightDart, dpP0)
					End If
			End Select
			
			'Side Front
			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)
			
			' P2 is 1.75 along the leg against 2 for P1, so the arc from P0 through P2 to P1
			' rounds off the apex on this piece.
			Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			Call AddLineBP(ShoulderLeft, P0)
			Call AddLineBP(WaistLeftDart, P1)
			Call AddArcBP(P0, P2, P1)
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(P1)
			
			' Top edge of the combined bodice and sleeve, from the shoulder dart point over the
			' shoulder notch to the wrist.
			Call AddLineBP(ShoulderLeft, ShoulderPt)
			Call AddLineBP(ShoulderPt, TopWristPt)
			Call FilledRectangleMarking(ShoulderPt)
			Call AddLineBP(TopWristPt, BottomWristPt)
			
			' Style 1 draws a curved underarm, style 2 a sharp corner; any other value draws no
			' underarm or side seam here.
			Select Case udtStyle.KimonoStyle
				Case 1
					' Both curve ends sit half the side seam length from the armpit, one on the
					' side seam and one on the sleeve underarm; the mid point of the two is pulled
					' halfway toward the armpit to set the arc's bulge.
					LegLength = LINELENGTH(FArmDepth, FSideWaist)
					Call Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
					Call Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
					P2 = LocateMid1(P0, P1)
					LegLength = LINELENGTH(FArmDepth, P2)
					Call Locate(P2, FArmDepth, LegLength / 2, P2)
					Call AddArcBP(P0, P2, P1)
					Call AddLineBP(BottomWristPt, P1)
					' WaistFit 3 moves the side waist straight below the armpit, giving a vertical
					' side seam.
					If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
					Call AddLineBP(FSideWaist, P0)
					
					Call FilledCircleMarking(P0)
					Call FilledCircleMarking(P1)
					
				Case 2
					
					Call AddLineBP(BottomWristPt, FArmDepth)
					If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
					Call AddLineBP(FSideWaist, FArmDepth)
					
					' The midpoint of the two points 3 from the corner sets a direction through
					' the corner; P0 lands 3 past the armpit along it, and the marking runs from
					' the corner to that point.
					Call Locate(FArmDepth, FSideWaist, 3, P0)
					Call Locate(FArmDepth, BottomWristPt, 3, P1)
					P2 = LocateMid1(P0, P1)
					LegLength = LINELENGTH(FArmDepth, P2)
					Call Locate(P2, FArmDepth, LegLength + 3, P0)
					Call DrawMarkings(FArmDepth, P0)
					Call CircleMarking(P0)
			End Select
			
			' Grainline runs 3 in from the armpit, from armpit height to FrontFinLength + 2.
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y
			
			dpP1.X = FArmDepth.X + 3
			dpP1.Y = FrontFinLength + 2
			Call DrawGrainline(dpP0, dpP1)
			
			' Measured after any WaistFit change, and stored before SheathFrontLiningWaistDarts
			' runs.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			Call SheathFrontLiningWaistDarts()
			
			' Mirrors the earlier waist edge choice: without a skirt the left leg joins the side
			' waist, otherwise the princess skirt is drawn from the same four waist points.
			Select Case giGarmentType
				Case 3 'princess
					Select Case udtStyle.ULength
						Case 4
							Call DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
						Case Else
							Call AddLineBP(WaistLeftDart, FSideWaist)
					End Select
				Case 5 'one piece dress
					If udtStyle.ULength = 1 Then
						Call AddLineBP(WaistLeftDart, FSideWaist)
					End If
				Case Else
					Call DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
			End Select
			
			
			'Add Piece Name
			dpP0.X = ShoulderRight.X + 2
			dpP0.Y = Depth + 2
			' gsPieceName is a global read by the text call, so it must be set just before each
			' call.
			gsPieceName = "Facing Front"
			Call DrawStyleText(dpP0, 129)
			
			'Add Lining Piece Name
			dpP0.X = FArmDepth.X + 2
			dpP0.Y = FArmDepth.Y + 2
			gsPieceName = "Lining Front"
			Call DrawText(dpP0, 177)
			
			' Seam allowances are added to both front layers only when SeamAll is positive.
			If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
			If udtSetting.SeamAll > 0 Then Call AddSeams(177, colFacingSideFront, True)
			
			' Only the side front layer is moved clear; the facing layer stays where it was
			' drafted.
			Call GetSeparatePiecesFrontOffset(dpP0)
			Call SeparatePieces(177, dpP0)
			' The back is drawn last because it uses gdFShLth and other values set above.
			Call LiningDolmanBack()
			
		Catch ex As Exception
			Dim currentMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(CStr(currentMethod), ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Draws the back lining and back facing; needs gdFShLth from the front routine, and has no
	''' error handler of its own.
	''' </summary>
	Friend Sub LiningDolmanBack()
		Dim dpP4 As Point2d
		Dim dpP5 As Point2d
		Dim dpP6 As Point2d
		Dim dpP7 As Point2d
		
		' Recomputes the lengths and girths itself, so these fields match the front's for the same
		' measurements.
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
		
		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		Depth = (udtMeas.Cf) / 3 * 2
		
		' Centre back lies at X = -gdBodyWidth and the back side is measured inward from it, e.g.
		' gdBodyWidth 20 and BHip 10 give X = -(20 - 9.25) = -10.75.
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0
		
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
		
		'Back Bodice
		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		
		WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
		WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
		
		' The front shoulder length is used here too, so the back sleeve reaches the same distance
		' from the neck as the front.
		Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		' Moves the back shoulder point to the front shoulder length along the back shoulder line,
		' so both shoulder seams match.
		Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		'Facing
		dFacingWidth = gdFShLth / 2
		
		' Layer 178 receives the back facing: its neck-side edge and the arc.
		gActiveCAD.SetLayer(-1, 178)
		gActiveCAD.SetColor(-1, colFacingSideBack)
		
		Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
		Call AddLineBP(NeckPt, FacingTopPt)
		
		FacingBotPt.X = -gdBodyWidth
		FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
		
		FacingMidPt.X = FacingBotPt.X + 0.25
		FacingMidPt.Y = FacingBotPt.Y
		
		' The same arc is drawn on both layers so the facing and lining share one boundary.
		Call AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
		
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)
		
		Call AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
		Call AddLineBP(FacingTopPt, TopWristPt)
		'Facing
		
		Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
		Call FilledRectangleMarking(ShoulderPt)
		
		Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		' Turned by +gdRAngle where the front uses -gdRAngle, so the back wrist line mirrors the
		' front one.
		Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		Call AddLineBP(TopWristPt, BottomWristPt)
		
		' Same underarm construction as the front, using the back armpit and back side waist.
		Select Case udtStyle.KimonoStyle
			Case 1
				LegLength = LINELENGTH(BArmDepth, BSideWaist)
				Call Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
				Call Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
				P2 = LocateMid1(P0, P1)
				LegLength = LINELENGTH(BArmDepth, P2)
				Call Locate(P2, BArmDepth, LegLength / 2, P2)
				Call AddArcBP(P0, P2, P1)
				Call AddLineBP(BottomWristPt, P1)
				If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
				Call AddLineBP(BSideWaist, P0)
				
				Call FilledCircleMarking(P0)
				Call FilledCircleMarking(P1)
				
			Case 2
				
				Call AddLineBP(BottomWristPt, BArmDepth)
				If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
				Call AddLineBP(BSideWaist, BArmDepth)
				
				Call Locate(BArmDepth, BSideWaist, 3, P0)
				Call Locate(BArmDepth, BottomWristPt, 3, P1)
				P2 = LocateMid1(P0, P1)
				LegLength = LINELENGTH(BArmDepth, P2)
				Call Locate(P2, BArmDepth, LegLength + 3, P0)
				Call DrawMarkings(BArmDepth, P0)
				Call CircleMarking(P0)
		End Select
		
		Dim dWristLength As Double
		dWristLength = LINELENGTH(TopWristPt, BottomWristPt)
		
		'SLEEVE PLACKET
		
		Call Locate(BottomWristPt, TopWristPt, (dWristLength / 4), dpP4)
		Call Locate(BottomWristPt, TopWristPt, (dWristLength / 4) - 0.5, dpP5)
		Call Locate(dpP4, TopWristPt, 1, dpP6)
		Call Locate(dpP4, TopWristPt, 1.5, dpP7)
		
		Select Case udtStyleText.SleevePlacket
			Case "Tailored"
				
				Dim halfBox As Double
				' 4.5 long slash, turned at gdRAngle from the wrist line at dpP4.
				halfBox = 2.25 + 2.25 'allow for overlap
				
				Call Locate(dpP4, TopWristPt, halfBox, dpP6)
				Call LinePt(dpP4, dpP6, halfBox, gdRAngle, dpP6)
				Call DrawDartLeg(dpP4, dpP6)
			Case "Bias Bound"
				
				' A 3 long slash with two legs from its tip to points 0.125 either side of dpP4;
				' the negative distance puts the second point on the side toward TopWristPt.
				Call Locate(dpP4, TopWristPt, 3, dpP6)
				Call LinePt(dpP4, dpP6, 3, gdRAngle, dpP6)
				
				Call Locate(dpP4, BottomWristPt, 0.125, dpP5)
				Call DrawDartLeg(dpP6, dpP5)
				Call FilledEaseCircleMarking(dpP5)
				
				Call Locate(dpP4, BottomWristPt, -0.125, dpP5)
				Call DrawDartLeg(dpP6, dpP5)
				Call DrawDartLeg(dpP4, dpP6)
			Case Else
				
				'square placket or non-existant
				Select Case udtStyle.SleeveCuff
					' No mark when SleeveCuff is 0 or less or one of the listed values; cuff 2
					' gets the bias-bound slash; any other cuff gets ease marks.
					Case Is <= 0
						
					Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
					Case 2
						
						Call Locate(dpP4, TopWristPt, 3, dpP6)
						Call LinePt(dpP4, dpP6, 3, gdRAngle, dpP6)
						
						Call Locate(dpP4, BottomWristPt, 0.125, dpP5)
						Call DrawDartLeg(dpP6, dpP5)
						Call FilledEaseCircleMarking(dpP5)
						
						Call Locate(dpP4, BottomWristPt, -0.125, dpP5)
						Call DrawDartLeg(dpP6, dpP5)
						Call DrawDartLeg(dpP4, dpP6)
					Case Else
						Call FilledEaseCircleMarking(dpP4)
						Call EaseCircleMarking(dpP6)
						Call EaseRectangleMarking(dpP5)
						Call EaseRectangleMarking(dpP7)
				End Select
		End Select
		
		' Back darts are drawn only when the style has at least one back torso dart.
		If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackLiningWaistDarts()
		
		'SKIRTS
		Select Case giGarmentType
			Case 3 'princess
				Select Case udtStyle.ULength
					Case 4
						Call DrawLiningBackSkirt(BSideWaist, BHip, 139, colFacingBack)
					Case Else
						' Without a skirt, the back waist edge runs from centre back to the side
						' waist.
						dpP0.X = -gdBodyWidth
						dpP0.Y = BSideWaist.Y
						Call AddLineBP(dpP0, BSideWaist)
				End Select
			Case 5 'one piece dress
				If udtStyle.ULength = 1 Then
					dpP0.X = -gdBodyWidth
					dpP0.Y = BSideWaist.Y
					Call AddLineBP(dpP0, BSideWaist)
				End If
			Case Else
				Call DrawLiningBackSkirt(BSideWaist, BHip, 139, colFacingBack)
		End Select
		
		If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)
		If udtSetting.SeamAll > 0 Then Call AddSeams(178, colFacingSideBack, True)
		
		' Add Piece Name
		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = FacingBotPt.Y + 2
		gsPieceName = "Facing Back"
		Call DrawText(dpP0, 178)
		
		' Add Piece Name
		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2
		gsPieceName = "Lining Back"
		Call DrawText(dpP0, 139)
		
		' Both back layers move left by twice the sleeve length plus 6, e.g. 23 gives -58; the
		' facing is also lifted 5.
		dpP0.X = -(udtSetting.SleeveLength + 6) * 2
		dpP0.Y = 0
		Call SeparatePieces(139, dpP0)
		
		dpP0.X = -(udtSetting.SleeveLength + 6) * 2
		dpP0.Y = 5
		Call SeparatePieces(178, dpP0)
		
	End Sub
	
	'*********************************************************************
	' * Proc:      LiningKimonoShoulderPrincessFront
	' * Purpose:   This code draws the Lining Kimono Shoulder
	' *            Princess Lining Front Bodice and Princess Skirt.
	' *********************************************************************
	Friend Sub LiningKimonoShoulderPrincessFront()
		
		' Same as the dolman front except that the sleeve line is tilted, so the wrist points and
		' underarm change with it.
		Try
			gActiveCAD.SetLayer(-1, 129)
			gActiveCAD.SetColor(-1, colFacingFront)
			
			Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
			
			BustAdj = 0
			If udtGlobal.BodyType = F2.Hourglass Then Call BustCupAdjustment(BustAdj)
			Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
			Call GetWaist(FWaist, BWaist)
			Call GetHip(FHip, BHip)
			
			Depth = (udtMeas.Cf) / 3 * 2
			
			Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			' SideTop and SideBottom from the call above feed this angle, which goes only to
			' LiningNecklines.
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			
			FArmDepth.X = -(FChest)
			FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
			
			FSideWaist.X = -(FHip - 0.75)
			FSideWaist.Y = 0
			
			'(Front Waist Measurement /2)
			FWDart = ((FHip - 0.75) - (FWaist)) / 2
			
			WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
			WaistRightDart.Y = 0
			
			WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
			WaistLeftDart.Y = 0
			
			WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
			WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
			
			Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj, HemAllowance)
			
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y
			
			' Global shoulder length later read by LiningKimonoBack.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			
			' LinePt rebuilds TopWristPt at the same distance from the neck, turned 4 degrees off
			' the shoulder line.
			dAngle = DEG2RAD(4)
			Call LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)
			
			' The wrist bottom is built from the tilted top, so the whole hem line follows the
			' tilt.
			Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
			
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
			Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			ShoulderLeft.X = ShoulderRight.X
			ShoulderLeft.Y = ShoulderRight.Y
			
			Call AddLineBP(NeckPt, ShoulderRight)
			Call AddLineBP(ShoulderRight, FUDartPoint)
			Call AddLineBP(FUDartPoint, WaistRightDart)
			
			Call Locate(FUDartPoint, ShoulderRight, 2, P0)
			Call Locate(FUDartPoint, WaistRightDart, 2, P1)
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(P1)
			
			Select Case giGarmentType
				Case 3 'princess
					If udtStyle.ULength <> 4 Then
						dpP0.X = 0
						dpP0.Y = WaistRightDart.Y
						Call AddLineBP(WaistRightDart, dpP0)
					End If
				Case 5 'one piece dress
					If udtStyle.ULength = 1 Then
						dpP0.X = 0
						dpP0.Y = WaistRightDart.Y
						Call AddLineBP(WaistRightDart, dpP0)
					End If
			End Select
			
			'Side Front
			gActiveCAD.SetLayer(-1, 177)
			gActiveCAD.SetColor(-1, colFacingSideFront)
			
			' Rounded apex on the side front, as in the dolman front.
			Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
			Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			Call AddLineBP(ShoulderLeft, P0)
			Call AddLineBP(WaistLeftDart, P1)
			Call AddArcBP(P0, P2, P1)
			Call FilledRectangleMarking(P0)
			Call FilledRectangleMarking(P1)
			
			Call AddLineBP(ShoulderLeft, ShoulderPt)
			Call AddLineBP(ShoulderPt, TopWristPt)
			Call FilledRectangleMarking(ShoulderPt)
			Call AddLineBP(TopWristPt, BottomWristPt)
			
			' The underarm uses the tilted wrist bottom, so its curve or corner differs from the
			' dolman version.
			Select Case udtStyle.KimonoStyle
				Case 1
					LegLength = LINELENGTH(FArmDepth, FSideWaist)
					Call Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
					Call Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
					P2 = LocateMid1(P0, P1)
					LegLength = LINELENGTH(FArmDepth, P2)
					Call Locate(P2, FArmDepth, LegLength / 2, P2)
					Call AddArcBP(P0, P2, P1)
					Call AddLineBP(BottomWristPt, P1)
					If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
					Call AddLineBP(FSideWaist, P0)
					
					Call FilledCircleMarking(P0)
					Call FilledCircleMarking(P1)
					
				Case 2
					
					Call AddLineBP(BottomWristPt, FArmDepth)
					If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
					Call AddLineBP(FSideWaist, FArmDepth)
					
					Call Locate(FArmDepth, FSideWaist, 3, P0)
					Call Locate(FArmDepth, BottomWristPt, 3, P1)
					P2 = LocateMid1(P0, P1)
					LegLength = LINELENGTH(FArmDepth, P2)
					Call Locate(P2, FArmDepth, LegLength + 3, P0)
					Call DrawMarkings(FArmDepth, P0)
					Call CircleMarking(P0)
			End Select
			
			dpP0.X = FArmDepth.X + 3
			dpP0.Y = FArmDepth.Y
			
			dpP1.X = FArmDepth.X + 3
			dpP1.Y = FrontFinLength + 2
			Call DrawGrainline(dpP0, dpP1)
			
			' Side seam length after any WaistFit change, stored for the dart routine called next.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			Call SheathFrontLiningWaistDarts()
			
			Select Case giGarmentType
				Case 3 'princess
					Select Case udtStyle.ULength
						Case 4
							Call DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
						Case Else
							Call AddLineBP(WaistLeftDart, FSideWaist)
					End Select
				Case 5 'one piece dress
					If udtStyle.ULength = 1 Then
						Call AddLineBP(WaistLeftDart, FSideWaist)
					End If
				Case Else
					Call DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
			End Select
			
			' Facing label sits 2 beyond the shoulder dart point at Depth + 2.
			dpP0.X = ShoulderRight.X + 2
			dpP0.Y = Depth + 2
			gsPieceName = "Facing Front"
			Call DrawStyleText(dpP0, 129)
			
			' Add Lining Piece Name
			dpP0.X = FArmDepth.X + 2
			dpP0.Y = FArmDepth.Y + 2
			gsPieceName = "Lining Front"
			Call DrawText(dpP0, 177)
			
			If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
			If udtSetting.SeamAll > 0 Then Call AddSeams(177, colFacingSideFront, True)
			
			' Moves only the side front lining clear of the facing before the back is drawn.
			Call GetSeparatePiecesFrontOffset(dpP0)
			Call SeparatePieces(177, dpP0)
			Call LiningKimonoBack()
			
		Catch ex As Exception
			Dim currentMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			
			GeneralError(CStr(currentMethod), ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Kimono back: as LiningDolmanBack, plus a 3 degree tilt of the sleeve line; relies on
	''' gdFShLth set by LiningKimonoShoulderPrincessFront.
	''' </summary>
	Friend Sub LiningKimonoBack()
		Dim dpP4 As Point2d
		Dim dpP5 As Point2d
		Dim dpP6 As Point2d
		Dim dpP7 As Point2d
		
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
		
		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		Depth = (udtMeas.Cf) / 3 * 2
		
		BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
		BSideWaist.Y = 0
		
		BArmDepth.X = -(gdBodyWidth - BChest)
		' Back armpit is measured from centre back, e.g. gdBodyWidth 20 and BChest 10 give X =
		' -10.
		BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
		
		'Back Bodice
		NeckPt.X = gdpBNeckPt.X
		NeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		
		WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
		WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
		
		Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		' Turned +3 degrees where the front turns -4, so the back sleeve line tilts to the other
		' side by a smaller amount.
		dAngle = DEG2RAD(3)
		Call LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
		
		' Back shoulder point set to the front shoulder length before the facing width is laid off
		' along this line.
		Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		'Facing
		dFacingWidth = gdFShLth / 2
		
		gActiveCAD.SetLayer(-1, 178)
		gActiveCAD.SetColor(-1, colFacingSideBack)
		
		Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
		Call AddLineBP(NeckPt, FacingTopPt)
		
		FacingBotPt.X = -gdBodyWidth
		' Facing bottom depth on centre back: back length less the back neck depth and the facing
		' width.
		FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
		
		FacingMidPt.X = FacingBotPt.X + 0.25
		FacingMidPt.Y = FacingBotPt.Y
		
		Call AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
		
		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)
		
		' Redrawn on the lining layer so the lining's top edge matches the facing.
		Call AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
		Call AddLineBP(FacingTopPt, TopWristPt)
		'Facing
		
		Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
		Call FilledRectangleMarking(ShoulderPt)
		
		Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		' Mirrors the front wrist turn, which uses -gdRAngle.
		Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		Call AddLineBP(TopWristPt, BottomWristPt)
		
		Select Case udtStyle.KimonoStyle
			Case 1
				
				LegLength = LINELENGTH(BArmDepth, BSideWaist)
				Call Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
				Call Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
				P2 = LocateMid1(P0, P1)
				LegLength = LINELENGTH(BArmDepth, P2)
				Call Locate(P2, BArmDepth, LegLength / 2, P2)
				Call AddArcBP(P0, P2, P1)
				Call AddLineBP(BottomWristPt, P1)
				If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
				Call AddLineBP(BSideWaist, P0)
				
				Call FilledCircleMarking(P0)
				Call FilledCircleMarking(P1)
				
			Case 2
				
				Call AddLineBP(BottomWristPt, BArmDepth)
				If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
				Call AddLineBP(BSideWaist, BArmDepth)
				
				Call Locate(BArmDepth, BSideWaist, 3, P0)
				Call Locate(BArmDepth, BottomWristPt, 3, P1)
				P2 = LocateMid1(P0, P1)
				LegLength = LINELENGTH(BArmDepth, P2)
				Call Locate(P2, BArmDepth, LegLength + 3, P0)
				Call DrawMarkings(BArmDepth, P0)
				Call CircleMarking(P0)
		End Select
		
		Dim dWristLength As Double
		' The wrist length sets where the placket marks fall, a quarter of it up from the bottom
		' corner.
		dWristLength = LINELENGTH(TopWristPt, BottomWristPt)
		
		'SLEEVE PLACKET
		
		Call Locate(BottomWristPt, TopWristPt, (dWristLength / 4), dpP4)
		Call Locate(BottomWristPt, TopWristPt, (dWristLength / 4) - 0.5, dpP5)
		Call Locate(dpP4, TopWristPt, 1, dpP6)
		Call Locate(dpP4, TopWristPt, 1.5, dpP7)
		
		Select Case udtStyleText.SleevePlacket
			Case "Tailored"
				Dim halfBox As Double
				' Total slash length 4.5.
				halfBox = 2.25 + 2.25 'allow for overlap
				
				Call Locate(dpP4, TopWristPt, halfBox, dpP6)
				Call LinePt(dpP4, dpP6, halfBox, gdRAngle, dpP6)
				Call DrawDartLeg(dpP4, dpP6)
			Case "Bias Bound"
				
				Call Locate(dpP4, TopWristPt, 3, dpP6)
				Call LinePt(dpP4, dpP6, 3, gdRAngle, dpP6)
				
				' The two legs end 0.125 on either side of dpP4, giving a narrow wedge for the
				' binding.
				Call Locate(dpP4, BottomWristPt, 0.125, dpP5)
				Call DrawDartLeg(dpP6, dpP5)
				Call FilledEaseCircleMarking(dpP5)
				
				Call Locate(dpP4, BottomWristPt, -0.125, dpP5)
				Call DrawDartLeg(dpP6, dpP5)
				Call DrawDartLeg(dpP4, dpP6)
			Case Else
				'square placket or no placket
				Select Case udtStyle.SleeveCuff
					Case Is <= 0 'plain no cuff
						
					' These cuff values, and values of 0 or less, get no placket mark.
					Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
					Case 2
						
						Call Locate(dpP4, TopWristPt, 3, dpP6)
						Call LinePt(dpP4, dpP6, 3, gdRAngle, dpP6)
						
						Call Locate(dpP4, BottomWristPt, 0.125, dpP5)
						Call DrawDartLeg(dpP6, dpP5)
						Call FilledEaseCircleMarking(dpP5)
						
						Call Locate(dpP4, BottomWristPt, -0.125, dpP5)
						Call DrawDartLeg(dpP6, dpP5)
						Call DrawDartLeg(dpP4, dpP6)
					Case Else
						' Ease marks at all four placket points for other cuffs.
						Call FilledEaseCircleMarking(dpP4)
						Call EaseCircleMarking(dpP6)
						Call EaseRectangleMarking(dpP5)
						Call EaseRectangleMarking(dpP7)
				End Select
		End Select
		
		'BACK WAIST DARTS
		If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackLiningWaistDarts()
		
		'SKIRTS
		Select Case giGarmentType
			
			' Garment type 3 with ULength 4 continues into the back skirt; other lengths close the
			' waist at centre back.
			Case 3
				Select Case udtStyle.ULength
					Case 4
						Call DrawLiningBackSkirt(BSideWaist, BHip, 139, colFacingBack)
					Case Else
						dpP0.X = -gdBodyWidth
						dpP0.Y = BSideWaist.Y
						Call AddLineBP(dpP0, BSideWaist)
				End Select
			Case 5 'one piece dress
				If udtStyle.ULength = 1 Then
					dpP0.X = -gdBodyWidth
					dpP0.Y = BSideWaist.Y
					Call AddLineBP(dpP0, BSideWaist)
				End If
			Case Else
				Call DrawLiningBackSkirt(BSideWaist, BHip, 139, colFacingBack)
		End Select
		
		' Seams are added to both back layers only when SeamAll is positive.
		If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)
		If udtSetting.SeamAll > 0 Then Call AddSeams(178, colFacingSideBack, True)
		
		' Add Piece Name
		dpP0.X = -(gdBodyWidth - 1)
		' Facing label 1 in from centre back and 2 above the facing bottom.
		dpP0.Y = FacingBotPt.Y + 2
		gsPieceName = "Facing Back"
		Call DrawText(dpP0, 178)
		
		' Add Piece Name
		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2
		gsPieceName = "Lining Back"
		Call DrawText(dpP0, 139)
		
		' Offsets grow with sleeve length so the long sleeve pieces do not overlap the front
		' pieces.
		dpP0.X = -(udtSetting.SleeveLength + 6) * 2
		dpP0.Y = 0
		Call SeparatePieces(139, dpP0)
		
		dpP0.X = -(udtSetting.SleeveLength + 6) * 2
		dpP0.Y = 5
		Call SeparatePieces(178, dpP0)
		
	End Sub
	
End Module
