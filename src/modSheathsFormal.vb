Option Strict Off
Option Explicit On

Module modSheathsFormal

	' ----------------------------------------------------------
	' Creation Date:    23/11/16
	' Last updated:     23/11/16
	'
	' Sheath based on D1109
	' ----------------------------------------------------------

	' Local Variables
	Private SideFrontFinLength As Double
	Private SideBackFinLength As Double
	Private BChest As Double
	Private FChest As Double
	Private Depth As Double
	Private FWaist As Double
	Private FrontFinLength As Double
	Private BackFinLength As Double
	Private FHip As Double
	Private BHip As Double
	Private BustAdj As Double
	Private BWaist As Double
	Private BArmDepth As Point2d
	Private BNeckPt As Point2d
	Private FArmDepth As Point2d ' Armhole depth
	Private ArmscyeTop As Point2d ' Top of the Armhole
	Private ArmscyeBottom As Point2d ' Bottom of the armhole
	Private ShoulderLeft As Point2d ' Shoulder Left
	Private ShoulderRight As Point2d ' Shoulder Right
	Private NeckPt As Point2d ' Neckline point
	Private ShoulderPt As Point2d ' Shoulder Point
	Private LArmMid As Point2d ' Lower Armhole Mid point
	Private UarmMid As Point2d ' Upper armhole Mid point
	Private HemAllowance As Double
	Private BSideWaist As Point2d ' Back Side Waist
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private FSideWaist As Point2d ' Front Side Waist
	Private FUDartPoint As Point2d
	Private FLDartPoint As Point2d

' ------------------------------------------------------------------------------
' Creation Date:    23/11/16
'
' Traced on Front
' ------------------------------------------------------------------------------
Friend Sub SheathD1109Front()

	Try

		Dim side As Double
		Dim width As Double
		Dim dpNeck1 As Point2d
		Dim dpNeck2 As Point2d
		Dim dpP0Temp As Point2d
		Dim dpP1Temp As Point2d
		Dim bottomNeckPt As Point2d

		' Each piece is kept on its own layer (100 front, 102 side front, 104 back, 105 side
		' back). AddSeams and SeparatePieces act on a whole layer, so the layer must be set before
		' drawing.
		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)
		giFBodySide = 0

		' No Front Dart
		udtSetting.UFDartLength = 0.0#

		' Calculate Skirt Length
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)


		' Get the locations of the darts
		GetFrontDartPoint(FUDartPoint, FLDartPoint)

		' Get the Bustcup Across
		BustCupAdjustment(BustAdj)

		' Get the Chest measurement
		GetChest(FChest, BChest)

		' Get the Front Waist measurement
		GetWaist(FWaist, BWaist)

		' Get the Front Hip measurement
		GetHip(FHip, BHip)

		' Get the Side Waist point
		GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

		' Calculate the width of the body
		width = udtMeas.FWidth / 2.0# + gdDesignEase

		' Front Across
		side = width - 0.25# + udtSetting.FChestWidth

		' Calculate the depth of the Front
		Depth = udtMeas.Cb / 2.0#

		' Calculate the Armhole depth
		FArmDepth.X = -FChest
		FArmDepth.Y = Depth - udtSetting.Armdrop

		' Calculate Front Neckline
		CalcNeckline()

		' Calculate Front Neck and Shoulder Points
		CalcNeckShoulderPoints(BustAdj)

		NeckPt.X = gdpFNeckPt.X
		NeckPt.Y = gdpFNeckPt.Y
		ShoulderPt.X = gdpFShldPt.X
		ShoulderPt.Y = gdpFShldPt.Y

		'    InnerArmScyeLength

		UarmMid.X = ShoulderPt.X + 0.125
		UarmMid.Y = ShoulderPt.Y - 0.75

		' Get the point of the Top of the Shoulder
		ArmscyeTop.X = -side
		' Halfway between Depth and Cf, then moved by chest level, armdrop and twice the bust
		' adjustment. Example: Cb 30 (Depth 15), Cf 25 gives 20 before those adjustments.
		ArmscyeTop.Y = CDbl((udtMeas.Cf - Depth)) / 2.0# + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2.0#)

		LArmMid.X = ArmscyeTop.X
		LArmMid.Y = ArmscyeTop.Y - 0.25

		' Bottom of the armhole
		ArmscyeBottom.X = ArmscyeTop.X
		ArmscyeBottom.Y = ArmscyeTop.Y

		'Draw Bust point markings
		DrawBustPt(BustAdj)

		' Draw the shoulder line
		DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)


		' Draw the armhole of the front
		DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

		'Draw the Side seam of the sheath front
		AddLineBP(FArmDepth, FSideWaist)
		' Get the Side Seam length
		gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

		' Draw the Sheath front Skirt
		DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)

		giFBodySide = 1

		dpNeck1.X = 0.0#
		dpNeck1.Y = udtMeas.Cf - udtSetting.FNeckDepth
		'Draw the front neck dart in the neckline
		dpNeck2.X = -FUDartPoint.X + 1.0#
		dpNeck2.Y = gdpFNeckPt.Y - udtSetting.DartPtVert / 2.0#

		dpP0.X = dpNeck2.X
		dpP0.Y = FUDartPoint.Y + udtSetting.BustRadius


		' Mirrors the armhole depth and side waist to positive X, where the side front panel is
		' built.
		dpP0Temp.X = -FArmDepth.X
		dpP0Temp.Y = FArmDepth.Y
		dpP1Temp.X = -FSideWaist.X
		dpP1Temp.Y = FSideWaist.Y
		Locate(dpP1Temp, dpP0Temp, 2.0, bottomNeckPt)

		FilledCircleMarking(dpNeck1)
		FilledRectangleMarking(bottomNeckPt)
		AddArcBP(NeckPt, dpNeck1, bottomNeckPt)
		gdFNeckBinding = LENGTHOFARC(NeckPt, dpNeck1, bottomNeckPt)

		AddLineBP(bottomNeckPt, dpP1Temp)
		dpP0.X = 0.0#
		dpP0.Y = FArmDepth.Y - 3.0#
		dpP1.X = dpP0.X
		' The grainline stops 2 above the finished length.
		dpP1.Y = -(udtSetting.FinLength - 2)
		DrawGrainline(dpP0, dpP1)

		' From here lines go to the side front layer until layer 100 is set again for the skirt.
		gActiveCAD.SetLayer(-1, 102)
		gActiveCAD.SetColor(-1, colUSFront)

		AddLineBP(dpP0Temp, bottomNeckPt)

		'Curve to use for bustcup adjustment
		dpP0.X = dpP0Temp.X - 0.25#
		dpP0.Y = dpP0Temp.Y + 0.05#
		AddArcBP(dpNeck2, dpP0, dpP0Temp)
		gdFArmholeBinding = LENGTHOFARC(dpNeck2, dpP0, dpP0Temp)

		' Add neckline
		AddLineBP(dpNeck2, dpNeck1)
		'Binding length
		gdRFNeckBinding = LINELENGTH(dpNeck2, dpNeck1)

		LocatePtArc(bottomNeckPt, dpNeck1, NeckPt, 0.25, dpP1)
		AddArcBP(bottomNeckPt, dpP1, dpNeck1)

		' Repeated so the side front layer carries its own neck markings.
		FilledCircleMarking(dpNeck1)
		FilledRectangleMarking(bottomNeckPt)

		dpP0.X = dpP0Temp.X - 3.0#
		dpP0.Y = dpP0Temp.Y
		dpP1.X = dpP0.X
		dpP1.Y = dpP0Temp.Y - 3.0#
		DrawGrainline(dpP0, dpP1)

		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)

		DrawSheathFrontSkirt(dpP1Temp, FHip, 100, colUFront)

		' Add all the seams
		If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)
		' Seam allowances are added only when SeamAll is above zero; zero or less leaves the
		' pieces without them.
		If udtSetting.SeamAll > 0.0# Then AddSeams(102, colUSFront, True)

		' Enter Piece name
		dpP0.X = -3.0#
		dpP0.Y = FArmDepth.Y
		' DrawStyleText reads the name from gsPieceName, so it must be set first.
		gsPieceName = "Front"
		DrawStyleText(dpP0, 100)

		'
		dpP0.X = 5.0#
		dpP0.Y = FArmDepth.Y
		gsPieceName = "Side Front"
		DrawText(dpP0, 102)

		' The back is drawn here, before the side front is moved. Its exceptions are caught by
		' this routine's handler, since SheathD1109Back has none of its own.
		SheathD1109Back()

		dpP0.X = 10.0#
		dpP0.Y = 0.0#
		SeparatePieces(102, dpP0)

	Catch ex As Exception
		GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
	End Try
End Sub

' ------------------------------------------------------------------------------
' Creation Date:    23/11/16
'
' Traced on Back
'
' Lengthen the back as much shoulder level as that of the front
' and for the difference and the testing of the side seams
' ------------------------------------------------------------------------------
Friend Sub SheathD1109Back()

	gActiveCAD.SetLayer(-1, 104)
	gActiveCAD.SetColor(-1, colUBack)
	giBBodySide = 0

	' Measurements are read again here; from the front the back takes only the side seam length.
	GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

	GetChest(FChest, BChest)

	' Get the Back Waist measurement
	GetWaist(FWaist, BWaist)

	' Get the Back Hip measurement
	GetHip(FHip, BHip)

	' Get the Side Waist point back
	GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)


	' Depth
	Depth = udtMeas.Cb / 2.0#

	' Calculate the Armhole depth
	BArmDepth.X = -(gdBodyWidth - BChest)
	BArmDepth.Y = Depth

	' Uses the front side seam length saved by SheathD1109Front, so the front must be drawn first.
	' Calling this routine alone takes whatever value is left from an earlier run.
	CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)

	Dim neckDartUnderArmPt As Point2d
	Dim bottomNeckPt As Point2d
	Dim verticalOffsetPt As Point2d

	' Set again after CalcBackArmDepth so X is always the chest-based value whatever that call
	' leaves; only Y is taken from it.
	BArmDepth.X = -(gdBodyWidth - BChest)

	NeckPt.X = gdpBNeckPt.X
	NeckPt.Y = gdpBNeckPt.Y

	ShoulderPt.X = gdpBShldPt.X
	ShoulderPt.Y = gdpBShldPt.Y

	' Determine the Back Neck Point
	Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)

	'    InnerArmScyeLength

	UarmMid.X = ShoulderPt.X - 0.125
	UarmMid.Y = ShoulderPt.Y - 0.75

	ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
	' Halfway between shoulder and armhole depth plus the chest level. Example: shoulder Y 28, arm
	' depth Y 15 gives 21.5.
	ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2.0# + udtSetting.BChestLevel
	AddLineBP(NeckPt, ShoulderPt)

	' Draw the armhole of the back
	DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

	' Draw the side seam
	AddLineBP(BArmDepth, BSideWaist)

	' Draw the Sheath Back Skirt
	DrawSheathBackSkirt(BSideWaist, BHip, 104, colUBack)

	giBBodySide = 1

	Dim OuterBackNeckPt As Point2d
	Dim BottomNeckUnderArm As Point2d

	OuterBackNeckPt.X = -gdBodyWidth
	OuterBackNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

	' The side back is built beyond the centre back, one back chest width further out.
	BottomNeckUnderArm.X = -(gdBodyWidth + BChest)
	BottomNeckUnderArm.Y = BArmDepth.Y

	' Mirrors the back side waist about the centre back at -gdBodyWidth. Example: gdBodyWidth 20,
	' BSideWaist.X -15 gives -25.
	neckDartUnderArmPt.X = -(gdBodyWidth + (gdBodyWidth - System.Math.Abs(BSideWaist.X)))
	neckDartUnderArmPt.Y = BSideWaist.Y

	verticalOffsetPt.X = -(gdBodyWidth + BChest / 2.0#)
	verticalOffsetPt.Y = ArmscyeTop.Y

	Locate(neckDartUnderArmPt, BottomNeckUnderArm, 2.0#, bottomNeckPt)

	AddArcBP(NeckPt, OuterBackNeckPt, bottomNeckPt)
	' Store the back neckline binding
	gdBNeckBinding = LENGTHOFARC(NeckPt, OuterBackNeckPt, bottomNeckPt)

	AddLineBP(bottomNeckPt, neckDartUnderArmPt)

	' Back Neck Marking
	FilledCircleMarking(OuterBackNeckPt)
	FilledRectangleMarking(bottomNeckPt)

	' Grainline
	dpP0.X = -gdBodyWidth
	dpP0.Y = OuterBackNeckPt.Y - 2.0#
	dpP1.X = dpP0.X
	dpP1.Y = -(udtSetting.FinLength - 2)
	DrawGrainline(dpP0, dpP1)

	' 3 -----------------------------------------------------------------
	gActiveCAD.SetLayer(-1, 105)
	gActiveCAD.SetColor(-1, colUSBack)

	' Add Back Side seam Panel
	AddLineBP(BottomNeckUnderArm, bottomNeckPt)

	' Side seam piece
	dpP1.X = BottomNeckUnderArm.X + 0.25
	dpP1.Y = BottomNeckUnderArm.Y + 0.05
	AddArcBP(verticalOffsetPt, dpP1, BottomNeckUnderArm)
	'Store the back armhole binding length
	gdBArmholeBinding = LENGTHOFARC(verticalOffsetPt, dpP1, BottomNeckUnderArm)
	'Neckline
	AddLineBP(verticalOffsetPt, OuterBackNeckPt)
	gdLBNeckBinding = LINELENGTH(verticalOffsetPt, OuterBackNeckPt)

	LocatePtArc(bottomNeckPt, OuterBackNeckPt, NeckPt, 0.25, dpP1)
	AddArcBP(bottomNeckPt, dpP1, OuterBackNeckPt)

	' Repeated so the side back layer carries its own neck markings.
	FilledCircleMarking(OuterBackNeckPt)
	FilledRectangleMarking(bottomNeckPt)

	' Outer Marking point
	dpP0.X = BottomNeckUnderArm.X + 3.0#
	dpP0.Y = BArmDepth.Y + 1.0#
	dpP1.X = BottomNeckUnderArm.X + 3.0#
	dpP1.Y = BArmDepth.Y - 3.0#
	DrawGrainline(dpP0, dpP1)

	gActiveCAD.SetLayer(-1, 104)
	gActiveCAD.SetColor(-1, colUBack)

	DrawSheathBackSkirt(neckDartUnderArmPt, BHip, 104, colUBack)

	dpP0.X = -(gdBodyWidth - 3.0#)
	dpP0.Y = BArmDepth.Y - 2.0#
	gsPieceName = "Back"
	DrawText(dpP0, 104)

	dpP0.X = BottomNeckUnderArm.X + 2.0#
	dpP0.Y = BArmDepth.Y - 2.0#
	gsPieceName = "Side Back"
	DrawText(dpP0, 105)

	' Add all the seams
	If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)
	If udtSetting.SeamAll > 0.0# Then AddSeams(105, colUSBack, True)

	' Spacing uses the front hip. Example: FHip 10 puts the back at -15 and the side back at -25.
	dpP0.X = -(FHip + 5.0#)
	dpP0.Y = 0.0#
	SeparatePieces(104, dpP0)

	' Move the cursor to a new position for the next piece
	dpP0.X = -(FHip + 15.0#)
	dpP0.Y = 0.0#
	SeparatePieces(105, dpP0)

	' Holds the last separation offset, the side back position.
	gdBackXOffset = dpP0.X
End Sub
End Module
