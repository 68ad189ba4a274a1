' Draws the lining skirt outlines for the front and back of a jacket pattern into the active CAD
' drawing, below the waist, through the hip and down to the hem. The Draw… entry points choose a
' straight or flared routine from udtStyle.HemlineSweep (2 means flared). Each routine computes
' hem points with shared calculators, draws the side seam, and then the hem shapes and
' hem-allowance markings. Module-level points (hip, hem, mid-hip and the scratch points dpP0–dpP2)
' carry values from one call to the next. A caller must therefore go through the entry point,
' which sets the side-hip point, before the drawing routines read it. Y runs negative downward
' from the waist, and giFBodySide/giBBodySide (0 or 1) pick which way X mirrors.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Friend Module modJacketLiningSkirts
	''' <summary>
	''' Scratch points reused by every routine for arc middle points and marking endpoints; any
	''' value is overwritten by the next drawing step, so nothing should rely on them between calls.
	''' </summary>
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d
	''' <summary>
	''' Point on the side seam where the flare begins, set only by the flared routines when
	''' FlareDepth differs from HipDepth.
	''' </summary>
	Private FMidHip As Point2d
	Private BMidHip As Point2d
	Private FSideHip As Point2d
	''' <summary>
	''' Filled by GetHemAllowance at the start of each routine that offsets hem markings, so
	''' straight-skirt pleat markings read the value fetched earlier in the same call.
	''' </summary>
	Private HemAllowance As Double
	Private LegLength As Double
	''' <summary>
	''' Centre-front and centre-back hem points filled by the hemline calculators; CfHem is passed
	''' ByRef onward, so the hem-shape routine can move it.
	''' </summary>
	Dim CfHem As Point2d
	Dim CbHem As Point2d

	''' <summary>
	''' Flare rotation in radians, recomputed by INCHtoRAD before each use; its sign is flipped per
	''' body side at the call to LinePt.
	''' </summary>
	Dim dAngle As Double
	Dim FSideHem As Point2d
	Dim BSideHem As Point2d
	Dim BSideHip As Point2d
	Dim P0 As Point2d
	Dim P1 As Point2d

	''' <summary>
	''' Sets the front side-hip point from the front hip width at hip depth, then hands off to the
	''' flared routine (sweep 2) or the straight one. Example: FHip 9 and HipDepth 8 put FSideHip at
	''' (-9, -8).
	''' </summary>
	Friend Sub DrawLiningFrontSkirt(ByRef FacingBotPt As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)

		FSideHip.X = -FHip
		FSideHip.Y = -udtSetting.HipDepth

		Select Case udtStyle.HemlineSweep

			Case 2

				' Only the flared path calculates the hem here; the straight routine does its own
				' hemline calculation after possibly moving FSideHip.
				Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
				Call LiningFlaredSkirtFront(FacingBotPt, CfHem, FSideWaist, FSideHip, FSideHem)

			Case Else

				Call LiningStraightSkirtFront(FacingBotPt, FSideWaist)
		End Select

	End Sub

	Friend Sub DrawLiningBackSkirt(ByRef BSideWaist As Point2d, ByVal BHip As Double, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)

		' The back side-hip X is measured from the full body width. For example, gdBodyWidth 20
		' and BHip 9 give X = -11.
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = -udtSetting.HipDepth

		Select Case udtStyle.HemlineSweep

			Case 2

				Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
				Call LiningFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem)

			Case Else

				Call LiningStraightSkirtBack(BSideWaist, iLayerNum, colLayerColor)
		End Select

	End Sub

	''' <summary>
	''' Princess variants pick sheath routines by the same sweep rule. Arguments wrapped in
	''' parentheses are passed as copies, so those routines cannot change the caller's points.
	''' </summary>
	Friend Sub DrawLiningPrincessFrontSkirt(ByRef FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)

		Select Case udtStyle.HemlineSweep
			Case 2
				Call SheathPrincessFlaredSkirtFront((FUDartPoint), WaistRightDart, WaistLeftDart, FSideWaist, FHip)
			Case Else
				Call SheathPrincessStraightSkirtFront((WaistRightDart), (WaistLeftDart), (FUDartPoint), FSideWaist, FHip)
		End Select

	End Sub

	Friend Sub DrawLiningPrincessBackSkirt(ByRef BUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)

		Select Case udtStyle.HemlineSweep
			Case 2
				' The flared back call passes the left waist dart before the right one, the
				' reverse of the straight back call below.
				Call SheathPrincessFlaredSkirtBack((BUDartPoint), (WaistLeftDart), (WaistRightDart), (BSideWaist), BHip)
			Case Else
				Call SheathPrincessStraightSkirtBack((BUDartPoint), (WaistRightDart), (WaistLeftDart), (BSideWaist), BHip)
		End Select

	End Sub

	''' <summary>
	''' Draws the straight front lining side seam on layer 177. The case is chosen by where the hem
	''' Y falls: above the front dart end, exactly at hip depth, above hip depth, or below the hip
	''' (the usual case). The hem shapes are drawn last.
	''' </summary>
	Friend Sub LiningStraightSkirtFront(ByRef FacingBotPt As Point2d, ByRef FSideWaist As Point2d)

		gActiveCAD.SetLayer(-1, 177)
		gActiveCAD.SetColor(-1, colFacingSideFront)

		' Waist fit 3 makes the hip point sit directly under the side waist, so the seam runs
		' straight down.
		If udtStyle.WaistFit = 3 Then

			FSideHip.X = (FSideWaist.X)
			FSideHip.Y = -udtSetting.HipDepth
		End If

		Call GetHemAllowance(HemAllowance)
		' CfHem and FSideHem are recalculated here from the possibly moved FSideHip; every branch
		' below reads them.
		Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

		' A hem at or above the dart end is the shortest case. Fits 1 and 2 intersect the side
		' seam with the hem through CalcFrontSideHemInt before drawing.
		If FSideHem.Y >= -udtSetting.LFDartLength Then

			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

				Call CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
			End If

			Select Case giFBodySide

				Case 0

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						' On body side 0, a waist X left of the hem X draws a straight line. So
						' does an X difference under 0.1. Otherwise an arc bulges 0.25 above the
						' hem end. Side 1 uses the mirrored comparison.
						If FSideWaist.X < FSideHem.X Then

							Call AddLineBP(FSideWaist, FSideHem)

						ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

							Call AddLineBP(FSideWaist, FSideHem)

						Else

							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25

							Call AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else

						Call AddLineBP(FSideWaist, FSideHem)
					End If

				Case 1

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If FSideWaist.X > FSideHem.X Then

							Call AddLineBP(FSideWaist, FSideHem)

						ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

							Call AddLineBP(FSideWaist, FSideHem)

						Else

							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25

							Call AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else

						Call AddLineBP(FSideWaist, FSideHem)
					End If
			End Select

		ElseIf FSideHem.Y = -udtSetting.HipDepth Then

			' The hem lies exactly on the hip line, so the side seam runs from waist to hip
			' without a separate hip-to-hem leg.
			FSideHem.Y = FSideHip.Y

			Select Case giFBodySide

				Case 0

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If FSideWaist.X < FSideHem.X Then

							Call AddLineBP(FSideWaist, FSideHem)

						ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

							Call AddLineBP(FSideWaist, FSideHem)

						Else

							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25

							Call AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else

						Call AddLineBP(FSideWaist, FSideHem)
					End If

				Case 1

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If FSideWaist.X > FSideHem.X Then

							Call AddLineBP(FSideWaist, FSideHem)

						ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

							Call AddLineBP(FSideWaist, FSideHem)

						Else

							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25

							Call AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else

						Call AddLineBP(FSideWaist, FSideHem)
					End If
			End Select

		ElseIf FSideHem.Y > -udtSetting.HipDepth Then

			' The hem is between the dart end and the hip line, so it is clipped to the curved
			' seam just as in the shortest case.
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

				Call CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
			End If

			Select Case giFBodySide

				Case 0

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If FSideWaist.X < FSideHem.X Then

							Call AddLineBP(FSideWaist, FSideHem)

						ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

							Call AddLineBP(FSideWaist, FSideHem)

						Else

							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25

							Call AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else

						Call AddLineBP(FSideWaist, FSideHem)
					End If

				Case 1

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If FSideWaist.X > FSideHem.X Then

							Call AddLineBP(FSideWaist, FSideHem)

						ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

							Call AddLineBP(FSideWaist, FSideHem)

						Else

							dpP1.X = FSideHem.X
							dpP1.Y = FSideHem.Y + 0.25

							Call AddArcBP(FSideWaist, dpP1, FSideHem)
						End If
					Else

						Call AddLineBP(FSideWaist, FSideHem)
					End If
			End Select
		Else

			' The hem is below the hip. The waist-to-hip part is drawn as an arc, with its middle
			' point 0.25 above the hip, or as a line, and a straight hip-to-hem line follows.
			' Example: HipDepth 8, dart length 5 and hem Y -20 fail every earlier test and land
			' here.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25

			Select Case giFBodySide

				Case 0

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If FSideWaist.X < FSideHip.X Then

							Call AddLineBP(FSideWaist, FSideHip)

						ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

							Call AddLineBP(FSideWaist, FSideHip)

						Else

							Call AddArcBP(FSideWaist, dpP1, FSideHip)
						End If
					Else

						Call AddLineBP(FSideWaist, FSideHip)
					End If

				Case 1

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If FSideWaist.X > FSideHip.X Then

							Call AddLineBP(FSideWaist, FSideHip)

						ElseIf System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

							Call AddLineBP(FSideWaist, FSideHip)

						Else

							Call AddArcBP(FSideWaist, dpP1, FSideHip)
						End If
					Else

						Call AddLineBP(FSideWaist, FSideHip)
					End If
			End Select

			' A side box pleat marks the seam line, then draws the pleat's outer edge PleatWidth
			' further in negative X and closes it across the hip line.
			If udtStyle.SideBoxPleat = True Then

				Call DrawMarkings(FSideHip, FSideHem)

				dpP0.X = FSideHip.X - udtSetting.PleatWidth
				dpP0.Y = FSideHip.Y
				dpP1.X = FSideHem.X - udtSetting.PleatWidth
				dpP1.Y = FSideHem.Y

				Call AddLineBP(dpP0, dpP1)

				dpP0.X = FSideHip.X - udtSetting.PleatWidth
				dpP0.Y = FSideHip.Y

				Call AddLineBP(dpP0, FSideHip)

				dpP0.X = FSideHem.X - udtSetting.PleatWidth
				dpP0.Y = FSideHem.Y

				Call DrawMarkings(dpP0, FSideHem)

				' With a seam allowance, two markings box the pleat's hem allowance: a vertical
				' one at the outer edge plus SeamAll, and a horizontal one HemAllowance below the
				' hem.
				If udtSetting.SeamAll > 0 Then

					dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP0.Y = FSideHem.Y
					dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP1.Y = FSideHem.Y - (HemAllowance)

					Call DrawMarkings(dpP0, dpP1)

					dpP0.X = FSideHem.X
					dpP0.Y = FSideHem.Y - (HemAllowance)
					dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP1.Y = FSideHem.Y - (HemAllowance)

					Call DrawMarkings(dpP0, dpP1)
				End If
			Else

				Call AddLineBP(FSideHip, FSideHem)
			End If
		End If

		' Runs after every branch so the front hem and its allowance are always drawn from the
		' final CfHem and FSideHem.
		Call LiningSkirtFrontHemShapes(FacingBotPt, CfHem, FSideHem)

	End Sub

	''' <summary>
	''' Back counterpart of the straight front routine, drawn on the caller's layer and colour. Its
	''' pleat offsets go in positive X, and it ends with the back hem shapes and an optional kick
	''' pleat.
	''' </summary>
	Friend Sub LiningStraightSkirtBack(ByRef BSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)

		' This local CbHem shadows the module-level field, so the back hem calculated here is not
		' seen by other routines.
		Dim CbHem As Point2d

		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, colLayerColor)

		If udtStyle.WaistFit = 3 Then

			BSideHip.X = (BSideWaist.X)
			BSideHip.Y = -udtSetting.HipDepth
		End If

		' For garment type 1 a marking is drawn along the hip line from -gdBodyWidth to the side
		' hip.
		If giGarmentType = 1 Then

			dpP0.X = -gdBodyWidth
			dpP0.Y = BSideHip.Y

			Call DrawMarkings(dpP0, BSideHip)
		End If

		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

		Select Case udtStyle.CbBackStyle

			Case 2

		End Select

		' The same four hem-position cases as the front routine, tested against the back dart
		' length, with the X comparisons mirrored.
		If BSideHem.Y >= -udtSetting.LBDartLength Then

			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

				Call CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
			End If

			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

				Select Case giBBodySide

					Case 0

						If BSideWaist.X > BSideHem.X Then

							Call AddLineBP(BSideWaist, BSideHem)

						ElseIf System.Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then

							Call AddLineBP(BSideWaist, BSideHem)

						Else

							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25

							Call AddArcBP(BSideWaist, dpP1, BSideHem)
						End If

					Case 1

						If BSideWaist.X < BSideHem.X Then

							Call AddLineBP(BSideWaist, BSideHem)

						ElseIf System.Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then

							Call AddLineBP(BSideWaist, BSideHem)

						Else

							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25

							Call AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
				End Select
			Else

				Call AddLineBP(BSideWaist, BSideHem)
			End If

		ElseIf BSideHem.Y = -udtSetting.HipDepth Then

			BSideHem.Y = BSideHip.Y

			Select Case giBBodySide

				Case 0

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If BSideWaist.X > BSideHem.X Then

							Call AddLineBP(BSideWaist, BSideHem)

						ElseIf System.Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then

							Call AddLineBP(BSideWaist, BSideHem)

						Else

							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25

							Call AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					Else

						Call AddLineBP(BSideWaist, BSideHem)
					End If

				Case 1

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If BSideWaist.X < BSideHem.X Then

							Call AddLineBP(BSideWaist, BSideHem)

						ElseIf System.Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then

							Call AddLineBP(BSideWaist, BSideHem)

						Else

							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25

							Call AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					Else

						Call AddLineBP(BSideWaist, BSideHem)
					End If
			End Select

		ElseIf BSideHem.Y > -udtSetting.HipDepth Then

			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

				Call CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
			End If

			Select Case giBBodySide

				Case 0

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If BSideWaist.X > BSideHem.X Then

							Call AddLineBP(BSideWaist, BSideHem)

						ElseIf System.Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then

							Call AddLineBP(BSideWaist, BSideHem)

						Else

							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25

							Call AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					Else

						Call AddLineBP(BSideWaist, BSideHem)
					End If

				Case 1

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If BSideWaist.X < BSideHem.X Then

							Call AddLineBP(BSideWaist, BSideHem)

						ElseIf System.Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then

							Call AddLineBP(BSideWaist, BSideHem)

						Else

							dpP1.X = BSideHem.X
							dpP1.Y = BSideHem.Y + 0.25

							Call AddArcBP(BSideWaist, dpP1, BSideHem)
						End If
					Else

						Call AddLineBP(BSideWaist, BSideHem)
					End If
			End Select
		Else

			' In this below-hip case the line-or-arc choice compares against dpP1.X, which equals
			' BSideHip.X, and has no 0.1 closeness test.
			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25

			Select Case giBBodySide

				Case 0

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If BSideWaist.X > dpP1.X Then

							Call AddLineBP(BSideWaist, BSideHip)

						Else

							Call AddArcBP(BSideWaist, dpP1, BSideHip)
						End If
					Else

						Call AddLineBP(BSideWaist, BSideHip)
					End If

				Case 1

					If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

						If BSideWaist.X < dpP1.X Then

							Call AddLineBP(BSideWaist, BSideHip)

						Else

							Call AddArcBP(BSideWaist, dpP1, BSideHip)
						End If
					Else

						Call AddLineBP(BSideWaist, BSideHip)
					End If
			End Select

			If udtStyle.SideBoxPleat = True Then

				Call DrawMarkings(BSideHip, BSideHem)

				' The pleat's outer edge lies PleatWidth to the positive-X side of the side seam,
				' mirroring the front.
				dpP0.X = BSideHip.X + udtSetting.PleatWidth
				dpP0.Y = BSideHip.Y
				dpP1.X = BSideHem.X + udtSetting.PleatWidth
				dpP1.Y = BSideHem.Y

				Call AddLineBP(dpP0, dpP1)

				dpP0.X = BSideHip.X + udtSetting.PleatWidth
				dpP0.Y = BSideHip.Y

				Call AddLineBP(dpP0, BSideHip)

				dpP0.X = BSideHem.X + udtSetting.PleatWidth
				dpP0.Y = BSideHem.Y

				Call DrawMarkings(dpP0, BSideHem)

				If udtSetting.SeamAll > 0 Then

					dpP0.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
					dpP0.Y = BSideHem.Y
					dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
					dpP1.Y = BSideHem.Y - HemAllowance

					Call DrawMarkings(dpP0, dpP1)

					dpP0.X = BSideHem.X
					dpP0.Y = BSideHem.Y - (HemAllowance)
					dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
					dpP1.Y = BSideHem.Y - (HemAllowance)

					Call DrawMarkings(dpP0, dpP1)
				End If
			Else

				Call AddLineBP(BSideHip, BSideHem)
			End If
		End If

		' The local CbHem from CalcBackSkirtHemline feeds the hem shapes. The kick pleat is placed
		' at the side hem's Y.
		Call SkirtBackHemShapes(CbHem, BSideHem)

		If udtStyle.BKickPleat Then

			Call DrawBackKickPleat(BSideHem.Y)
		End If

	End Sub

	''' <summary>
	''' Draws the flared front side seam on layer 177. FlareDepth picks where the flare leg starts:
	''' at the waist (0), part way down the hip curve, at the hip, or below the hip. The hem leg is
	''' rotated by HemFlare, and FSideHem is rewritten in place.
	''' </summary>
	Friend Sub LiningFlaredSkirtFront(ByRef FacingBotPt As Point2d, ByRef CfHem As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

		Dim dFNeckExt As Double
		Dim BNeckExt As Double

		' The front neck extension is used only when FNeckline is 29, to draw the line from the
		' extension down to CfHem.
		Call GetExtensions(dFNeckExt, BNeckExt)

		gActiveCAD.SetLayer(-1, 177)
		gActiveCAD.SetColor(-1, colFacingSideFront)

		If udtSetting.FlareDepth = 0 Then

			' Flare from the waist: the hem point is rotated about the side waist at the same
			' length. Side 1 takes +dAngle and side 0 takes -dAngle.
			dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
			LegLength = LINELENGTH(FSideWaist, FSideHem)
			Call LinePt(FSideWaist, FSideHem, LegLength, If(giFBodySide = 1, dAngle, -dAngle), FSideHem)

			Call AddLineBP(FSideWaist, FSideHem)

		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25

			' LocatePtArc finds FMidHip at FlareDepth along the waist-to-hip arc. Only that part
			' of the arc is drawn, and the rest is replaced by the flared leg.
			Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FMidHip)

			dpP1.X = FMidHip.X
			dpP1.Y = FMidHip.Y + 0.25

			Call AddArcBP(FSideWaist, dpP1, FMidHip)

			' The leg is first set vertical from FMidHip down to the hem level, then turned by the
			' flare angle, so its length equals the vertical drop.
			dpP1.X = FMidHip.X
			dpP1.Y = FSideHem.Y

			dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)

			Select Case giFBodySide

				Case 0

					LegLength = LINELENGTH(FMidHip, dpP1)
					Call LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)

				Case 1

					LegLength = LINELENGTH(FMidHip, dpP1)
					Call LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
			End Select

			Call AddLineBP(FMidHip, FSideHem)

		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

			' When the flare starts exactly at the hip, the full waist-to-hip arc is drawn and the
			' leg pivots at FSideHip.
			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25

			Call AddArcBP(FSideWaist, dpP1, FSideHip)

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHem.Y

			dAngle = INCHtoRAD(FSideHip, dpP1, udtSetting.HemFlare)

			Select Case giFBodySide

				Case 0

					LegLength = LINELENGTH(FSideHip, dpP1)
					Call LinePt(FSideHip, dpP1, LegLength, -dAngle, FSideHem)

				Case 1

					LegLength = LINELENGTH(FSideHip, dpP1)
					Call LinePt(FSideHip, dpP1, LegLength, dAngle, FSideHem)
			End Select

			Call AddLineBP(FSideHip, FSideHem)

		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

			dpP1.X = FSideHip.X
			dpP1.Y = FSideHip.Y + 0.25

			Call AddArcBP(FSideWaist, dpP1, FSideHip)

			' The flare starts below the hip. For example, FlareDepth 11 and HipDepth 8 place
			' FMidHip 3 along the hip-to-hem line.
			Call Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FMidHip)

			Call AddLineBP(FSideHip, FMidHip)

			dpP1.X = FMidHip.X
			dpP1.Y = FSideHem.Y

			dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)

			Select Case giFBodySide

				Case 0

					LegLength = LINELENGTH(FMidHip, dpP1)
					Call LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)

				Case 1

					LegLength = LINELENGTH(FMidHip, dpP1)
					Call LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
			End Select

			Call AddLineBP(FMidHip, FSideHem)
		End If

		' The front facing hem on layer 129 is drawn from CfHem to the facing's bottom point, then
		' the side-front hem is curved from there to the flared side hem.
		gActiveCAD.SetLayer(-1, 129)
		gActiveCAD.SetColor(-1, colFacingFront)

		Call DrawHemline(CfHem, FacingBotPt)

		If udtStyle.FNeckline = 29 Then

			dpP0.X = dFNeckExt
			dpP0.Y = 0

			Call AddLineBP(dpP0, CfHem)
		End If

		gActiveCAD.SetLayer(-1, 177)
		gActiveCAD.SetColor(-1, colFacingSideFront)

		' The curve's middle point is 0.25 left of the facing bottom, which keeps the curve
		' starting level.
		dpP1.X = FacingBotPt.X - 0.25
		dpP1.Y = FacingBotPt.Y

		Call DrawHemlineCurve(FacingBotPt, dpP1, FSideHem)

		If udtSetting.SeamAll > 0 Then

			' Receives CfHem.Y as the finished length and udtSetting.HemWidth as the allowance
			' argument.
			Call DrawLiningFlaredFrontHemline(FacingBotPt, FSideWaist, FSideHem, CfHem.Y, udtSetting.HemWidth)
		End If

	End Sub

	''' <summary>
	''' Back flared seam on layer 139, using the same four FlareDepth cases with the signs of dAngle
	''' reversed from the front for the same side value.
	''' </summary>
	Friend Sub LiningFlaredSkirtBack(ByRef CbHem As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

		gActiveCAD.SetLayer(-1, 139)
		gActiveCAD.SetColor(-1, colFacingBack)

		If udtSetting.FlareDepth = 0 Then

			dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)

			Select Case giBBodySide

				Case 0

					LegLength = LINELENGTH(BSideWaist, BSideHem)
					' LinePt writes the rotated point back into BSideHem, which is also its input
					' point.
					Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)

				Case 1

					LegLength = LINELENGTH(BSideWaist, BSideHem)
					Call LinePt(BSideWaist, BSideHem, LegLength, -dAngle, BSideHem)
			End Select

			Call AddLineBP(BSideWaist, BSideHem)

		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25

			Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BMidHip)

			dpP1.X = BMidHip.X
			dpP1.Y = BMidHip.Y + 0.25

			Call AddArcBP(BSideWaist, dpP1, BMidHip)

			dpP1.X = BMidHip.X
			dpP1.Y = BSideHem.Y

			dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)

			Select Case giBBodySide

				Case 0

					LegLength = LINELENGTH(BMidHip, dpP1)
					Call LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)

				Case 1

					LegLength = LINELENGTH(BMidHip, dpP1)
					Call LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
			End Select

			Call AddLineBP(BMidHip, BSideHem)

		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25

			Call AddArcBP(BSideWaist, dpP1, BSideHip)

			dpP1.X = BSideHip.X
			dpP1.Y = BSideHem.Y

			dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)

			Select Case giBBodySide

				Case 0

					LegLength = LINELENGTH(BSideHip, dpP1)
					Call LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)

				Case 1

					LegLength = LINELENGTH(BSideHip, dpP1)
					Call LinePt(BSideHip, dpP1, LegLength, -dAngle, BSideHem)
			End Select

			Call AddLineBP(BSideHip, BSideHem)

		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

			dpP1.X = BSideHip.X
			dpP1.Y = BSideHip.Y + 0.25

			Call AddArcBP(BSideWaist, dpP1, BSideHip)

			Call Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BMidHip)

			Call AddLineBP(BSideHip, BMidHip)

			dpP1.X = BMidHip.X
			dpP1.Y = BSideHem.Y

			dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)

			LegLength = LINELENGTH(BMidHip, dpP1)

			Call LinePt(BMidHip, dpP1, LegLength, If(giBBodySide = 1, -dAngle, dAngle), BSideHem)

			Call AddLineBP(BMidHip, BSideHem)
		End If

		' The back hem curve starts 3 units out from centre back at the same height, so it leaves
		' centre back level.
		dpP1.X = CbHem.X + 3
		dpP1.Y = CbHem.Y

		Call DrawHemlineCurve(CbHem, dpP1, BSideHem)
		' The global back hemline length is the curve's arc length plus gdBHemlineExt.
		gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
		If udtSetting.SeamAll > 0 Then

			Call DrawSheathFlaredBackHemline(BSideWaist, BSideHem, CbHem.Y)
		End If

		If udtStyle.BKickPleat Then

			Call DrawBackKickPleat(CbHem.Y)
		End If

	End Sub

	''' <summary>
	''' Draws the front hem from centre front or the facing to the side hem, records its length in
	''' gdFHemline, and adds hem-allowance markings when there is a seam allowance.
	''' </summary>
	Friend Sub LiningSkirtFrontHemShapes(ByRef FacingBotPt As Point2d, ByRef CfHem As Point2d, ByRef FSideHem As Point2d)

		Dim dFNeckExt As Double
		Dim BNeckExt As Double

		Call GetHemAllowance(HemAllowance)

		' Closure 11 takes the neck extension as the front edge offset. Every other closure uses
		' -DartPtHorz.
		Select Case udtStyle.UClosure

			Case 11

				Call GetExtensions(dFNeckExt, BNeckExt)

			Case Else
				dFNeckExt = -udtSetting.DartPtHorz
		End Select

		gActiveCAD.SetLayer(-1, 129)
		gActiveCAD.SetColor(-1, colFacingFront)

		' Hem shape 6 starts the hem at the facing bottom; otherwise it starts at X 0 on the
		' centre-front hem line.
		If udtStyle.HemShape = 6 Then 'Extended CF

			dpP0.X = FacingBotPt.X
			dpP0.Y = FacingBotPt.Y
		Else

			dpP0.X = 0
			dpP0.Y = CfHem.Y
		End If

		' A centre-front extension makes the hem an arc with its middle point 0.25 left of centre
		' front.
		If udtSetting.CfExtension > 0 Then

			dpP1.X = -0.25
			dpP1.Y = CfHem.Y

			Call AddArcBP(dpP0, dpP1, FSideHem)
			gdFHemline = LENGTHOFARC(FSideHem, dpP1, CfHem) + gdFHemlineExt
		Else

			Select Case udtStyleText.HemlineTreatment

				Case "None"

					If udtStyle.HemShape = 6 Then 'Extended CF

						gActiveCAD.SetLayer(-1, 177)
						gActiveCAD.SetColor(-1, colFacingSideFront)

						Call AddLineBP(FacingBotPt, FSideHem)
					Else

						Select Case udtStyle.UClosure

							Case 11

								' CfHem is ByRef and is dropped by FrontHemDepth here, so the
								' caller's point moves. The length below uses the moved point.
								dpP0.X = dFNeckExt
								dpP0.Y = 0
								CfHem.X = -dFNeckExt
								CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth

								Call AddLineBP(dpP0, CfHem)

								dpP0.X = -dFNeckExt
								dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth

								Call AddLineBP(CfHem, FSideHem)

							Case Else

								gActiveCAD.SetLayer(-1, 129)
								gActiveCAD.SetColor(-1, colFacingFront)

								Call DrawHemline(dpP0, FacingBotPt)

								gActiveCAD.SetLayer(-1, 177)
								gActiveCAD.SetColor(-1, colFacingSideFront)

								Call DrawHemline(FacingBotPt, FSideHem)
						End Select
					End If

				Case Else

					Call AddLineBP(dpP0, FSideHem)
			End Select

			' The front hemline length is the straight distance from side hem to CfHem plus
			' gdFHemlineExt.
			gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
		End If

		' Allowance markings are skipped for closure 11, for a zero seam allowance and for any
		' named hem treatment.
		If udtStyle.UClosure <> 11 Then

			If udtSetting.SeamAll > 0 Then

				Select Case udtStyleText.HemlineTreatment

					Case "None"

						If udtSetting.CfExtension > 0 Then

							dpP0.X = FSideHem.X - udtSetting.SeamAll
							dpP0.Y = FSideHem.Y - HemAllowance
							dpP1.X = -0.25
							dpP1.Y = CfHem.Y - HemAllowance
							dpP2.X = 0
							dpP2.Y = CfHem.Y - HemAllowance

							Call DrawHemlineCurve(dpP0, dpP1, dpP2)

							dpP0.X = FSideHem.X - udtSetting.SeamAll
							dpP0.Y = FSideHem.Y
							dpP1.X = FSideHem.X - udtSetting.SeamAll
							dpP1.Y = FSideHem.Y - HemAllowance

							Call DrawHemlineSeam(dpP0, dpP1)
						Else

							If udtStyle.HemShape <> 6 Then

								Call DrawLiningStraightFrontHemline(FacingBotPt, FSideHem)
							End If
						End If
					Case Else

				End Select
			End If
		End If

	End Sub

	''' <summary>
	''' Draws straight-hem allowance markings HemAllowance below the hem: the front facing from
	''' centre front to facing bottom minus SeamAll, then the side front from side hem minus SeamAll
	''' to facing bottom plus SeamAll.
	''' </summary>
	Friend Sub DrawLiningStraightFrontHemline(ByRef FacingBotPt As Point2d, ByRef FSideHem As Point2d)

		Call GetHemAllowance(HemAllowance)

		gActiveCAD.SetLayer(-1, 129)
		gActiveCAD.SetColor(-1, colFacingFront)

		' The facing piece's allowance runs from the facing bottom, less SeamAll, to X 0 at the
		' side hem's level.
		dpP0.X = FacingBotPt.X - udtSetting.SeamAll
		dpP0.Y = FacingBotPt.Y - HemAllowance
		dpP1.X = 0
		dpP1.Y = FSideHem.Y - HemAllowance

		Call DrawHemlineSeam(dpP0, dpP1)

		dpP0.X = FacingBotPt.X - udtSetting.SeamAll
		dpP0.Y = FacingBotPt.Y
		dpP1.X = FacingBotPt.X - udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance

		Call DrawHemlineSeam(dpP0, dpP1)

		gActiveCAD.SetLayer(-1, 177)
		gActiveCAD.SetColor(-1, colFacingSideFront)

		' The side-front piece overlaps the facing by SeamAll on its own side of FacingBotPt.
		dpP0.X = FSideHem.X - udtSetting.SeamAll
		dpP0.Y = FSideHem.Y - HemAllowance
		dpP1.X = FacingBotPt.X + udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance

		Call DrawHemlineSeam(dpP0, dpP1)

		dpP0.X = FacingBotPt.X + udtSetting.SeamAll
		dpP0.Y = FacingBotPt.Y
		dpP1.X = FacingBotPt.X + udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance

		Call DrawHemlineSeam(dpP0, dpP1)

		' With a side box pleat the pleat routine draws its own side markings, so the vertical
		' side edge is left out here.
		If Not udtStyle.SideBoxPleat Then

			dpP0.X = FSideHem.X - udtSetting.SeamAll
			dpP0.Y = FSideHem.Y
			dpP1.X = FSideHem.X - udtSetting.SeamAll
			dpP1.Y = FSideHem.Y - HemAllowance

			Call DrawHemlineSeam(dpP0, dpP1)
		End If

	End Sub

	''' <summary>
	''' Allowance markings for a straight princess front. The facing part is drawn only for a
	''' non-round hem with a straight wrap. The side-front part is drawn either as a curve, when
	''' there is a centre-front extension, or as straight seams.
	''' </summary>
	Friend Sub DrawLiningStraightPrincessFrontHemline(ByRef CfHem As Point2d, ByRef FSideHem As Point2d, ByRef FCenterHem As Point2d)

		Call GetHemAllowance(HemAllowance)

		gActiveCAD.SetLayer(-1, 129)
		gActiveCAD.SetColor(-1, colFacingFront)

		If udtStyleText.HemShape <> "Round Front" Then

			Select Case udtStyleText.SkirtWrapShape

				Case "Straight"

					If Not udtStyle.SideBoxPleat Then

						dpP0.X = FCenterHem.X - udtSetting.SeamAll
						dpP0.Y = FCenterHem.Y
						dpP1.X = FCenterHem.X - udtSetting.SeamAll
						dpP1.Y = FCenterHem.Y - HemAllowance

						Call DrawHemlineSeam(dpP0, dpP1)
					End If

					dpP0.X = CfHem.X
					dpP0.Y = CfHem.Y - HemAllowance
					dpP1.X = FCenterHem.X - udtSetting.SeamAll
					dpP1.Y = CfHem.Y - HemAllowance

					Call DrawHemlineSeam(dpP0, dpP1)
				Case Else

			End Select
		End If

		gActiveCAD.SetLayer(-1, 177)
		gActiveCAD.SetColor(-1, colFacingSideFront)

		' With an extension, the allowance follows a curve from the side hem to FCenterHem plus
		' SeamAll, with its middle point 0.25 inside the centre hem, and short seams close each
		' end.
		If udtSetting.CfExtension > 0 Then

			dpP0.X = FCenterHem.X + udtSetting.SeamAll
			dpP0.Y = FCenterHem.Y - HemAllowance
			dpP1.X = FCenterHem.X - 0.25
			dpP1.Y = FCenterHem.Y - HemAllowance
			dpP2.X = FSideHem.X
			dpP2.Y = FSideHem.Y - HemAllowance

			Call DrawHemlineCurve(dpP2, dpP1, dpP0)

			dpP0.X = FSideHem.X - udtSetting.SeamAll
			dpP0.Y = FSideHem.Y
			dpP1.X = FSideHem.X - udtSetting.SeamAll
			dpP1.Y = FSideHem.Y - HemAllowance

			Call DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = FSideHem.X
			dpP0.Y = FSideHem.Y - HemAllowance
			dpP1.X = FSideHem.X - udtSetting.SeamAll
			dpP1.Y = FSideHem.Y - HemAllowance

			Call DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = FCenterHem.X
			dpP0.Y = FCenterHem.Y - HemAllowance
			dpP1.X = FCenterHem.X + udtSetting.SeamAll
			dpP1.Y = FCenterHem.Y - HemAllowance

			Call DrawHemlineSeam(dpP0, dpP1)

			dpP0.X = FCenterHem.X + udtSetting.SeamAll
			dpP0.Y = FCenterHem.Y
			dpP1.X = FCenterHem.X + udtSetting.SeamAll
			dpP1.Y = FCenterHem.Y - HemAllowance

			Call DrawHemlineSeam(dpP0, dpP1)
		Else

			' Without an extension, one straight allowance line runs at side-hem height. Vertical
			' end seams are drawn only without a box pleat.
			If Not udtStyle.SideBoxPleat Then

				dpP0.X = FCenterHem.X + udtSetting.SeamAll
				dpP0.Y = FCenterHem.Y
				dpP1.X = FCenterHem.X + udtSetting.SeamAll
				dpP1.Y = FCenterHem.Y - HemAllowance

				Call DrawHemlineSeam(dpP0, dpP1)
			End If

			dpP0.X = FCenterHem.X + udtSetting.SeamAll
			dpP0.Y = FSideHem.Y - HemAllowance
			dpP1.X = FSideHem.X - udtSetting.SeamAll
			dpP1.Y = FSideHem.Y - HemAllowance

			Call DrawHemlineSeam(dpP0, dpP1)

			If Not udtStyle.SideBoxPleat Then

				dpP0.X = FSideHem.X - udtSetting.SeamAll
				dpP0.Y = FSideHem.Y
				dpP1.X = FSideHem.X - udtSetting.SeamAll
				dpP1.Y = FSideHem.Y - HemAllowance

				Call DrawHemlineSeam(dpP0, dpP1)
			End If

			dpP0.X = FSideHem.X - udtSetting.SeamAll
			dpP0.Y = FSideHem.Y - HemAllowance
			dpP1.X = FSideHem.X
			dpP1.Y = FSideHem.Y - HemAllowance

			Call DrawHemlineSeam(dpP0, dpP1)
		End If

	End Sub

	''' <summary>
	''' Allowance markings for a flared front hem. FinLength gives the hem level at centre front,
	''' and the HemAllowance argument is passed straight to GetHemAllowance before use.
	''' </summary>
	Friend Sub DrawLiningFlaredFrontHemline(ByRef FacingBotPt As Point2d, ByRef FArmDepth As Point2d, ByRef SideHem As Point2d, ByRef FinLength As Double, ByRef HemAllowance As Double)

		Call GetHemAllowance(HemAllowance)

		gActiveCAD.SetLayer(-1, 129)
		gActiveCAD.SetColor(-1, colFacingFront)

		dpP0.X = 0
		dpP0.Y = FinLength - HemAllowance
		dpP1.X = FacingBotPt.X - udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance

		Call DrawHemlineSeam(dpP0, dpP1)

		dpP0.X = FacingBotPt.X - udtSetting.SeamAll
		dpP0.Y = FinLength
		dpP1.X = FacingBotPt.X - udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance

		Call DrawHemlineSeam(dpP0, dpP1)

		gActiveCAD.SetLayer(-1, 177)
		gActiveCAD.SetColor(-1, colFacingSideFront)

		' P0 and P1 are SeamAll in from each end of the side seam. They give LinePt a direction to
		' turn about.
		Call Locate(FArmDepth, SideHem, udtSetting.SeamAll, P0)
		Call Locate(SideHem, FArmDepth, udtSetting.SeamAll, P1)

		' FArmDepth and SideHem are ByRef and are overwritten with points SeamAll off the seam,
		' one turned -gdRAngle and one +gdRAngle, so the caller's side waist and side hem move.
		Call LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
		Call LinePt(SideHem, P1, udtSetting.SeamAll, gdRAngle, SideHem)

		' A negative distance places P0 HemAllowance beyond the shifted side hem, away from
		' FArmDepth, which gives the lower end of the side allowance.
		Call Locate(SideHem, FArmDepth, -HemAllowance, P0)

		Call DrawHemlineSeam(SideHem, P0)

		dpP0.X = FacingBotPt.X + udtSetting.SeamAll
		dpP0.Y = FinLength - HemAllowance
		dpP1.X = FacingBotPt.X
		dpP1.Y = FinLength - HemAllowance

		' The side-front allowance curves from SeamAll right of the facing, at FinLength less the
		' allowance, to the point found above.
		Call DrawHemlineCurve(dpP0, dpP1, P0)

		dpP0.X = FacingBotPt.X + udtSetting.SeamAll
		dpP0.Y = FinLength
		dpP1.X = FacingBotPt.X + udtSetting.SeamAll
		dpP1.Y = FacingBotPt.Y - HemAllowance

		Call DrawHemlineSeam(dpP0, dpP1)

	End Sub
End Module
