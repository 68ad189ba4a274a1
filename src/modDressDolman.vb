''' <summary>
''' Drafts the front and back bodice pieces of dolman and kimono dresses, in plain and
''' shoulder-princess forms, by computing points from body measurements and style settings and
''' adding lines, arcs and markings to the active CAD drawing on per-piece layers. Each routine
''' follows the same path. It reads lengths, waist, hip and dart points, then sets the arm-depth and
''' side-waist corners and draws the neckline. Next it extends the shoulder line to the wrist and
''' draws the underarm seam. It finishes with the waistline, labels, seam allowances and belt, then
''' shifts finished layers sideways with SeparatePieces. All intermediate points live in module
''' fields shared by every routine, so each call overwrites the geometry of the last. The back
''' routines read gdFShLth, and the princess backs also read gdFSideseamLength, values written by
''' the matching front routine, and they use the HemAllowance a front call left, so a style's front
''' must be drafted before its back.
''' </summary>
Module modDressDolman
	''' <summary>
	''' Every field below is shared by all drafting routines in the module, so a value left by one
	''' call stays visible to the next call unless that call assigns it again.
	''' </summary>
	Private MidSidePt As modStructures.Point2d
	Private BLDartPoint As modStructures.Point2d
	Private FLDartPoint As modStructures.Point2d
	Private BUDartPoint As modStructures.Point2d
	Private BArmDepth As modStructures.Point2d
	Private FArmDepth As modStructures.Point2d
	''' <summary>
	''' Cup adjustment passed to the neckline and bust-point drawing; front routines reset it to 0
	''' and recompute it only for BodyType 0, back routines never assign it.
	''' </summary>
	Private BustAdj As Double
	Private SideDartAngle As Double
	Private ShoulderLeft As modStructures.Point2d
	Private ShoulderRight As modStructures.Point2d
	Private NeckPt As modStructures.Point2d
	Private ShoulderPt As modStructures.Point2d
	Private BSideWaist As modStructures.Point2d
	Private SideDartCenter As modStructures.Point2d
	Private SideDartPt As modStructures.Point2d
	Private SideTop As modStructures.Point2d
	Private SideBottom As modStructures.Point2d
	Private WaistLeftDart As modStructures.Point2d
	Private WaistRightDart As modStructures.Point2d
	Private TopWristPt As modStructures.Point2d
	Private BottomWristPt As modStructures.Point2d
	Private BHip As Double
	Private BChest As Double
	''' <summary>
	''' Assigned only by the front routines, from SeamAll; the back routines pass whatever value the
	''' last front call left here, or the Double default 0 if none ran.
	''' </summary>
	Private HemAllowance As Double
	Private FrontFinLength As Double
	Private BackFinLength As Double
	Private dpP0 As modStructures.Point2d
	Private dpP1 As modStructures.Point2d
	''' <summary>
	''' Radians, used only by the kimono routines to turn the wrist point: -4 degrees on the fronts,
	''' +3 degrees on the backs.
	''' </summary>
	Private dAngle As Double
	Private FChest As Double
	Private Depth As Double
	Private FHip As Double
	Private FWaist As Double
	Private BWaist As Double
	Private FSideWaist As modStructures.Point2d
	Private P0 As modStructures.Point2d
	Private P1 As modStructures.Point2d
	Private P2 As modStructures.Point2d
	''' <summary>
	''' Scratch length reused for unrelated values: half the shoulder plus the princess offset, or
	''' the arm-depth-to-side-waist distance used to build the underarm curve.
	''' </summary>
	Private LegLength As Double
	Private FUDartPoint As modStructures.Point2d
	
	''' <summary>
	''' Drafts the plain dolman front on layer 100, running the shoulder line straight out to the
	''' wrist; any exception is handed to GeneralError with this method's name and the catch block
	''' does not rethrow.
	''' </summary>
	Friend Sub DressDolmanFront()
		' ************************************************************
		' PURPOSE: Draw Front Dresses
		' Created: 08-22-98
		' Changes:
		' **************************************************************
		
		Try
			
			gActiveCAD.SetLayer(- 1, 100)
			gActiveCAD.SetColor(- 1, colUFront)
			
			' Front and back finished lengths are passed here first and again to
			' GetEmpireFinLength after the darts are computed, so the neckline call below receives
			' the revised front length.
			GetDressWaistLength(FrontFinLength, BackFinLength)
			
			' Only BodyType 0 gets a cup adjustment. Other body types keep BustAdj at 0.
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then
				BustCupAdjustment(BustAdj)
			End If
			
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			' Quarter of the eased chest, e.g. chest 36 plus ease 4 gives 10, which puts the
			' underarm corner at x = -10.
			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			
			HemAllowance = udtSetting.SeamAll
			' Two thirds of the Cf measurement, e.g. Cf 15 gives 10; it sets the arm-depth height
			' and the label height Depth + 2.
			Depth = udtMeas.Cf / 3 * 2
			
			'~~> X is InitialSideseamDartlocation
			FArmDepth.x = - FChest
			' With Depth 10 and Armdrop 1 the underarm corner sits at y = 7, so a larger Armdrop
			' moves it toward the waist line y = 0.
			FArmDepth.y = Depth - 2 - udtSetting.Armdrop
			
			'~~> X is Final Side Waist Location
			FSideWaist.x = - (FHip - 0.75)
			' Side waist lies on y = 0, 0.75 nearer x = 0 than the hip quarter, e.g. FHip 10 gives
			' x = -9.25.
			FSideWaist.y = 0
			
			' Arm depth and side waist must be set before this call because both are passed in;
			' SideBottom takes the place of FArmDepth in the princess routines.
			CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			GetEmpireFinLength(FrontFinLength, BackFinLength)
			
			
			' Blousing lowers both waist dart ends by the same amount, e.g. an end at y = 2 with
			' Blousing 1 moves to y = 1.
			WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
			WaistRightDart.y = WaistRightDart.y - udtSetting.Blousing
			
			' The dolman front has no side bust dart, so the neckline is drawn with a zero dart
			' angle.
			SideDartAngle = 0
			DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
			' Neck and shoulder points are read from the shared gdpFNeckPt and gdpFShldPt after
			' the neckline is drawn; a local ShoulderPt is needed because it gets moved below
			' while the shared point keeps its drafted position.
			NeckPt.x = gdpFNeckPt.x
			NeckPt.y = gdpFNeckPt.y
			ShoulderPt.x = gdpFShldPt.x
			ShoulderPt.y = gdpFShldPt.y
			
			' Front shoulder length is stored globally before the wrist is placed, because the
			' back routines reuse gdFShLth for their own wrist and shoulder points.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			' Wrist top is measured from NeckPt toward ShoulderPt at sleeve length + 6 + shoulder
			' length, e.g. 20 + 6 + 5 = 31.
			Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			' Bottom wrist is first placed half the sleeve hem from TopWristPt toward the neck,
			' then placed again by LinePt at the same distance with angle -gdRAngle; the backs use
			' +gdRAngle. A hem of 12 gives a 6-unit wrist edge.
			Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, - gdRAngle, BottomWristPt)
			
			DrawBustPt(BustAdj)
			' ShoulderPt is moved onto the neck-to-wrist line at the shoulder length, so the
			' shoulder notch sits on the overarm line that is actually drawn.
			Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
			FilledRectangleMarking(ShoulderPt)
			
			' MidSidePt is passed to the underarm seam call and then reused by the convertible
			' sleeve call.
			DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 100, colUFront)
			
			' A detachable sleeve hands the shoulder, wrist and underarm points to the
			' convertible-sleeve routine; otherwise the shoulder line and the wrist edge go on the
			' bodice itself.
			If udtStyle.SleeveDetachable Then
				ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, FArmDepth)
			Else
				DrawFrontShoulderLine(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
				AddLineBP((TopWristPt), (BottomWristPt))
			End If
			
			' Shoulder length is recomputed from the relocated ShoulderPt; gdFinWrist doubles the
			' half wrist edge, e.g. 6 gives 12.
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
			gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
			
			EmpireFrontWaistline()
			
			' A belted front or ULength 2 overrides gdFWaistLength with the front waist quarter
			' FWaist after the waistline is drawn.
			If udtStyle.BeltedFront Or udtStyle.ULength = 2 Then
				gdFWaistLength = FWaist
			End If
			
			
			' Label anchor two units on the +x side of the shared shoulder point and two above
			' Depth.
			dpP0.x = gdpFShldPt.x + 2
			dpP0.y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
			' Seam allowances are added only for a positive SeamAll; zero leaves the net outline.
			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If udtStyle.ULength = 2 Then BeltFront()
			
			' A gusset is drawn only for KimonoStyle 2, even on this dolman front.
			If udtStyle.KimonoStyle = 2 Then
				DrawGusset()
			End If
			
			
			
			
			' Detachable sleeve layer 126 is shifted 5 units in -x so it separates from the
			' bodice.
			If udtStyle.SleeveDetachable Then
				dpP0.x = - 5
				dpP0.y = 0
				SeparatePieces(126, dpP0)
			End If
			
		Catch ex As Exception
			' The method name, here DressDolmanFront, goes to GeneralError with the exception.
			Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(st, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Drafts the plain dolman back on layer 104. With no Try block, exceptions reach the caller.
	''' Sleeve and shoulder lengths depend on the gdFShLth left by DressDolmanFront.
	''' </summary>
	Friend Sub DressDolmanBack()
		' ************************************************************
		' PURPOSE: Draw Back UBodiceBack
		' Created: 08-22-98
		' Changes: 08-29-98 added dart angle
		' **************************************************************
		
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		
		GetDressWaistLength(FrontFinLength, BackFinLength)
		GetBackDartPoint(BUDartPoint, BLDartPoint)
		
		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		
		Depth = udtMeas.Cf / 3 * 2
		
		' Back side waist is measured in from gdBodyWidth, e.g. width 20 and BHip 9.5 give -(20 -
		' 8.75) = -11.25.
		BSideWaist.x = - (gdBodyWidth - (BHip - 0.75))
		BSideWaist.y = 0
		
		' Back underarm corner lies the eased chest quarter in from gdBodyWidth, e.g. 20 - 10
		' gives x = -10.
		BArmDepth.x = - (gdBodyWidth - BChest)
		BArmDepth.y = Depth - 2 - udtSetting.Armdrop
		
		CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
		GetEmpireFinLength(FrontFinLength, BackFinLength)
		
		' HemAllowance here is the value a front routine left in the shared field.
		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
		
		' Layer and colour are selected again after the neckline call, which takes its own layer
		' and colour arguments.
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		NeckPt.x = gdpBNeckPt.x
		NeckPt.y = gdpBNeckPt.y
		ShoulderPt.x = gdpBShldPt.x
		ShoulderPt.y = gdpBShldPt.y
		
		WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
		WaistRightDart.y = WaistRightDart.y - udtSetting.Blousing
		
		' Uses the front shoulder length gdFShLth, so the back wrist lies at the same distance
		' from the neck as the front one.
		Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		
		' ShoulderPt is first cut to the front shoulder length on the shoulder line, then moved
		' onto the neck-to-wrist line at that distance so the notch lies on the overarm.
		Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
		FilledRectangleMarking(ShoulderPt)
		' Bottom wrist starts half the hem from the wrist toward the shoulder and is then turned
		' by +gdRAngle, the opposite sign from the front.
		Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		
		DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 104, colUBack)
		
		If udtStyle.SleeveDetachable Then
			ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, BArmDepth)
			' With a cuff, the placket goes on the sleeve layer 127 when the sleeve is detachable,
			' or on back layer 104 otherwise.
			If udtStyle.SleeveCuff > 0 Then DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, colSleeveShortBack)
		Else
			DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
			AddLineBP(TopWristPt, BottomWristPt)
			If udtStyle.SleeveCuff > 0 Then DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)
		End If
		
		gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
		
		EmpireBackWaistline()
		
		' Belted back or ULength 2 overrides gdBWaistLength with the back waist quarter.
		If udtStyle.BeltedBack Or udtStyle.ULength = 2 Then gdBWaistLength = BWaist
		
		dpP0.x = - (gdBodyWidth - 3)
		dpP0.y = Depth + 2
		gsPieceName = "Back"
		DrawText(dpP0, 104)
		
		If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If udtStyle.ULength = 2 Then BeltBack()
		
		If udtStyle.SleeveDetachable Then
			' Offsets grow with sleeve length: with SleeveLength 20 the detached sleeve layer 127
			' moves to x = -60 and the back to -65, while without one the back moves to -52.
			dpP0.x = - ((udtSetting.SleeveLength + 10) * 2)
			dpP0.y = 0
			SeparatePieces(127, dpP0)
			
			dpP0.x = - ((udtSetting.SleeveLength + 10) * 2 + 5)
			dpP0.y = 0
			SeparatePieces(104, dpP0)
		Else
			dpP0.x = - ((udtSetting.SleeveLength + 6) * 2)
			dpP0.y = 0
			SeparatePieces(104, dpP0)
		End If
		
		' Keeps the shift applied to layer 104 in the shared gdBackXOffset.
		gdBackXOffset = dpP0.x
	End Sub
	
	''' <summary>
	''' Drafts a dolman front split by a shoulder princess seam into a centre front on layer 100 and
	''' a side front on layer 102. Error reporting matches the plain front.
	''' </summary>
	Friend Sub DressDolmanShoulderPrincessFront()
		' ************************************************************
		' PURPOSE: Draws Shoulder Princess Cape-Dresses drawing
		' Created:
		' Changes:
		' **************************************************************
		
		Dim SideWaistPt As modStructures.Point2d
		
		
		
		Try
			
			gActiveCAD.SetLayer(- 1, 100)
			gActiveCAD.SetColor(- 1, colUFront)
			
			GetDressWaistLength(FrontFinLength, BackFinLength)
			
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then
				BustCupAdjustment(BustAdj)
			End If
			
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			
			HemAllowance = udtSetting.SeamAll
			Depth = udtMeas.Cf / 3 * 2
			
			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			' The side dart angle from CalcAngle on the bust point and the two side dart ends is
			' passed to DrawNecklineFront in place of the 0 used by the plain dolman.
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			
			'~~> X is InitialSideseamDartlocation
			FArmDepth.x = - FChest
			FArmDepth.y = Depth - 2 - udtSetting.Armdrop
			
			'~~> X is Final Side Waist Location
			FSideWaist.x = - (FHip - 0.75)
			FSideWaist.y = 0
			
			' Empire darts take SideBottom as their upper side reference here; the dart ends are
			' then copied from the shared gdpEmpireFRDart and gdpEmpireFLDart before blousing
			' lowers them.
			CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			
			WaistRightDart.x = gdpEmpireFRDart.x
			WaistRightDart.y = gdpEmpireFRDart.y
			
			WaistLeftDart.x = gdpEmpireFLDart.x
			WaistLeftDart.y = gdpEmpireFLDart.y
			
			WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
			WaistRightDart.y = WaistRightDart.y - udtSetting.Blousing
			
			GetEmpireFinLength(FrontFinLength, BackFinLength)
			DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
			
			NeckPt.x = gdpFNeckPt.x
			NeckPt.y = gdpFNeckPt.y
			ShoulderPt.x = gdpFShldPt.x
			ShoulderPt.y = gdpFShldPt.y
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, - gdRAngle, BottomWristPt)
			
			'~~> Draw Fixed Shoulder Princess Seamline
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			'~~> this is fixed
			LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
			' Princess seam meets the shoulder at half the shoulder length plus ShoulderDartPos,
			' e.g. 5 / 2 + 0.5 = 3 from the neck. ShoulderLeft is a copy so both pieces start the
			' seam at one point.
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			ShoulderLeft.x = ShoulderRight.x
			ShoulderLeft.y = ShoulderRight.y
			' Centre front gets the neck-to-seam shoulder segment and a straight seam down to the
			' bust point.
			AddLineBP(NeckPt, ShoulderRight)
			AddLineBP(ShoulderRight, FUDartPoint)
			
			' Balance notches 2 units from the bust point, one up the princess seam and one toward
			' the right waist dart end.
			Locate(FUDartPoint, ShoulderRight, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)
			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)
			
			
			' From here to the grainline everything belongs to the side front piece on layer 102.
			gActiveCAD.SetLayer(- 1, 102)
			gActiveCAD.SetColor(- 1, colUSFront)
			' Side front seam runs straight to P0, 2 from the bust point, then arcs through P2
			' (1.75 toward the left dart end) to SideWaistPt (2 toward it), which is later passed
			' to EmpirePrincessFrontWaistline.
			Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, SideWaistPt)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			
			AddLineBP(ShoulderLeft, P0)
			AddArcBP(P0, P2, SideWaistPt)
			
			FilledRectangleMarking(P0)
			' P1 is still the centre-front notch computed above, so the same notch is marked again
			' on the side front layer.
			FilledRectangleMarking(P1)
			' Side front carries the outer shoulder from the princess point to ShoulderPt, which
			' this routine never moves onto the wrist line.
			AddLineBP(ShoulderLeft, ShoulderPt)
			
			FilledRectangleMarking(ShoulderPt)
			
			DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 102, colUSFront)
			
			' Layer 102 is selected again after each helper call, so the lines that follow stay on
			' the side front.
			gActiveCAD.SetLayer(- 1, 102)
			gActiveCAD.SetColor(- 1, colUSFront)
			
			If udtStyle.SleeveDetachable Then
				' With a detachable sleeve the princess point ShoulderRight, not ShoulderPt, is
				' passed as the sleeve's shoulder reference.
				ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderRight, MidSidePt, FArmDepth)
			Else
				DrawFrontShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
				gActiveCAD.SetLayer(- 1, 102)
				gActiveCAD.SetColor(- 1, colUSFront)
				AddLineBP((TopWristPt), (BottomWristPt))
			End If
			
			gActiveCAD.SetLayer(- 1, 102)
			gActiveCAD.SetColor(- 1, colUSFront)
			' Vertical grainline at x = FArmDepth.x + 3, from the arm depth height to 2 beyond the
			' finished front length.
			dpP0.x = FArmDepth.x + 3
			dpP0.y = FArmDepth.y
			dpP1.x = FArmDepth.x + 3
			dpP1.y = FrontFinLength + 2
			DrawGrainline(dpP0, dpP1)
			
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
			gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
			' gdFSideseamLength is written only by the princess fronts; the princess backs use it
			' to reset their arm depth so both side seams have the same length.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			EmpirePrincessFrontWaistline(SideWaistPt, FUDartPoint)
			
			If udtStyle.BeltedFront Or udtStyle.ULength = 2 Then
				gdFWaistLength = FWaist
			End If
			
			dpP0.x = ShoulderRight.x + 2
			dpP0.y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
			dpP0.x = FArmDepth.x + 2
			dpP0.y = FArmDepth.y + 2
			gsPieceName = "Side Front"
			DrawText(dpP0, 102)
			
			' Here the belt is drawn before the seam allowances, the reverse of the plain front.
			If udtStyle.ULength = 2 Then BeltFront()
			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
			
			' Side front layer 102 shifts 3 units in -x and a detachable sleeve layer 126 shifts
			' 10.
			dpP0.x = - 3
			dpP0.y = 0
			SeparatePieces(102, dpP0)
			
			If udtStyle.SleeveDetachable Then
				dpP0.x = - 10
				dpP0.y = 0
				SeparatePieces(126, dpP0)
			End If
			
			If udtStyle.KimonoStyle = 2 Then
				DrawGusset()
			End If
			
			
		Catch ex As Exception
			Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(st, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Drafts the dolman back split by a princess seam into back (104) and side back (105). It
	''' needs gdFShLth and gdFSideseamLength from DressDolmanShoulderPrincessFront and has no Try
	''' block.
	''' </summary>
	Friend Sub DressDolmanShoulderPrincessBack()
		' ************************************************************
		' PURPOSE: Draws Back Sheath Princess
		' Created: 08/16/98
		' Changes:
		' **************************************************************
		
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		
		GetDressWaistLength(FrontFinLength, BackFinLength)
		GetBackDartPoint(BUDartPoint, BLDartPoint)
		
		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		' In this routine the side waist comes from GetBackSideWaist rather than the gdBodyWidth
		' formula the other backs use.
		GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		
		' Half the Cb measurement, e.g. Cb 16 gives 8, whereas every other routine uses two thirds
		' of Cf.
		Depth = udtMeas.Cb / 2
		
		BArmDepth.x = - (gdBodyWidth - BChest)
		BArmDepth.y = Depth - 2 - udtSetting.Armdrop
		
		'~~> Final Side Waist Location
		CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
		
		GetEmpireFinLength(FrontFinLength, BackFinLength)
		' BArmDepth is placed again gdFSideseamLength from the side waist toward its computed
		' position, so the back side seam matches the front one.
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
		
		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
		
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		NeckPt.x = gdpBNeckPt.x
		NeckPt.y = gdpBNeckPt.y
		ShoulderPt.x = gdpBShldPt.x
		ShoulderPt.y = gdpBShldPt.y
		
		WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
		WaistRightDart.y = WaistRightDart.y - udtSetting.Blousing
		
		Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		
		Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		' Measured after ShoulderPt was cut to gdFShLth, so the seam point uses the front shoulder
		' length, e.g. 5 / 2 + 0.5 = 3 from the neck.
		LegLength = LINELENGTH(NeckPt, ShoulderPt)
		LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
		Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
		ShoulderLeft.x = ShoulderRight.x
		ShoulderLeft.y = ShoulderRight.y
		
		dpP0.x = BUDartPoint.x
		'Added to calculate correct back direction of shoulder princess arc
		dpP0.y = BUDartPoint.y + 0.25
		' The back's princess arc runs from the back dart point to ShoulderLeft on layer 104.
		AddArcBP(BUDartPoint, dpP0, ShoulderLeft)
		
		' Layer 105 from here holds the side back, including a second arc to ShoulderRight at the
		' same position as ShoulderLeft.
		gActiveCAD.SetLayer(- 1, 105)
		gActiveCAD.SetColor(- 1, colUSBack)
		
		FilledRectangleMarking(ShoulderPt)
		Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		
		dpP0.x = BUDartPoint.x
		'Added to calculate correct back direction of shoulder princess arc
		dpP0.y = BUDartPoint.y + 0.25
		AddArcBP(BUDartPoint, dpP0, ShoulderRight)
		
		' Grainline sits 4 units in -x from the shared gdpBArmDepth, not from the adjusted
		' BArmDepth.
		dpP0.x = gdpBArmDepth.x - 4
		dpP0.y = gdpBArmDepth.y + 2
		dpP1.x = gdpBArmDepth.x - 4
		dpP1.y = BackFinLength + 2
		DrawGrainline(dpP0, dpP1)
		
		DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 105, colUSBack)
		
		gActiveCAD.SetLayer(- 1, 105)
		gActiveCAD.SetColor(- 1, colUSBack)
		
		If udtStyle.SleeveDetachable Then
			' The convertible sleeve gets ShoulderLeft as its shoulder reference.
			ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)
			gActiveCAD.SetLayer(- 1, 105)
			gActiveCAD.SetColor(- 1, colUSBack)
			If udtStyle.SleeveCuff > 0 Then DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, colSleeveShortBack)
		Else
			DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
			gActiveCAD.SetLayer(- 1, 105)
			gActiveCAD.SetColor(- 1, colUSBack)
			AddLineBP(TopWristPt, BottomWristPt)
			If udtStyle.SleeveCuff > 0 Then DolmanSleevePlacket(TopWristPt, BottomWristPt, 105, colUSBack)
		End If
		
		gActiveCAD.SetLayer(- 1, 105)
		gActiveCAD.SetColor(- 1, colUSBack)
		
		gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
		
		' Side waist is copied to gdpBSideWaist before the princess back waistline is drawn.
		gdpBSideWaist.x = BSideWaist.x
		gdpBSideWaist.y = BSideWaist.y
		EmpirePrincessBackWaistline()
		
		If udtStyle.BeltedBack Or udtStyle.ULength = 2 Then
			gdBWaistLength = BWaist
		End If
		
		dpP0.x = - (gdBodyWidth - 1)
		dpP0.y = Depth + 2
		gsPieceName = "Back"
		DrawText(dpP0, 104)
		
		dpP0.x = BUDartPoint.x + 1
		dpP0.y = Depth + 2
		gsPieceName = "Side Back"
		DrawText(dpP0, 105)
		
		If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
		If udtStyle.ULength = 2 Then BeltBack()
		
		If udtStyle.SleeveDetachable Then
			' With SleeveLength 20 and a detachable sleeve, layer 127 moves to -62, the side back
			' to -68 and the back to -71; without one the side back moves to -57 and the back to
			' -60.
			dpP0.x = - (10 + (udtSetting.SleeveLength + 6) * 2)
			dpP0.y = 0
			SeparatePieces(127, dpP0)
		Else
			dpP0.x = - (5 + (udtSetting.SleeveLength + 6) * 2)
		End If
		
		If udtStyle.SleeveDetachable Then dpP0.x = dpP0.x - 6
		dpP0.y = 0
		SeparatePieces(105, dpP0)
		' The side back's shift is kept in gdSideBackXOffset, and the back, placed 3 further in
		' -x, is kept in gdBackXOffset.
		gdSideBackXOffset = dpP0.x
		
		dpP0.x = dpP0.x - 3
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.x
		
	End Sub
	
	''' <summary>
	''' Drafts the kimono front on layer 100. The overarm is turned 4 degrees, and the underarm is
	''' drawn either as a curve (KimonoStyle 1) or as straight seams with gusset marks (KimonoStyle
	''' 2). Any other KimonoStyle draws no underarm seam.
	''' </summary>
	Friend Sub DressKimonoFront()
		' *****************************************************************
		' PURPOSE: Draw Kimono Style Dresses
		' Created: 07-13-95
		' Changes:
		' Comments: Based on manual pattern 30
		' *****************************************************************
		
		Try
			
			gActiveCAD.SetLayer(- 1, 100)
			gActiveCAD.SetColor(- 1, colUFront)
			
			GetDressWaistLength(FrontFinLength, BackFinLength)
			' Dart points are read before the cup adjustment here, the reverse of the dolman
			' order.
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then
				BustCupAdjustment(BustAdj)
			End If
			
			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			
			HemAllowance = udtSetting.SeamAll
			Depth = udtMeas.Cf / 3 * 2
			
			'~~> X is InitialSideseamDartlocation
			FArmDepth.x = - FChest
			FArmDepth.y = Depth - 2 - udtSetting.Armdrop
			
			'~~> X is Final Side Waist Location
			FSideWaist.x = - (FHip - 0.75)
			FSideWaist.y = 0
			
			CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			GetEmpireFinLength(FrontFinLength, BackFinLength)
			
			WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
			WaistRightDart.y = WaistRightDart.y - udtSetting.Blousing
			
			SideDartAngle = 0
			DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
			
			NeckPt.x = gdpFNeckPt.x
			NeckPt.y = gdpFNeckPt.y
			ShoulderPt.x = gdpFShldPt.x
			ShoulderPt.y = gdpFShldPt.y
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			
			' ~~> Use dAngle to place TopWristPt @ the desired point
			dAngle = DEG2RAD(4)
			' TopWristPt is placed again by LinePt at the same distance from NeckPt with angle -4
			' degrees, about -0.0698 radians.
			LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, - dAngle, TopWristPt)
			
			Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, - gdRAngle, BottomWristPt)
			
			DrawBustPt(BustAdj)
			
			' Overarm from neck to wrist is drawn directly, with no separate shoulder-line
			' routine.
			AddLineBP((NeckPt), (TopWristPt))
			
			Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
			FilledRectangleMarking(ShoulderPt)
			AddLineBP((TopWristPt), (BottomWristPt))
			gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
			
			Select Case udtStyle.KimonoStyle
				
				' Curved underarm: with an arm-depth-to-side-waist length of 8, P0 and P1 lie 4
				' from FArmDepth on the side seam and the sleeve seam. P2 starts at their midpoint
				' and is pulled half its distance toward FArmDepth, and the arc P0, P2, P1 rounds
				' the corner.
				Case 1
					LegLength = LINELENGTH(FArmDepth, FSideWaist)
					Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
					Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
					P2 = LocateMid1(P0, P1)
					LegLength = LINELENGTH(FArmDepth, P2)
					Locate(P2, FArmDepth, LegLength / 2, P2)
					AddArcBP(P0, P2, P1)
					AddLineBP((BottomWristPt), (P1))
					' WaistFit 3 gives the side waist P0's x, so the lower side seam is vertical,
					' and the shared gdpFSideWaist is updated to match.
					If udtStyle.WaistFit = 3 Then
						FSideWaist.x = P0.x
						gdpFSideWaist.x = FSideWaist.x
					End If
					AddLineBP((FSideWaist), (P0))
					
					FilledCircleMarking(P0)
					FilledCircleMarking(P1)
				' Gusset style: sleeve and side seams meet at FArmDepth as straight lines, with a
				' rectangle mark SeamAll along the sleeve seam and a diamond mark SeamAll along
				' the side seam.
				Case 2
					AddLineBP((BottomWristPt), (FArmDepth))
					Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
					RectangleMarking(dpP0)
					If udtStyle.WaistFit = 3 Then
						FSideWaist.x = FArmDepth.x
						gdpFSideWaist.x = FSideWaist.x
					End If
					AddLineBP((FSideWaist), (FArmDepth))
					
					Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
					DrawDiamondMarking(dpP0)
					
					' P0 and P1 lie 3 from the corner on each seam, and the new P0 is measured
					' LegLength + 3 from their midpoint toward FArmDepth, which puts it 3 past the
					' corner for DrawMarkings and the circle mark.
					Locate(FArmDepth, FSideWaist, 3, P0)
					Locate(FArmDepth, BottomWristPt, 3, P1)
					P2 = LocateMid1(P0, P1)
					LegLength = LINELENGTH(FArmDepth, P2)
					Locate(P2, FArmDepth, LegLength + 3, P0)
					DrawMarkings(FArmDepth, P0)
					CircleMarking(P0)
			End Select
			
			gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
			
			EmpireFrontWaistline()
			
			If udtStyle.BeltedFront Or udtStyle.ULength = 2 Then
				gdFWaistLength = FWaist
			End If
			
			dpP0.x = gdpFShldPt.x + 2
			dpP0.y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If udtStyle.ULength = 2 Then BeltFront()
			
			If udtStyle.KimonoStyle = 2 Then
				DrawGusset()
			End If
			
		Catch ex As Exception
			Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(st, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Drafts the kimono back on layer 104 with the overarm turned +3 degrees. It uses the same two
	''' underarm styles as the front and adds placket or cuff marks at the wrist. There is no Try
	''' block, and gdFShLth must come from the front.
	''' </summary>
	Friend Sub DressKimonoBack()
		' ************************************************************
		' PURPOSE: Draw Back UBodiceBack
		' Created: 08-22-98
		' Changes: 08-29-98 added dart angle
		' **************************************************************
		
		Dim VsStartPt, VsEndPt As modStructures.Point2d
		Dim CuffStartPt As modStructures.Point2d
		Dim CuffEndPt As modStructures.Point2d
		
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		
		GetDressWaistLength(FrontFinLength, BackFinLength)
		GetBackDartPoint(BUDartPoint, BLDartPoint)
		
		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		
		Depth = udtMeas.Cf / 3 * 2
		
		BSideWaist.x = - (gdBodyWidth - (BHip - 0.75))
		BSideWaist.y = 0
		
		BArmDepth.x = - (gdBodyWidth - BChest)
		BArmDepth.y = Depth - 2 - udtSetting.Armdrop
		
		CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
		GetEmpireFinLength(FrontFinLength, BackFinLength)
		
		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
		
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		NeckPt.x = gdpBNeckPt.x
		NeckPt.y = gdpBNeckPt.y
		ShoulderPt.x = gdpBShldPt.x
		ShoulderPt.y = gdpBShldPt.y
		
		WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
		WaistRightDart.y = WaistRightDart.y - udtSetting.Blousing
		
		Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		' ~~> Use dAngle to place TopWristPt @ the desired point
		dAngle = DEG2RAD(3)
		' Positive 3-degree turn, against the front's -4 degrees.
		LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
		' ShoulderPt is set to the front shoulder length on the original shoulder line, then moved
		' onto the turned overarm line at the same distance.
		Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		AddLineBP((NeckPt), (TopWristPt))
		
		Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
		FilledRectangleMarking(ShoulderPt)
		
		Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		AddLineBP((TopWristPt), (BottomWristPt))
		
		Select Case udtStyle.KimonoStyle
			Case 1
				LegLength = LINELENGTH(BArmDepth, BSideWaist)
				Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
				Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
				P2 = LocateMid1(P0, P1)
				LegLength = LINELENGTH(BArmDepth, P2)
				Locate(P2, BArmDepth, LegLength / 2, P2)
				AddArcBP(P0, P2, P1)
				AddLineBP((BottomWristPt), (P1))
				If udtStyle.WaistFit = 3 Then
					BSideWaist.x = P0.x
					gdpBSideWaist.x = BSideWaist.x
				End If
				AddLineBP((BSideWaist), (P0))
				FilledCircleMarking(P0)
				FilledCircleMarking(P1)
			Case 2
				AddLineBP((BottomWristPt), (BArmDepth))
				Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
				RectangleMarking(dpP0)
				If udtStyle.WaistFit = 3 Then
					BSideWaist.x = BArmDepth.x
					gdpBSideWaist.x = BSideWaist.x
				End If
				AddLineBP((BSideWaist), (BArmDepth))
				Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
				DrawDiamondMarking(dpP0)
				Locate(BArmDepth, BSideWaist, 3, P0)
				Locate(BArmDepth, BottomWristPt, 3, P1)
				P2 = LocateMid1(P0, P1)
				LegLength = LINELENGTH(BArmDepth, P2)
				Locate(P2, BArmDepth, LegLength + 3, P0)
				DrawMarkings(BArmDepth, P0)
				CircleMarking(P0)
		End Select
		gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
		' Wrist marks: with a wrist edge of 6, CuffStartPt is 1.5 from BottomWristPt, VsStartPt
		' 1.0, CuffEndPt 1 further toward TopWristPt and VsEndPt 1.5 further.
		Dim WristLth As Double = LINELENGTH(TopWristPt, BottomWristPt)
		'~~> Flap
		Locate(BottomWristPt, TopWristPt, WristLth / 4, CuffStartPt)
		Locate(BottomWristPt, TopWristPt, WristLth / 4 - 0.5, VsStartPt)
		Locate(CuffStartPt, TopWristPt, 1, CuffEndPt)
		Locate(CuffStartPt, TopWristPt, 1.5, VsEndPt)
		
		' Placket text takes priority; SleeveCuff is checked only when the placket is neither
		' Tailored nor Bias Bound.
		Select Case udtStyleText.SleevePlacket
			' Tailored: a single 4.5-unit leg from CuffStartPt, turned by gdRAngle.
			Case "Tailored"
				Dim cVal As Double = 4.5
				Locate(CuffStartPt, TopWristPt, cVal, CuffEndPt)
				LinePt(CuffStartPt, CuffEndPt, cVal, gdRAngle, CuffEndPt)
				DrawDartLeg(CuffStartPt, CuffEndPt)
			' Bias Bound: a 3-unit leg turned by gdRAngle, plus two legs from its end to points
			' 0.125 either side of CuffStartPt, a 0.25 opening; VsStartPt is overwritten along the
			' way.
			Case "Bias Bound"
				Locate(CuffStartPt, TopWristPt, 3, CuffEndPt)
				LinePt(CuffStartPt, CuffEndPt, 3, gdRAngle, CuffEndPt)
				Locate(CuffStartPt, BottomWristPt, 0.125, VsStartPt)
				DrawDartLeg(CuffEndPt, VsStartPt)
				FilledEaseCircleMarking(VsStartPt)
				Locate(CuffStartPt, BottomWristPt, -0.125, VsStartPt)
				DrawDartLeg(CuffEndPt, VsStartPt)
				DrawDartLeg(CuffStartPt, CuffEndPt)
			Case Else
				If udtStyle.SleeveCuff > 0 Then
					Select Case udtStyle.SleeveCuff
						' These cuff codes get no wrist marks; cuff 2 repeats the Bias Bound
						' geometry, any other positive code gets ease marks at the four computed
						' points, and 0 or below gets nothing.
						Case 3, 5 To 8, 10, 11, 15, 16, 18
							
						Case 2
							Locate(CuffStartPt, TopWristPt, 3, CuffEndPt)
							LinePt(CuffStartPt, CuffEndPt, 3, gdRAngle, CuffEndPt)
							Locate(CuffStartPt, BottomWristPt, 0.125, VsStartPt)
							DrawDartLeg(CuffEndPt, VsStartPt)
							FilledEaseCircleMarking(VsStartPt)
							Locate(CuffStartPt, BottomWristPt, -0.125, VsStartPt)
							DrawDartLeg(CuffEndPt, VsStartPt)
							DrawDartLeg(CuffStartPt, CuffEndPt)
						Case Else
							FilledEaseCircleMarking(CuffStartPt)
							EaseCircleMarking(CuffEndPt)
							EaseRectangleMarking(VsStartPt)
							EaseRectangleMarking(VsEndPt)
					End Select
				End If
		End Select
		EmpireBackWaistline()
		
		If udtStyle.BeltedBack Or udtStyle.ULength = 2 Then gdBWaistLength = BWaist
		
		dpP0.x = - (gdBodyWidth - 3)
		dpP0.y = Depth + 2
		gsPieceName = "Back"
		DrawText(dpP0, 104)
		
		If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If udtStyle.ULength = 2 Then BeltBack()
		
		' With SleeveLength 20 the back layer moves to x = -52.
		dpP0.x = - ((udtSetting.SleeveLength + 6) * 2)
		dpP0.y = 0
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.x
	End Sub
	
	''' <summary>
	''' Drafts the kimono front split by a shoulder princess seam into centre front (100) and side
	''' front (102), combining the princess seam of the dolman version with the kimono overarm turn
	''' and underarm styles.
	''' </summary>
	Friend Sub DressKimonoShoulderPrincessFront()
		' *****************************************************************
		' PURPOSE: Draws Shoulder Princess Kimono Dress front
		' Created:
		' Changes:
		' Comments:
		' *****************************************************************
		
		Dim SideWaistPt As modStructures.Point2d
		
		Try
			gActiveCAD.SetLayer(- 1, 100)
			gActiveCAD.SetColor(- 1, colUFront)
			
			GetDressWaistLength(FrontFinLength, BackFinLength)
			
			BustAdj = 0
			If udtGlobal.BodyType = 0 Then
				BustCupAdjustment(BustAdj)
			End If
			
			
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			
			HemAllowance = udtSetting.SeamAll
			Depth = udtMeas.Cf / 3 * 2
			
			'~~> X is InitialSideseamDartlocation
			FArmDepth.x = - FChest
			FArmDepth.y = Depth - 2 - udtSetting.Armdrop
			
			'~~> X is Final Side Waist Location
			FSideWaist.x = - (FHip - 0.75)
			FSideWaist.y = 0
			
			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			
			CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
			
			WaistRightDart.x = gdpEmpireFRDart.x
			WaistRightDart.y = gdpEmpireFRDart.y
			
			WaistLeftDart.x = gdpEmpireFLDart.x
			WaistLeftDart.y = gdpEmpireFLDart.y
			
			GetEmpireFinLength(FrontFinLength, BackFinLength)
			DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
			
			NeckPt.x = gdpFNeckPt.x
			NeckPt.y = gdpFNeckPt.y
			ShoulderPt.x = gdpFShldPt.x
			ShoulderPt.y = gdpFShldPt.y
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
			
			Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
			
			' ~~> Use dAngle to place TopWristPt @ the desired point
			dAngle = DEG2RAD(4)
			LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, - dAngle, TopWristPt)
			Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, - gdRAngle, BottomWristPt)
			
			'~~> Draw Fixed Shoulder Princess Seamline
			LegLength = LINELENGTH(NeckPt, ShoulderPt)
			'~~> this is fixed
			LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			ShoulderLeft.x = ShoulderRight.x
			ShoulderLeft.y = ShoulderRight.y
			
			' Blousing is applied to the copied empire dart ends before the princess notches and
			' arc use them.
			WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
			WaistRightDart.y = WaistRightDart.y - udtSetting.Blousing
			
			AddLineBP((NeckPt), (ShoulderRight))
			AddLineBP((ShoulderRight), (FUDartPoint))
			
			Locate(FUDartPoint, ShoulderRight, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)
			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)
			
			gActiveCAD.SetLayer(- 1, 102)
			gActiveCAD.SetColor(- 1, colUSFront)
			Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, SideWaistPt)
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			
			AddLineBP(ShoulderLeft, P0)
			AddArcBP(P0, P2, SideWaistPt)
			
			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)
			AddLineBP((ShoulderLeft), (ShoulderPt))
			' The side front's overarm runs from ShoulderPt straight to the turned wrist point.
			AddLineBP((ShoulderPt), (TopWristPt))
			FilledRectangleMarking(ShoulderPt)
			
			AddLineBP((TopWristPt), (BottomWristPt))
			gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
			
			Select Case udtStyle.KimonoStyle
				
				Case 1
					LegLength = LINELENGTH(FArmDepth, FSideWaist)
					Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
					Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
					P2 = LocateMid1(P0, P1)
					LegLength = LINELENGTH(FArmDepth, P2)
					Locate(P2, FArmDepth, LegLength / 2, P2)
					AddArcBP(P0, P2, P1)
					AddLineBP((BottomWristPt), (P1))
					' In this routine WaistFit 3 gives the side waist FArmDepth's x in both
					' underarm styles and changes only the module field.
					If udtStyle.WaistFit = 3 Then FSideWaist.x = FArmDepth.x
					AddLineBP((FSideWaist), (P0))
					FilledCircleMarking(P0)
					FilledCircleMarking(P1)
				Case 2
					AddLineBP((BottomWristPt), (FArmDepth))
					Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
					RectangleMarking(dpP0)
					If udtStyle.WaistFit = 3 Then FSideWaist.x = FArmDepth.x
					AddLineBP((FSideWaist), (FArmDepth))
					Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
					DrawDiamondMarking(dpP0)
					Locate(FArmDepth, FSideWaist, 3, P0)
					Locate(FArmDepth, BottomWristPt, 3, P1)
					P2 = LocateMid1(P0, P1)
					LegLength = LINELENGTH(FArmDepth, P2)
					Locate(P2, FArmDepth, LegLength + 3, P0)
					DrawMarkings(FArmDepth, P0)
					CircleMarking(P0)
			End Select
			
			' Draw Grainline
			dpP0.x = FArmDepth.x + 3
			dpP0.y = FArmDepth.y
			dpP1.x = FArmDepth.x + 3
			dpP1.y = FrontFinLength + 2
			DrawGrainline(dpP0, dpP1)
			
			gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
			' Stored for the princess back, which resets its arm depth to this side seam length.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			EmpirePrincessFrontWaistline(SideWaistPt, FUDartPoint)
			
			If udtStyle.BeltedFront Or udtStyle.ULength = 2 Then
				gdFWaistLength = FWaist
			End If
			
			dpP0.x = ShoulderRight.x + 2
			dpP0.y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
			dpP0.x = FArmDepth.x + 2
			dpP0.y = FArmDepth.y + 2
			gsPieceName = "Side Front"
			DrawText(dpP0, 102)
			
			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
			
			If udtStyle.ULength = 2 Then BeltFront()
			' Only the side front layer is shifted; this routine has no detachable-sleeve
			' handling.
			dpP0.x = - 3
			dpP0.y = 0
			SeparatePieces(102, dpP0)
			
			If udtStyle.KimonoStyle = 2 Then
				DrawGusset()
			End If
			
		Catch ex As Exception
			Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(st, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Drafts the kimono back split into back (104) and side back (105), with the +3 degree
	''' overarm, the kimono underarm styles and wrist marks. It needs gdFShLth and gdFSideseamLength
	''' from DressKimonoShoulderPrincessFront and has no Try block.
	''' </summary>
	Friend Sub DressKimonoShoulderPrincessBack()
		' *****************************************************************
		' PURPOSE: Draw Shoulder Princess Sheath Back Pattern
		' Created:
		' Changes:
		' Comments:
		' *****************************************************************
		
		Dim VsStartPt, VsEndPt As modStructures.Point2d
		Dim CuffEndPt As modStructures.Point2d
		Dim CuffStartPt As modStructures.Point2d
		
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		
		GetDressWaistLength(FrontFinLength, BackFinLength)
		GetBackDartPoint(BUDartPoint, BLDartPoint)
		
		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		Depth = udtMeas.Cf / 3 * 2
		BSideWaist.x = - (gdBodyWidth - (BHip - 0.75))
		BSideWaist.y = 0
		
		BArmDepth.x = - (gdBodyWidth - BChest)
		BArmDepth.y = Depth - 2 - udtSetting.Armdrop
		
		CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
		GetEmpireFinLength(FrontFinLength, BackFinLength)
		
		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
		
		gActiveCAD.SetLayer(- 1, 104)
		gActiveCAD.SetColor(- 1, colUBack)
		
		' Arm depth is placed again gdFSideseamLength from the side waist before any underarm
		' point is built from it.
		Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
		
		NeckPt.x = gdpBNeckPt.x
		NeckPt.y = gdpBNeckPt.y
		ShoulderPt.x = gdpBShldPt.x
		ShoulderPt.y = gdpBShldPt.y
		
		WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
		WaistRightDart.y = WaistRightDart.y - udtSetting.Blousing
		
		Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
		
		' ~~> Use dAngle to place TopWristPt @ the desired point
		dAngle = DEG2RAD(3)
		LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
		
		Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		
		LegLength = LINELENGTH(NeckPt, ShoulderPt)
		'~~> this is fixed
		LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
		Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
		ShoulderLeft.x = ShoulderRight.x
		ShoulderLeft.y = ShoulderRight.y
		
		' The back's shoulder runs from the neck to the princess point, followed by the arc from
		' the dart point on layer 104.
		AddLineBP(NeckPt, ShoulderLeft)
		
		dpP0.x = BUDartPoint.x
		'Added to calculate correct back direction of shoulder princess arc
		dpP0.y = BUDartPoint.y + 0.25
		
		AddArcBP(BUDartPoint, dpP0, ShoulderLeft)
		
		gActiveCAD.SetLayer(- 1, 105)
		gActiveCAD.SetColor(- 1, colUSBack)
		
		' The side back's shoulder runs straight from the princess point to the turned wrist on
		' layer 105.
		AddLineBP(ShoulderLeft, TopWristPt)
		FilledRectangleMarking(ShoulderPt)
		
		Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		AddLineBP(TopWristPt, BottomWristPt)
		
		Select Case udtStyle.KimonoStyle
			Case 1
				LegLength = LINELENGTH(BArmDepth, BSideWaist)
				Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
				Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
				P2 = LocateMid1(P0, P1)
				LegLength = LINELENGTH(BArmDepth, P2)
				Locate(P2, BArmDepth, LegLength / 2, P2)
				AddArcBP(P0, P2, P1)
				AddLineBP((BottomWristPt), (P1))
				If udtStyle.WaistFit = 3 Then BSideWaist.x = BArmDepth.x
				AddLineBP((BSideWaist), (P0))
				FilledCircleMarking(P0)
				FilledCircleMarking(P1)
			Case 2
				AddLineBP((BottomWristPt), (BArmDepth))
				Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
				RectangleMarking(dpP0)
				If udtStyle.WaistFit = 3 Then BSideWaist.x = BArmDepth.x
				AddLineBP((BSideWaist), (BArmDepth))
				Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
				DrawDiamondMarking(dpP0)
				Locate(BArmDepth, BSideWaist, 3, P0)
				Locate(BArmDepth, BottomWristPt, 3, P1)
				P2 = LocateMid1(P0, P1)
				LegLength = LINELENGTH(BArmDepth, P2)
				Locate(P2, BArmDepth, LegLength + 3, P0)
				DrawMarkings(BArmDepth, P0)
				CircleMarking(P0)
		End Select
		gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
		
		Dim WristLth As Double = LINELENGTH(TopWristPt, BottomWristPt)
		'~~> Flap
		Locate(BottomWristPt, TopWristPt, WristLth / 4, CuffStartPt)
		Locate(BottomWristPt, TopWristPt, WristLth / 4 - 0.5, VsStartPt)
		Locate(CuffStartPt, TopWristPt, 1, CuffEndPt)
		Locate(CuffStartPt, TopWristPt, 1.5, VsEndPt)
		
		Select Case udtStyleText.SleevePlacket
			Case "Tailored"
				Dim cVal As Double = 4.5
				Locate(CuffStartPt, TopWristPt, cVal, CuffEndPt)
				LinePt(CuffStartPt, CuffEndPt, cVal, gdRAngle, CuffEndPt)
				DrawDartLeg(CuffStartPt, CuffEndPt)
			Case "Bias Bound"
				Locate(CuffStartPt, TopWristPt, 3, CuffEndPt)
				LinePt(CuffStartPt, CuffEndPt, 3, gdRAngle, CuffEndPt)
				Locate(CuffStartPt, BottomWristPt, 0.125, VsStartPt)
				DrawDartLeg(CuffEndPt, VsStartPt)
				FilledEaseCircleMarking(VsStartPt)
				Locate(CuffStartPt, BottomWristPt, -0.125, VsStartPt)
				DrawDartLeg(CuffEndPt, VsStartPt)
				DrawDartLeg(CuffStartPt, CuffEndPt)
			Case Else
				If udtStyle.SleeveCuff > 0 Then
					Select Case udtStyle.SleeveCuff
						Case 3, 5 To 8, 10, 11, 15, 16, 18
							
						Case 2
							Locate(CuffStartPt, TopWristPt, 3, CuffEndPt)
							LinePt(CuffStartPt, CuffEndPt, 3, gdRAngle, CuffEndPt)
							Locate(CuffStartPt, BottomWristPt, 0.125, VsStartPt)
							DrawDartLeg(CuffEndPt, VsStartPt)
							FilledEaseCircleMarking(VsStartPt)
							Locate(CuffStartPt, BottomWristPt, -0.125, VsStartPt)
							DrawDartLeg(CuffEndPt, VsStartPt)
							DrawDartLeg(CuffStartPt, CuffEndPt)
						Case Else
							FilledEaseCircleMarking(CuffStartPt)
							EaseCircleMarking(CuffEndPt)
							EaseRectangleMarking(VsStartPt)
							EaseRectangleMarking(VsEndPt)
					End Select
				End If
		End Select
		
		dpP0.x = BUDartPoint.x
		'Added to calculate correct back direction of shoulder princess arc
		dpP0.y = BUDartPoint.y + 0.25
		
		' The side back's princess arc is drawn after the wrist marks, still on layer 105.
		AddArcBP(BUDartPoint, dpP0, ShoulderRight)
		
		dpP0.x = BArmDepth.x - 4
		dpP0.y = BArmDepth.y + 2
		dpP1.x = BArmDepth.x - 4
		dpP1.y = BackFinLength + 2
		DrawGrainline(dpP0, dpP1)
		
		gdpBSideWaist.x = BSideWaist.x
		gdpBSideWaist.y = BSideWaist.y
		EmpirePrincessBackWaistline()
		
		If udtStyle.BeltedBack Or udtStyle.ULength = 2 Then gdBWaistLength = BWaist
		
		dpP0.x = - (gdBodyWidth - 1)
		dpP0.y = Depth + 2
		gsPieceName = "Back"
		DrawText(dpP0, 104)
		
		dpP0.x = BUDartPoint.x + 1
		dpP0.y = Depth + 2
		gsPieceName = "Side Back"
		DrawText(dpP0, 105)
		
		If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
		If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
		If udtStyle.ULength = 2 Then BeltBack()
		
		' With SleeveLength 20 the back moves to -55 and the side back to -52, 3 apart; each shift
		' is kept in its shared offset.
		dpP0.x = - (3 + (udtSetting.SleeveLength + 6) * 2)
		dpP0.y = 0
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.x
		
		dpP0.x = - ((udtSetting.SleeveLength + 6) * 2)
		dpP0.y = 0
		SeparatePieces(105, dpP0)
		gdSideBackXOffset = dpP0.x
	End Sub
End Module
