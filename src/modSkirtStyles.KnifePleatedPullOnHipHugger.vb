' Drafts skirt pattern pieces for knife-pleated, pull-on and hip-hugger styles. It computes points
' from the shared measurement, setting and style records, then emits lines, arcs, markings, seam
' outlines and labels through module-level drawing helpers. The two knife-pleated drafts build one
' rectangular piece whose width is the hip measure plus the fold-in of every pleat, with pleat
' centres spaced evenly across it. The pull-on and hip-hugger front/back pairs each start from
' GetSkirtDimensions, which fills the shared waist, hip and side points; hemline, seams, waist and
' side seam follow in that order, because later steps read points set by earlier ones. Waist and
' hem lengths are left in shared globals, and the back pieces finish by being offset with
' SeparatePieces.
Partial Module modSkirtStyles

#Region "Silhouette: Pleated"

	''' <summary>
	''' Drafts one pleated piece from quarter measures: above a fixed 4.5 dart depth every pleat leg
	''' slants, so together the pleats absorb the hip-to-waist difference. Empire styles (garment
	''' type 3, length code 3) take the waist from the stored empire front and back lengths and add
	''' the raise-waist setting to the length.
	''' </summary>
	Friend Sub KnifePleatedSkirt()
		Dim i As Integer
		Dim dPleatHem As Double
		Dim iNumPleatsEachSide As Integer
		Dim dDartLength As Double
		Dim dFrontFlare As Double
		Dim dLength As Double
		Dim dDartWidth As Double
		Dim dInc As Double
		Dim dHipLength As Double
		Dim dPleat As Double

		Dim pt As New Point2d

		'   Set Active Layer
		GetLayer(iLayerNum, colLayerColor, 1)

		' Determine Skirt Waist Measurements

		Select Case giGarmentType
			Case 3
				Select Case udtStyle.ULength
					Case 3
						FWaist = gdEmpireFWaistLength + gdEmpireBWaistLength
						dLength = udtSetting.FinLength + udtSetting.RaiseWaist
					Case Else
						FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
						dLength = udtSetting.FinLength
				End Select
			Case Else
				FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
				dLength = udtSetting.FinLength
		End Select
		FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
		' The total the waist must lose relative to the hip, in the same quarter units.
		dHipLength = FHip - FWaist

		' Pleats per quarter minus one, because the centre front and side edges each carry half a
		' pleat. CInt rounds halves to even, so 10 pleats (2.5 - 1 = 1.5) and 14 pleats (3.5 - 1 =
		' 2.5) both give 2, and 16 give 3; 4 pleats give 0, so the loop below draws no interior
		' pleats.
		iNumPleatsEachSide = CInt((udtStyle.NumPleats / 4) - 1)
		dDartWidth = udtSetting.PleatWidth
		dFrontFlare = FHip / iNumPleatsEachSide
		dDartLength = 4.5
		' Each interior pleat widens by dInc on both legs at the waist, and each edge leg moves in
		' by dInc, giving (n+1)*2 shifts that sum to dHipLength. E.g. n = 3 and dHipLength = 4
		' give dInc = 0.5, and eight shifts of 0.5 remove 4.
		dInc = dHipLength / ((iNumPleatsEachSide + 1) * 2)
		' Flat width is the hip plus one pleat width per interior pleat, plus one more for the two
		' edge half-pleats, so folding every pleat brings it back to FHip. E.g. FHip 10, width 2,
		' n 3: 10 + 4*2 = 18.
		dPleatHem = FHip + ((iNumPleatsEachSide + 1) * dDartWidth)
		' Both waist globals get the same quarter waist, since this single piece is labelled for
		' front and back.
		gdFWaistLength = FWaist
		gdBWaistLength = FWaist

		'Define Waist Length 
		dpP0.X = 0
		' Y runs up from the hem at 0 to the waist at dLength; this vertical line is the X = 0
		' edge.
		dpP0.Y = dLength
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		' The line just drawn is fetched as the last entity into glEHandle0 and tagged with 3
		' through SetNumCopiesXData.
		gActiveCAD.Last(glEHandle0)
		SetNumCopiesXData(glEHandle0, 3)

		'Define Side Seam 
		FSideHip.X = 0
		' The hip mark sits HipDepth below the waist on the X = 0 edge.
		FSideHip.Y = dLength - udtSetting.HipDepth
		RectangleMarking(FSideHip)

		' Waist edge, far edge and hemline close the rectangle at width dPleatHem.
		dpP0.X = 0
		dpP0.Y = dLength
		dpP1.X = dPleatHem
		dpP1.Y = dLength
		AddLineBP(dpP0, dpP1)

		dpP0.X = dPleatHem
		dpP0.Y = dLength
		dpP1.X = dPleatHem
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = dPleatHem
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0
		DrawHemline(dpP0, dpP1)

		'Define Center Front
		dpP0.X = udtSetting.PleatWidth / 2
		' The centre front leg stands half a pleat width in from the edge, rising straight to the
		' dart point; above that it slants dInc inward to the waist.
		dpP0.Y = 0
		dpP1.X = udtSetting.PleatWidth / 2
		dpP1.Y = dLength - dDartLength
		DrawDartLeg(dpP0, dpP1)
		CircleMarking(dpP1)
		dpP0.X = udtSetting.PleatWidth / 2
		dpP0.Y = dLength - dDartLength
		dpP1.X = udtSetting.PleatWidth / 2 + dInc
		dpP1.Y = dLength
		DrawDartLeg(dpP0, dpP1)

		'Define Side Seam
		dpP0.X = dPleatHem - udtSetting.PleatWidth / 2
		' The side edge leg mirrors the centre front one, slanting dInc inward from its dart point
		' to the waist.
		dpP0.Y = dLength - dDartLength
		dpP1.X = dPleatHem - udtSetting.PleatWidth / 2
		dpP1.Y = 0
		DrawDartLeg(dpP0, dpP1)
		dpP0.X = dPleatHem - udtSetting.PleatWidth / 2 - dInc
		dpP0.Y = dLength
		dpP1.X = dPleatHem - udtSetting.PleatWidth / 2
		dpP1.Y = dLength - dDartLength
		DrawDartLeg(dpP0, dpP1)
		CircleMarking(dpP1)

		' Pleat centres split dPleatHem into n+1 equal parts: pt.X is the first division, and
		' dPleat, starting at 0, adds one spacing per pass. E.g. width 18 and n 3 give centres at
		' 4.5, 9 and 13.5.
		pt.X = dPleatHem / (iNumPleatsEachSide + 1)
		pt.Y = dLength
		For i = 1 To iNumPleatsEachSide
			dpP0.X = pt.X + dPleat
			dpP0.Y = dLength
			dpP1.X = pt.X + dPleat
			dpP1.Y = 0
			DrawPleatCenter(dpP0, dpP1)
			' This left leg sits half a width left of the centre and has a circle at its dart
			' point; above the dart point it swings dInc outward at the waist.
			dpP0.X = pt.X - udtSetting.PleatWidth / 2 + dPleat
			dpP0.Y = dLength - dDartLength
			dpP1.X = pt.X - udtSetting.PleatWidth / 2 + dPleat
			dpP1.Y = 0
			DrawDartLeg(dpP0, dpP1)
			CircleMarking(dpP0)
			dpP0.X = pt.X - udtSetting.PleatWidth / 2 + dPleat
			dpP0.Y = dLength - dDartLength
			dpP1.X = pt.X - udtSetting.PleatWidth / 2 + dPleat - dInc
			dpP1.Y = dLength
			DrawDartLeg(dpP0, dpP1)
			' The right leg mirrors it, so each pleat's fold-in grows from PleatWidth at the hip
			' to PleatWidth + 2*dInc at the waist.
			dpP0.X = pt.X + udtSetting.PleatWidth / 2 + dPleat
			dpP0.Y = dLength - dDartLength
			dpP1.X = pt.X + udtSetting.PleatWidth / 2 + dPleat
			dpP1.Y = 0
			DrawDartLeg(dpP0, dpP1)
			CircleMarking(dpP0)
			dpP0.X = pt.X + udtSetting.PleatWidth / 2 + dPleat
			dpP0.Y = dLength - dDartLength
			dpP1.X = pt.X + udtSetting.PleatWidth / 2 + dPleat + dInc
			dpP1.Y = dLength
			DrawDartLeg(dpP0, dpP1)
			dPleat = dPleat + (dPleatHem / (iNumPleatsEachSide + 1))
		Next

		' The seam outline is offset by SeamAll at the sides and waist but by HemWidth below the
		' hem; with SeamAll zero no outline is drawn, not even at the hem.
		If udtSetting.SeamAll > 0 Then
			dpP0.X = -udtSetting.SeamAll
			dpP0.Y = dLength + udtSetting.SeamAll
			dpP1.X = -udtSetting.SeamAll
			dpP1.Y = -udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = -udtSetting.SeamAll
			dpP0.Y = dLength + udtSetting.SeamAll
			dpP1.X = dPleatHem + udtSetting.SeamAll
			dpP1.Y = dLength + udtSetting.SeamAll
			DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = dPleatHem + udtSetting.SeamAll
			dpP0.Y = dLength + udtSetting.SeamAll
			dpP1.X = dPleatHem + udtSetting.SeamAll
			dpP1.Y = -udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = dPleatHem + udtSetting.SeamAll
			dpP0.Y = -udtSetting.HemWidth
			dpP1.X = -udtSetting.SeamAll
			dpP1.Y = -udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)
		End If

		' The label is centred across the piece, 2 below the waist.
		dpP0.X = dPleatHem / 2
		dpP0.Y = dLength - 2
		gsPieceName = "Skirt Front/Back"
		DrawStyleText(dpP0, 108)

	End Sub

	''' <summary>
	''' Half-measure variant with straight pleats: FHip is half the circumference, pleats are
	''' counted per half, and every leg runs the full height, so nothing is taken in at the waist.
	''' Garment types other than 2, 3, 4 and 8 leave FHip and dLength at zero.
	''' </summary>
	Friend Sub NoDartKnifePleatedSkirt()
		Dim i As Integer
		Dim dPleatHem As Double
		Dim iNumPleatsEachSide As Integer
		Dim dFrontFlare As Double
		Dim dLength As Double
		Dim dDartWidth As Double
		Dim dPleat As Double
		Dim FHip As Double

		Dim pt As New Point2d

		'   Set Active Layer
		GetLayer(iLayerNum, colLayerColor, 1)

		Select Case giGarmentType
			Case 2, 4
				Select Case udtStyleText.UStyle
					' A peplum takes half the waist, not the hip, as its base width, and adds the
					' raise to its length.
					Case "Peplum"
						' Circa 2013 pattern for gathered knife pleated peplum pattern
						FHip = (udtMeas.WaistCir + udtSetting.WaistEase) / 2
						dLength = udtSetting.FinLength + udtSetting.RaiseWaist
					Case Else
						FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
						dLength = udtSetting.FinLength
				End Select
			Case 3
				' For type 3 the length code picks the draft. Code 3 without a yoke uses the
				' empire front length and adds the raise. Code 4 shortens by hip depth less the
				' raise. Yoked styles subtract hip depth (code 3) or lower yoke depth (other
				' codes).
				Select Case udtStyle.ULength
					Case 3
						Select Case udtStyle.StyleName
							Case "Yoked"
								FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
								dLength = udtSetting.FinLength - udtSetting.HipDepth
							Case Else
								FHip = gdEmpireFWaistLength
								dLength = udtSetting.FinLength + udtSetting.RaiseWaist
						End Select
					Case 4
						Select Case udtStyle.WaistFit
							' Waist fit 2 bases the width on the stored front plus back waist
							' lengths.
							Case 2
								FHip = (gdFStWaistLen + gdBStWaistLen)
							Case Else
								FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
						End Select
						dLength = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
					Case 1
						FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
						dLength = udtSetting.FinLength
					Case Else
						Select Case udtStyle.StyleName
							Case "Yoked"
								FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
								dLength = udtSetting.FinLength - udtSetting.LYokeDepth
							Case Else
								FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
								dLength = udtSetting.FinLength
						End Select
				End Select
			Case 8
				FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
				dLength = udtSetting.FinLength - udtSetting.LYokeDepth
		End Select

		' E.g. 12 pleats give 5 interior pleats, placed at sixths of dPleatHem; 7 pleats (3.5 - 1
		' = 2.5) round to even and give 2.
		iNumPleatsEachSide = CInt((udtStyle.NumPleats / 2) - 1)
		dDartWidth = udtSetting.PleatWidth
		dFrontFlare = FHip / iNumPleatsEachSide
		' Same width rule as the darted draft: FHip 20, width 2 and n 5 give 20 + 6*2 = 32.
		dPleatHem = FHip + ((iNumPleatsEachSide + 1) * dDartWidth)

		'Define Waist Length 
		dpP0.X = 0
		dpP0.Y = dLength
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = dLength
		dpP1.X = dPleatHem
		dpP1.Y = dLength
		AddLineBP(dpP0, dpP1)

		dpP0.X = dPleatHem
		dpP0.Y = dLength
		dpP1.X = dPleatHem
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = dPleatHem
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0
		DrawHemline(dpP0, dpP1)

		'Define Center Front
		dpP0.X = udtSetting.PleatWidth / 2
		dpP0.Y = 0
		dpP1.X = udtSetting.PleatWidth / 2
		dpP1.Y = dLength
		DrawDartLeg(dpP0, dpP1)

		'Define Side Seam
		dpP0.X = dPleatHem - udtSetting.PleatWidth / 2
		dpP0.Y = dLength
		dpP1.X = dPleatHem - udtSetting.PleatWidth / 2
		dpP1.Y = 0
		DrawDartLeg(dpP0, dpP1)

		' Same even spacing as KnifePleatedSkirt, with dPleat accumulating from 0 and each leg
		' running hem to waist.
		pt.X = dPleatHem / (iNumPleatsEachSide + 1)
		pt.Y = dLength
		For i = 1 To iNumPleatsEachSide
			dpP0.X = pt.X + dPleat
			dpP0.Y = dLength
			dpP1.X = pt.X + dPleat
			dpP1.Y = 0
			DrawPleatCenter(dpP0, dpP1)
			dpP0.X = pt.X - udtSetting.PleatWidth / 2 + dPleat
			dpP0.Y = dLength
			dpP1.X = pt.X - udtSetting.PleatWidth / 2 + dPleat
			dpP1.Y = 0
			DrawDartLeg(dpP0, dpP1)
			dpP0.X = pt.X + udtSetting.PleatWidth / 2 + dPleat
			dpP0.Y = dLength
			dpP1.X = pt.X + udtSetting.PleatWidth / 2 + dPleat
			dpP1.Y = 0
			DrawDartLeg(dpP0, dpP1)
			dPleat = dPleat + (dPleatHem / (iNumPleatsEachSide + 1))
		Next

		If udtSetting.SeamAll > 0 Then
			dpP0.X = -udtSetting.SeamAll
			dpP0.Y = dLength + udtSetting.SeamAll
			dpP1.X = -udtSetting.SeamAll
			dpP1.Y = -udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = -udtSetting.SeamAll
			dpP0.Y = dLength + udtSetting.SeamAll
			dpP1.X = dPleatHem + udtSetting.SeamAll
			dpP1.Y = dLength + udtSetting.SeamAll
			DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = dPleatHem + udtSetting.SeamAll
			dpP0.Y = dLength + udtSetting.SeamAll
			dpP1.X = dPleatHem + udtSetting.SeamAll
			dpP1.Y = -udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = dPleatHem + udtSetting.SeamAll
			dpP0.Y = -udtSetting.HemWidth
			dpP1.X = -udtSetting.SeamAll
			dpP1.Y = -udtSetting.HemWidth
			DrawHemlineSeam(dpP0, dpP1)
		End If

		' The label sits at a fixed X of 10, and "Cut 2" is placed 3 below it.
		dpP0.X = 10
		dpP0.Y = dLength - 2
		gsPieceName = "Skirt Front/Back"
		DrawStyleText(dpP0, 108)

		'Did not track down how this system seems to cut on one of the knife pleats
		dpP0.Y = dpP0.Y - 3
		gsPieceName = "Cut 2"
		DrawTextToAngle(dpP0, 0)

		' The offset depends on garment type. Types 3 and 8 shift left by the width plus 2, and
		' yoked type 3 also drops by the finished length. Types 2 and 4 shift left by the width
		' and down by the length plus 5. Other types are not separated.
		Select Case giGarmentType
			Case 3
				Select Case udtStyle.StyleName
					Case "Yoked"
						dpP0.X = -(dPleatHem + 2)
						dpP0.Y = -udtSetting.FinLength
						SeparatePieces(108, dpP0)
					Case Else
						dpP0.X = -(dPleatHem + 2)
						dpP0.Y = 0
						SeparatePieces(108, dpP0)
				End Select
			Case 8
				dpP0.X = -(dPleatHem + 2)
				dpP0.Y = 0
				SeparatePieces(108, dpP0)

			Case 2, 4
				dpP0.X = -dPleatHem
				dpP0.Y = -(dLength + 5)
				SeparatePieces(108, dpP0)
		End Select

	End Sub

	''' <summary>
	''' Pull-on front with no side darts: the shared points are filled and the side is straightened
	''' from waist to hip. Hem, seams and waist follow, and the hemline sweep chooses the side seam
	''' and hem. Any exception goes to GeneralError with this method's name instead of propagating.
	''' </summary>
	Friend Sub PullOnSkirtFront()
		Try

			' Calculate skirt dimensions
			GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

			' Define drafting layer 
			GetLayer(iLayerNum, colLayerColor, 1)

			' Correct hips for no side darts
			If Math.Abs(FSideWaist.X) > Math.Abs(FSideHip.X) Then
				' Both side points take whichever X is farther from zero, making the seam vertical
				' from waist to hip. E.g. waist -9.5 and hip -10 both become -10.
				FSideHip.X = FSideWaist.X
			Else
				FSideWaist.X = FSideHip.X
			End If

			' Define front skirt hemline
			Select Case udtStyle.HemShape
				Case 8
					GetFrontFishTailHem(CfHem, FSideHem)
				Case Else
					CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			End Select

			' Define waist to hip seams
			SkirtFrontSeams(CfWaistPt, CfHem)

			' Define front waist length
			If CfWaistPt.Y = FSideWaist.Y Then
				' Level waist points give a straight waist; otherwise an arc runs through a point
				' 3 left of centre front at its height, and its length becomes gdFWaistLength.
				AddLineBP(CfWaistPt, FSideWaist)
				gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			Else
				dpP0.X = CfWaistPt.X - 3
				dpP0.Y = CfWaistPt.Y
				AddArcBP(CfWaistPt, dpP0, FSideWaist)
				gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)
			End If

			' Set seam allowances for hems
			If udtStyle.HemlineTreatment > 0 Then
				' A nonzero hemline treatment gets the ordinary seam allowance; none gets the full
				' hem width.
				HemAllowance = udtSetting.SeamAll
			Else
				HemAllowance = udtSetting.HemWidth
			End If

			' Pick the hem detail
			Select Case udtStyle.HemlineSweep

				' Sweep 1 runs the side seam through the hip, and closure 21 draws markings
				' instead of a waist-to-hip seam line. Sweeps other than 1, 2 or 3 draw no side
				' seam or hem.
				Case 1
					' Define side hip and define side seam
					Select Case udtStyle.LClosure
						Case 21
							DrawMarkings(FSideWaist, FSideHip)
						Case Else
							AddLineBP(FSideWaist, FSideHip)
					End Select
					' Define side seam
					If udtStyle.SsBoxPleat Then
						DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
					Else
						AddLineBP(FSideHip, FSideHem)
					End If
					' Define hem shape
					Select Case udtStyleText.TrainStyle
						Case "Cut On"
							CutOnTrainStraightFront(CfHem, FSideHem)
						Case Else
							SkirtFrontHemShapes(CfHem, FSideHem)
					End Select

					' Add seamlines
					If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

				Case 2
					' Define side seam
					' Determine hemline slope according to flare
					dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
					' For the flared sweep, the flare becomes an angle, and the point below the
					' side hip at hem level is rotated by -dAngle about the side waist, keeping
					' the waist-to-hem length. The side seam then runs straight from waist to hem,
					' skipping the hip.
					dpP1.X = FSideHip.X
					dpP1.Y = 0
					LegLength = LINELENGTH(FSideWaist, dpP1)
					LinePt(FSideWaist, dpP1, LegLength, -dAngle, FSideHem)
					AddLineBP(FSideWaist, FSideHem)
					' Define hem curve
					dpP1.X = -3
					' The hem curve passes through X = -3 at hem level; its arc length plus
					' gdFHemlineExt is stored as the front hemline.
					dpP1.Y = 0
					DrawHemlineCurve(FSideHem, dpP1, CfHem)
					gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

					' Add seamlines
					If udtSetting.SeamAll > 0 Then
						DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, 0)
						AddSeams(108, colLFront, True)
					End If

				Case 3
					' A-line hemline active
					' Define side seam
					FSideHem.X = FSideHip.X + 1
					' For the A-line sweep, the side hem sits 1 beyond the side hip X, joined to
					' the waist by a straight seam.
					FSideHem.Y = 0
					AddLineBP(FSideWaist, FSideHem)
					' Define front hem shape
					Select Case udtStyleText.TrainStyle
						Case "Cut On"
							CutOnTrainStraightFront(CfHem, FSideHem)
						Case Else
							SkirtFrontHemShapes(CfHem, FSideHem)
					End Select

					' Add seamlines
					If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

			End Select

			' Seated figures get a crotch tuck between centre front waist and side hip.
			If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
			If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

			' Add text
			dpP0.X = -4
			dpP0.Y = CfWaistPt.Y - 2
			gsPieceName = "Skirt Front"
			DrawStyleText(dpP0, 108)

		Catch ex As Exception
			Dim ErrorString As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ErrorString, ex)
		End Try

	End Sub

	''' <summary>
	''' Back counterpart of PullOnSkirtFront on layer 2. It has no exception handler, so errors
	''' reach the caller, and it ends by labelling the piece and moving it with SeparatePieces.
	''' </summary>
	Friend Sub PullOnSkirtBack()
		' Define back layer
		GetLayer(iLayerNum, colLayerColor, 2)

		' Calculate skirt dimensions
		GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

		' Correct hips for no side darts
		If Math.Abs(BSideWaist.X) > Math.Abs(BSideHip.X) Then
			' Unlike the front, both back side points take the X nearer zero: waist -9.5 and hip
			' -10 both become -9.5.
			BSideWaist.X = BSideHip.X
		Else
			BSideHip.X = BSideWaist.X
		End If

		' Define back skirt hemline
		Select Case udtStyle.HemShape
			Case 8
				GetBackFishTailHem(CbHem, BSideHem)
			Case Else
				CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		End Select

		' Define waist to hip seams
		SkirtBackSeams(CbWaistPt, CbHem)

		' Define back waist length
		If CbWaistPt.Y = BSideWaist.Y Then
			' Level points give a straight waist; otherwise the arc's middle point lies 3 to the
			' right of centre back.
			AddLineBP(CbWaistPt, BSideWaist)
			gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		Else
			dpP0.X = CbWaistPt.X + 3
			dpP0.Y = CbWaistPt.Y
			AddArcBP(CbWaistPt, dpP0, BSideWaist)
			gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)
		End If

		' Define back kick pleat if back closure is one and hem is modesty
		If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0)

		' Set seam allowances for hems
		If udtStyle.HemlineTreatment > 0 Then
			HemAllowance = udtSetting.SeamAll
		Else
			HemAllowance = udtSetting.HemWidth
		End If

		' Pick the hem detail
		Select Case udtStyle.HemlineSweep

			Case 1
				' Define side hip and define side seam
				Select Case udtStyle.LClosure
					Case 21
						DrawMarkings(BSideWaist, BSideHip)
					Case Else
						AddLineBP(BSideWaist, BSideHip)
				End Select
				' Define side seam
				If udtStyle.SsBoxPleat Then
					DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
				Else
					AddLineBP(BSideHip, BSideHem)
				End If
				' Define hem shape
				Select Case udtStyleText.TrainStyle
					Case "Cut On"
						CutOnTrainStraightBack(CbHem, BSideHem)
					Case Else
						SkirtBackHemShapes(CbHem, BSideHem)
				End Select

				' Add seamlines
				If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

			Case 2
				' Determine hemline slope according to flare
				BSideHem.X = BSideHip.X
				' For the flared back, the point below the side hip is rotated by +dAngle,
				' mirroring the front's -dAngle, and the result overwrites BSideHem.
				BSideHem.Y = 0
				dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
				LegLength = LINELENGTH(BSideWaist, BSideHem)
				LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
				AddLineBP(BSideWaist, BSideHem)
				' Define hem curve
				dpP1.X = -(gdBodyWidth - 3)
				' The back hem curve passes through X = -(gdBodyWidth - 3), and its length plus
				' gdBHemlineExt is stored.
				dpP1.Y = 0
				DrawHemlineCurve(CbHem, dpP1, BSideHem)
				gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

				' Add seamlines
				If udtSetting.SeamAll > 0 Then
					DrawSheathFlaredBackHemline(BSideWaist, BSideHem, 0)
					AddSeams(112, colLBack, True)
				End If

			Case 3
				' A-line hemline active
				' Define side seam
				BSideHem.X = BSideHip.X - 1
				' For the A-line back, the side hem sits 1 beyond the side hip in the negative X
				' direction.
				BSideHem.Y = 0
				AddLineBP(BSideWaist, BSideHem)
				' Define back hem shape
				Select Case udtStyleText.TrainStyle
					Case "Cut On"
						CutOnTrainStraightBack(CbHem, BSideHem)
					Case Else
						SkirtBackHemShapes(CbHem, BSideHem)
				End Select

				' Add seamlines
				If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

		End Select

		'    AddText
		dpP0.X = -(gdBodyWidth - 4)
		' The text is drawn before GetSeparatePiecesBackOffset overwrites dpP0 with the separation
		' offset.
		dpP0.Y = CbWaistPt.Y - 2
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(112, dpP0)

	End Sub

	' #####################################################################################
	' fHipHuggerSkirtFront				    fHipHuggerSkirtBack
	' #####################################################################################

	Friend Sub HipHuggerSkirtFront()

		' Hip-hugger front: a straight waist runs from side waist to centre front. A curve through
		' a point 0.25 above the side hip joins side waist to side hip. The hem always uses
		' SkirtFrontHemShapes whatever the sweep or train, and errors go to GeneralError.
		Try

			' Define drafting layer 
			GetLayer(iLayerNum, colLayerColor, 1)

			' Calculate skirt dimensions
			GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

			' Define front skirt hemline
			Select Case udtStyle.HemShape
				Case 8
					GetFrontFishTailHem(CfHem, FSideHem)
				Case Else
					CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			End Select

			' Define waist to hip seams
			SkirtFrontSeams(CfWaistPt, CfHem)

			' Define front waist length
			dpP1.X = 0
			dpP1.Y = CfWaistPt.Y
			AddLineBP(FSideWaist, CfWaistPt)
			gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)
			' Define front waist curve
			dpP1.X = FSideHip.X
			' The arc's middle point sits directly above the side hip, 0.25 higher, shaping the
			' hip curve.
			dpP1.Y = FSideHip.Y + 0.25
			AddArcBP(FSideWaist, dpP1, FSideHip)
			FilledRectangleMarking(FSideHip)

			' Define side seam
			If udtStyle.SsBoxPleat Then
				DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
			Else
				AddLineBP(FSideHip, FSideHem)
			End If

			' Define front hem shape
			SkirtFrontHemShapes(CfHem, FSideHem)

			If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

			If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

			' Add seamlines
			If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

			' Add text
			dpP0.X = -4
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"
			DrawStyleText(dpP0, 108)

		Catch ex As Exception
			Dim ErrorString As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(ErrorString, ex)
		End Try

	End Sub

	''' <summary>
	''' Hip-hugger back on layer 2, with the same steps as the front but no exception handler,
	''' ending with label and separation.
	''' </summary>
	Friend Sub HipHuggerSkirtBack()

		' Define back layer
		GetLayer(iLayerNum, colLayerColor, 2)

		' Calculate skirt dimensions
		GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

		' Define back skirt hemline
		Select Case udtStyle.HemShape
			Case 8
				GetBackFishTailHem(CbHem, BSideHem)
			Case Else
				CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		End Select

		' Define waist to hip seams
		SkirtBackSeams(CbWaistPt, CbHem)

		' Define back waist length
		AddLineBP(CbWaistPt, BSideWaist)
		gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		' Define back waist curve
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y + 0.25
		' The back hip curve mirrors the front, rising 0.25 above the side hip.
		AddArcBP(BSideWaist, dpP1, BSideHip)

		' Define side seam
		If udtStyle.SsBoxPleat Then
			DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
		Else
			AddLineBP(BSideHip, BSideHem)
		End If

		' Here the hip marking is placed after the side seam, the reverse of the front.
		FilledRectangleMarking(BSideHip)

		' Define back hem shape
		SkirtBackHemShapes(CbHem, BSideHem)

		' Add seamlines
		If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

		' Add text
		dpP0.X = -(gdBodyWidth - 2)
		' The label sits 6 below the centre back waist; dPleatHem-style reuse applies here too, as
		' dPleatHem is not involved but dPleatHem's counterpart dpP0 is then overwritten by the
		' separation offset.
		dpP0.Y = CbWaistPt.Y - 6
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(112, dpP0)

	End Sub

#End Region

End Module
