' Builds infant garment pattern pieces (blouse, sundress with straps, dolman, tank and T-shirt) by
' computing points in one coordinate frame and passing them to shared drawing helpers. Each Front
' routine draws its piece on layer 100 and then calls the matching Back routine for layer 104; the
' sundress also draws straps on layer 143. The back therefore always runs inside the front's Try
' block. The module fields are shared scratch state: the front leaves values such as FChest, FHip,
' Depth, gdFShLth and the global neck and shoulder points for the back and lapped-shoulder
' routines to read, so a front must run before its back. Center front is at X = 0, the body
' extends toward negative X, and finished lengths are stored as negative Y.
Option Strict Off
Option Explicit On
Module modInfantBlouses
	
	Private CfNeckPt As Point2d
	Private CbNeckPt As Point2d
	Private FNeckPt As Point2d
	Private BNeckPt As Point2d
	Private ShoulderPt As Point2d
	Private MidSideseam As Point2d
	Private MidUnderarm As Point2d
	Private DartPoint As Point2d
	Private TopWristPt As Point2d
	Private BottomWristPt As Point2d
	Private BSideWaist As Point2d
	''' <summary>
	''' Button-extension widths filled by GetExtensions; the sundress adds FExtension to the right
	''' of center front and subtracts BExtension to the left of center back.
	''' </summary>
	Private FExtension As Double
	Private BExtension As Double
	''' <summary>
	''' Scratch points reused by almost every drawing call; both coordinates are reassigned before
	''' each use, so no value carries over between steps.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private CfHem As Point2d
	Private CbHem As Point2d
	Private FSideHem As Point2d
	Private BSideHem As Point2d
	''' <summary>
	''' Armhole depth, 0.44 of a body measurement: Cb in the blouse, sundress and dolman routines,
	''' Cf in the tank and T-shirt ones. Cb = 10 gives 4.4.
	''' </summary>
	Private Depth As Double
	Private FChest As Double
	Private BChest As Double
	Private FHip As Double
	Private BHip As Double
	Private FArmDepth As Point2d
	Private BArmDepth As Point2d
	Private ArmscyeTop As Point2d
	Private UArmMid As Point2d
	Private LArmMid As Point2d
	Private HemAllowance As Double
	Private MidShlth As Point2d
	Private P0 As Point2d
	Private P1 As Point2d
	Private LegLength As Double
	''' <summary>
	''' Radians; DrawLappedShoulder writes it through its ByRef parameter, and the lapped-shoulder
	''' routines read it to rotate the neighbouring piece's points.
	''' </summary>
	Private dAngle As Double
	''' <summary>
	''' Integers, so storing a negated fractional length rounds half to even: a FinLength of 14.5 is
	''' stored as -14.
	''' </summary>
	Private FrontFinLength As Integer
	Private BackFinLength As Integer
	Private FSideWaist As Point2d


	Friend Sub InfantBlouseFront()
		Try

			GetFrontChestHip(FChest, FHip)

			' Arm depth level: with Cf = 12, Cb = 10 and Armdrop 0.5, Depth = 4.4 and FArmDepth.Y
			' = 12 - 4.4 - 0.5 = 7.1. X is the front chest value from GetFrontChestHip.
			Depth = udtMeas.Cb * 0.44
			FArmDepth.X = -FChest
			FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop


			' Get finished length
			GetInfantFinishedLength(FArmDepth, FrontFinLength, BackFinLength, HemAllowance)

			' The finished length goes in as a negative Y. The neck and shoulder points copied
			' below are read from the globals after this call.
			DrawNecklineFront(0, FrontFinLength, 0, HemAllowance, 100, colUFront)

			FNeckPt.X = gdpFNeckPt.X
			FNeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			' A positive ShoulderLength raises the shoulder end by 0.25 before Locate is called
			' with the negated setting. gdFShLth then records the resulting neck-to-shoulder
			' distance so the back shoulder can be set to the same length.
			If udtSetting.ShoulderLength > 0 Then
				ShoulderPt.Y = gdpFShldPt.Y + 0.25
			End If
			Locate(ShoulderPt, FNeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(FNeckPt, ShoulderPt)

			' DRAW ESS LINE AND ARMHOLE
			If udtStyle.LappedShoulder = True Then
				' The lapped branch replaces the plain shoulder line. DrawFrontLappedShoulder
				' reads the back's global shoulder point, BChest and Depth as they stand in the
				' module fields at this moment.
				DrawMarkings(FNeckPt, ShoulderPt)
				DrawFrontLappedShoulder()
			Else
				DrawFrontShoulderLine(FNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
			End If

			' Armhole guides: UArmMid sits 0.125 right of and 0.75 below the shoulder. ArmscyeTop
			' lies halfway from the shoulder down to the arm depth, moved by the chest width and
			' level settings. Shoulder Y 11 and arm depth Y 7 with FChestLevel 0 give ArmscyeTop.Y
			' = 9.
			UArmMid.X = ShoulderPt.X + 0.125
			UArmMid.Y = ShoulderPt.Y - 0.75
			ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
			ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
			LArmMid.X = ArmscyeTop.X
			LArmMid.Y = ArmscyeTop.Y - 0.25

			DrawFrontArmhole(FNeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

			' Crawler gets a curved hem. Yoked Dress gets a straight sheath and then a gathered or
			' circle skirt chosen by the LStyle text, and I1108-C flares. Other styles use
			' HemlineSweep 1 (straight) or 2 (flared); any other sweep value draws nothing below
			' the arm depth.
			Select Case udtStyle.StyleName
				Case "Crawler"
					InfantCurvedHemShapeFront(FrontFinLength, FArmDepth)
				Case "Yoked Dress"
					InfantSheathStraightSkirtFront(FArmDepth)
					Select Case udtStyleText.LStyle
						Case "Gathered"
							InfantGatheredSkirt()
						Case "Circle"
							InfantCircleSkirt()
					End Select
				Case "I1108-C"
					InfantSheathFlaredSkirtFront(FArmDepth)
				Case Else
					Select Case udtStyle.HemlineSweep
						Case 1
							InfantSheathStraightSkirtFront(FArmDepth)
						Case 2
							InfantSheathFlaredSkirtFront(FArmDepth)
					End Select
			End Select

			' INCLUDE SEAM ALLOWANCE
			If udtSetting.SeamAll > 0 Then
				' Seam allowance is added only after all outline calls for the piece have run.
				AddSeams(100, colUFront, True)
			End If

			' The label is placed two thirds of the chest width left of center front, at arm-depth
			' height: FChest 6 gives X = -4.
			dpP0.X = -(FChest / 1.5)
			dpP0.Y = FArmDepth.Y
			gsPieceName = "Front"

			Select Case udtStyle.StyleName
				Case "Yoked Dress"
					DrawText(dpP0, 100)
				Case Else
					DrawStyleText(dpP0, 100)
			End Select

			' The back is drawn inside this Try, so its exceptions land in this Catch and are
			' reported under this method's name.
			InfantBlouseBack()
		Catch ex As Exception
			Dim sProcName As String
			' GetCurrentMethod runs inside this Catch, so it names this front routine even when
			' the exception came from a called routine.
			sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		End Try
	End Sub
	''' <summary>
	''' Must follow InfantBlouseFront, since it sizes the shoulder with the front's gdFShLth and the
	''' lapped branch reads FChest. Back positions are measured from -gdBodyWidth, so BArmDepth sits
	''' BChest to the right of center back.
	''' </summary>
	Friend Sub InfantBlouseBack()

		GetBackChestHip(BChest, BHip)

		Depth = udtMeas.Cb * 0.44
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

		' Get finished length
		GetInfantFinishedLength(BArmDepth, FrontFinLength, BackFinLength, HemAllowance)

		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)


		' Layer and colour are set again after DrawNecklineBack, so the lines added below go to
		' the back layer.
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		' Sets the back shoulder length to gdFShLth so that the front and back shoulder seams
		' match.
		Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

		' DRAW ESS LINE AND ARMHOLE
		If udtStyle.LappedShoulder = True Then
			DrawMarkings(BNeckPt, ShoulderPt)
			DrawBackLappedShoulder(BNeckPt, ShoulderPt)
		Else
			DrawBackShoulderLine(BNeckPt, ShoulderPt)
		End If

		' Mirror of the front guides. The X offsets change sign because the back armhole opens
		' toward positive X.
		UArmMid.X = ShoulderPt.X - 0.125
		UArmMid.Y = ShoulderPt.Y - 0.75
		ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
		ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

		DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)


		Select Case udtStyle.StyleName
			Case "Crawler"
				' The Crawler back hem curve ends 3 units above the front: a BackFinLength of -14
				' is passed as -11.
				InfantCurvedHemShapeBack((BackFinLength + 3), BArmDepth)
			Case "I1108-C"
				InfantSheathFlaredSkirtBack(BArmDepth)
			Case Else
				InfantSheathStraightSkirtBack(BArmDepth)
		End Select

		' INCLUDE SEAM ALLOWANCE
		If udtSetting.SeamAll > 0 Then
			AddSeams(104, colUBack, True)
		End If

		' The label sits one unit inside center back, at arm-depth height.
		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = BArmDepth.Y
		gsPieceName = "Back"
		DrawText(dpP0, 104)

		' Offset for SeparatePieces: I1108-C uses three times HemFlare, and other styles use the
		' arm depth X.
		Select Case udtStyle.StyleName
			Case "I1108-C"

				dpP0.X = -(udtSetting.HemFlare * 3)
				dpP0.Y = 0

			Case Else
				dpP0.X = BArmDepth.X
				dpP0.Y = 0
		End Select

		SeparatePieces(104, dpP0)
		' Keeps the offset's X, as it stands after the call, for code outside this routine.
		gdBackXOffset = dpP0.X
	End Sub

	''' <summary>
	''' Combines two shoulder slopes into one rotation. CalcAngle gets each neck point, its shoulder
	''' point and a reference point 2 units horizontally outward, with the argument order swapped
	''' between front and back. The result, 180 degrees in radians plus both angles, goes to the
	''' ByRef parameter, which shadows the module field; callers pass that field, so the module's
	''' dAngle receives the value.
	''' </summary>
	Friend Sub DrawLappedShoulder(ByRef dAngle As Double)
		' Draw front lap shoulder- this requires that you 
		' have a completed front & back piece (or at least the 
		' front neck- shoulder point, back neck, gdFShLth, and
		' dAngle).  This calculates how far over the shoulder 
		' point should be laid on armhole

		dpP0.X = gdpFNeckPt.X - 2
		dpP0.Y = gdpFNeckPt.Y
		Dim dAngle1 As Double = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)

		dpP0.X = gdpBNeckPt.X + 2
		dpP0.Y = gdpBNeckPt.Y
		Dim dAngle2 As Double = CalcAngle(gdpBNeckPt, gdpBShldPt, dpP0)

		dAngle = DEG2RAD(180) + dAngle1 + dAngle2
	End Sub

	''' <summary>
	''' Draws the overlap onto the back armhole. Three front references are moved by the absolute X
	''' and Y gaps between the front and back shoulder points: the front shoulder, a point 0.75
	''' below it and the front arm depth. They are then turned by -dAngle about the back shoulder.
	''' Arc points are placed along the resulting path at gdFArmLength / 3 and 0.25 less.
	''' </summary>
	Friend Sub DrawBackLappedShoulder(BNeckPt As Point2d, BShoulderPt As Point2d)

		Dim NextShoulderPt As Point2d
		Dim NextArmPt As Point2d
		Dim LappedShoulderPt As Point2d
		Dim ShlDiff As Point2d

		' Given the front neck - shoulder point, back neck - shoulder
		' point, and the dAngle for the lapped shoulder, this sub
		' calculates the back lap over on the armhole

		LappedShoulderPt.X = gdpFShldPt.X
		LappedShoulderPt.Y = gdpFShldPt.Y

		NextShoulderPt.X = gdpFShldPt.X
		NextShoulderPt.Y = gdpFShldPt.Y - 0.75

		' Rebuilds the front arm-depth point from FChest and Depth, which the front routine left
		' in the module fields.
		NextArmPt.X = -FChest
		NextArmPt.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

		' Absolute gaps are always subtracted, so the references move left and down however the
		' pieces lie. A front shoulder at X -3 and a back shoulder at X -20 give ShlDiff.X = 17.
		ShlDiff.X = Math.Abs(LappedShoulderPt.X - BShoulderPt.X)
		ShlDiff.Y = Math.Abs(BShoulderPt.Y - LappedShoulderPt.Y)

		NextShoulderPt.X = NextShoulderPt.X - ShlDiff.X
		NextShoulderPt.Y = NextShoulderPt.Y - ShlDiff.Y

		NextArmPt.X = NextArmPt.X - ShlDiff.X
		NextArmPt.Y = NextArmPt.Y - ShlDiff.Y


		' Refreshes the module's dAngle before the rotations below use it.
		DrawLappedShoulder(dAngle)

		LegLength = LINELENGTH(BShoulderPt, NextShoulderPt)
		LinePt(BShoulderPt, NextShoulderPt, LegLength, -dAngle, NextShoulderPt)

		LegLength = LINELENGTH(BShoulderPt, NextArmPt)
		LinePt(BShoulderPt, NextArmPt, LegLength, -dAngle, NextArmPt)

		LocatePtArc(BShoulderPt, NextShoulderPt, NextArmPt, gdFArmLength / 3, P0)
		LocatePtArc(BShoulderPt, NextShoulderPt, NextArmPt, gdFArmLength / 3 - 0.25, P1)
		' The first arc runs from the back shoulder through P1 to P0. The second runs from the
		' back neck, through a point 0.25 up and right of it, to the same P0, so the two lap edges
		' meet there.
		AddArcBP(BShoulderPt, P1, P0)

		dpP0.X = BNeckPt.X + 0.25
		dpP0.Y = BNeckPt.Y + 0.25
		AddArcBP(BNeckPt, dpP0, P0)
	End Sub

	''' <summary>
	''' Mirror of DrawBackLappedShoulder for the front. The back shoulder point serves as the
	''' reference neck, the gaps are added in X, and the rotation about the front shoulder uses
	''' +dAngle.
	''' </summary>
	Friend Sub DrawFrontLappedShoulder()
		Dim NextShoulderPt As Point2d
		Dim NextArmPt As Point2d
		Dim LappedShoulderPt As Point2d
		Dim NextNeckPt As Point2d
		Dim ShlDiff As Point2d

		LappedShoulderPt.X = gdpFShldPt.X
		LappedShoulderPt.Y = gdpFShldPt.Y

		NextNeckPt.X = gdpBShldPt.X
		NextNeckPt.Y = gdpBShldPt.Y

		NextShoulderPt.X = gdpBShldPt.X
		NextShoulderPt.Y = gdpBShldPt.Y - 0.75

		' Reads BChest and Depth from the module fields as they stand when called.
		NextArmPt.X = -(gdBodyWidth - BChest)
		NextArmPt.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

		ShlDiff.X = Math.Abs(LappedShoulderPt.X - NextNeckPt.X)
		ShlDiff.Y = Math.Abs(NextNeckPt.Y - LappedShoulderPt.Y)

		NextShoulderPt.X = NextShoulderPt.X + ShlDiff.X
		NextShoulderPt.Y = NextShoulderPt.Y - ShlDiff.Y

		NextArmPt.X = NextArmPt.X + ShlDiff.X
		NextArmPt.Y = NextArmPt.Y - ShlDiff.Y

		DrawLappedShoulder(dAngle)

		LegLength = LINELENGTH(LappedShoulderPt, NextShoulderPt)
		LinePt(LappedShoulderPt, NextShoulderPt, LegLength, dAngle, NextShoulderPt)

		LegLength = LINELENGTH(gdpFShldPt, NextArmPt)
		LinePt(LappedShoulderPt, NextArmPt, LegLength, dAngle, NextArmPt)

		LocatePtArc(LappedShoulderPt, NextShoulderPt, NextArmPt, gdFArmLength / 3, P0)
		LocatePtArc(LappedShoulderPt, NextShoulderPt, NextArmPt, gdFArmLength / 3 - 0.25, P1)
		AddArcBP(LappedShoulderPt, P1, P0)

		' The neck arc bends through a point 0.25 left of and above the front neck, mirroring the
		' back's +0.25 X.
		dpP0.X = gdpFNeckPt.X - 0.25
		dpP0.Y = gdpFNeckPt.Y + 0.25
		AddArcBP(gdpFNeckPt, dpP0, P0)

	End Sub

	Friend Sub InfantSundressFront()
		Try

			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)

			GetExtensions(FExtension, BExtension)

			' I1104-C ends at hip depth with only a seam allowance at the hem. Other styles end at
			' FinLength, using the seam allowance when HemlineTreatment is positive and the hem
			' width otherwise.
			Select Case udtStyle.StyleName
				Case "I1104-C"
					FrontFinLength = -udtSetting.HipDepth
					BackFinLength = -udtSetting.HipDepth
					HemAllowance = udtSetting.SeamAll
				Case Else
					FrontFinLength = -udtSetting.FinLength
					BackFinLength = -udtSetting.FinLength
					If udtStyle.HemlineTreatment > 0 Then
						HemAllowance = udtSetting.SeamAll
					Else
						HemAllowance = udtSetting.HemWidth
					End If
			End Select

			GetFrontChestHip(FChest, FHip)

			' The top edge sits half a Depth below Cf: Cf = 12 and Cb = 10 give CfNeckPt.Y = 9.8,
			' while the arm depth is at 7.6. UArmMid stops 1.5 short of the chest width, for
			' example X = -4.5 when FChest is 6.
			Depth = udtMeas.Cb * 0.44
			CfNeckPt.X = 0
			CfNeckPt.Y = udtMeas.Cf - Depth / 2
			UArmMid.X = -(FChest - 1.5)
			UArmMid.Y = CfNeckPt.Y
			CfHem.X = 0
			CfHem.Y = FrontFinLength
			FArmDepth.X = -FChest
			FArmDepth.Y = udtMeas.Cf - Depth

			' Closures 0 and 6 draw the center-front edge; except for Playsuit and I1104-C, short
			' pieces also continue it above the neck by SeamAll and below the hem by HemAllowance.
			' Closure 3 draws a plain center line plus hem seam marks out to the extension.
			' Closure 1 adds an FExtension-wide extension with its own hem and records
			' gdFinCFLength. Other values draw no center-front edge.
			Select Case udtStyle.UClosure
				Case 0, 6
					Select Case udtStyle.StyleName
						Case "Playsuit", "I1104-C"
							AddLineBP(CfNeckPt, CfHem)
						Case Else
							DrawCF(CfNeckPt, CfHem)
							If udtSetting.SeamAll > 0 Then
								dpP1.X = CfNeckPt.X
								dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
								DrawCF(CfNeckPt, dpP1)

								dpP1.X = CfHem.X
								dpP1.Y = CfHem.Y - HemAllowance
								DrawCF(CfHem, dpP1)
							End If
					End Select


				Case 3
					AddLineBP(CfNeckPt, CfHem)
					Select Case udtStyle.StyleName
						Case "Playsuit", "I1104-C"
						Case Else
							If udtSetting.SeamAll > 0 Then
								dpP0.X = CfHem.X
								dpP0.Y = CfHem.Y - HemAllowance
								dpP1.X = FExtension + udtSetting.SeamAll
								dpP1.Y = CfHem.Y - HemAllowance
								DrawHemlineSeam(dpP0, dpP1)

								dpP0.X = FExtension + udtSetting.SeamAll
								dpP0.Y = FrontFinLength
								dpP1.X = FExtension + udtSetting.SeamAll
								dpP1.Y = FrontFinLength - HemAllowance
								DrawHemlineSeam(dpP0, dpP1)
							End If
					End Select

				Case 1
					DrawCF(CfNeckPt, CfHem)
					gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)

					dpP0.X = FExtension
					dpP0.Y = CfNeckPt.Y
					dpP1.X = FExtension
					dpP1.Y = FrontFinLength
					AddLineBP(dpP0, dpP1)

					dpP1.X = FExtension
					dpP1.Y = CfNeckPt.Y
					AddLineBP(CfNeckPt, dpP1)

					dpP1.X = FExtension
					dpP1.Y = FrontFinLength
					DrawHemline(CfHem, dpP1)

					If udtSetting.SeamAll > 0 Then
						dpP0.X = CfHem.X
						dpP0.Y = FrontFinLength - HemAllowance
						dpP1.X = FExtension + udtSetting.SeamAll
						dpP1.Y = FrontFinLength - HemAllowance
						DrawHemlineSeam(dpP0, dpP1)

						dpP0.X = FExtension + udtSetting.SeamAll
						dpP0.Y = FrontFinLength
						dpP1.X = FExtension + udtSetting.SeamAll
						dpP1.Y = FrontFinLength - HemAllowance
						DrawHemlineSeam(dpP0, dpP1)
					End If

			End Select


			' Top edge and armhole: a straight line across to UArmMid, then an arc through a point
			' 0.25 below it down to the arm depth. The arc length is kept in gdFArmLength.
			AddLineBP(CfNeckPt, UArmMid)

			dpP1.X = UArmMid.X
			dpP1.Y = UArmMid.Y - 0.25


			AddArcBP(UArmMid, dpP1, FArmDepth)
			gdFArmLength = LENGTHOFARC(UArmMid, dpP1, FArmDepth)

			Select Case udtStyle.StyleName
				Case "I1104-C"
					' For I1104-C the side seam is a vertical line from the arm depth down to the
					' finished length.
					FSideHem.X = FArmDepth.X
					FSideHem.Y = FrontFinLength
					AddLineBP(FArmDepth, FSideHem)
				Case Else
					Select Case udtStyle.HemlineSweep
						Case 1
							InfantSheathStraightSkirtFront(FArmDepth)
						Case 2
							InfantSheathFlaredSkirtFront(FArmDepth)
					End Select
			End Select

			If udtSetting.SeamAll > 0 Then
				AddSeams(100, colUFront, True)
			End If

			dpP0.X = -4
			dpP0.Y = Depth
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			' StrapLength is an Integer, so twice Cf is rounded: Cf = 12.3 gives 24.6, stored as
			' 25.
			Dim StrapLength As Integer
			StrapLength = udtMeas.Cf * 2

			' The back and the straps are drawn inside this Try, so their failures are reported
			' here too.
			InfantSundressBack()

			InfantSundressStraps(StrapLength)

		Catch ex As Exception
			Dim sProcName As String
			sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		End Try
	End Sub
	''' <summary>
	''' Uses the BackFinLength and HemAllowance set by InfantSundressFront. It recomputes the
	''' extensions, back chest and Depth itself, with the same formulas as the front.
	''' </summary>
	Friend Sub InfantSundressBack()

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		GetExtensions(FExtension, BExtension)
		GetBackChestHip(BChest, BHip)

		Depth = udtMeas.Cb * 0.44

		CbNeckPt.X = -gdBodyWidth
		CbNeckPt.Y = udtMeas.Cf - Depth / 2
		UArmMid.X = -(gdBodyWidth - (BChest - 1.5))
		UArmMid.Y = CbNeckPt.Y
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = udtMeas.Cf - Depth
		CbHem.X = -gdBodyWidth
		CbHem.Y = BackFinLength

		' Closure 6 adds an extension BExtension wide to the left of center back, with the hem
		' carried across it. Every other closure draws the center-back edge alone, and for I1104-C
		' that edge is a plain line.
		Select Case udtStyle.UClosure
			Case 6
				DrawCB(CbNeckPt, CbHem)
				gdFinCBLength = LINELENGTH(CbNeckPt, CbHem)
				dpP1.X = CbHem.X - BExtension
				dpP1.Y = CbHem.Y
				DrawHemline(CbHem, dpP1)

				dpP0.X = CbNeckPt.X - BExtension
				dpP0.Y = CbNeckPt.Y
				dpP1.X = CbHem.X - BExtension
				dpP1.Y = CbHem.Y
				AddLineBP(dpP0, dpP1)

				dpP1.X = CbNeckPt.X - BExtension
				dpP1.Y = CbNeckPt.Y
				AddLineBP(CbNeckPt, dpP1)

				' Resets layer and colour after the center-back helpers, before the neck and
				' armhole lines are added.
				gActiveCAD.SetLayer(-1, 104)
				gActiveCAD.SetColor(-1, colUBack)

			Case Else
				Select Case udtStyle.StyleName
					Case "I1104-C"
						AddLineBP(CbNeckPt, CbHem)
					Case Else
						DrawCB(CbNeckPt, CbHem)
						If udtSetting.SeamAll > 0 Then
							dpP1.X = CbNeckPt.X
							dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
							DrawCB(CbNeckPt, dpP1)

							dpP1.X = CbHem.X
							dpP1.Y = CbHem.Y - HemAllowance
							DrawCB(CbHem, dpP1)
						End If
				End Select
		End Select


		AddLineBP(CbNeckPt, UArmMid)

		dpP1.X = UArmMid.X
		dpP1.Y = UArmMid.Y - 0.25

		AddArcBP(UArmMid, dpP1, BArmDepth)
		gdBArmLength = LENGTHOFARC(UArmMid, dpP1, BArmDepth)

		Select Case udtStyle.StyleName
			Case "I1104-C"
				BSideHem.X = BArmDepth.X
				BSideHem.Y = BackFinLength
				AddLineBP(BArmDepth, BSideHem)
			Case Else
				Select Case udtStyle.HemlineSweep
					Case 1
						InfantSheathStraightSkirtBack(BArmDepth)
					Case 2
						InfantSheathFlaredSkirtBack(BArmDepth)
				End Select
		End Select

		If udtSetting.SeamAll > 0 Then
			AddSeams(104, colUBack, True)
		End If

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = Depth
		gsPieceName = "Back"
		DrawText(dpP0, 104)

		' The back offset depends on the skirt sweep: -BChest for straight and other values, and
		' -4 × HemFlare for flared.
		Select Case udtStyle.HemlineSweep
			Case 1
				dpP0.X = -BChest
				dpP0.Y = 0
			Case 2
				dpP0.X = -(udtSetting.HemFlare * 4)
				dpP0.Y = 0
			Case Else
				dpP0.X = -BChest
				dpP0.Y = 0
		End Select

		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X
	End Sub
	''' <summary>
	''' The strap is a StrapLength-by-1 rectangle extending left from X = 0, plus an outer rectangle
	''' grown by SeamAll on every side. StrapLength 25 and SeamAll 0.5 make the outer box span X 0.5
	''' to -25.5 and Y -0.5 to 1.5.
	''' </summary>
	Friend Sub InfantSundressStraps(StrapLength As Integer)
		gActiveCAD.SetLayer(-1, 143)
		gActiveCAD.SetColor(-1, colStraps)

		Dim StrapWidth As Double
		StrapWidth = 1
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = StrapWidth
		AddLineBP(dpP0, dpP1)

		dpP0.X = -StrapLength
		dpP0.Y = 0
		dpP1.X = -StrapLength
		dpP1.Y = StrapWidth
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -StrapLength
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = StrapWidth
		dpP1.X = -StrapLength
		dpP1.Y = StrapWidth
		AddLineBP(dpP0, dpP1)

		' straps facings
		dpP0.X = udtSetting.SeamAll
		dpP0.Y = -udtSetting.SeamAll
		dpP1.X = udtSetting.SeamAll
		dpP1.Y = StrapWidth + udtSetting.SeamAll
		AddLineBP(dpP0, dpP1)

		dpP0.X = -StrapLength - udtSetting.SeamAll
		dpP0.Y = -udtSetting.SeamAll
		dpP1.X = -StrapLength - udtSetting.SeamAll
		dpP1.Y = StrapWidth + udtSetting.SeamAll
		AddLineBP(dpP0, dpP1)

		dpP0.X = udtSetting.SeamAll
		dpP0.Y = -udtSetting.SeamAll
		dpP1.X = -StrapLength - udtSetting.SeamAll
		dpP1.Y = -udtSetting.SeamAll
		AddLineBP(dpP0, dpP1)

		dpP0.X = udtSetting.SeamAll
		dpP0.Y = StrapWidth + udtSetting.SeamAll
		dpP1.X = -StrapLength - udtSetting.SeamAll
		dpP1.Y = StrapWidth + udtSetting.SeamAll
		AddLineBP(dpP0, dpP1)

		' The label is centred along the strap, halfway up its width.
		dpP0.X = -StrapLength / 2
		dpP0.Y = 0.5
		gsPieceName = "Straps"
		DrawText(dpP0, 143)

		' Separate pieces
		dpP0.X = 0
		' The straps layer is offset in Y by Cf + 3, with no X shift.
		dpP0.Y = udtMeas.Cf + 3
		SeparatePieces(143, dpP0)

	End Sub

	Friend Sub InfantDolmanFront()
		Try


			Select Case udtStyle.StyleName
				Case "I1105-C"
					HemAllowance = udtSetting.SeamAll
					FrontFinLength = -udtSetting.FinLength
					BackFinLength = -udtSetting.FinLength
				Case Else
					HemAllowance = udtSetting.HemWidth
					FrontFinLength = -udtSetting.FinLength
					BackFinLength = -udtSetting.FinLength
			End Select

			' Clamps the shared setting itself, so a sleeve shorter than 2 stays at 2 for the back
			' and for any later reader of udtSetting.
			If udtSetting.SleeveLength < 2 Then udtSetting.SleeveLength = 2

			GetFrontChestHip(FChest, FHip)

			Depth = udtMeas.Cb * 0.44
			FArmDepth.X = -FChest
			FArmDepth.Y = udtMeas.Cf - Depth

			FSideWaist.X = FArmDepth.X
			FSideWaist.Y = 0

			DartPoint.X = -FChest / 3
			DartPoint.Y = udtMeas.Cf - udtMeas.Cf / 3

			FSideHem.X = FArmDepth.X
			FSideHem.Y = -udtSetting.HipDepth

			' Get neckline with hem allowance
			DrawNecklineFront(0, FrontFinLength, 0, HemAllowance, 100, colUFront)

			FNeckPt.X = gdpFNeckPt.X
			FNeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			' The front shoulder length is recorded before the tilt below, and the dolman back
			' uses it for its shoulder.
			gdFShLth = LINELENGTH(FNeckPt, ShoulderPt)

			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)


			' DRAW ESS LINE AND ARMHOLE
			LocateMid(FNeckPt, ShoulderPt, MidShlth)
			' Tilts the outer half of the shoulder 3 degrees about its midpoint, passing the half
			' length LegLength; the back uses 10 degrees.
			LegLength = LINELENGTH(MidShlth, ShoulderPt)
			dAngle = DEG2RAD(3)
			LinePt(MidShlth, ShoulderPt, LegLength, -dAngle, ShoulderPt)

			' The sleeve top is found from the tilted shoulder using the negated SleeveLength. Its
			' Y is then forced to the untilted global shoulder height, so the sleeve's top edge
			' ends at that level.
			Locate(ShoulderPt, MidShlth, -udtSetting.SleeveLength, TopWristPt)
			TopWristPt.Y = gdpFShldPt.Y

			' The wrist edge is half the sleeve hem circumference, turned about the top wrist
			' point by gdRAngle (negated here, positive on the back).
			Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
			LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

			' MidSideseam lies half the underarm-to-wrist distance plus 0.25 from the wrist, so a
			' distance of 6 gives 3.25. It is the middle point of the curved seam from the
			' underarm midpoint to the side waist at Y = 0.
			LocateMid(FArmDepth, BottomWristPt, MidUnderarm)
			LegLength = LINELENGTH(FArmDepth, BottomWristPt)
			Locate(BottomWristPt, FArmDepth, LegLength / 2 + 0.25, MidSideseam)

			' The outline runs from the neck to the mid-shoulder, on to the untilted global
			' shoulder point (marked), out to the wrist, down the wrist edge and back to the
			' underarm. The curve then goes down to the waist.
			AddLineBP(gdpFNeckPt, MidShlth)
			AddLineBP(MidShlth, gdpFShldPt)
			FilledRectangleMarking(gdpFShldPt)
			AddLineBP(gdpFShldPt, TopWristPt)
			AddLineBP(TopWristPt, BottomWristPt)
			AddLineBP(BottomWristPt, MidUnderarm)
			AddArcBP(MidUnderarm, MidSideseam, FSideWaist)

			FilledCircleMarking(MidUnderarm)
			FilledCircleMarking(FSideWaist)

			' I1105-C stops at hip depth with a straight side line; other styles continue with the
			' straight sheath skirt from the waist.
			Select Case udtStyle.StyleName
				Case "I1105-C"
					AddLineBP(FSideWaist, FSideHem)
				Case Else
					InfantSheathStraightSkirtFront(FSideWaist)
			End Select

			' INCLUDE SEAM ALLOWANCE
			If udtSetting.SeamAll > 0 Then
				AddSeams(100, colUFront, True)
			End If

			dpP0.X = gdpFShldPt.X
			dpP0.Y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			InfantDolmanBack()
		Catch ex As Exception
			Dim sProcName As String
			sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		End Try
	End Sub
	''' <summary>
	''' Depends on the dolman front having set gdFShLth and clamped SleeveLength.
	''' </summary>
	Friend Sub InfantDolmanBack()

		Select Case udtStyle.StyleName
			Case "I1105-C"
				HemAllowance = udtSetting.SeamAll
			Case Else
				HemAllowance = udtSetting.HemWidth
		End Select
		BackFinLength = -udtSetting.FinLength

		GetBackChestHip(BChest, BHip)

		Depth = udtMeas.Cb * 0.44
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = udtMeas.Cf - Depth

		BSideWaist.X = BArmDepth.X
		BSideWaist.Y = 0

		BSideHem.X = BArmDepth.X
		BSideHem.Y = -udtSetting.HipDepth

		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)


		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		' The back shoulder is first set to the front length and then tilted 10 degrees about its
		' midpoint, against 3 on the front.
		Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
		LocateMid(BNeckPt, ShoulderPt, MidShlth)
		AddLineBP(BNeckPt, MidShlth)
		LegLength = LINELENGTH(MidShlth, ShoulderPt)
		dAngle = DEG2RAD(10)
		LinePt(MidShlth, ShoulderPt, LegLength, dAngle, ShoulderPt)
		AddLineBP(MidShlth, ShoulderPt)

		FilledRectangleMarking(ShoulderPt)

		Locate(ShoulderPt, MidShlth, -udtSetting.SleeveLength, TopWristPt)
		TopWristPt.Y = ShoulderPt.Y
		AddLineBP(ShoulderPt, TopWristPt)

		Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
		LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
		AddLineBP(TopWristPt, BottomWristPt)

		LocateMid(BArmDepth, BottomWristPt, MidUnderarm)
		LegLength = LINELENGTH(BArmDepth, BottomWristPt)
		Locate(BottomWristPt, BArmDepth, LegLength / 2 + 0.25, MidSideseam)

		AddLineBP(BottomWristPt, MidUnderarm)
		AddArcBP(MidUnderarm, MidSideseam, BSideWaist)

		FilledCircleMarking(MidUnderarm)
		FilledCircleMarking(BSideWaist)

		Select Case udtStyle.StyleName
			Case "I1105-C"
				AddLineBP(BSideWaist, BSideHem)
			Case Else
				InfantSheathStraightSkirtBack(BSideWaist)
		End Select

		' INCLUDE SEAM ALLOWANCE
		If udtSetting.SeamAll > 0 Then
			AddSeams(104, colUBack, True)
		End If

		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2
		gsPieceName = "Back"
		DrawText(dpP0, 104)
		' The back is offset left by twice the sleeve length.
		dpP0.X = -(udtSetting.SleeveLength * 2)
		dpP0.Y = 0

		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X
	End Sub

	Friend Sub InfantTankFront()
		'infant Tank
		Try


			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)

			GetFrontChestHip(FChest, FHip)

			FrontFinLength = -udtSetting.FinLength
			BackFinLength = -udtSetting.FinLength
			Select Case udtStyleText.HemlineTreatment
				Case "No Cuff", "None", "Godets"
					HemAllowance = udtSetting.HemWidth
				Case Else
					HemAllowance = udtSetting.SeamAll
			End Select


			' Tank and T-shirt depth uses Cf rather than Cb: Cf = 12 gives 5.28.
			Depth = udtMeas.Cf * 0.44
			FArmDepth.X = -FChest
			FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

			DrawNecklineFront(0, FrontFinLength, 0, HemAllowance, 100, colUFront)

			gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)
			' Relocates the global front shoulder point using half the shoulder length, then
			' measures the line again. The new gdFShLth sizes the tank back shoulder.
			Locate(gdpFShldPt, gdpFNeckPt, gdFShLth / 2, gdpFShldPt)

			AddLineBP(gdpFNeckPt, gdpFShldPt)
			gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)

			UArmMid.X = gdpFShldPt.X + 0.125
			UArmMid.Y = gdpFShldPt.Y - 0.75
			ArmscyeTop.X = gdpFShldPt.X + 0.125 - udtSetting.FChestWidth
			' With shoulder Y 11, Depth 5.28, Armdrop 0.5 and FChestLevel 0, ArmscyeTop.Y = 5.28 +
			' 2.86 - 0.5 = 7.64.
			ArmscyeTop.Y = Depth + (gdpFShldPt.Y - Depth) / 2 - udtSetting.Armdrop + udtSetting.FChestLevel

			LArmMid.X = FArmDepth.X + 0.25
			LArmMid.Y = FArmDepth.Y
			' The armhole is two arcs meeting at ArmscyeTop; their lengths add up to gdFArmLength.
			AddArcBP(gdpFShldPt, UArmMid, ArmscyeTop)
			gdFArmTop = LENGTHOFARC(gdpFShldPt, UArmMid, ArmscyeTop)

			AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
			gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)

			gdFArmLength = gdFArmTop + gdFArmBot

			InfantSheathStraightSkirtFront(FArmDepth)

			dpP0.X = -4
			dpP0.Y = Depth
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)

			If udtSetting.SeamAll > 0 Then
				AddSeams(100, colUFront, True)
			End If

			InfantTankBack()

		Catch ex As Exception
			Dim sProcName As String
			sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		End Try

	End Sub
	''' <summary>
	''' Reads gdFShLth from the tank front; it recomputes the hem allowance, back chest and Depth.
	''' </summary>
	Friend Sub InfantTankBack()
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		BackFinLength = -udtSetting.FinLength
		Select Case udtStyleText.HemlineTreatment
			Case "No Cuff", "None", "Godets"
				HemAllowance = udtSetting.HemWidth
			Case Else
				HemAllowance = udtSetting.SeamAll
		End Select

		GetBackChestHip(BChest, BHip)

		Depth = udtMeas.Cf * 0.44
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop


		' Draws the neckline, generates gdFinBNeckWidth & gdFinBNeckDrop
		' & center back lengths
		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)


		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
		AddLineBP(gdpBNeckPt, gdpBShldPt)

		UArmMid.X = gdpBShldPt.X - 0.125
		UArmMid.Y = gdpBShldPt.Y - 0.75
		ArmscyeTop.X = UArmMid.X + udtSetting.BChestWidth
		' Same halfway rule as the front, with BChestLevel added and Armdrop subtracted.
		ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.5 + udtSetting.BChestLevel - udtSetting.Armdrop

		AddArcBP(gdpBShldPt, UArmMid, ArmscyeTop)
		gdBArmTop = LENGTHOFARC(gdpBShldPt, UArmMid, ArmscyeTop)

		LArmMid.X = BArmDepth.X - 0.25
		LArmMid.Y = BArmDepth.Y
		AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
		gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)

		gdBArmLength = gdBArmTop + gdBArmBot

		InfantSheathStraightSkirtBack(BArmDepth)
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = Depth
		gsPieceName = "Back"
		DrawText(dpP0, 104)


		If udtSetting.SeamAll > 0 Then
			AddSeams(104, colUBack, True)
		End If

		' The offset uses FHip from the front's GetFrontChestHip: FHip 8 moves the back by -4.
		dpP0.X = -FHip / 2
		dpP0.Y = 0
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

	End Sub
	Friend Sub InfantTShirtFront()

		Try

			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)


			FrontFinLength = -udtSetting.FinLength
			BackFinLength = -udtSetting.FinLength
			Select Case udtStyleText.HemlineTreatment
				Case "No Cuff", "None", "Godets"
					HemAllowance = udtSetting.HemWidth
				Case Else
					HemAllowance = udtSetting.SeamAll
			End Select

			GetFrontChestHip(FChest, FHip)

			Depth = udtMeas.Cf * 0.44
			FArmDepth.X = -FChest
			FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop


			' Draws the neckline, generates gdFinFNeckWidth & gdFinFNeckDrop
			' & center front Length
			DrawNecklineFront(0, FrontFinLength, 0, HemAllowance, 100, colUFront)

			' A single armhole arc runs from the shoulder, through a point 0.75 straight below it,
			' to the arm depth. Its length is measured before the arc is drawn.
			UArmMid.X = gdpFShldPt.X
			UArmMid.Y = gdpFShldPt.Y - 0.75


			gdFArmLength = LENGTHOFARC(gdpFShldPt, UArmMid, FArmDepth)
			gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)
			' Sets the back shoulder to the front length now; the back routine repeats this after
			' its own neckline call.
			Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)

			' DRAW ESS LINE AND ARMHOLE
			If udtStyle.LappedShoulder = True Then

				DrawMarkings(gdpFNeckPt, gdpFShldPt)
				DrawFrontLappedShoulder()
			Else
				AddLineBP(gdpFNeckPt, gdpFShldPt)

			End If
			AddArcBP(gdpFShldPt, UArmMid, FArmDepth)
			InfantSheathStraightSkirtFront(FArmDepth)

			dpP0.X = -(FChest / 2)
			dpP0.Y = Depth + 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
			InfantTShirtBack()
		Catch ex As Exception
			Dim sProcName As String
			sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		End Try

	End Sub
	Friend Sub InfantTShirtBack()


		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		BackFinLength = -udtSetting.FinLength
		Select Case udtStyleText.HemlineTreatment
			Case "No Cuff", "None", "Godets"
				HemAllowance = udtSetting.HemWidth
			Case Else
				HemAllowance = udtSetting.SeamAll
		End Select

		GetBackChestHip(BChest, BHip)

		Depth = udtMeas.Cf * 0.44
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

		' Repeated after DrawNecklineBack so that gdFShLth is applied to the shoulder point the
		' neckline call produces.
		Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
		UArmMid.X = gdpBShldPt.X
		UArmMid.Y = gdpBShldPt.Y - 0.75


		' Draws the neckline, generates gdFinBNeckWidth & gdFinBNeckDrop
		' & center back lengths
		DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)


		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
		UArmMid.X = gdpBShldPt.X
		UArmMid.Y = gdpBShldPt.Y - 0.75
		If udtStyle.LappedShoulder = True Then
			DrawMarkings(gdpBNeckPt, gdpBShldPt)
			DrawBackLappedShoulder(gdpBNeckPt, gdpBShldPt)
		Else
			AddLineBP(gdpBNeckPt, gdpBShldPt)
		End If
		AddArcBP(gdpBShldPt, UArmMid, BArmDepth)
		gdBArmLength = LENGTHOFARC(gdpBShldPt, UArmMid, BArmDepth)

		InfantSheathStraightSkirtBack(BArmDepth)
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = Depth
		gsPieceName = "Back"
		DrawText(dpP0, 104)


		If udtSetting.SeamAll > 0 Then
			AddSeams(104, colUBack, True)
		End If

		' The offset uses FChest from the front: FChest 6 gives -5.
		dpP0.X = -((FChest / 2) + 2)
		dpP0.Y = 0
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X


	End Sub

End Module
