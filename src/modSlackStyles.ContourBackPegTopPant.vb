' Drafts three pant pattern variants on the active CAD drawing: a contoured back split into Back
' and Side Back panels, and a peg-top front and back. Each routine gets body landmarks from
' GetPantDimensions, hem ends from the pant-length routines and knee points from the knee-line
' routines, then draws seamlines with AddLineBP and AddArcBP. Module-level scratch points
' (dpP0–dpP2, P0, P1), LegLength and dAngle are reused from step to step, so each value must be
' set before the next call reads it. Crotch length, waist length and knee width are left in module
' globals. In the peg-top pieces, the upper points are swung about knee-level pivots by an angle,
' which narrows the leg toward the knee.
Partial Module modSlackStyles

	Friend Sub ContourPantBack()

		' Every later point is built from the landmarks handed to GetPantDimensions, so this call
		' has to come first.
		Call modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip,
											BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
											BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt,
											BCrotchExt, FDart, BDart, SDart)

		' Ss and Inseam are used below as the side-seam and inseam hem ends, and GetBackKneeLine
		' also takes them, so they are set before it.
		Call modPantLengths.SlackBackPantLength(Ss, Inseam)
		'default

		Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

		' This overrides the BDart value that was passed to GetPantDimensions.
		BDart = 1 / 2

		'center back
		Dim BCb As Point2d
		' BCb lies on the grain line at crotch level. It anchors the split between the two panels:
		' the Back arc bows 1/2 to one side of it and the Side Back arc 1/2 to the other.
		BCb.X = BSideHip.X - BGrain
		BCb.Y = BCrotchPt.Y

		' AddSeams, DrawText and SeparatePieces later pick pieces by layer number, so every Back
		' outline must be drawn while layer 112 is active, and every Side Back outline while 113
		' is active.
		Call gActiveCAD.SetLayer(-1, 112)
		Call gActiveCAD.SetColor(-1, colLBack)

		'	seamline
		dpP1.X = BSideHip.X
		dpP1.Y = BSideWaist.Y

		LegLength = LINELENGTH(CbWaistPt, dpP1)
		Call Locate(CbWaistPt, dpP1, (BWaist + 1 / 2), BSideWaist)
		P0.X = BSideHip.X - BGrain
		P0.Y = BSideHip.Y + 1
		P1.X = BSideHip.X - BGrain
		P1.Y = Ss.Y
		' Int1 is where the waist line crosses the grain-line column, which is where the split
		' reaches the waist.
		Call FindInt(CbWaistPt, dpP1, P0, P1, Int1)

		' P1 and P2 sit 1/4 on either side of Int1, so the split removes 1/2 in total at the
		' waist. P2 belongs to the Back panel and P1 to the Side Back.
		Call Locate(Int1, CbWaistPt, -1 / 4, P1)
		Call Locate(Int1, CbWaistPt, 1 / 4, P2)

		'	temp jig
		dpP0.X = Int1.X
		dpP0.Y = BSideHip.Y + 1

		Call AddLineBP(P2, dpP0)
		Call AddLineBP(CbWaistPt, P2)

		Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)

		' The crotch curve length is kept here so it can be added to the straight centre-back
		' segment in gdBCrotchLength.
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

		Call AddLineBP(BMidHip, CbWaistPt)

		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

		'	corner
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y + 1
		dpP1.X = BCb.X - (1 / 2)
		dpP1.Y = BCb.Y
		dpP2.X = BSideHip.X - BGrain
		' Knee level is BSideWaist.Y - KneeDepth + SsDrop, and every knee point below uses the
		' same expression.
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Call AddArcBP(dpP0, dpP1, dpP2)

		' The inseam point at the knee lies BHem/2 + KneeCir from the grain line. The arc's
		' control point is 1/4 off knee level.
		dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 1 / 4
		dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		Call AddArcBP(BCrotchPt, dpP1, dpP2)

		dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
		LegLength = LINELENGTH(dpP0, Inseam)
		Call LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
		Call AddLineBP(dpP0, Inseam)

		'	kneeline
		dpP1.X = Int1.X
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Call DrawKneeline(InseamAtKnee, dpP1)

		gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)

		'	line on center
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y - 1.5
		LegLength = LINELENGTH(dpP0, dpP1)

		Call LinePt(dpP0, dpP1, LegLength, dAngle, P0)
		Call AddLineBP(dpP0, P0)

		'	on center
		dpP1.X = BSideHip.X - BGrain - 1
		dpP1.Y = P0.Y

		' This hem curve joins the end of the split line to the swung inseam hem, bowing 1 off the
		' grain line.
		Call AddArcBP(P0, dpP1, Inseam)

		dpP0.X = BSideHip.X - BGrain - 1.5

		dpP0.Y = BSideHip.Y + 1

		dpP1.X = BSideHip.X - BGrain - 1.5

		dpP1.Y = Ss.Y + 2

		Call DrawGrainline(dpP0, dpP1)

		' Drawing switches to the Side Back, so the outlines that follow land on layer 113.
		Call gActiveCAD.SetLayer(-1, 113)
		Call gActiveCAD.SetColor(-1, colLSBack)

		'	seamline
		Call AddLineBP(P1, BSideWaist)

		dpP0.X = Int1.X
		dpP0.Y = BSideHip.Y + 1

		Call AddLineBP(P1, dpP0)

		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y + (1 / 4)
		' The side hip curve bows 1/4 away from the hip. FilledRectangleMarking places a notch at
		' BSideHip.
		Call AddArcBP(BSideHip, dpP1, BSideWaist)
		Call FilledRectangleMarking(BSideHip)

		dpP1.X = BSideHip.X
		' The side seam runs straight from the hip for 1 + HipShape, then on to the knee side
		' point.
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)

		Call AddLineBP(BSideHip, dpP1)

		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y + 1
		dpP1.X = BCb.X + (1 / 2)
		dpP1.Y = BCb.Y
		dpP2.X = BSideHip.X - BGrain
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Call AddArcBP(dpP0, dpP1, dpP2)

		dpP0.X = Int1.X
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Call DrawKneeline(dpP0, SsAtKnee)

		gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)


		dpP0.X = BSideHip.X
		dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)

		dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Call AddLineBP(dpP0, dpP1)

		dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
		LegLength = LINELENGTH(dpP0, Ss)
		Call LinePt(dpP0, Ss, LegLength, dAngle, Ss)
		Call AddLineBP(dpP0, Ss)

		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y - 1.5

		LegLength = LINELENGTH(dpP0, dpP1)

		Call LinePt(dpP0, dpP1, LegLength, -dAngle, P0)
		Call AddLineBP(dpP0, P0)

		dpP1.X = BSideHip.X - BGrain + 1
		dpP1.Y = P0.Y

		Call AddArcBP(Ss, dpP1, P0)

		dpP0.X = BSideHip.X - BGrain + 2

		dpP0.Y = BSideHip.Y + 1

		dpP1.X = BSideHip.X - BGrain + 2

		dpP1.Y = Ss.Y + 2

		Call DrawGrainline(dpP0, dpP1)

		If udtMeas.SeatedFigure = True Then Call DrawBackHipDart(BSideWaist, BSideHip)
		' Seam allowances are added per layer only after both panels are fully outlined.
		If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)
		If udtSetting.SeamAll > 0 Then Call AddSeams(113, colLSBack, True)

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = CbWaistPt.Y - 2
		' DrawText reads gsPieceName, so the name is set just before each call.
		gsPieceName = "Back"

		Call DrawText(dpP0, 112)

		dpP0.X = -(gdBodyWidth - 5)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Side Back"

		Call DrawText(dpP0, 113)

		' SeparatePieces moves each layer by its own offset; the Back is placed 6 short of the
		' Side Back.
		dpP0.X = FSideHip.X - 6.0#
		dpP0.Y = 0
		Call SeparatePieces(112, dpP0)

		dpP0.X = FSideHip.X
		dpP0.Y = 0
		Call SeparatePieces(113, dpP0)

	End Sub

	Friend Sub PegTopPantFront()

		' Any exception is handed to GeneralError with this method's name, and whatever was drawn
		' before the failure stays on layer 108.
		Try
			Call gActiveCAD.SetLayer(-1, 108)
			Call gActiveCAD.SetColor(-1, colLFront)

			Call modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip,
								BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
								BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt,
								BCrotchExt, FDart, BDart, SDart)

			Call modPantLengths.SlackFrontPantLength(Ss, Inseam)
			Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

			' WaistLn holds knee-level Y, not waist Y. The knee points below reuse it.
			Dim WaistLn As Double = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			gdFWaistLength = FWaist
			' INPivotPt and SsPivotPt are the knee-level inseam and side-seam points. The upper
			' front points are swung about them.
			INPivotPt.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
			INPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

			SsPivotPt.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
			SsPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

			'	temp jig lines
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0
			dpP1.Y = FCrotchPt.Y
			P0.X = FCrotchExt - 1 / 4
			P0.Y = FCrotchPt.Y

			' CrotchInt is where the centre-front column x = 0 meets the horizontal line through
			' FCrotchPt.
			Call FindInt(dpP0, dpP1, FCrotchPt, P0, CrotchInt)
			Call LocateMid(dpP1, CrotchInt, FMidHip)
			Call LocateMid(FCrotchPt, CrotchInt, MidCrotch)

			'	shape
			FMidHip.Y = FMidHip.Y + udtSetting.HipDepth / 3

			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2

			' dAngle is the angle INCHtoRAD gives for 4 along the grain line between the hip and 2
			' past the hem. The side waist is swung by +dAngle about SsPivotPt, while the centre
			' front, mid hip and crotch are swung by -dAngle about INPivotPt.
			dAngle = INCHtoRAD(dpP1, dpP0, 4)

			'	add dart angle to side at hip
			LegLength = LINELENGTH(SsPivotPt, FSideWaist)

			Call LinePt(SsPivotPt, FSideWaist, LegLength, dAngle, FSideWaist)

			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			LegLength = LINELENGTH(INPivotPt, dpP0)
			Call LinePt(INPivotPt, dpP0, LegLength, -dAngle, CfWaistPt)

			dpP0.X = CfWaistPt.X - 1 / 4
			dpP0.Y = CfWaistPt.Y + 1 / 20

			Call AddArcBP(CfWaistPt, dpP0, FSideWaist)
			LegLength = LINELENGTH(INPivotPt, FMidHip)
			Call LinePt(INPivotPt, FMidHip, LegLength, -dAngle, FMidHip)
			Select Case udtStyle.LClosure
				Case eClosure.ZIPPER
					Call DrawMarkings(CfWaistPt, FMidHip)
				Case Else
					Call AddLineBP(CfWaistPt, FMidHip)
			End Select

			LegLength = LINELENGTH(P0, FMidHip)
			dpP0.X = FCrotchExt
			dpP0.Y = FCrotchPt.Y
			LegLength = LINELENGTH(INPivotPt, dpP0)
			Call LinePt(INPivotPt, dpP0, LegLength, -dAngle, P0)

			P1.X = P0.X - 1 / 4
			P1.Y = P0.Y + 0.1
			Call AddArcBP(FMidHip, P1, P0)
			' The front crotch length is the crotch curve plus the straight centre-front segment,
			' both measured after the points have been swung.
			gdFCrotchLength = LENGTHOFARC(FMidHip, P1, P0) + LINELENGTH(CfWaistPt, FMidHip)

			dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
			dpP1.Y = WaistLn + 0.25

			dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
			dpP2.Y = WaistLn

			' The inseam curve runs from the swung crotch extension to the knee pivot, with its
			' control point 0.25 off knee level.
			Call AddArcBP(P0, dpP1, dpP2)

			dpP0.X = FMidHip.X
			dpP0.Y = FSideHip.Y

			Call DrawKneeline(InseamAtKnee, SsAtKnee)
			gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)

			dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
			dpP1.Y = WaistLn
			Call AddLineBP(FSideWaist, dpP1)

			dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
			dpP0.Y = WaistLn
			Call AddLineBP(dpP0, Ss)


			dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
			dpP1.Y = WaistLn
			Call AddLineBP(Inseam, dpP1)

			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = FSideHip.Y

			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2

			Call DrawGrainline(dpP0, dpP1)

			Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
			If udtStyle.LClosure = eClosure.ZIPPER Then Call CutOnFlyFront(CfWaistPt, FMidHip)

			If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

			'	front label
			dpP0.X = FSideHip.X / 2
			' The label sits halfway to the side hip and LFDartLength + 1 from the waist.
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"

			Call DrawStyleText(dpP0, 108)

			Exit Sub
		Catch Ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, Ex)
		End Try
	End Sub

	Friend Sub PegTopPantBack()

		Call gActiveCAD.SetLayer(-1, 112)
		Call gActiveCAD.SetColor(-1, colLBack)

		Call modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip,
							BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
							FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart,
							BDart, SDart)

		Call modPantLengths.SlackBackPantLength(Ss, Inseam)
		Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

		gdBWaistLength = BWaist
		INPivotPt.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		INPivotPt.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		SsPivotPt.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
		SsPivotPt.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		'	find center
		dpP1.X = BCrotchPt.X + 1 / 4
		dpP1.Y = BCrotchPt.Y
		dpP2.X = CbWaistPt.X
		dpP2.Y = BSideHip.Y
		P0.X = CbWaistPt.X
		P0.Y = BSideHip.Y - 1 / 4

		Call FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
		Call LocateMid(BCrotchPt, CrotchInt, MidCrotch)
		Call LocateMid(dpP2, CrotchInt, BMidHip)

		' MidCrotch is pushed a third of the gap toward BCrotchPt. For example, a gap of 3 puts it
		' 2.5 from CrotchInt instead of 1.5.
		MidCrotch.X = MidCrotch.X + (BCrotchPt.X - CrotchInt.X) / 3
		'****************************************************************
		'
		'	center back seam
		'
		'****************************************************************
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y + 2

		dAngle = INCHtoRAD(dpP1, dpP0, 4)

		LegLength = LINELENGTH(SsPivotPt, BSideWaist)
		' The back mirrors the front's signs: the side waist turns by -dAngle and the inseam-pivot
		' points by +dAngle.
		Call LinePt(SsPivotPt, BSideWaist, LegLength, -dAngle, BSideWaist)

		' The knee points are replaced by the two pivot positions, so the knee line and
		' gdBKneeWidth span exactly between the pivots.
		InseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop


		SsAtKnee.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
		SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		dpP0.X = CbWaistPt.X
		dpP0.Y = CbWaistPt.Y
		LegLength = LINELENGTH(INPivotPt, dpP0)
		Call LinePt(INPivotPt, dpP0, LegLength, dAngle, P0)

		dpP0.X = P0.X + 1 / 4
		dpP0.Y = P0.Y + 1 / 20

		Call AddArcBP(P0, dpP0, BSideWaist)

		LegLength = LINELENGTH(INPivotPt, BMidHip)
		Call LinePt(INPivotPt, BMidHip, LegLength, dAngle, BMidHip)

		Call AddLineBP(P0, BMidHip)
		LegLength = LINELENGTH(P0, BMidHip)

		LegLength = LINELENGTH(INPivotPt, MidCrotch)
		Call LinePt(INPivotPt, MidCrotch, LegLength, dAngle, MidCrotch)

		P1.X = MidCrotch.X + 1 / 4
		P1.Y = MidCrotch.Y

		Call AddArcBP(MidCrotch, P1, BMidHip)
		LegLength = LENGTHOFARC(MidCrotch, P1, BMidHip) + LegLength

		LegLength = LINELENGTH(INPivotPt, BCrotchPt)
		' BCrotchPt is swung only after MidCrotch has been derived from its unswung position.
		Call LinePt(INPivotPt, BCrotchPt, LegLength, dAngle, BCrotchPt)

		Call AddLineBP(BCrotchPt, MidCrotch)
		' The back crotch length is the straight centre back, the curve and the lower crotch line,
		' all measured after swinging.
		gdBCrotchLength = LINELENGTH(P0, BMidHip) + LENGTHOFARC(MidCrotch, P1, BMidHip) + LINELENGTH(BCrotchPt, MidCrotch)

		dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 1 / 4
		dpP2.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Call AddArcBP(BCrotchPt, dpP1, dpP2)

		dpP1.X = BSideHip.X - BGrain + ((BHem / 2) + udtSetting.KneeCir)
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Call AddLineBP(BSideWaist, dpP1)
		dpP0.X = BSideHip.X - BGrain + ((BHem / 2) + udtSetting.KneeCir)
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Call AddLineBP(dpP0, Ss)


		dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Call AddLineBP(dpP0, Inseam)

		dpP0.X = BMidHip.X
		dpP0.Y = BSideHip.Y

		Call DrawBackKneeline(InseamAtKnee, SsAtKnee)

		gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)

		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y

		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y + 2

		Call DrawGrainline(dpP0, dpP1)

		Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
		If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Back"

		Call DrawText(dpP0, 112)

		dpP0.X = -10
		dpP0.Y = 0
		' The Back is moved by a fixed -10, independent of body width.
		Call SeparatePieces(112, dpP0)

	End Sub

End Module
