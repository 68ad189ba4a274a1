''' <summary>
''' Draws knit pant, shorts and culotte pattern pieces on the active CAD drawing, with one Friend
''' Sub per piece and usually a front and a matching back. Each routine sets a layer and colour on
''' gActiveCAD and refills the module-level points and measures through a dimension call and a
''' length call. It then draws lines, arcs and markings, adds seams when udtSetting.SeamAll is
''' positive, labels the piece and hands an offset to SeparatePieces. The module fields serve as
''' both scratch space and hand-off state, so some routines must run in order: a front fills points
''' or lengths that its back or a helper later reads.
''' </summary>
Module modKnitPants
	''' <summary>
	''' Total side seam length that SidePanelSlacksFront builds from the waist-to-hip edge, the hip
	''' drop and the lower leg. SlacksSidePanel uses it as the panel height, so it must be filled by
	''' the front before the panel is drawn; the back routine never adds to it.
	''' </summary>
	Private dFSideseamLength As Double

	''' <summary>
	''' Holds the result of the last gActiveCAD call stored through it; in NoSideseamSlacksBack it
	''' is the loop condition while entities are walked with First and Next.
	''' </summary>
	Private bReturnVal As Boolean
	''' <summary>
	''' Layer of the entity currently visited in the NoSideseamSlacksBack entity walks.
	''' </summary>
	Private lLayer As Long
	''' <summary>
	''' Entity handle that First and Next fill in NoSideseamSlacksBack; the layer test and
	''' reassignment act on whichever entity it holds after each call.
	''' </summary>
	Private EHandle As Long

	''' <summary>
	''' Inner hem corner of the inseam, set by the no-sideseam routines for leg styles 2 and 4 and
	''' used as the end of their hem and fold lines.
	''' </summary>
	Private InseamAtHem As modStructures.Point2d
	Dim gdpFSideseamAtHem As modStructures.Point2d
	Dim gdpFInseam As modStructures.Point2d
	Dim gdpFInseamAtHem As modStructures.Point2d
	''' <summary>
	''' Front inseam length in NoSideseamSlacksFront: the crotch extension arc plus the straight
	''' line from its end to the hem point.
	''' </summary>
	Dim gdFInseamLen As Double
	''' <summary>
	''' Front side seam hem point, saved by NoSideseamSlacksFront just before it calls
	''' NoSideseamSlacksBack; the back measures its fold angle from it and aligns onto it.
	''' </summary>
	Dim gdpFSsAtHem As modStructures.Point2d
	Dim FCenterHem As modStructures.Point2d
	Dim BCenterHem As modStructures.Point2d
	Dim YokeSideWaist As modStructures.Point2d

	Dim BackYokePt As modStructures.Point2d

	Dim FMidCrotch As modStructures.Point2d
	Dim BMidCrotch As modStructures.Point2d

	Dim CfWaistPt As modStructures.Point2d
	Dim CenterWaist As modStructures.Point2d
	Dim BSideWaist As modStructures.Point2d

	Dim SsPivotPt As modStructures.Point2d
	Dim INPivotPt As modStructures.Point2d

	Dim SsAtKnee As modStructures.Point2d
	Dim InseamAtKnee As modStructures.Point2d
	Dim BInseamAtKnee As modStructures.Point2d

	Dim BCrotchPt As modStructures.Point2d
	Dim BSs As modStructures.Point2d
	Dim BInseam As modStructures.Point2d

	''' <summary>
	''' Front pad crotch and inseam points for the bike shorts, set by BikeShortsFront and
	''' BikeShortsLiningFront. The back routines align their pieces onto these points, and each
	''' front calls its own back only after it has set them.
	''' </summary>
	Dim BikeFCrotchPt As modStructures.Point2d
	Dim BikeFInseam As modStructures.Point2d

	''' <summary>
	''' Culottes only: distance from the provisional hem point at Y = 0 to the crotch point, used to
	''' pull the hem up to the finished length.
	''' </summary>
	Dim InseamDiff As Double

	Dim FSideHem As modStructures.Point2d
	Dim BSideHem As modStructures.Point2d
	''' <summary>
	''' Culottes centre hem point; it starts at Y = 0 and is moved along the inseam until it sits
	''' PantsFinLength from the crotch point.
	''' </summary>
	Dim CenterHem As modStructures.Point2d

	''' <summary>
	''' Culottes crotch depth including ease (gdCrotchDepth + CrotchEase); the mid hip point sits
	''' half of it below the waist.
	''' </summary>
	Dim Crotch As Double

	Dim FWaist As Double
	Dim BWaist As Double

	''' <summary>
	''' Flare angle from INCHtoRAD in the contour routines. KnitContourPantBack reuses whichever
	''' value was computed last for its split lines, so the order of the seam computations decides
	''' which angle each split line gets.
	''' </summary>
	Dim dAngle As Double

	Dim FGrain As Double
	Dim BGrain As Double

	Dim FHem As Double
	Dim BHem As Double

	Dim FDart As Double
	Dim BDart As Double

	Dim FCrotchExt As Double
	Dim BCrotchExt As Double

	Dim CbWaistPt As modStructures.Point2d

	Dim FSideWaist As modStructures.Point2d
	Dim LDart1 As modStructures.Point2d
	Dim DartPt1 As modStructures.Point2d
	Dim RDart1 As modStructures.Point2d
	Dim RDart2 As modStructures.Point2d
	Dim LDart2 As modStructures.Point2d
	Dim DartPt2 As modStructures.Point2d
	Dim RDart3 As modStructures.Point2d
	Dim LDart3 As modStructures.Point2d
	Dim DartPt3 As modStructures.Point2d
	Dim RDart4 As modStructures.Point2d
	Dim LDart4 As modStructures.Point2d
	Dim DartPt4 As modStructures.Point2d

	''' <summary>
	''' Scratch points reused by every routine for temporary line ends, arc middles, label positions
	''' and SeparatePieces offsets. A value is only meaningful until the next assignment, and
	''' several calls deliberately pick up the last value stored.
	''' </summary>
	Dim dpP0 As modStructures.Point2d
	Dim dpP1 As modStructures.Point2d
	Dim dpP2 As modStructures.Point2d
	Dim Ss As modStructures.Point2d
	Dim Inseam As modStructures.Point2d
	''' <summary>
	''' Scratch length: the crotch-curve arc length while a crotch length is being summed, and
	''' otherwise the distance handed to LinePt when a point is turned about another.
	''' </summary>
	Dim LegLength As Double
	Dim ArcLength As Double

	Dim CrotchInt As modStructures.Point2d

	Dim MidCrotch As modStructures.Point2d
	Dim FMidHip As modStructures.Point2d
	Dim BMidHip As modStructures.Point2d
	''' <summary>
	''' Arc middle points 0.25 above the side hip; the waist-to-hip side arcs are drawn through
	''' them.
	''' </summary>
	Dim FMidSideHip As modStructures.Point2d
	Dim BMidSideHip As modStructures.Point2d

	Dim FCrotchPt As modStructures.Point2d

	Dim DartPoint As modStructures.Point2d

	Dim BUDartPoint As modStructures.Point2d

	''' <summary>
	''' Angle scratch: the flare angle in the culottes, the fold angle in the no-sideseam back and
	''' the hem-turn angle in the no-sideseam front.
	''' </summary>
	Dim DartAngle As Double
	''' <summary>
	''' Scratch points for the results of Locate, LocatePtArc, LocateMid and LinePt: arc markers,
	''' hem corners, midpoints and turned leg ends.
	''' </summary>
	Dim P0 As modStructures.Point2d
	Dim P1 As modStructures.Point2d
	Dim P2 As modStructures.Point2d
	Dim P3 As modStructures.Point2d
	Dim P4 As modStructures.Point2d
	Dim P5 As modStructures.Point2d

	Dim SDart As Double

	Dim Int1 As modStructures.Point2d

	Dim FSideHip As modStructures.Point2d
	Dim BSideHip As modStructures.Point2d

	''' <summary>
	''' Draws the one-piece knit slacks front: waist, side hip curve, crotch curve, leg seams and
	''' hem, then seams, label and, for jumpsuits, the move to the bodice layer. It records
	''' gdFCrotchLength, and gdFWaistLength for plain waists only. Any exception goes to
	''' GeneralError with this method's name, so a failure partway through leaves the entities
	''' already drawn in place.
	''' </summary>
	Friend Sub KnitSlacksFront()

		Try

			' Layer and colour are set with the -1 handle before anything is drawn, the same way
			' every piece routine here starts, so that the entities added next belong to this
			' piece's layer.
			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

			'Get the Pants Dimensions
			GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
			' The dimension call just above refills the shared waist, hip, crotch and grain
			' values. This call then sets the hem points Ss and Inseam, which the grainline, seam
			' and hem steps below depend on.
			SlackFrontPantLength(Ss, Inseam)

			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25

			' The knee points sit on either side of the grain line at half the hem width plus
			' KneeCir. Example: FSideHip.X = 10, FGrain = 2, FHem = 8 and KneeCir = 0.5 give
			' SsAtKnee.X = 7.5 and InseamAtKnee.X = 16.5, a knee width of 9 = FHem + 2 * KneeCir.
			' Y is KneeDepth below the side waist raised by SsDrop, e.g. 30 - 22 + 0.5 = 8.5.
			SsAtKnee.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
			SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

			InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
			InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

			'Draw Waistline
			Select Case udtStyle.LWaist
				' Waist styles 2, 3, 5 and 10 get a casing, and 1, 9 and 13 get a plain line whose
				' length is stored in gdFWaistLength. Any other LWaist value draws no waist edge
				' and leaves gdFWaistLength untouched.
				Case 2, 3, 5, 10
					modWaistlines.DrawPantsFrontCasing(CfWaistPt, FSideWaist)
				Case 1, 9, 13
					AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select

			Select Case udtStyle.WaistFit
				' WaistFit 3 makes the side from waist to hip a straight line; every other value
				' curves it through FMidSideHip, 0.25 above the hip.
				Case 3
					AddLineBP(FSideWaist, FSideHip)
				Case Else
					AddArcBP(FSideWaist, FMidSideHip, FSideHip)
			End Select

			FilledRectangleMarking(FSideHip)

			dpP1.X = FSideHip.X
			' The short vertical drop below the hip is 1 + HipShape long, e.g. 1.5 for a HipShape
			' of 0.5. KnitContourPantFront starts its straight leg side seam from the same point.
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)

			AddLineBP(FSideHip, dpP1)

			'Draw Kneeline?
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				' The kneeline is drawn only when the finished length reaches past the knee. With
				' KneeDepth 22 and gdCrotchDepth 10, PantsFinLength must exceed 12.
				DrawKneeline(InseamAtKnee, SsAtKnee)
			End If

			'   Draw Crotch to Waist Line (Side Front)
			If udtStyle.StyleName = "P1101-W" Then
				' Only style P1101-W gets these two markings: one from the mid hip X at hip level
				' to the side hip, and one from the side at crotch level to the crotch point.
				dpP0.X = FMidHip.X
				dpP0.Y = FSideHip.Y
				DrawMarkings(dpP0, FSideHip)

				dpP0.X = FSideHip.X
				dpP0.Y = FCrotchPt.Y
				DrawMarkings(dpP0, FCrotchPt)
			End If

			' The grainline runs at FSideHip.X + FGrain, from hip level down to 2 above the hem
			' point Ss.
			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2

			DrawGrainline(dpP0, dpP1)

			'   Draw SideSeam to Knee Curve
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			' Arc length from mid hip through the mid crotch point to the crotch point. Adding the
			' straight centre-front-waist-to-mid-hip line below gives gdFCrotchLength.
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

			'Determine Side and Center Front Crotchlengths By Adding Leglength and Respective
			'the Length of the Line from the Waist
			AddLineBP(CfWaistPt, FMidHip)
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			'Draw Hip to Ankle Curve (SideFront)

			DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

			'Draw Hem If Different from Straight
			'Insert Cuff if Applicable
			If udtStyle.PantsHemline = 5 Then
				' Hemline 5 means a cuff instead of a hem. Leg style 2 passes RolledCuff the point
				' below the hip and a point FCrotchExt - 0.75 across and FCrotchExt below the
				' crotch. Styles 1 and 4 call StraightLegRolledCuff with the knee inseam point and
				' the two hem points, and other leg styles get no cuff.
				Select Case udtStyle.PantLegStyle

					Case 2
						dpP0.X = FSideHip.X
						dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
						dpP1.X = FCrotchExt - 0.75
						dpP1.Y = FCrotchPt.Y - FCrotchExt
						RolledCuff(dpP0, Ss, dpP1, Inseam)
					Case 1, 4

						dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
						dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
						dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
						dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

						StraightLegRolledCuff(dpP0, Ss, Inseam)

				End Select
			Else

				' Without a cuff, leg styles 1, 2 and 5 get a separate hemline call, except style
				' P1100-W, which gets none. Other leg styles get no hemline call here.
				Select Case udtStyle.PantLegStyle
					Case 1, 2, 5
						If (udtStyle.StyleName <> "P1100-W") Then
							DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
						End If
				End Select
			End If

			' Seams are added only for a positive SeamAll, after every outline entity of the piece
			' has been drawn.
			If udtSetting.SeamAll > 0 Then
				AddSeams(FrontLayer, colLFront, True)
			End If

			'	   Add Piece Name
			dpP0.X = (FSideHip.X / 2)
			' The label sits at half the side hip X, one below the front dart length under the
			' waist. gsPieceName is set immediately before the draw call that places it.
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			DrawStyleText(dpP0, FrontLayer)

			If giGarmentType = GarmentType.Jumpsuit Then
				' Jumpsuit offsets depend on the upper length. With CfWaistPt.Y = 30, ULength 1 or
				' 3 gives Y = -33, ULength 2 gives -37 and any other value gives -30, while X
				' stays 0. The piece is then moved to the bodice layer, and gdSloperYOffset keeps
				' the waist height.
				Select Case udtStyle.ULength
					Case 1, 3
						dpP0.X = 0
						dpP0.Y = -(CfWaistPt.Y + 3)
					Case 2
						dpP0.X = 0
						dpP0.Y = -(CfWaistPt.Y + 7)
					Case Else
						dpP0.X = 0
						dpP0.Y = -CfWaistPt.Y
				End Select

				SeparatePieces(FrontLayer, dpP0)
				ChangeJumpsuitLayers(FrontLayer, BodiceLayer)

				gdSloperYOffset = CfWaistPt.Y
			End If
			Exit Sub

		Catch exc As Exception
			' The method name is found by reflection, so renaming the Sub changes the text passed
			' to GeneralError.
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try
	End Sub

	''' <summary>
	''' Back of the one-piece knit slacks, mirrored onto the negative X side: offsets are subtracted
	''' from BSideHip.X where the front adds them to FSideHip.X. Unlike the front it has no Try
	''' block, so exceptions reach the caller. It records gdBCrotchLength and gdSloperXOffset, and
	''' gdBWaistLength for plain waists.
	''' </summary>
	Friend Sub KnitSlacksBack()
		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		'Get the Pants Dimensions
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		' determine ss, nose and bsideankle.ys
		SlackBackPantLength(Ss, Inseam)

		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25

		' Mirrored knee points. Example: BSideHip.X = -12, BGrain = 2, BHem = 9 and KneeCir = 0.5
		' give InseamAtKnee.X = -12 - 2 - 4.5 - 0.5 = -19 and SsAtKnee.X = -12 - 2 + 4.5 + 0.5 =
		' -9, again FHem + 2 * KneeCir apart.
		InseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		SsAtKnee.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
		SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		'Draw line and arc from BWAIST ,ARC THROUGH HIP , TO BSIDEANKLE
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case 1, 9, 13
				AddLineBP(CbWaistPt, BSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select

		' With WildCut set, the side is always an arc whatever WaistFit says; only without it does
		' WaistFit 3 give a straight side.
		If udtStyle.WildCut Then
			AddArcBP(BSideWaist, BMidSideHip, BSideHip)
		Else
			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(BSideWaist, BSideHip)
				Case Else
					AddArcBP(BSideWaist, BMidSideHip, BSideHip)
			End Select
		End If

		If udtStyle.StyleName = "P1101-W" Then
			dpP0.X = BMidHip.X
			dpP0.Y = BSideHip.Y
			DrawMarkings(dpP0, BSideHip)

			dpP0.X = BSideHip.X
			dpP0.Y = BCrotchPt.Y
			DrawMarkings(dpP0, BCrotchPt)
		End If

		FilledRectangleMarking(BSideHip)

		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		AddLineBP(BSideHip, dpP1)

		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y + 2

		DrawGrainline(dpP0, dpP1)

		'Draw Kneelines if Applicable
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			DrawBackKneeline(InseamAtKnee, SsAtKnee)
		End If

		'Draw Side Back Crotch
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
		'Determine Back Crotchlength by Adding Length the Line from the Waist to Leglength
		AddLineBP(BMidHip, CbWaistPt)
		' Back crotch length: the straight centre-back-waist-to-mid-hip line plus the crotch arc
		' measured just above.
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

		DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

		If udtStyle.PantsHemline = 5 Then
			Select Case udtStyle.PantLegStyle

				Case 2
					dpP0.X = BSideHip.X
					' The back cuff uses a point HipDepth + 1 below the side waist and the back
					' crotch point itself, not the offsets the front passes.
					dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
					dpP1.X = BCrotchPt.X
					dpP1.Y = BCrotchPt.Y

					RolledCuff(dpP0, Ss, dpP1, Inseam)
				Case 1, 4
					dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
					dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
					dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
					dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

					StraightLegRolledCuff(dpP0, Ss, Inseam)
			End Select
		End If


		' This test is the complement of the cuff test above, so a piece gets either a cuff call
		' or a hemline call, never both.
		If udtStyle.PantsHemline <> 5 Then
			Select Case udtStyle.PantLegStyle
				Case 1, 2, 5
					If (udtStyle.StyleName <> "P1100-W") Then
						DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
					End If
			End Select
		End If


		'  BACK PIECE DRAW PATTERN PIECES
		' Add Seams If Necessary
		If udtSetting.SeamAll > 0 Then
			AddSeams(BackLayer, colLBack, True)
		End If

		'	   Add Piece Name
		dpP0.X = -(gdBodyWidth - 2)
		' The back label is placed from the body width: gdBodyWidth 12 puts it at X = -10, four
		' below the centre back waist.
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, BackLayer)

		'   Separate for Layout
		If giGarmentType = GarmentType.Jumpsuit Then
			' Jumpsuits use gdBackXOffset with the same Y offsets as the front and then move to
			' the jumpsuit back layer. Other garments shift by FSideHip.X with no vertical change.
			' gdSloperXOffset keeps whichever X was used.
			dpP0.X = gdBackXOffset
			Select Case udtStyle.ULength
				Case 1, 3
					dpP0.Y = -(CfWaistPt.Y + 3)
				Case 2
					dpP0.Y = -(CfWaistPt.Y + 7)
				Case Else
					dpP0.Y = -(CfWaistPt.Y)
			End Select

			SeparatePieces(BackLayer, dpP0)
			'Changing Pant Back Layer to Jumpsuit Back Layer
			ChangeJumpsuitLayers(BackLayer, LbackLayer)
		Else
			dpP0.X = FSideHip.X
			dpP0.Y = 0
			SeparatePieces(BackLayer, dpP0)
		End If
		gdSloperXOffset = dpP0.X
	End Sub

	''' <summary>
	''' Draws the bike shorts crotch pad front on sFrontLayer, then calls BikeShortsBack and
	''' BikeShortsLiningFront, which in turn calls BikeShortsLiningBack, so one call produces all
	''' four pad pieces. BikeFCrotchPt and BikeFInseam are final here before the back is called,
	''' because the back aligns itself to them.
	''' </summary>
	Friend Sub BikeShortsFront()
		gActiveCAD.SetLayer(-1, modLayerConstants.sFrontLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSFront)

		'Get the Pants Dimensions
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		SlackFrontPantLength(Ss, BikeFInseam)

		InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
		InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		' PantLenOption 1 or 2 uses an arc ending at the inseam hem point; any other option uses
		' an arc ending at the knee inseam point. In both cases the arc's middle point is 0.25
		' above its end, 3 is the distance passed, and the result is written back into
		' BikeFInseam.
		Select Case udtStyle.PantLenOption

			Case 1, 2
				dpP0.X = BikeFInseam.X
				dpP0.Y = BikeFInseam.Y + 0.25
				LocatePtArc(BikeFCrotchPt, dpP0, BikeFInseam, 3, BikeFInseam)

			Case Else
				dpP0.X = InseamAtKnee.X
				dpP0.Y = InseamAtKnee.Y + 0.25
				LocatePtArc(BikeFCrotchPt, dpP0, InseamAtKnee, 3, BikeFInseam)
		End Select
		'Draw SideSeam to Knee Curve
		AddArcBP(FMidHip, FMidCrotch, BikeFCrotchPt)
		' Pad outline: an arc from mid hip to the pad crotch point, then a second arc from mid hip
		' to a corner 5 across and 1 above that crotch point, bowed through a point 2 above it.
		dpP0.X = BikeFCrotchPt.X - 5
		dpP0.Y = BikeFCrotchPt.Y + 2
		dpP1.X = BikeFCrotchPt.X - 5
		dpP1.Y = BikeFCrotchPt.Y + 1
		AddArcBP(FMidHip, dpP0, dpP1)

		'Draw Lower Portion of Side Front/Back
		Locate(BikeFInseam, BikeFCrotchPt, -1, BikeFInseam)
		' The Locate call above passes -1 as its distance to reposition BikeFInseam against
		' BikeFCrotchPt. The lower edge then runs from the new BikeFInseam through a point 1
		' across and 0.5 up to the same corner 5 across the crotch.
		dpP0.X = BikeFInseam.X - 1
		dpP0.Y = BikeFInseam.Y + 0.5
		dpP1.X = BikeFCrotchPt.X - 5
		dpP1.Y = BikeFCrotchPt.Y + 1
		AddArcBP(BikeFInseam, dpP0, dpP1)

		dpP0.X = BikeFCrotchPt.X - 4
		dpP0.Y = FMidHip.Y - 2
		gsPieceName = "Crotch Padding"
		DrawText(dpP0, SideFrontLayer)

		If udtSetting.SeamAll > 0 Then
			AddSeams(sFrontLayer, colLSFront, True)
		End If

		'Separate Markings
		If giGarmentType = GarmentType.Jumpsuit Then
			dpP0.X = 10
			dpP0.Y = -25
		Else
			dpP0.X = 10
			dpP0.Y = 0
		End If

		' The back must run after the front's pad points are final, and the lining comes last.
		BikeShortsBack()
		BikeShortsLiningFront()
	End Sub

	''' <summary>
	''' Draws the back pad on sBackLayer with the same shape mirrored (+5 and +1 offsets), then uses
	''' AlignPieces to map its crotch and inseam points onto the front's BikeFCrotchPt and
	''' BikeFInseam. It then reassigns its entities to sFrontLayer and moves that whole layer, so
	''' the front pad must already exist.
	''' </summary>
	Friend Sub BikeShortsBack()
		gActiveCAD.SetLayer(-1, modLayerConstants.sBackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)

		'Get the Pants Dimensions
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		SlackBackPantLength(BSs, BInseam)

		BInseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		BInseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Select Case udtStyle.PantLenOption
			Case 1, 2
				dpP0.X = BInseam.X
				dpP0.Y = BInseam.Y + 0.25
				LocatePtArc(BCrotchPt, dpP0, BInseam, 3, BInseam)
			Case Else
				dpP0.X = BInseamAtKnee.X
				dpP0.Y = BInseamAtKnee.Y + 0.25
				LocatePtArc(BCrotchPt, dpP0, BInseamAtKnee, 3, BInseam)
		End Select

		'Draw SideSeam to Knee Curve
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		dpP0.X = BCrotchPt.X + 5
		dpP0.Y = BCrotchPt.Y + 2
		dpP1.X = BCrotchPt.X + 5
		dpP1.Y = BCrotchPt.Y + 1
		AddArcBP(BMidHip, dpP0, dpP1)

		'Draw Lower Portion of Side Front/Back
		Locate(BInseam, BCrotchPt, -1, BInseam)
		dpP0.X = BInseam.X + 1
		dpP0.Y = BInseam.Y + 0.5
		dpP1.X = BCrotchPt.X + 5
		dpP1.Y = BCrotchPt.Y + 1
		AddArcBP(BInseam, dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then
			AddSeams(sBackLayer, colLSBack, True)
		End If

		'Align
		AlignPieces(sBackLayer, BCrotchPt, BInseam, BikeFCrotchPt, BikeFInseam)
		' After alignment the back entities take the front pad layer and colour, so the single
		' SeparatePieces call below moves both halves together.
		ChangeSelectedLayer(sBackLayer, sFrontLayer, colLSFront)

		'Separate Markings
		If giGarmentType = GarmentType.Jumpsuit Then
			dpP0.X = 10
			dpP0.Y = -25
		Else
			dpP0.X = 10
			dpP0.Y = 0
		End If
		' Non-jumpsuit pads move by (10, 0) and jumpsuit pads by (10, -25).
		SeparatePieces(sFrontLayer, dpP0)
	End Sub

	''' <summary>
	''' Draws the pad lining front on SLFrontLayer the same way as the pad, scales it, and calls
	''' BikeShortsLiningBack. It uses GetPantDimensions instead of the knit version, and that call
	''' writes its front crotch point straight into BikeFCrotchPt, the start of the arc search
	''' below.
	''' </summary>
	Friend Sub BikeShortsLiningFront()
		Dim ScaleFactor As modStructures.Point2d

		gActiveCAD.SetLayer(-1, modLayerConstants.SLFrontLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSSFront)

		'Get the Pants Dimensions
		GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, BikeFCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
		SlackFrontPantLength(Ss, BikeFInseam)

		InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
		InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Select Case udtStyle.PantLenOption
			Case 1, 2
				dpP0.X = BikeFInseam.X
				dpP0.Y = BikeFInseam.Y + 0.25
				LocatePtArc(BikeFCrotchPt, dpP0, BikeFInseam, 3, BikeFInseam)
			Case Else
				dpP0.X = InseamAtKnee.X
				dpP0.Y = InseamAtKnee.Y + 0.25
				LocatePtArc(BikeFCrotchPt, dpP0, InseamAtKnee, 3, BikeFInseam)
		End Select
		'Draw SideSeam to Knee Curve
		AddArcBP(FMidHip, FMidCrotch, BikeFCrotchPt)
		dpP0.X = BikeFCrotchPt.X - 5
		dpP0.Y = BikeFCrotchPt.Y + 2
		dpP1.X = BikeFCrotchPt.X - 5
		dpP1.Y = BikeFCrotchPt.Y + 1
		AddArcBP(FMidHip, dpP0, dpP1)

		'Draw Lower Portion of Side Front/Back
		Locate(BikeFInseam, BikeFCrotchPt, -1, BikeFInseam)
		dpP0.X = BikeFInseam.X - 1
		dpP0.Y = BikeFInseam.Y + 0.5
		dpP1.X = BikeFCrotchPt.X - 5
		dpP1.Y = BikeFCrotchPt.Y + 1
		AddArcBP(BikeFInseam, dpP0, dpP1)

		'Scale Lining
		ScaleFactor.X = 1.45
		' The lining is enlarged by 1.45 across and 1.35 down. dpP0 is passed as the scale
		' reference and still holds the last arc's middle point, (BikeFInseam.X - 1, BikeFInseam.Y
		' + 0.5).
		ScaleFactor.Y = 1.35
		ScaleSelectedPieces(SLFrontLayer, dpP0, ScaleFactor)

		' FCrotchPt is not set in this Sub. The label uses the value the most recent
		' GetKnitPantDimensions call stored in the module field, which is BikeShortsBack's call
		' when run through BikeShortsFront.
		dpP0.X = FCrotchPt.X - 4
		dpP0.Y = FMidHip.Y - 2
		gsPieceName = "Crotch Pad Lining"
		DrawText(dpP0, SLFrontLayer)

		'Back
		BikeShortsLiningBack()
	End Sub

	''' <summary>
	''' Back pad lining: built like BikeShortsBack, scaled like the lining front, aligned onto the
	''' BikeFCrotchPt and BikeFInseam that BikeShortsLiningFront left, and reassigned to
	''' SLFrontLayer. Here seams are added after the merge, on the combined layer, whereas
	''' BikeShortsBack adds them before merging.
	''' </summary>
	Friend Sub BikeShortsLiningBack()
		Dim ScaleFactor As modStructures.Point2d

		gActiveCAD.SetLayer(-1, modLayerConstants.SLBackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSSBack)

		'Get the Pants Dimensions
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		SlackBackPantLength(BSs, BInseam)

		BInseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		BInseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		Select Case udtStyle.PantLenOption
			Case 1, 2
				dpP0.X = BInseam.X
				dpP0.Y = BInseam.Y + 0.25
				LocatePtArc(BCrotchPt, dpP0, BInseam, 3, BInseam)
			Case Else
				dpP0.X = BInseamAtKnee.X
				dpP0.Y = BInseamAtKnee.Y + 0.25
				LocatePtArc(BCrotchPt, dpP0, BInseamAtKnee, 3, BInseam)
		End Select

		'Draw SideSeam to Knee Curve
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		dpP0.X = BCrotchPt.X + 5
		dpP0.Y = BCrotchPt.Y + 2
		dpP1.X = BCrotchPt.X + 5
		dpP1.Y = BCrotchPt.Y + 1
		AddArcBP(BMidHip, dpP0, dpP1)

		'Draw Lower Portion of Side Front/Back
		Locate(BInseam, BCrotchPt, -1, BInseam)
		dpP0.X = BInseam.X + 1
		dpP0.Y = BInseam.Y + 0.5
		dpP1.X = BCrotchPt.X + 5
		dpP1.Y = BCrotchPt.Y + 1
		AddArcBP(BInseam, dpP0, dpP1)

		'Scale Lining
		ScaleFactor.X = 1.45
		ScaleFactor.Y = 1.35
		' Scale reference is the lower arc's middle point, (BInseam.X + 1, BInseam.Y + 0.5).
		ScaleSelectedPieces(SLBackLayer, dpP0, ScaleFactor)

		'Align
		AlignPieces(SLBackLayer, BCrotchPt, BInseam, BikeFCrotchPt, BikeFInseam)
		ChangeSelectedLayer(SLBackLayer, SLFrontLayer, colLSSFront)
		If udtSetting.SeamAll > 0 Then
			AddSeams(SLFrontLayer, colLSSFront, True)
		End If

		'Separate Markings
		If giGarmentType = GarmentType.Jumpsuit Then
			dpP0.X = 10
			dpP0.Y = -25
		Else
			dpP0.X = 10
			' The non-jumpsuit lining moves by (10, 10), 10 higher than the pad itself.
			dpP0.Y = 10
		End If
		SeparatePieces(SLFrontLayer, dpP0)
	End Sub

	''' <summary>
	''' Draws a two-piece front split by a vertical princess seam. The centre front goes on
	''' FrontLayer and the side front on sFrontLayer, and both share DartPt1 and the seam line down
	''' to hem level. The seam position comes from a waist dart for jumpsuits with ULength 0 or 3,
	''' and from FDartPosition in every other case. It records gdFCrotchLength, and gdFWaistLength
	''' for plain waists.
	''' </summary>
	Friend Sub KnitPrincessSeamPantFront()
		Dim TempAngle As Double

		Try

			'Get the Pants Dimensions
			GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
			SlackFrontPantLength(Ss, Inseam)

			If giGarmentType = GarmentType.Jumpsuit Then
				' Jumpsuit with ULength 0: the dart is centred on GetFrontDartPoint's point, with
				' GetFrontDartWidth's result split equally to each side. Example: a width of 1.2
				' puts RDart1 at DartPt1.X + 0.6 and LDart1 at DartPt1.X - 0.6. DartPt1.Y is then
				' reset to LFDartLength below the waist.
				If udtStyle.ULength = 0 Then
					GetFrontDartPoint(DartPt1, dpP0)
					TempAngle = GetFrontDartWidth(FWaist, Math.Abs(FSideHip.X))
					If TempAngle <> 0 Then
						TempAngle = TempAngle / 2
					End If
					RDart1.X = DartPt1.X + TempAngle
					RDart1.Y = CfWaistPt.Y
					LDart1.X = DartPt1.X - TempAngle
					LDart1.Y = RDart1.Y
					DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

				ElseIf udtStyle.ULength = 3 Then
					' ULength 3 reads the X of both dart legs from gdpEmpireFRDart and
					' gdpEmpireFLDart instead of computing a width.
					GetFrontDartPoint(DartPt1, dpP0)
					RDart1.X = gdpEmpireFRDart.X
					RDart1.Y = CfWaistPt.Y
					LDart1.X = gdpEmpireFLDart.X
					LDart1.Y = RDart1.Y
					DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
				Else
					' In every other case the seam is a single line. RDart1 is FDartPosition along
					' the waist from CfWaistPt, and LDart1 and DartPt1 take its X, so there is no
					' dart width and the two pieces meet on one vertical.
					Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
					RDart1.Y = CfWaistPt.Y
					LDart1.X = RDart1.X
					LDart1.Y = RDart1.Y
					DartPt1.X = RDart1.X
					DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
				End If
			Else
				Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
				RDart1.Y = CfWaistPt.Y
				LDart1.X = RDart1.X
				LDart1.Y = RDart1.Y
				DartPt1.X = RDart1.X
				DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
			End If

			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25

			FCenterHem.X = RDart1.X
			FCenterHem.Y = Ss.Y


			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)


			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					DrawPantsGoredFrontCasing(CfWaistPt, FSideWaist, RDart1)
				Case 1, 9, 13
					' A plain waist draws only the centre front part up to RDart1, but
					' gdFWaistLength measures the whole CfWaistPt-to-FSideWaist distance.
					AddLineBP(CfWaistPt, RDart1)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select

			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

			'Draw Princess Seam
			AddLineBP(RDart1, DartPt1)
			FilledCircleMarking(DartPt1)

			'Draw SideSeam to Knee Curve
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

			'Determine Front Crotchlength by Adding Length the Line from the Waist to Leglength
			AddLineBP(CfWaistPt, FMidHip)
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			'Draw Side Princess Seam and Grain
			dpP1.X = DartPt1.X
			dpP1.Y = Ss.Y

			AddLineBP(DartPt1, dpP1)

			'Draw Kneeline?
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				' The centre front kneeline runs from the seam to the inseam knee point. The side
				' front one further down runs from the side knee point to the seam.
				dpP0.X = DartPt1.X
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				dpP1.X = FSideHip.X + (FGrain + (FHem / 2)) + udtSetting.KneeCir
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				DrawKneeline(dpP0, dpP1)
			End If

			' Centre front grain is 1 past the seam X, from HipDepth below the waist to 2 above
			' the hem.
			dpP0.X = DartPt1.X + 1
			dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
			dpP1.X = dpP0.X
			dpP1.Y = Ss.Y + 2

			DrawGrainline(dpP0, dpP1)

			' From here on entities go to sFrontLayer. The side front gets its own waist segment,
			' the other leg of the seam, the side curve and its own copy of the seam line to the
			' hem.
			gActiveCAD.SetLayer(-1, modLayerConstants.sFrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLSFront)

			Select Case udtStyle.LWaist
				Case 1, 9, 13
					AddLineBP(FSideWaist, LDart1)
			End Select

			AddLineBP(LDart1, DartPt1)
			FilledCircleMarking(DartPt1)

			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(FSideWaist, FSideHip)
				Case Else
					AddArcBP(FSideWaist, FMidSideHip, FSideHip)
			End Select

			FilledRectangleMarking(FSideHip)

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)

			AddLineBP(FSideHip, dpP1)

			dpP1.X = DartPt1.X
			dpP1.Y = Ss.Y

			AddLineBP(DartPt1, dpP1)

			'Draw Kneeline?
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				dpP0.X = FSideHip.X + (FGrain - (FHem / 2)) - udtSetting.KneeCir
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				dpP1.X = DartPt1.X
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				DrawKneeline(dpP0, dpP1)
			End If

			' Side front grain sits 2 less in X than the one-piece grain position FSideHip.X +
			' FGrain.
			dpP0.X = FSideHip.X + (FGrain - 2)
			dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
			dpP1.X = FSideHip.X + (FGrain - 2)
			dpP1.Y = Ss.Y + 2

			DrawGrainline(dpP0, dpP1)

			'Add Piece Name

			dpP0.X = FSideHip.X + (FGrain + 0.5)
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			DrawStyleText(dpP0, FrontLayer)

			dpP0.X = FSideHip.X + 2
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Side Front"
			DrawText(dpP0, SideFrontLayer)

			If udtSetting.SeamAll > 0 Then
				AddSeams(FrontLayer, colLFront, True)
			End If

			If udtSetting.SeamAll > 0 Then
				AddSeams(sFrontLayer, colLSFront, True)
			End If

			' For jumpsuits the side front gets the same Y offset as the front but X = -4. Only
			' ULength 0 moves the two pieces onto the bodice layers.
			If giGarmentType = GarmentType.Jumpsuit Then
				Select Case udtStyle.ULength
					Case 1, 3
						dpP0.Y = -(CfWaistPt.Y + 3)
					Case 2
						dpP0.Y = -(CfWaistPt.Y + 7)
					Case Else
						dpP0.Y = -(CfWaistPt.Y)
				End Select

				dpP0.X = 0
				SeparatePieces(FrontLayer, dpP0)
				'Separate the Side Front Right ON TOP
				dpP0.X = -4
				SeparatePieces(sFrontLayer, dpP0)

				gdSloperYOffset = -CfWaistPt.Y
				'Changing Pant Layers to Jumpsuit Layers - Skirt if From Princess Seam
				If udtStyle.ULength = 0 Then
					ChangeJumpsuitLayers(FrontLayer, BodiceLayer)
				End If

				If udtStyle.ULength = 0 Then
					ChangeJumpsuitLayers(sFrontLayer, sBodiceLayer)
				End If

				Exit Sub
			End If

			' Outside jumpsuits only the side front is moved, by (-4, 0); the centre front stays
			' where it was drawn.
			dpP0.X = -4
			dpP0.Y = 0
			SeparatePieces(sFrontLayer, dpP0)

			Exit Sub

		Catch exc As Exception
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try

	End Sub

	''' <summary>
	''' Back counterpart of the princess seam pants: centre back on BackLayer and side back on
	''' sBackLayer, split at LDart1 and RDart1 and joined at DartPt1. It has no error handler.
	''' </summary>
	Friend Sub KnitPrincessSeamPantBack()
		Dim TempAngle As Double
		'Get the Pants Dimensions
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		SlackBackPantLength(Ss, Inseam)

		If giGarmentType = GarmentType.Jumpsuit Then
			' Jumpsuit with ULength 0: the dart is centred on GetBackDartPoint's point, with half
			' of GetBackDartWidth to each side. The width call is given BWaist and gdBodyWidth
			' minus the side hip distance, e.g. 12 - 11 = 1 for BSideHip.X = -11.
			If udtStyle.ULength = 0 Then
				GetBackDartPoint(DartPt1, dpP0)
				TempAngle = GetBackDartWidth(BWaist, (gdBodyWidth - Math.Abs(BSideHip.X)))
				If TempAngle <> 0 Then
					TempAngle = TempAngle / 2
				End If
				LDart1.X = DartPt1.X - TempAngle
				LDart1.Y = CbWaistPt.Y
				RDart1.X = DartPt1.X + TempAngle
				RDart1.Y = LDart1.Y
				DartPt1.Y = LDart1.Y - udtSetting.LBDartLength

			ElseIf udtStyle.ULength = 3 Then
				GetBackDartPoint(DartPt1, dpP0)
				RDart1.X = gdpEmpireBRDart.X
				RDart1.Y = CbWaistPt.Y
				LDart1.X = gdpEmpireBLDart.X
				LDart1.Y = RDart1.Y
				DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
			Else
				' Otherwise LDart1 lies BDartPosition along the back waist from CbWaistPt, with
				' RDart1 and DartPt1 on the same X, so the seam has no width.
				Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
				LDart1.Y = CbWaistPt.Y
				RDart1.X = LDart1.X
				RDart1.Y = LDart1.Y
				DartPt1.X = RDart1.X
				DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
			End If
		Else
			Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
			LDart1.Y = CbWaistPt.Y
			RDart1.X = LDart1.X
			RDart1.Y = LDart1.Y
			DartPt1.X = RDart1.X
			DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
		End If

		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25

		BCenterHem.X = LDart1.X
		BCenterHem.Y = Ss.Y


		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				DrawPantsGoredBackCasing(CbWaistPt, BSideWaist, LDart1)
			Case 1, 9, 13
				AddLineBP(CbWaistPt, RDart1)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select

		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		'Draw Princess Seam and Grain
		AddLineBP(LDart1, DartPt1)
		dpP1.X = DartPt1.X
		dpP1.Y = Ss.Y
		AddLineBP(DartPt1, dpP1)

		'Draw Kneeline?
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			dpP0.X = BSideHip.X - (BGrain + (BHem / 2)) - udtSetting.KneeCir
			dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			dpP1.X = DartPt1.X
			dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			DrawKneeline(dpP0, dpP1)
		End If

		'Draw SideSeam to Knee Curve
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

		'Determine Back Crotchlength by Adding Length the Line from the Waist to Leglength
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

		dpP0.X = BSideHip.X - (BGrain + 2)
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - (BGrain + 2)
		dpP1.Y = Ss.Y + 2

		DrawGrainline(dpP0, dpP1)

		gActiveCAD.SetLayer(-1, modLayerConstants.sBackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)

		Select Case udtStyle.LWaist
			Case 1, 9, 13
				AddLineBP(BSideWaist, RDart1)
		End Select

		Select Case udtStyle.WaistFit
			Case 3
				AddLineBP(BSideWaist, BSideHip)
			Case Else
				AddArcBP(BSideWaist, BMidSideHip, BSideHip)
		End Select

		FilledRectangleMarking(BSideHip)

		AddLineBP(RDart1, DartPt1)
		FilledRectangleMarking(DartPt1)

		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)

		AddLineBP(BSideHip, dpP1)
		dpP1.X = DartPt1.X
		dpP1.Y = Ss.Y
		AddLineBP(DartPt1, dpP1)
		'Draw Kneeline?
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			dpP0.X = DartPt1.X
			dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			dpP1.X = BSideHip.X - (BGrain - (BHem / 2)) + udtSetting.KneeCir
			dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			DrawKneeline(dpP0, dpP1)
		End If

		dpP0.X = BSideHip.X - (BGrain - 2)
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - (BGrain - 2)
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)

		'  BACK PIECE DRAW PATTERN PIECES
		' Add Seams If Necessary
		If udtSetting.SeamAll > 0 Then
			AddSeams(BackLayer, colLBack, True)
		End If

		If udtSetting.SeamAll > 0 Then
			AddSeams(sBackLayer, colLSBack, True)
		End If

		'	   Add Piece Name

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, BackLayer)
		dpP0.X = -(gdBodyWidth - 4)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Side Back"
		DrawText(dpP0, SideBackLayer)

		' Jumpsuits with ULength 1, 2 or 3 move the back to gdBackXOffset - 3 and set
		' gdSideBackXOffset to gdBackXOffset. Any other ULength leaves gdSideBackXOffset at its
		' previous value, and the side back is still moved by it.
		If giGarmentType = GarmentType.Jumpsuit Then
			Select Case udtStyle.ULength
				Case 1, 3
					dpP0.X = gdBackXOffset - 3
					dpP0.Y = -(CfWaistPt.Y + 3)
					gdSideBackXOffset = gdBackXOffset
				Case 2
					dpP0.X = gdBackXOffset - 3
					dpP0.Y = -(CfWaistPt.Y + 7)
					gdSideBackXOffset = gdBackXOffset
				Case Else
					dpP0.X = gdBackXOffset
					dpP0.Y = -(CfWaistPt.Y)
			End Select
			SeparatePieces(BackLayer, dpP0)
			dpP0.X = gdSideBackXOffset
			SeparatePieces(sBackLayer, dpP0)

			' Only ULength 0 moves the pieces onto jumpsuit layers: the back to LbackLayer and the
			' side back to LBbackLayer.
			If (udtStyle.ULength = 0) Then
				'Changing Pant Back Layer to Jumpsuit Skirt
				ChangeJumpsuitLayers(BackLayer, LbackLayer)
			End If

			If (udtStyle.ULength = 0) Then
				'Changing Pant Side Back Layer to Jumpsuit Bodice Lining
				ChangeJumpsuitLayers(sBackLayer, LBbackLayer)
			End If

		Else

			' Outside jumpsuits the back moves by FSideHip.X - 3 and the side back by FSideHip.X,
			' leaving them 3 apart.
			dpP0.X = FSideHip.X - 3
			dpP0.Y = 0
			SeparatePieces(BackLayer, dpP0)
			dpP0.X = FSideHip.X
			dpP0.Y = 0
			SeparatePieces(sBackLayer, dpP0)
		End If

	End Sub

	''' <summary>
	''' Draws a three-piece front: the centre front on FrontLayer, a middle panel labelled Center
	''' Front on SLFrontLayer, and the side front on sFrontLayer. Two vertical seams run from the
	''' waist through DartPt1 and DartPt2 to hem level. Each pair of dart legs shares one point, so
	''' the panels meet on lines with no dart width.
	''' </summary>
	Friend Sub TwelveGorePantFront()

		Try

			'Get the Pants Dimensions
			GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
			SlackFrontPantLength(Ss, Inseam)

			Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
			' RDart2 lies halfway along the remaining waist from RDart1. Example: FWaist = 8 and
			' FDartPosition = 3 put RDart1 3 and RDart2 3 + 2.5 = 5.5 from centre front.
			Locate(RDart1, FSideWaist, (FWaist - udtSetting.FDartPosition) / 2, RDart2)

			LDart1.X = RDart1.X
			LDart1.Y = RDart1.Y

			DartPt1.X = RDart1.X
			' Both seam ends are LFDartLength below the first seam's waist point; DartPt2 copies
			' that Y so the two seams end level.
			DartPt1.Y = RDart1.Y - udtSetting.LFDartLength

			LDart1.X = RDart1.X
			LDart1.Y = RDart1.Y
			LDart2.X = RDart2.X
			LDart2.Y = RDart2.Y

			DartPt2.X = RDart2.X
			DartPt2.Y = DartPt1.Y

			Dim dpP3 As modStructures.Point2d
			Dim dpP4 As modStructures.Point2d

			' Hem-level ends of the two seam lines, used only by the middle panel.
			dpP3.X = RDart1.X
			dpP3.Y = Ss.Y

			dpP4.X = DartPt2.X
			dpP4.Y = Ss.Y

			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25

			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

			Select Case udtStyle.LWaist
				' Casing waists: jumpsuits with ULength 3 use EmpireTenGoredFront, other jumpsuits
				' draw only the centre front segment, and other garments get the gored casing
				' across both seam points.
				Case 2, 3, 5, 10
					If giGarmentType = GarmentType.Jumpsuit Then
						Select Case udtStyle.ULength
							Case 3
								EmpireTenGoredFront(CfWaistPt, RDart1, RDart2)
							Case Else
								AddLineBP(CfWaistPt, RDart1)
						End Select
					Else
						DrawPantsTenGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, RDart2)
					End If

				Case 1, 9, 13
					AddLineBP(CfWaistPt, RDart1)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select

			'Draw Princess Seam and Grain
			AddLineBP(RDart1, DartPt1)

			'Draw SideSeam to Knee Curve
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

			'Determine Front Crotchlength by Adding Length the Line from the Waist to Leglength
			AddLineBP(CfWaistPt, FMidHip)
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			'Draw SideSeam and Grain
			dpP1.X = DartPt1.X
			dpP1.Y = Ss.Y

			AddLineBP(DartPt1, dpP1)

			'Draw Kneeline?
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				dpP0.X = DartPt1.X
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				dpP1.X = FSideHip.X + (FGrain + (FHem / 2)) + udtSetting.KneeCir
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				DrawKneeline(dpP0, dpP1)
			End If
			dpP0.X = DartPt1.X + 1
			dpP0.Y = FSideHip.Y
			dpP1.X = dpP0.X
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)

			gActiveCAD.SetLayer(-1, modLayerConstants.SLFrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLSSFront)

			' The middle panel's waist edge is skipped for jumpsuits and dresses with ULength 3.
			' Other jumpsuits and dresses always get it, and other garments get it only for plain
			' waists 1, 9 and 13. The side front waist below follows the same rule.
			Select Case giGarmentType
				Case GarmentType.Jumpsuit, GarmentType.Dress
					Select Case udtStyle.ULength
						Case 3
						Case Else
							AddLineBP(LDart1, RDart2)
					End Select
				Case Else
					Select Case udtStyle.LWaist
						Case 1, 9, 13
							AddLineBP(LDart1, RDart2)

					End Select
			End Select
			AddLineBP(LDart1, DartPt1)
			AddLineBP(RDart2, DartPt2)
			AddLineBP(DartPt1, dpP3)
			AddLineBP(DartPt2, dpP4)
			'Draw Kneeline?
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				dpP0.X = DartPt1.X
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				dpP1.X = DartPt2.X
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				DrawKneeline(dpP0, dpP1)
			End If
			dpP0.X = DartPt2.X + 1
			dpP0.Y = FSideHip.Y
			dpP1.X = dpP0.X
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)

			gActiveCAD.SetLayer(-1, modLayerConstants.sFrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLSFront)

			Select Case giGarmentType
				Case GarmentType.Jumpsuit, GarmentType.Dress
					Select Case udtStyle.ULength
						Case 3
						Case Else
							AddLineBP(FSideWaist, LDart2)
					End Select

				Case Else
					Select Case udtStyle.LWaist
						Case 1, 9, 13
							AddLineBP(FSideWaist, LDart2)

					End Select
			End Select

			AddLineBP(LDart2, DartPt2)

			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(FSideWaist, FSideHip)
				Case Else
					AddArcBP(FSideWaist, FMidSideHip, FSideHip)
			End Select

			FilledRectangleMarking(FSideHip)

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)

			AddLineBP(FSideHip, dpP1)

			dpP1.X = DartPt2.X
			dpP1.Y = Ss.Y
			AddLineBP(DartPt2, dpP1)

			'Draw Kneeline?
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				dpP0.X = FSideHip.X + (FGrain - (FHem / 2)) - udtSetting.KneeCir
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				dpP1.X = DartPt2.X
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				DrawKneeline(dpP0, dpP1)
			End If
			dpP0.X = DartPt2.X - 1
			dpP0.Y = FSideHip.Y
			dpP1.X = dpP0.X
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)

			'Add Piece Name

			dpP0.X = DartPt1.X + 0.5
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			DrawStyleText(dpP0, FrontLayer)

			dpP0.X = DartPt2.X + 0.5
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Center Front"
			DrawText(dpP0, SLFrontLayer)

			dpP0.X = FSideHip.X + 2
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Side Front"
			DrawText(dpP0, SideFrontLayer)

			' Each of the three layers gets its own seam pass.
			If udtSetting.SeamAll > 0 Then
				AddSeams(FrontLayer, colLFront, True)
			End If

			If udtSetting.SeamAll > 0 Then
				AddSeams(SideFrontLayer, colLSFront, True)
			End If

			If udtSetting.SeamAll > 0 Then
				AddSeams(SLFrontLayer, colLSSFront, True)
			End If

			' Jumpsuit pieces share one Y offset and step 3 apart in X: 0, -3 and -6. Other
			' garments move only the middle and side pieces, by -3 and -6.
			If giGarmentType = GarmentType.Jumpsuit Then
				Select Case udtStyle.ULength
					Case 1, 3
						dpP0.Y = -(CfWaistPt.Y + 3)
					Case 2
						dpP0.Y = -(CfWaistPt.Y + 7)
					Case Else
						dpP0.Y = -CfWaistPt.Y
				End Select

				dpP0.X = 0

				SeparatePieces(FrontLayer, dpP0)

				dpP0.X = -3
				SeparatePieces(SLFrontLayer, dpP0)

				dpP0.X = -6
				SeparatePieces(sFrontLayer, dpP0)

				gdSloperYOffset = CfWaistPt.Y
			Else
				dpP0.X = -3
				dpP0.Y = 0
				SeparatePieces(SLFrontLayer, dpP0)
				dpP0.X = -6
				dpP0.Y = 0
				SeparatePieces(sFrontLayer, dpP0)
			End If
			Exit Sub
		Catch exc As Exception
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try
	End Sub

	''' <summary>
	''' Back of the three-panel pants: BackLayer holds the centre back, SLBackLayer the middle panel
	''' labelled Center Back, and sBackLayer the side back. The seams are placed from CbWaistPt
	''' along the back waist the same way as the front. It has no error handler.
	''' </summary>
	Friend Sub TwelveGorePantBack()

		'Get the Pants Dimensions
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		SlackBackPantLength(Ss, Inseam)

		Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
		' Example: BWaist = 9 and BDartPosition = 3 put LDart2 3 past LDart1, so 6 from the centre
		' back.
		Locate(LDart1, BSideWaist, (BWaist - udtSetting.BDartPosition) / 2, LDart2)

		RDart1.X = LDart1.X
		RDart1.Y = LDart1.Y
		RDart2.X = LDart2.X
		RDart2.Y = LDart2.Y

		DartPt1.X = LDart1.X
		DartPt1.Y = LDart1.Y - udtSetting.LBDartLength

		DartPt2.X = LDart2.X
		DartPt2.Y = DartPt1.Y

		Dim dpP3 As modStructures.Point2d
		Dim dpP4 As modStructures.Point2d

		dpP3.X = DartPt1.X
		dpP3.Y = Ss.Y
		dpP4.X = DartPt2.X
		dpP4.Y = Ss.Y

		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25

		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				If giGarmentType = GarmentType.Jumpsuit Then
					Select Case udtStyle.ULength
						Case 3
							EmpireTenGoredBack(CbWaistPt, LDart1, LDart2)
						Case Else
							AddLineBP(CbWaistPt, LDart1)
					End Select
				Else
					DrawPantsTenGoredBackCasing(CbWaistPt, BSideWaist, LDart1, LDart2)
				End If
			Case 1, 9, 13
				AddLineBP(CbWaistPt, LDart1)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select

		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		'Draw Princess Seam and Grain
		AddLineBP(LDart1, DartPt1)
		dpP1.X = DartPt1.X
		dpP1.Y = Ss.Y

		AddLineBP(DartPt1, dpP1)
		'Draw Kneeline?
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			dpP0.X = BSideHip.X - (BGrain + (BHem / 2)) - udtSetting.KneeCir
			dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			dpP1.X = DartPt1.X
			dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			DrawKneeline(dpP0, dpP1)
		End If
		'Draw SideSeam to Knee Curve
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

		'Determine Back Crotchlength by Adding Length the Line from the Waist to Leglength
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

		dpP0.X = DartPt1.X - 1
		dpP0.Y = BSideHip.Y
		dpP1.X = dpP0.X
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)

		gActiveCAD.SetLayer(-1, modLayerConstants.SLBackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSSBack)

		Select Case giGarmentType
			Case GarmentType.Jumpsuit, GarmentType.Dress
				Select Case udtStyle.ULength
					Case 3
					Case Else
						AddLineBP(LDart1, RDart2)
				End Select
			Case Else
				Select Case udtStyle.LWaist
					Case 1, 9, 13
						AddLineBP(LDart1, RDart2)
				End Select
		End Select
		AddLineBP(RDart1, DartPt1)
		AddLineBP(LDart2, DartPt2)
		AddLineBP(DartPt1, dpP3)
		AddLineBP(DartPt2, dpP4)
		'Draw Kneeline?
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			dpP0.X = DartPt1.X
			dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			dpP1.X = DartPt2.X
			dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			DrawKneeline(dpP0, dpP1)
		End If
		dpP0.X = DartPt2.X - 1
		dpP0.Y = BSideHip.Y
		dpP1.X = dpP0.X
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)

		gActiveCAD.SetLayer(-1, modLayerConstants.sBackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)

		Select Case giGarmentType
			Case GarmentType.Jumpsuit, GarmentType.Dress
				Select Case udtStyle.ULength
					Case 3
					Case Else
						AddLineBP(BSideWaist, RDart2)
				End Select
			Case Else
				Select Case udtStyle.LWaist
					Case 1, 9, 13
						AddLineBP(BSideWaist, RDart2)
				End Select
		End Select

		Select Case udtStyle.WaistFit
			Case 3
				AddLineBP(BSideWaist, BSideHip)
			Case Else
				AddArcBP(BSideWaist, BMidSideHip, BSideHip)
		End Select


		FilledRectangleMarking(BSideHip)
		AddLineBP(RDart2, DartPt2)
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		'Draw Back
		AddLineBP(BSideHip, dpP1)
		AddLineBP(DartPt2, dpP4)

		'Draw Kneeline?
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			dpP0.X = DartPt2.X
			dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			dpP1.X = BSideHip.X - (BGrain - (BHem / 2)) + udtSetting.KneeCir
			dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			DrawKneeline(dpP0, dpP1)
		End If

		dpP0.X = DartPt2.X + 1
		dpP0.Y = BSideHip.Y
		dpP1.X = dpP0.X
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)

		'  BACK PIECE DRAW PATTERN PIECES
		' Add Seams If Necessary

		If udtSetting.SeamAll > 0 Then
			AddSeams(BackLayer, colLBack, True)
		End If

		If udtSetting.SeamAll > 0 Then
			AddSeams(SideBackLayer, colLSBack, True)
		End If

		If udtSetting.SeamAll > 0 Then
			AddSeams(SLBackLayer, colLSSBack, True)
		End If

		'	   Add Piece Name

		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, BackLayer)
		dpP0.X = DartPt1.X + 0.5
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Center Back"
		DrawText(dpP0, SLBackLayer)
		dpP0.X = DartPt2.X + 0.5
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Side Back"
		DrawText(dpP0, SideBackLayer)

		' Jumpsuits with ULength 1 or 3 move the back by gdBackXOffset - 8 and ULength 2 by
		' gdBackXOffset - 3. The side back then uses gdBackXOffset - 2 and the centre back
		' gdBackXOffset - 5. Other garments use FSideHip.X - 6, FSideHip.X - 3 and FSideHip.X.
		If giGarmentType = GarmentType.Jumpsuit Then
			Select Case udtStyle.ULength
				Case 1, 3
					dpP0.X = gdBackXOffset - 8
					dpP0.Y = -(CfWaistPt.Y + 3)
				Case 2
					dpP0.X = gdBackXOffset - 3
					dpP0.Y = -(CfWaistPt.Y + 7)
				Case Else
					dpP0.X = gdBackXOffset
			End Select
			SeparatePieces(BackLayer, dpP0)
			dpP0.X = gdBackXOffset - 2
			SeparatePieces(sBackLayer, dpP0)
			'Separate the Center Back
			dpP0.X = gdBackXOffset - 5
			SeparatePieces(SLBackLayer, dpP0)

		Else
			dpP0.X = FSideHip.X - 6
			dpP0.Y = 0

			SeparatePieces(BackLayer, dpP0)
			'Separate the Center Back
			dpP0.X = FSideHip.X - 3
			dpP0.Y = 0
			SeparatePieces(SLBackLayer, dpP0)
			dpP0.X = FSideHip.X

			SeparatePieces(sBackLayer, dpP0)
		End If

	End Sub


	''' <summary>
	''' One-piece knit front whose lower leg is built from straight lines: hip drop to knee on the
	''' side, a crotch-extension arc to the knee on the inseam, then each knee-to-hem line turned by
	''' a flare angle. Ss and Inseam are overwritten by those turns, so the hem arc joins the flared
	''' positions. There is no jumpsuit placement.
	''' </summary>
	Friend Sub KnitContourPantFront()

		Try

			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

			'Get the Pants Dimensions
			GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
			SlackFrontPantLength(Ss, Inseam)

			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25

			'Draw Waistline
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					DrawPantsFrontCasing(CfWaistPt, FSideWaist)
				Case 1, 9, 13
					AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select

			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(FSideWaist, FSideHip)
				Case Else
					AddArcBP(FSideWaist, FMidSideHip, FSideHip)
			End Select

			FilledRectangleMarking(FSideHip)

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			AddLineBP(FSideHip, dpP1)
			'Draw Kneeline
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				DrawKneeline(dpP0, dpP1)
			End If

			'Draw Grainline
			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)

			'   Draw SideSeam to Knee Curve
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

			'Determine Front Crotchlength by Adding Length the Line from the Waist to Leglength
			AddLineBP(CfWaistPt, FMidHip)
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			' Draw Hip to Ankle Curve (SideFront)
			dpP0.X = FSideHip.X
			dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
			dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			AddLineBP(dpP0, dpP1)

			dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
			dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			' The angle INCHtoRAD returns for Ss, the side knee point and half of PantFlare is
			' applied by LinePt, which rebuilds Ss at the same distance from the knee turned by
			' -dAngle. The inseam below uses +dAngle, so the two seams turn in opposite
			' directions.
			dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
			LegLength = LINELENGTH(Ss, dpP0)
			LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
			AddLineBP(dpP0, Ss)

			' The inseam starts at the crotch extension on the crotch line and arcs to the knee
			' through a point 0.25 above the knee inseam point.
			dpP0.X = FCrotchExt
			dpP0.Y = FCrotchPt.Y
			dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
			dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
			dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
			dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			AddArcBP(dpP0, dpP1, dpP2)

			dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
			dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
			LegLength = LINELENGTH(Inseam, dpP1)
			LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
			AddLineBP(Inseam, dpP1)

			' The hem curve joins the flared Ss and the flared Inseam through a point 1 in from
			' Inseam and 0.5 above it.
			dpP1.X = Inseam.X - 1
			dpP1.Y = Inseam.Y + 0.5
			AddArcBP(Ss, dpP1, Inseam)

			'	   Add Seams If Necessary
			If udtSetting.SeamAll > 0 Then
				AddSeams(FrontLayer, colLFront, True)
			End If

			'	   Add Piece Name
			dpP0.X = (FSideHip.X / 2)
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			DrawStyleText(dpP0, FrontLayer)
			Exit Sub
		Catch exc As Exception
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try

	End Sub

	''' <summary>
	''' Two-piece contour back: BackLayer holds the centre piece and sBackLayer the side piece. They
	''' are split by a line that runs straight from LDart1 to 1 above hip level and then arcs to the
	''' grain line at knee height. Below the knee each piece continues to its own hem, so the split
	''' line is drawn twice, turned each way by the flare. It has no error handler.
	''' </summary>
	Friend Sub KnitContourPantBack()
		Dim GrainAtCrotch As modStructures.Point2d

		'Get the Pants Dimensions
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		SlackBackPantLength(Ss, Inseam)

		BDart = 0.5

		' GrainAtCrotch is the grain line at crotch height. The split arc passes 0.5 to one side
		' of it for the centre piece and 0.5 to the other side for the side piece.
		GrainAtCrotch.X = BSideHip.X - BGrain
		GrainAtCrotch.Y = BCrotchPt.Y

		Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)

		RDart1.X = LDart1.X
		RDart1.Y = LDart1.Y

		DartPt1.X = RDart1.X
		DartPt1.Y = LDart1.Y - udtSetting.LBDartLength

		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25

		BCenterHem.X = LDart1.X
		BCenterHem.Y = Ss.Y

		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				DrawPantsGoredBackCasing(CbWaistPt, BSideWaist, LDart1)
			Case 1, 9, 13
				AddLineBP(CbWaistPt, RDart1)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select

		'Draw Princess Seam and Grain
		dpP0.X = LDart1.X
		dpP0.Y = BSideHip.Y + 1
		AddLineBP(LDart1, dpP0)

		'   Draw SideSeam to Knee Curve
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

		'Determine Back Crotchlength by Adding Length the Line from the Waist to Leglength
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

		dpP0.X = LDart1.X
		dpP0.Y = BSideHip.Y + 1
		dpP1.X = GrainAtCrotch.X - 0.5
		dpP1.Y = GrainAtCrotch.Y
		dpP2.X = BSideHip.X - BGrain
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddArcBP(dpP0, dpP1, dpP2)
		dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
		dpP2.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddArcBP(BCrotchPt, dpP1, dpP2)

		dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		' The dAngle from this inseam computation is the one the centre piece's split line reuses
		' below.
		dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
		LegLength = LINELENGTH(dpP0, Inseam)
		LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
		AddLineBP(dpP0, Inseam)

		dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		dpP1.X = LDart1.X
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		'Draw Kneeline
		DrawKneeline(dpP0, dpP1)

		' Below the knee, the split line is rebuilt at the grain X ending 1.5 above the hem and
		' turned by the inseam's dAngle into P0. The hem then curves from P0 to Inseam through a
		' point 1 inside the grain.
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y - 1.5
		LegLength = LINELENGTH(dpP0, dpP1)
		LinePt(dpP0, dpP1, LegLength, dAngle, P0)
		AddLineBP(dpP0, P0)

		dpP1.X = (BSideHip.X - BGrain) - 1
		dpP1.Y = P0.Y
		AddArcBP(P0, dpP1, Inseam)

		dpP0.X = (BSideHip.X - BGrain) - 1.5
		dpP0.Y = BSideHip.Y + 1
		dpP1.X = (BSideHip.X - BGrain) - 1.5
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)

		gActiveCAD.SetLayer(-1, modLayerConstants.sBackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)
		Select Case udtStyle.LWaist
			Case 1, 9, 13
				AddLineBP(BSideWaist, RDart1)
		End Select

		dpP0.X = LDart1.X
		dpP0.Y = BSideHip.Y + 1
		AddLineBP(LDart1, dpP0)

		If udtStyle.WildCut Then
			AddLineBP(BSideWaist, BSideHip)
		Else
			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(BSideWaist, BSideHip)
				Case Else
					AddArcBP(BSideWaist, BMidSideHip, BSideHip)
			End Select
		End If

		FilledRectangleMarking(BSideHip)

		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		AddLineBP(BSideHip, dpP1)

		dpP0.X = LDart1.X
		dpP0.Y = BSideHip.Y + 1
		dpP1.X = GrainAtCrotch.X + 0.5
		dpP1.Y = GrainAtCrotch.Y
		dpP2.X = BSideHip.X - BGrain
		dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddArcBP(dpP0, dpP1, dpP2)

		dpP0.X = LDart1.X
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		'Draw Kneeline
		DrawKneeline(dpP0, dpP1)

		dpP0.X = BSideHip.X
		dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
		dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		AddLineBP(dpP0, dpP1)

		dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		' Recomputed for the side seam; the side piece's split line below uses this value negated.
		dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
		LegLength = LINELENGTH(dpP0, Ss)
		LinePt(dpP0, Ss, LegLength, dAngle, Ss)
		AddLineBP(dpP0, Ss)

		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y - 1.5
		LegLength = LINELENGTH(dpP0, dpP1)
		LinePt(dpP0, dpP1, LegLength, -dAngle, P0)
		AddLineBP(dpP0, P0)

		dpP1.X = (BSideHip.X - BGrain) + 1
		dpP1.Y = P0.Y
		AddArcBP(Ss, dpP1, P0)

		dpP0.X = BSideHip.X - BGrain + 2
		dpP0.Y = BSideHip.Y + 1
		dpP1.X = dpP0.X
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)
		'  BACK PIECE DRAW PATTERN PIECES
		' Add Seams If Necessary

		If udtSetting.SeamAll > 0 Then
			AddSeams(BackLayer, colLBack, True)
		End If

		If udtSetting.SeamAll > 0 Then
			AddSeams(sBackLayer, colLSBack, True)
		End If
		'	   Add Piece Name
		dpP0.X = -(gdBodyWidth - 1)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Back"
		DrawText(dpP0, BackLayer)
		dpP0.X = -(gdBodyWidth - 5)
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Side Back"
		DrawText(dpP0, sBackLayer)

		' The back moves by FSideHip.X - 6 and the side back by FSideHip.X; this routine has no
		' jumpsuit branch.
		dpP0.X = FSideHip.X - 6
		dpP0.Y = 0
		SeparatePieces(BackLayer, dpP0)
		dpP0.X = FSideHip.X
		dpP0.Y = 0
		SeparatePieces(sBackLayer, dpP0)

	End Sub

	''' <summary>
	''' Knit slacks front split near the knee into an upper piece on FrontLayer and a lower piece
	''' labelled Lower Front on sFrontLayer. DrawChevronPantsFrontSSInseam is given the hip, crotch,
	''' grain and hem values for the leg. SsAtKnee.Y is the only knee value set here; it places both
	''' grainlines and the lower label.
	''' </summary>
	Friend Sub ChevronSlacksFront()
		Try
			'Get the Pants Dimensions
			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
			GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
			SlackFrontPantLength(Ss, Inseam)

			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25
			SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

			'Draw Waistline
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					DrawPantsFrontCasing(CfWaistPt, FSideWaist)
				Case 1, 9, 13
					AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select

			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(FSideWaist, FSideHip)
				Case Else
					AddArcBP(FSideWaist, FMidSideHip, FSideHip)
			End Select

			FilledRectangleMarking(FSideHip)
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			AddLineBP(FSideHip, dpP1)

			'Draw Grainline
			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + FGrain
			' The upper grain stops 2 above knee height. A second grainline further down runs from
			' 5 below knee height to 2 above the hem.
			dpP1.Y = SsAtKnee.Y + 2
			DrawGrainline(dpP0, dpP1)

			'   Draw SideSeam to Knee Curve
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

			'Determine Front Crotchlength by Adding Length the Line from the Waist to Leglength
			AddLineBP(CfWaistPt, FMidHip)
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			' Draw Hip to Ankle Curve (SideFront)

			DrawChevronPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = SsAtKnee.Y - 5
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)
			'Draw Hem If Different from Straight

			Select Case udtStyle.PantLegStyle
				Case 1, 2, 5
					DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
			End Select

			'	   Add Seams If Necessary
			If udtSetting.SeamAll > 0 Then
				AddSeams(FrontLayer, colLFront, True)
			End If

			If udtSetting.SeamAll > 0 Then
				AddSeams(sFrontLayer, colLSFront, True)
			End If
			'	   Add Piece Name
			dpP0.X = (FSideHip.X / 2)
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			DrawStyleText(dpP0, FrontLayer)
			dpP0.X = (FSideHip.X / 2)
			dpP0.Y = SsAtKnee.Y - 6
			gsPieceName = "Lower Front"
			DrawText(dpP0, sFrontLayer)
			If giGarmentType = GarmentType.Jumpsuit Then
				Select Case udtStyle.ULength
					Case 1, 3
						dpP0.Y = -(CfWaistPt.Y + 3)
					Case 2
						dpP0.Y = -(CfWaistPt.Y + 7)
					Case Else
						dpP0.Y = -(CfWaistPt.Y)
				End Select

				dpP0.X = 0
				SeparatePieces(FrontLayer, dpP0)
				ChangeJumpsuitLayers(FrontLayer, BodiceLayer)

				gdSloperYOffset = CfWaistPt.Y
			Else
				dpP0.X = 0
				dpP0.Y = 0
			End If

			' The lower piece is offset 6 below the upper: (0, -6) outside jumpsuits, or the
			' jumpsuit Y offset minus 6, e.g. -37 - 6 = -43 for ULength 2 with CfWaistPt.Y = 30.
			dpP0.Y = dpP0.Y - 6
			SeparatePieces(sFrontLayer, dpP0)

			Exit Sub

		Catch exc As Exception
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try
	End Sub

	''' <summary>
	''' Back of the chevron slacks with the same upper and lower split. For jumpsuits both layers
	''' are moved and then renamed, to LbackLayer and LBbackLayer. It has no error handler.
	''' </summary>
	Friend Sub ChevronSlacksBack()

		'Get the Pants Dimensions
		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		SlackBackPantLength(Ss, Inseam)

		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25
		SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		'Draw Waistline
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case 1, 9, 13
				AddLineBP(CbWaistPt, BSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select

		If udtStyle.WildCut Then
			AddLineBP(BSideWaist, BSideHip)
		Else
			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(BSideWaist, BSideHip)
				Case Else
					AddArcBP(BSideWaist, BMidSideHip, BSideHip)
			End Select
		End If

		FilledRectangleMarking(BSideHip)
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		'Draw Back
		AddLineBP(BSideHip, dpP1)
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = SsAtKnee.Y + 2
		DrawGrainline(dpP0, dpP1)

		'   Draw SideSeam to Knee Curve
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

		'Determine Back Crotchlength by Adding Length the Line from the Waist to Leglength
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

		' Draw Hip to Ankle Curve (Side Back)
		DrawChevronPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = SsAtKnee.Y - 5
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)

		Select Case udtStyle.PantLegStyle
			Case 1, 2, 5
				DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
		End Select

		'	   Add Seams If Necessary
		If udtSetting.SeamAll > 0 Then
			AddSeams(BackLayer, colLBack, True)
		End If

		If udtSetting.SeamAll > 0 Then
			AddSeams(sBackLayer, colLSBack, True)
		End If

		'	   Add Piece Name
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, BackLayer)
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = SsAtKnee.Y - 6
		gsPieceName = "Lower Back"
		DrawText(dpP0, sBackLayer)
		If giGarmentType = GarmentType.Jumpsuit Then
			Select Case udtStyle.ULength
				Case 1, 3
					dpP0.Y = -(CfWaistPt.Y + 3)
				Case 2
					dpP0.Y = -(CfWaistPt.Y + 7)
				Case Else
					dpP0.Y = -(CfWaistPt.Y)
			End Select

			dpP0.X = gdBackXOffset
			SeparatePieces(BackLayer, dpP0)
			dpP0.Y = dpP0.Y - 6
			SeparatePieces(sBackLayer, dpP0)
			ChangeJumpsuitLayers(BackLayer, LbackLayer)
			ChangeJumpsuitLayers(sBackLayer, LBbackLayer)

		Else
			dpP0.X = FSideHip.X
			dpP0.Y = 0
			SeparatePieces(BackLayer, dpP0)
			dpP0.Y = dpP0.Y - 6
			SeparatePieces(sBackLayer, dpP0)
		End If

	End Sub

	''' <summary>
	''' Front of slacks with a separate side panel. The side seam is moved out by half the panel
	''' width, the front is drawn with the knit length and seam routines, and the side seam length
	''' is summed into dFSideseamLength. It ends by calling SlacksSidePanel with the shifted
	''' FSideHip, so the panel height is only complete once this piece is drawn.
	''' </summary>
	Friend Sub SidePanelSlacksFront()
		Try
			'Get the Pants Dimensions
			GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
			KnitSlackFrontPantLength(Ss, Inseam)

			'MOVE THE SIDESEAM TO INCLUDE THE FULL WIDTH OF THE SIDE PANEL
			FSideWaist.X = FSideWaist.X + (udtSetting.PantPanelWidth / 2)
			' Moving the side out by half the panel while reducing FGrain by the same amount keeps
			' the grain X unchanged. Example: PantPanelWidth 3, FSideHip.X 10 and FGrain 2 become
			' 11.5 and 0.5, and the grain stays at 12.
			FSideHip.X = FSideHip.X + (udtSetting.PantPanelWidth / 2)
			Ss.X = Ss.X + (udtSetting.PantPanelWidth / 2)
			FGrain = FGrain - (udtSetting.PantPanelWidth / 2)
			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25
			' SsAtKnee adds the half panel once more on top of the shifted values, so for a 3
			' panel it ends up 1.5 further out than the unshifted formula would give.
			SsAtKnee.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir + (udtSetting.PantPanelWidth / 2)
			SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
			InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

			'Draw Waistline
			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					DrawPantsFrontCasing(CfWaistPt, FSideWaist)
				Case 1, 9, 13
					AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select

			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(FSideWaist, FSideHip)
					' The side seam length starts with the waist-to-hip edge, measured as a line
					' or as an arc to match what was drawn.
					dFSideseamLength = LINELENGTH(FSideWaist, FSideHip)
				Case Else
					AddArcBP(FSideWaist, FMidSideHip, FSideHip)
					dFSideseamLength = LENGTHOFARC(FSideWaist, FMidSideHip, FSideHip)
			End Select

			FilledRectangleMarking(FSideHip)

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)

			AddLineBP(FSideHip, dpP1)

			'Draw Kneeline
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				DrawKneeline(InseamAtKnee, SsAtKnee)
			End If

			'Draw Grainline
			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)

			'   Draw SideSeam to Knee Curve
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

			'Determine Front Crotchlength by Adding Length the Line from the Waist to Leglength
			AddLineBP(CfWaistPt, FMidHip)
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			' Draw Hip to Ankle Curve (SideFront)
			KnitDrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			' Next comes the 1 + HipShape drop and then the leg: styles 2 and 4 add one straight
			' line to the hem point, and styles 1, 3 and 5 add hip-drop-to-knee plus knee-to-hem.
			' Example: arc 7.2 + drop 1.5 + 12.3 + 17.0 = 38.0. Other leg styles add nothing for
			' the leg.
			dFSideseamLength = dFSideseamLength + LINELENGTH(FSideHip, dpP1)
			Select Case udtStyle.PantLegStyle
				Case 2, 4
					dFSideseamLength = dFSideseamLength + LINELENGTH(dpP1, Ss)
				Case 1, 3, 5
					dFSideseamLength = dFSideseamLength + LINELENGTH(dpP1, SsAtKnee)
					dFSideseamLength = dFSideseamLength + LINELENGTH(Ss, SsAtKnee)
			End Select

			'Draw Hem If Different from Straight
			Select Case udtStyle.PantLegStyle
				Case 1, 2, 5
					KnitDrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
			End Select

			'   Add Seams If Necessary
			If udtSetting.SeamAll > 0 Then
				AddSeams(FrontLayer, colLFront, True)
			End If

			dpP0.X = (FSideHip.X / 2)
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			DrawStyleText(dpP0, FrontLayer)

			If giGarmentType = GarmentType.Jumpsuit Then
				Select Case udtStyle.ULength
					Case 1, 3
						dpP0.X = 0
						dpP0.Y = -(CfWaistPt.Y + 3)
					Case 2
						dpP0.X = 0
						dpP0.Y = -(CfWaistPt.Y + 7)
					Case Else
						dpP0.X = 0
						dpP0.Y = -CfWaistPt.Y
				End Select
				SeparatePieces(FrontLayer, dpP0)
				gdSloperYOffset = CfWaistPt.Y
			End If
			'Separate the Side Panel Front and Back ON TOP
			SlacksSidePanel(FSideHip)
			Exit Sub

		Catch exc As Exception
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try

	End Sub

	''' <summary>
	''' Back of the side panel slacks, moving the side seam and grain the other way by half the
	''' panel width. It does not add to dFSideseamLength, so the panel height comes from the front
	''' alone. It has no error handler.
	''' </summary>
	Friend Sub SidePanelSlacksBack()

		'Get the Pants Dimensions
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		KnitSlackBackPantLength(Ss, Inseam)
		BSideWaist.X = BSideWaist.X - (udtSetting.PantPanelWidth / 2)
		BSideHip.X = BSideHip.X - (udtSetting.PantPanelWidth / 2)
		Ss.X = Ss.X - (udtSetting.PantPanelWidth / 2)
		BGrain = BGrain - (udtSetting.PantPanelWidth / 2)

		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25
		InseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		' SsAtKnee subtracts another half panel here, mirroring the extra half the front adds.
		SsAtKnee.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir - (udtSetting.PantPanelWidth / 2)
		SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

		'Draw Waistline
		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case 1, 9, 13
				AddLineBP(CbWaistPt, BSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select

		If udtStyle.WildCut Then
			AddLineBP(BSideWaist, BSideHip)
		Else
			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(BSideWaist, BSideHip)
				Case Else
					AddArcBP(BSideWaist, BMidSideHip, BSideHip)
			End Select
		End If

		FilledRectangleMarking(BSideHip)
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		'Draw Back
		AddLineBP(BSideHip, dpP1)
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)

		'Draw Kneeline?
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			DrawKneeline(InseamAtKnee, SsAtKnee)
		End If

		'   Draw SideSeam to Knee Curve
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

		'Determine Back Crotchlength by Adding Length the Line from the Waist to Leglength
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

		' Draw Hip to Ankle Curve (Side Back)
		KnitDrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

		'Draw Hem If Different from Straight
		Select Case udtStyle.PantLegStyle
			Case 1, 2, 5
				KnitDrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
		End Select

		If udtSetting.SeamAll > 0 Then
			AddSeams(BackLayer, colLBack, True)
		End If

		'	   Add Piece Name
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, BackLayer)

		If giGarmentType = GarmentType.Jumpsuit Then
			Select Case udtStyle.ULength
				Case 1, 3
					dpP0.X = gdBackXOffset
					dpP0.Y = -(CfWaistPt.Y + 3)
				Case 2
					dpP0.X = gdBackXOffset
					dpP0.Y = -(CfWaistPt.Y + 7)
				Case Else
					dpP0.X = gdBackXOffset
					dpP0.Y = -CfWaistPt.Y
			End Select
		Else
			dpP0.X = FSideHip.X - 3
			dpP0.Y = 0
		End If
		SeparatePieces(BackLayer, dpP0)
	End Sub

	''' <summary>
	''' Draws the side panel as a rectangle on sBackLayer from Y = 0 up to dFSideseamLength,
	''' spanning PantPanelWidth to the left of the passed FSideHip.X. Example: FSideHip.X 11.5,
	''' width 3 and length 38 give X 8.5 to 11.5 and a top at Y 38. The top follows the waist style,
	''' and the bottom gets a hem line plus hem allowance when seams are on. The label and moves
	''' read the module fields FSideWaist, Ss and CfWaistPt left by the front.
	''' </summary>
	Friend Sub SlacksSidePanel(FSideHip As modStructures.Point2d)
		Dim FBackSide As modStructures.Point2d
		FBackSide.X = FSideHip.X
		FBackSide.Y = 0

		dpP0.X = FSideHip.X
		dpP0.Y = dFSideseamLength
		dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
		dpP1.Y = dFSideseamLength
		gActiveCAD.SetLayer(-1, modLayerConstants.sBackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)

		' Casing waists pass the panel's top corners to DrawPantsBackCasing, and ULength 3
		' jumpsuits use EmpireSidePanel instead. Plain waists get a straight top.
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				If giGarmentType = GarmentType.Jumpsuit Then
					If udtStyle.ULength = 3 Then
						EmpireSidePanel(dpP0, dpP0, dpP1)
					Else
						DrawPantsBackCasing(dpP1, dpP0, FSideHip)
					End If
				Else
					DrawPantsBackCasing(dpP1, dpP0, FSideHip)
				End If
			Case 1, 9, 13
				AddLineBP(dpP1, dpP0)
		End Select

		dpP0.X = FSideHip.X
		dpP0.Y = dFSideseamLength
		dpP1.X = FSideHip.X
		dpP1.Y = FBackSide.Y
		AddLineBP(dpP0, dpP1)
		dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
		dpP0.Y = dFSideseamLength
		dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
		dpP1.Y = FBackSide.Y
		AddLineBP(dpP0, dpP1)

		dpP0.X = FSideHip.X
		dpP0.Y = FBackSide.Y
		dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
		dpP1.Y = FBackSide.Y
		' A HemShape text of Straight sends the bottom edge to DrawHemline; any other text gets a
		' plain line.
		If udtStyleText.HemShape <> "Straight" Then
			AddLineBP(dpP0, dpP1)
		Else
			DrawHemline(dpP0, dpP1)
		End If

		'Puts seam allowances on FrontSidePanel.
		If udtSetting.SeamAll > 0 Then
			AddSeams(sBackLayer, colLSBack, True)
			' Hem allowance: two verticals HemWidth deep, set SeamAll outside each side, joined by
			' a bottom line. Example: SeamAll 0.5, width 3, HemWidth 1.5 and FSideHip.X 11.5 give
			' X 8.0 and 12.0 from Y 0 to -1.5.
			dpP0.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
			dpP0.Y = FBackSide.Y
			dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
			dpP1.Y = FBackSide.Y - udtSetting.HemWidth
			DrawHemline(dpP0, dpP1)
			dpP0.X = FSideHip.X + udtSetting.SeamAll
			dpP0.Y = FBackSide.Y
			dpP1.X = FSideHip.X + udtSetting.SeamAll
			dpP1.Y = FBackSide.Y - udtSetting.HemWidth
			DrawHemline(dpP0, dpP1)

			dpP0.X = FSideHip.X + udtSetting.SeamAll
			dpP0.Y = FBackSide.Y - udtSetting.HemWidth
			dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
			dpP1.Y = FBackSide.Y - udtSetting.HemWidth
			DrawHemline(dpP0, dpP1)
		End If

		' The label sits 1 in from the panel's left edge, 5 below the front side waist height.
		dpP0.X = FSideHip.X - (udtSetting.PantPanelWidth - 1)
		dpP0.Y = FSideWaist.Y - 5
		gsPieceName = "Side Panel"
		DrawText(dpP0, sBackLayer)
		' The first move is (-PantPanelWidth, Ss.Y). Jumpsuits get a second move of (2, jumpsuit Y
		' offset) on top of it.
		dpP0.X = -udtSetting.PantPanelWidth
		dpP0.Y = Ss.Y
		SeparatePieces(sBackLayer, dpP0)

		' For jumpsuits a second offset is applied on top of the first.
		If giGarmentType = GarmentType.Jumpsuit Then
			Select Case udtStyle.ULength
				Case 1, 3
					dpP0.Y = -(CfWaistPt.Y + 3)
				Case 2
					dpP0.Y = -(CfWaistPt.Y + 7)
				Case Else
					dpP0.Y = -CfWaistPt.Y
			End Select
			dpP0.X = 2
			SeparatePieces(sBackLayer, dpP0)
		End If
	End Sub

	''' <summary>
	''' Pegged slacks front: built like KnitSlacksFront, but the side from waist to hip is always a
	''' straight line and there are no style-specific markings. It records gdFCrotchLength and, for
	''' plain waists, gdFWaistLength; jumpsuits are moved to the bodice layer.
	''' </summary>
	Friend Sub PeggedSlacksFront()
		Try

			'Get the Pants Dimensions
			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
			GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
			SlackFrontPantLength(Ss, Inseam)

			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25
			SsAtKnee.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
			SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
			InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

			'Draw Waistline

			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					DrawPantsFrontCasing(CfWaistPt, FSideWaist)
				Case 1, 9, 13
					AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select

			' Unlike the other slack routines, WaistFit is ignored here and the side is always
			' straight.
			AddLineBP(FSideWaist, FSideHip)

			FilledRectangleMarking(FSideHip)
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			AddLineBP(FSideHip, dpP1)

			'Draw Kneeline
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				DrawKneeline(InseamAtKnee, SsAtKnee)
			End If

			'Add Grainline
			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)

			'4.	Add Front Crotch Curve: Make an arc using the Midhip Point, Mid Crotch Point and Crotch Point
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

			'5.	Add Crotch Length:. Draw a line starting from the Waist Side Point and ending at Mid Hip Point
			AddLineBP(CfWaistPt, FMidHip)
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

			If udtStyle.PantsHemline = 5 Then
				Select Case udtStyle.PantLegStyle

					Case 2
						dpP0.X = FSideHip.X
						dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

						dpP1.X = FCrotchExt - 0.75
						dpP1.Y = FCrotchPt.Y - FCrotchExt
						RolledCuff(dpP0, Ss, dpP1, Inseam)

					Case 1, 4
						dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
						dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
						dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
						dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
						StraightLegRolledCuff(dpP0, Ss, Inseam)

				End Select
			Else
				Select Case udtStyle.PantLegStyle
					Case 1, 2, 5
						DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
				End Select
			End If

			'	   Add Seams If Necessary
			If udtSetting.SeamAll > 0 Then
				AddSeams(FrontLayer, colLFront, True)
			End If

			dpP0.X = (FSideHip.X / 2)
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			DrawStyleText(dpP0, FrontLayer)

			If giGarmentType = GarmentType.Jumpsuit Then
				Select Case udtStyle.ULength
					Case 1, 3
						dpP0.X = 0
						dpP0.Y = -(CfWaistPt.Y + 3)
					Case 2
						dpP0.X = 0
						dpP0.Y = -(CfWaistPt.Y + 7)
					Case Else
						dpP0.X = 0
						dpP0.Y = -CfWaistPt.Y
				End Select

				SeparatePieces(FrontLayer, dpP0)
				ChangeJumpsuitLayers(FrontLayer, BodiceLayer)

				gdSloperYOffset = CfWaistPt.Y
			End If

			Exit Sub

		Catch exc As Exception
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try
	End Sub

	''' <summary>
	''' Back of the pegged slacks, mirroring the front. Jumpsuits whose ULength is not 1, 2 or 3
	''' move to LbackLayer. gdSloperXOffset is set to gdBackXOffset for every garment type,
	''' including those placed by FSideHip.X.
	''' </summary>
	Friend Sub PeggedSlacksBack()

		'Get the Pants Dimensions
		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		SlackBackPantLength(Ss, Inseam)

		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25
		InseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
		InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		SsAtKnee.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
		SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		'Draw Waistline
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case 1, 9, 13
				AddLineBP(CbWaistPt, BSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select

		AddLineBP(BSideWaist, BSideHip)
		FilledRectangleMarking(BSideHip)
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		AddLineBP(BSideHip, dpP1)
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)

		'  Draw Knee Line
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			DrawKneeline(InseamAtKnee, SsAtKnee)
		End If

		'2.	Draw Back Crotch Curve: Make an arc using Mid Hip Point, Mid Crotch and the Back Crotch Point
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
		'5.	Draw Crotch Length: Draw a Line from the Waist Center Point to Back Mid Hip Point. Measure the back Crotch Length
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
		DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

		'Draw Hem If Different from Straight

		If udtStyle.PantsHemline = 5 Then
			Select Case udtStyle.PantLegStyle
				Case 2
					dpP0.X = BSideHip.X
					dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
					dpP1.X = BCrotchPt.X
					dpP1.Y = BCrotchPt.Y
					RolledCuff(dpP0, Ss, dpP1, Inseam)
				Case 1, 4
					dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
					dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
					dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
					dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
					StraightLegRolledCuff(dpP0, Ss, Inseam)
			End Select
		End If

		If udtStyle.PantsHemline <> 5 Then
			Select Case udtStyle.PantLegStyle
				Case 1, 2, 5
					DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
			End Select
		End If

		'  BACK PIECE DRAW PATTERN PIECES
		' Add Seams If Necessary
		If udtSetting.SeamAll > 0 Then
			AddSeams(BackLayer, colLBack, True)
		End If

		'	   Add Piece Name
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, BackLayer)

		If giGarmentType = GarmentType.Jumpsuit Then
			Select Case udtStyle.ULength
				Case 1, 3
					dpP0.Y = -(CfWaistPt.Y + 3)
				Case 2
					dpP0.Y = -(CfWaistPt.Y + 7)
				Case Else
					dpP0.Y = -(CfWaistPt.Y)
			End Select
			dpP0.X = gdBackXOffset
		Else
			dpP0.X = FSideHip.X
			dpP0.Y = 0
		End If

		SeparatePieces(BackLayer, dpP0)
		If giGarmentType = GarmentType.Jumpsuit AndAlso udtStyle.ULength <> 1 AndAlso udtStyle.ULength <> 2 AndAlso udtStyle.ULength <> 3 Then
			'Changing Pant Back Layer to Jumpsuit Back Layer
			ChangeJumpsuitLayers(BackLayer, LbackLayer)
		End If
		gdSloperXOffset = gdBackXOffset
	End Sub


	''' <summary>
	''' Yoke pants front. FSideWaist is levelled with CfWaistPt so the top edge is horizontal, its
	''' length is stored in gdFYokeLength, and the side runs straight to the hip. There is no
	''' waist-style branch and no jumpsuit placement.
	''' </summary>
	Friend Sub StretchYokePantFront()
		Try

			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

			GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
			SlackFrontPantLength(Ss, Inseam)

			' Setting FSideWaist.Y to the centre front waist height removes any waist slope, and
			' every later value built from FSideWaist.Y, such as the knee height and cuff points,
			' starts from this level.
			FSideWaist.Y = CfWaistPt.Y
			AddLineBP(CfWaistPt, FSideWaist)
			gdFYokeLength = LINELENGTH(CfWaistPt, FSideWaist)
			AddLineBP(FSideWaist, FSideHip)
			FilledRectangleMarking(FSideHip)
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			AddLineBP(FSideHip, dpP1)

			'Draw Kneeline
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
				dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
				' Knee height here also adds LYokeDepth, e.g. 30 - 22 + 0.5 + 3 = 11.5 for a yoke
				' depth of 3. The straight-leg cuff points below do not add it.
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.LYokeDepth

				dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.LYokeDepth
				DrawKneeline(dpP0, dpP1)

			End If

			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = FSideHip.Y
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = Ss.Y + 2
			DrawGrainline(dpP0, dpP1)
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
			AddLineBP(CfWaistPt, FMidHip)

			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
			If udtStyle.PantsHemline = 5 Then
				Select Case udtStyle.PantLegStyle
					Case 2
						dpP0.X = FSideHip.X
						dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
						dpP1.X = FCrotchExt - 0.75
						dpP1.Y = FCrotchPt.Y - FCrotchExt
						RolledCuff(dpP0, Ss, dpP1, Inseam)
					Case 1, 4
						dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
						dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
						dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
						dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
						StraightLegRolledCuff(dpP0, Ss, Inseam)
				End Select
			Else
				Select Case udtStyle.PantLegStyle
					Case 1, 2, 5
						DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
				End Select
			End If
			'	   Add Seams If Necessary
			If udtSetting.SeamAll > 0 Then
				AddSeams(FrontLayer, colLFront, True)
			End If

			dpP0.X = (FSideHip.X / 2)
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Front"
			DrawStyleText(dpP0, FrontLayer)
			Exit Sub

		Catch exc As Exception
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try
	End Sub

	''' <summary>
	''' Yoke pants back, mirroring the front: the back waist is levelled with CbWaistPt and its
	''' length is stored in gdBYokeLength. It has no error handler.
	''' </summary>
	Friend Sub StretchYokePantBack()

		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		SlackBackPantLength(Ss, Inseam)

		BSideWaist.Y = CbWaistPt.Y
		AddLineBP(CbWaistPt, BSideWaist)
		gdBYokeLength = LINELENGTH(CbWaistPt, BSideWaist)
		AddLineBP(BSideWaist, BSideHip)
		FilledRectangleMarking(BSideHip)
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		AddLineBP(BSideHip, dpP1)
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = BSideHip.Y
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = Ss.Y + 2
		DrawGrainline(dpP0, dpP1)

		'Draw Kneeline
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
			dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.LYokeDepth

			dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
			dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.LYokeDepth
			DrawKneeline(dpP0, dpP1)
		End If

		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
		DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

		If udtStyle.PantsHemline = 5 Then
			Select Case udtStyle.PantLegStyle
				Case 2
					dpP0.X = BSideHip.X
					dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
					dpP1.X = BCrotchPt.X
					dpP1.Y = BCrotchPt.Y
					RolledCuff(dpP0, Ss, dpP1, Inseam)
				Case 1, 4
					dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
					dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
					dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
					dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
					StraightLegRolledCuff(dpP0, Ss, Inseam)
			End Select
		End If
		If udtStyle.PantsHemline <> 5 Then
			Select Case udtStyle.PantLegStyle
				Case 1, 2, 5
					DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
			End Select
		End If

		If udtSetting.SeamAll > 0 Then
			AddSeams(BackLayer, colLBack, True)
		End If

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, BackLayer)
		' LDarts 2 moves the back by -(6 + PleatWidth), e.g. -7 for a pleat width of 1; any other
		' value moves it by FSideHip.X.
		If udtStyle.LDarts = 2 Then
			dpP0.X = -(6 + udtSetting.PleatWidth)
			dpP0.Y = 0

		Else
			dpP0.X = FSideHip.X
			dpP0.Y = 0
		End If
		SeparatePieces(BackLayer, dpP0)

	End Sub

	''' <summary>
	''' First half of the no-sideseam pants. It draws the front outline without a side seam, saves
	''' the hem side point and inseam point in gdpFSsAtHem and gdpFInseam, adds seams, and calls
	''' NoSideseamSlacksBack. That routine joins the back to this front and merges both onto
	''' FrontLayer. Leg styles 2 and 4 get hem details; other styles get none.
	''' </summary>
	Friend Sub NoSideseamSlacksFront()
		Try

			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

			'Get the Pants Dimensions
			GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
			SlackFrontPantLength(Ss, Inseam)

			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					DrawPantsFrontCasing(CfWaistPt, FSideWaist)
				Case 1, 9, 13
					AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25
			' P0 and P1 are found 2 and 2.25 along the arc through FSideHip, a point 0.25 above
			' it, and FSideWaist. WaistFit 1 and 2 draw the part from the waist through P1 to P0
			' and mark hip to P0. WaistFit 3 draws no side edge here.
			LocatePtArc(FSideHip, dpP1, FSideWaist, 2, P0)
			LocatePtArc(FSideHip, dpP1, FSideWaist, 2.25, P1)
			Select Case udtStyle.WaistFit
				Case 1, 2
					AddArcBP(FSideWaist, P1, P0)
					DrawMarkings(FSideHip, P0)
			End Select
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

			AddLineBP(CfWaistPt, FMidHip)
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			' Crotch extension curve from the crotch point through (FCrotchExt - 0.5, half
			' FCrotchExt below) to (FCrotchExt - 0.75, FCrotchExt below). The inseam continues
			' straight from its end to Inseam.
			dpP1.X = FCrotchExt - 0.5
			dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
			dpP2.X = FCrotchExt - 0.75
			dpP2.Y = FCrotchPt.Y - FCrotchExt
			AddArcBP(FCrotchPt, dpP1, dpP2)
			ArcLength = LENGTHOFARC(FCrotchPt, dpP1, dpP2)

			dpP0.X = FCrotchExt - 0.75
			dpP0.Y = FCrotchPt.Y - FCrotchExt
			AddLineBP(dpP0, Inseam)
			LegLength = LINELENGTH(dpP0, Inseam)
			gdFInseamLen = LegLength + ArcLength

			Select Case udtStyle.PantLegStyle
				Case 2

					dpP0.X = Ss.X + 1
					dpP0.Y = Ss.Y + 0.05
					DrawArcMarkings(Ss, dpP0, Inseam)

					' Leg style 2: P0 lies HemWidth along the inseam offset by SeamAll. LinePt
					' turns that HemWidth segment by twice the angle CalcAngle returns for the
					' offset hem point, P0, and a point HemWidth across at hem height, giving
					' InseamAtHem.
					dpP0.X = Inseam.X + udtSetting.SeamAll
					dpP0.Y = Inseam.Y
					dpP1.X = (FCrotchExt - 0.75) + udtSetting.SeamAll
					dpP1.Y = FCrotchPt.Y - FCrotchExt
					Locate(dpP0, dpP1, udtSetting.HemWidth, P0)

					dpP1.X = (dpP0.X - udtSetting.HemWidth)
					dpP1.Y = Ss.Y

					DartAngle = CalcAngle(dpP0, P0, dpP1)
					LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, InseamAtHem)

					If udtSetting.SeamAll > 0 Then
						dpP0.X = Ss.X + 1
						dpP0.Y = Ss.Y + 0.05 - udtSetting.HemWidth

						dpP1.X = Ss.X
						dpP1.Y = Ss.Y - udtSetting.HemWidth
						DrawArcMarkings(dpP1, dpP0, InseamAtHem)

						dpP0.X = Inseam.X + udtSetting.SeamAll
						dpP0.Y = Inseam.Y
						DrawHemline(dpP0, InseamAtHem)

					End If

				Case 4
					' Leg style 4: InseamAtHem is HemWidth straight below the inseam, offset
					' outward by SeamAll.
					InseamAtHem.X = Inseam.X + udtSetting.SeamAll
					InseamAtHem.Y = Inseam.Y - udtSetting.HemWidth
					DrawMarkings(Inseam, Ss)
					If udtSetting.SeamAll > 0 Then
						dpP0.X = Inseam.X + udtSetting.SeamAll
						dpP0.Y = Inseam.Y
						DrawHemline(dpP0, InseamAtHem)
						dpP0.X = Ss.X
						dpP0.Y = Ss.Y - udtSetting.HemWidth
						DrawMarkings(dpP0, InseamAtHem)
					End If

			End Select

			' Saved before the back runs, which aligns to gdpFSsAtHem and measures its fold angle
			' from it.
			gdpFSsAtHem.X = Ss.X
			gdpFSsAtHem.Y = Ss.Y
			gdpFInseam.X = Inseam.X
			gdpFInseam.Y = Inseam.Y

			If udtSetting.SeamAll > 0 Then
				AddSeams(FrontLayer, colLFront, True)
			End If

			NoSideseamSlacksBack()

			Exit Sub

		Catch exc As Exception
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try
	End Sub

	''' <summary>
	''' Second half of the no-sideseam pants, called by NoSideseamSlacksFront. It draws the back,
	''' places it against the front using FSideHip and gdpFSsAtHem (rotating or shifting by leg
	''' style), then moves every BackLayer entity to FrontLayer so front and back form one piece
	''' labelled Front and Back. Run on its own, it uses whatever gdpFSsAtHem already holds.
	''' </summary>
	Friend Sub NoSideseamSlacksBack()

		Dim FBackCrotchWidth As Double
		'Get the Pants Dimensions
		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
		SlackBackPantLength(Ss, Inseam)

		Dim FBackKneeY As Double
		FBackKneeY = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case 1, 9, 13
				AddLineBP(CbWaistPt, BSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select
		If udtStyle.WildCut Then
			' With WildCut the side is a straight stub from the waist to a point 2 from the hip;
			' otherwise the arc points at 2 and 2.25 are found as in the front.
			Locate(BSideHip, BSideWaist, 2, P0)
			AddLineBP(BSideWaist, P0)
			DrawMarkings(BSideHip, P0)
		Else
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25
			LocatePtArc(BSideHip, dpP1, BSideWaist, 2, P0)
			LocatePtArc(BSideHip, dpP1, BSideWaist, 2.25, P1)
			Select Case udtStyle.WaistFit
				Case 1, 2
					AddArcBP(BSideWaist, P1, P0)
					DrawMarkings(BSideHip, P0)
			End Select
		End If

		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
		' Straight leg style 4 moves the inseam hem point straight below the back crotch point
		' before the inseam line is drawn.
		If udtStyle.PantLegStyle = 4 Then Inseam.X = BCrotchPt.X
		AddLineBP(Inseam, BCrotchPt)

		If udtStyle.PantLegStyle = 2 Then
			dpP0.X = Ss.X - 1
			dpP0.Y = Ss.Y + 0.05
			DrawArcMarkings(Ss, dpP0, Inseam)

			If udtSetting.SeamAll > 0 Then
				' Leg style 2 hem allowance: P0 and P1 are found SeamAll in from each end of the
				' inseam and turned with gdRAngle at SeamAll distance. P1 is then placed HemWidth
				' from P0, and a turn of -8 degrees gives InseamAtHem.
				Locate(Inseam, BCrotchPt, udtSetting.SeamAll, P0)
				Locate(BCrotchPt, Inseam, udtSetting.SeamAll, P1)
				LinePt(BCrotchPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
				LinePt(Inseam, P0, udtSetting.SeamAll, gdRAngle, P0)
				Locate(P0, P1, -udtSetting.HemWidth, P1)
				LinePt(P0, P1, udtSetting.HemWidth, DEG2RAD(-8), InseamAtHem)

				DrawHemline(P0, InseamAtHem)

				dpP0.X = Ss.X - 1
				dpP0.Y = Ss.Y + 0.05 - udtSetting.HemWidth
				dpP1.X = Ss.X
				dpP1.Y = Ss.Y - udtSetting.HemWidth
				DrawArcMarkings(dpP1, dpP0, InseamAtHem)

			End If
		End If


		' Difference in hip reach between front and back: FSideHip.X = 10 and BSideHip.X = -12
		' give 2. Both reference points for the fold angle are shifted by it.
		FBackCrotchWidth = Math.Abs(Math.Abs(FSideHip.X) - Math.Abs(BSideHip.X))
		dpP0.X = BSideHip.X - FBackCrotchWidth
		dpP0.Y = BSideHip.Y
		dpP1.X = Ss.X - FBackCrotchWidth
		dpP1.Y = Ss.Y

		' DartAngle is what CalcAngle returns for the shifted hip point, the saved front side hem
		' point, and the shifted hem point.
		DartAngle = CalcAngle(dpP0, gdpFSsAtHem, dpP1)
		Select Case udtStyle.PantLegStyle

			Case 4
				DrawMarkings(Ss, Inseam)

				If udtSetting.SeamAll > 0 Then
					dpP0.X = Inseam.X - udtSetting.SeamAll
					dpP0.Y = Inseam.Y
					InseamAtHem.X = Inseam.X - udtSetting.SeamAll
					InseamAtHem.Y = Inseam.Y - udtSetting.HemWidth
					DrawHemline(dpP0, InseamAtHem)
					dpP1.X = Ss.X
					dpP1.Y = Ss.Y - udtSetting.HemWidth
					DrawMarkings(dpP1, InseamAtHem)
				End If

		End Select
		Select Case udtStyle.PantLegStyle
			' Leg style 2 turns BSideWaist about BSideHip by half DartAngle, aligns the back so
			' BSideHip and Ss land on FSideHip and gdpFSsAtHem, then rotates the selection by half
			' DartAngle about BSideHip. Leg style 4 shifts the back by -(difference + 0.5) and
			' then by 1.5, a net -1.0 for a difference of 2.
			Case 2
				LegLength = LINELENGTH(BSideWaist, BSideHip)
				If udtStyle.PantLegStyle = 2 Then
					LinePt(BSideHip, BSideWaist, LegLength, -DartAngle / 2, BSideWaist)
				End If
				AlignPieces(BackLayer, BSideHip, Ss, FSideHip, gdpFSsAtHem)
			Case 4
				dpP0.X = -(FBackCrotchWidth + 0.5)
				dpP0.Y = 0
				SeparatePieces(BackLayer, dpP0)
		End Select

		Select Case udtStyle.PantLegStyle
			Case 2
				bReturnVal = gActiveCAD.SelectAll()
				RotateSelectedBP(BSideHip, DartAngle / 2)
				bReturnVal = gActiveCAD.DeSelectAll()
			Case 4
				dpP0.X = 1.5
				dpP0.Y = 0
				SeparatePieces(BackLayer, dpP0)
		End Select

		dpP0.X = FSideHip.X
		dpP0.Y = FSideHip.Y - 5

		dpP1.X = FSideHip.X
		dpP1.Y = Ss.Y + 2
		LegLength = LINELENGTH(dpP0, dpP1)
		DrawGrainline(dpP0, dpP1)

		'	   Add Seams If Necessary
		If udtSetting.SeamAll > 0 Then
			AddSeams(BackLayer, colLBack, True)
		End If

		'	   Add Piece Name
		dpP0.X = -4
		dpP0.Y = CfWaistPt.Y - 7
		gsPieceName = "Front and Back"
		DrawStyleText(dpP0, FrontLayer)

		Dim ActiveCAD As CADEngine.NET.CADControl = gActiveCAD
		' There are two walks over the entities, each starting with First and advancing with Next
		' until it returns False. The first reapplies FrontLayer and its colour to FrontLayer
		' entities; the second moves BackLayer entities onto FrontLayer with the front colour.
		' EHandle is reused for both walks.
		bReturnVal = ActiveCAD.First(EHandle)
		While bReturnVal
			lLayer = ActiveCAD.GetLayer(EHandle)
			If lLayer = FrontLayer Then
				ActiveCAD.SetLayer(EHandle, FrontLayer)
				ActiveCAD.SetColor(EHandle, colLFront)
			End If
			bReturnVal = ActiveCAD.Next(EHandle)
		End While
		bReturnVal = ActiveCAD.First(EHandle)
		While bReturnVal
			lLayer = ActiveCAD.GetLayer(EHandle)
			If lLayer = BackLayer Then
				ActiveCAD.SetLayer(EHandle, FrontLayer)
				ActiveCAD.SetColor(EHandle, colLFront)
			End If
			bReturnVal = ActiveCAD.Next(EHandle)
		End While
		ActiveCAD = Nothing
		Exit Sub

	End Sub

	''' <summary>
	''' Culottes front: a flared one-piece leg from waist to hem with a crotch curve and a straight
	''' inseam. One flare angle tilts both the side waist and the side hem, and the hem is placed
	''' PantsFinLength from the crotch. gdFSideseamLength is stored so CulottesBack can match it.
	''' GetCulottePantDimensions does not supply the mid hip point, so FMidHip is built here.
	''' </summary>
	Friend Sub CulottesFront()

		Try
			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)

			'Get the Pants Dimensions

			GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
			'  Body Set-Up  FOR FRONT AND BACK
			Crotch = gdCrotchDepth + udtSetting.CrotchEase
			CenterHem.X = FCrotchPt.X
			CenterHem.Y = 0

			FMidHip.X = 0
			' Mid hip is half the eased crotch depth below the waist, then shifted by FCrotchWidth
			' and FCrotchHeight. Example: gdCrotchDepth 10, CrotchEase 1 and CfWaistPt.Y 30 give
			' Crotch 11 and FMidHip.Y 24.5 before the height shift.
			FMidHip.Y = CfWaistPt.Y - (Crotch / 2)

			FMidHip.X = FMidHip.X + udtSetting.FCrotchWidth
			FMidHip.Y = FMidHip.Y + udtSetting.FCrotchHeight

			gdFWaistLength = FWaist

			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0
			dpP1.Y = 0
			' DartAngle is INCHtoRAD's result for the full PantFlare over the vertical from waist
			' height down to Y = 0.
			DartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)
			InseamDiff = LINELENGTH(CenterHem, FCrotchPt)
			' CenterHem starts below the crotch at Y = 0, and InseamDiff is its distance to the
			' crotch point. Locate then moves it InseamDiff - PantsFinLength toward the crotch.
			' Example: InseamDiff 20 and PantsFinLength 15 move it 5, leaving 15 below the crotch
			' point.
			Locate(CenterHem, FCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)

			DartPt1.X = -udtSetting.FDartPosition
			DartPt1.Y = CfWaistPt.Y

			LegLength = LINELENGTH(FSideWaist, DartPt1)
			' FSideWaist is turned about DartPt1, which sits at X = -FDartPosition on the waist
			' line, by -DartAngle at its existing distance.
			LinePt(DartPt1, FSideWaist, LegLength, -DartAngle, FSideWaist)

			' Draw Waistline
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					DrawPantsFrontCasing(CfWaistPt, FSideWaist)
				Case 1, 9, 13
					AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select

			dpP0.X = FSideWaist.X
			dpP0.Y = CenterHem.Y
			LegLength = LINELENGTH(FSideWaist, dpP0)
			' The side hem is the point straight below the new side waist at hem height, turned
			' about the side waist by -DartAngle. Its distance from the waist becomes
			' gdFSideseamLength.
			LinePt(FSideWaist, dpP0, LegLength, -DartAngle, FSideHem)
			AddLineBP(FSideHem, FSideWaist)
			gdFSideseamLength = LINELENGTH(FSideWaist, FSideHem)

			' The hip marker sits HipDepth down the slanted side seam.
			Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
			FilledRectangleMarking(dpP0)

			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - 2
			dpP1.X = FSideHip.X / 2
			dpP1.Y = CenterHem.Y + 2
			DrawGrainline(dpP0, dpP1)

			dpP1.X = FMidHip.X
			dpP1.Y = FMidHip.Y - 0.25
			AddArcBP(FMidHip, dpP1, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)

			AddLineBP(CfWaistPt, FMidHip)
			'determine front crotchlength by adding length the line from the waist to legnth
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			AddLineBP(CenterHem, FCrotchPt)
			dpP1.X = CenterHem.X - 1
			dpP1.Y = CenterHem.Y
			' The hem curve runs from the side hem to the centre hem through a point 1 inside the
			' centre hem; its arc length is kept in gdFHemline.
			DrawHemlineCurve(FSideHem, dpP1, CenterHem)
			gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)
			If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then

				dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
				dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
				dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
				DrawKneeline(dpP0, dpP1)

			End If

			'	   Add Seams If Necessary
			If udtSetting.SeamAll > 0 Then
				' With seams on, the flared hemline is drawn before AddSeams runs.
				DrawFlaredFrontHemline(FSideHip, FSideHem, CenterHem)
				AddSeams(FrontLayer, colLFront, True)
			End If

			'	   Add Piece Name
			dpP0.X = -4
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Front"
			DrawStyleText(dpP0, FrontLayer)
			Exit Sub

		Catch exc As Exception
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try
	End Sub

	''' <summary>
	''' Culottes back, mirroring the front but with +DartAngle. It resets the back side waist from
	''' gdFSideseamLength, so CulottesFront must run first for the two side seams to come out equal.
	''' It has no error handler.
	''' </summary>
	Friend Sub CulottesBack()

		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

		Crotch = gdCrotchDepth + udtSetting.CrotchEase
		BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
		' Back mid hip lies BCrotchWidth and BCrotchHeight from the centre back waist, half the
		' eased crotch depth down.
		BMidHip.Y = CbWaistPt.Y - (Crotch / 2) + udtSetting.BCrotchHeight

		gdBWaistLength = BWaist

		dpP0.X = 0
		dpP0.Y = CfWaistPt.Y
		dpP1.X = 0
		dpP1.Y = 0
		DartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)
		' The back centre hem starts BCrotchExt out from the centre back at Y = 0 and is then
		' moved like the front's, to sit PantsFinLength from the back crotch point.
		CenterHem.X = CbWaistPt.X - BCrotchExt
		CenterHem.Y = 0
		InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
		Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)

		DartPt1.X = -(gdBodyWidth - udtSetting.BDartPosition)
		DartPt1.Y = CbWaistPt.Y

		LegLength = LINELENGTH(BSideWaist, DartPt1)
		LinePt(DartPt1, BSideWaist, LegLength, DartAngle, BSideWaist)

		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case 1, 9, 13
				AddLineBP(CbWaistPt, BSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select

		dpP0.X = BSideWaist.X
		dpP0.Y = CenterHem.Y
		LegLength = LINELENGTH(BSideWaist, dpP0)
		LinePt(BSideWaist, dpP0, LegLength, DartAngle, BSideHem)
		' BSideWaist is reset to gdFSideseamLength from the side hem along the slanted seam,
		' giving the back side seam the front's length.
		Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
		AddLineBP(BSideWaist, BSideHem)
		Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
		RectangleMarking(dpP0)

		AddLineBP(CenterHem, BCrotchPt)
		dpP1.X = CenterHem.X + 0.25
		dpP1.Y = CenterHem.Y
		' The back hem curve bows through a point 0.25 past the centre hem; its length is kept in
		' gdBHemline.
		DrawHemlineCurve(CenterHem, dpP1, BSideHem)
		gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

		'   Draw SideSeam to Knee Curve
		AddLineBP(BMidHip, CbWaistPt)
		LegLength = LINELENGTH(BMidHip, CbWaistPt)
		dpP1.X = BMidHip.X
		dpP1.Y = BMidHip.Y - 0.25
		AddArcBP(BCrotchPt, dpP1, BMidHip)
		' Back crotch length is the arc through a point 0.25 below mid hip, plus the straight
		' centre back to mid hip line.
		gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength
		dpP0.X = CbWaistPt.X + 2
		dpP0.Y = CenterHem.Y + 2
		dpP1.X = CbWaistPt.X + 2
		dpP1.Y = CbWaistPt.Y - 2
		DrawGrainline(dpP0, dpP1)
		If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
			dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
			dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
			dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			DrawKneeline(dpP0, dpP1)
		End If

		If udtSetting.SeamAll > 0 Then
			DrawFlaredBackHemline(BSideHip, BSideHem, CenterHem)
			AddSeams(BackLayer, colLBack, True)
		End If
		'	   Add Piece Name
		dpP0.X = CbWaistPt.X + 2
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, BackLayer)
		' The back moves left by 4.5 times the flare, e.g. -9 for a PantFlare of 2.
		dpP0.X = -(4.5 * udtSetting.PantFlare)
		dpP0.Y = 0
		SeparatePieces(BackLayer, dpP0)
	End Sub

	''' <summary>
	''' Short front for style P1108: the leg ends 2 below the crotch, with Inseam 0.5 in from the
	''' crotch point and Ss 0.5 out from the side hip at the same height. Markings and the optional
	''' detached casing use the original side points; the side points and Ss then shift 1 lower in X
	''' before the outline is drawn. No length routine is called.
	''' </summary>
	Friend Sub P1108Front()
		Try

			'Get the Pants Dimensions
			GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25
			' Example: FCrotchPt (14, 20) and FSideHip.X 10 give Inseam (13.5, 18) and Ss (10.5,
			' 18); after the shift below, Ss.X is 9.5.
			Inseam.X = FCrotchPt.X - 0.5
			Inseam.Y = FCrotchPt.Y - 2
			Ss.X = FSideHip.X + 0.5
			Ss.Y = Inseam.Y

			gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
			CircleMarking(FSideWaist)
			RectangleMarking(FSideHip)
			'Draw Waistline
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					DrawDetachedFrontCasing(CfWaistPt, FSideWaist)
					CircleMarking(FSideWaist)
			End Select

			' Shifting only after the markings and casing keeps those on the original side line,
			' while the outline uses the side 1 further in.
			FSideWaist.X = FSideWaist.X - 1
			FSideHip.X = FSideHip.X - 1
			FMidSideHip.X = FSideHip.X
			Ss.X = Ss.X - 1

			gActiveCAD.SetLayer(-1, modLayerConstants.FrontLayer)
			gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
			AddLineBP(CfWaistPt, FSideWaist)
			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(FSideWaist, FSideHip)
				Case Else
					AddArcBP(FSideWaist, FMidSideHip, FSideHip)
			End Select

			AddLineBP(FSideHip, Ss)

			dpP0.X = FSideHip.X + 3
			dpP0.Y = FSideWaist.Y - 2
			dpP1.X = FSideHip.X + 3
			dpP1.Y = Ss.Y + 1
			DrawGrainline(dpP0, dpP1)

			'4.	Add Front Crotch Curve: Make an arc using the Midhip Point, Mid Crotch Point and Crotch Point
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
			'5.	Add Crotch Length:. Draw a line starting from the Waist Side Point and ending at Mid Hip Point
			AddLineBP(CfWaistPt, FMidHip)
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

			AddLineBP(Inseam, FCrotchPt)
			' The hem arc joins Ss and Inseam through a point 0.5 above their midpoint.
			LocateMid(Inseam, Ss, P0)
			dpP1.X = P0.X
			dpP1.Y = Ss.Y + 0.5

			AddArcBP(Ss, dpP1, Inseam)

			If udtSetting.SeamAll > 0 Then
				AddSeams(FrontLayer, colLFront, True)
			End If

			If udtSetting.SeamAll > 0 Then
				AddSeams(sFrontLayer, colLSFront, True)
			End If

			'	   Add Piece Name
			dpP0.X = -4
			dpP0.Y = CfWaistPt.Y - 2
			gsPieceName = "Front"
			DrawStyleText(dpP0, FrontLayer)

			' Only sFrontLayer is moved, up by 4; the front piece stays where it was drawn.
			dpP0.X = 0
			dpP0.Y = 4
			SeparatePieces(sFrontLayer, dpP0)


			Exit Sub

		Catch exc As Exception
			Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(MethodName, exc)
		End Try
	End Sub

	''' <summary>
	''' Back of style P1108, mirroring the front: the hem and side points are 0.5 and 1 the other
	''' way, and the hem arc bows 1.5 below the midpoint. The back moves by (-8, 0) and the side
	''' back by (-8, 4). It has no error handler.
	''' </summary>
	Friend Sub P1108Back()


		'Get the Pants Dimensions
		GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

		Inseam.X = BCrotchPt.X + 0.5
		Inseam.Y = BCrotchPt.Y - 2
		Ss.X = BSideHip.X - 0.5
		Ss.Y = Inseam.Y

		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25

		gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
		CircleMarking(BSideWaist)
		RectangleMarking(BSideHip)
		'Draw Waistline
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				DrawDetachedBackCasing(CbWaistPt, BSideWaist)
				CircleMarking(BSideWaist)
		End Select

		gActiveCAD.SetLayer(-1, modLayerConstants.BackLayer)
		gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

		' As in the front, the shift comes after the markings and casing are placed on the
		' original side points.
		BSideWaist.X = BSideWaist.X + 1
		BSideHip.X = BSideHip.X + 1
		BMidSideHip.X = BSideHip.X
		Ss.X = Ss.X + 1

		AddLineBP(CbWaistPt, BSideWaist)
		If udtStyle.WildCut Then
			AddLineBP(BSideWaist, BSideHip)
		Else
			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(BSideWaist, BSideHip)
				Case Else
					AddArcBP(BSideWaist, BMidSideHip, BSideHip)
			End Select
		End If
		AddLineBP(BSideHip, Ss)
		dpP0.X = BSideHip.X - 3
		dpP0.Y = BSideWaist.Y - 1
		dpP1.X = BSideHip.X - 3
		dpP1.Y = Ss.Y + 1
		DrawGrainline(dpP0, dpP1)
		AddLineBP(BCrotchPt, Inseam)

		' The hem arc here dips 1.5 below the midpoint of Inseam and Ss, where the front rises 0.5
		' above it.
		LocateMid(Inseam, Ss, P0)
		dpP1.X = P0.X
		dpP1.Y = P0.Y - 1.5
		AddArcBP(Inseam, dpP1, Ss)

		'Draw Back Crotch Curve:
		' Make an arc using Mid Hip Point, Mid Crotch and the Back Crotch Point
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

		If udtSetting.SeamAll > 0 Then
			AddSeams(BackLayer, colLBack, True)
		End If

		If udtSetting.SeamAll > 0 Then
			AddSeams(sBackLayer, colLSBack, True)
		End If

		'	   Add Piece Name
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CfWaistPt.Y - 2
		gsPieceName = "Back"
		DrawText(dpP0, BackLayer)
		dpP0.X = -8
		dpP0.Y = 0
		SeparatePieces(BackLayer, dpP0)
		dpP0.X = -8
		dpP0.Y = 4
		SeparatePieces(sBackLayer, dpP0)
	End Sub

End Module
