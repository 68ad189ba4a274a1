' Draws the waist darts and side seams of a torso pattern through DrawDartCenter, DrawDartLeg,
' AddLineBP and AddArcBP. The waist line is y = 0. Front positions are negative X measured from 0,
' and back positions are negative X measured back from -gdBodyWidth. The dart routines share the
' module-level points and width, which they set before each drawing call. The side routines use
' local points and pass the shared waist and hip fields to GetWaist and GetHip before reading
' them.
Option Strict Off
Option Explicit On

Module modWaistDarts
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	''' <summary>
	''' Half the waist opening of one dart, set by the dart routines from the style's dart count and
	''' kept between calls.
	''' </summary>
	Dim dDartWidth As Double
	''' <summary>
	''' Front and back hip and waist measures, passed to GetHip and GetWaist at the start of each
	''' side routine and read afterwards.
	''' </summary>
	Dim FHip As Double
	Dim BHip As Double
	Dim FWaist As Double
	Dim BWaist As Double

	Friend Sub DrawFrontWaistDarts()

		' The total DartWidth is split over the darts and halved per side: with DartWidth 2, one
		' dart opens 1 each side of its center and two darts open 0.5 each. Any other count leaves
		' the width from the previous call.
		Select Case udtStyle.NumFTorsoDarts
			Case 1
				dDartWidth = udtSetting.DartWidth / 2
			Case 2
				dDartWidth = udtSetting.DartWidth / 4
		End Select

		' Each dart is a diamond: a center line from the upper point (y = UFDartLength) to the
		' lower point (y = -LFDartLength), plus four legs that meet the waist line at center ±
		' dDartWidth.
		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = udtSetting.UFDartLength
		dpP1.X = -udtSetting.FTorsoDartPosition
		dpP1.Y = -udtSetting.LFDartLength
		DrawDartCenter(dpP0, dpP1)

		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = udtSetting.UFDartLength
		dpP1.X = -udtSetting.FTorsoDartPosition - dDartWidth
		dpP1.Y = 0
		DrawDartLeg(dpP0, dpP1)

		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = udtSetting.UFDartLength
		dpP1.X = -udtSetting.FTorsoDartPosition + dDartWidth
		dpP1.Y = 0
		DrawDartLeg(dpP0, dpP1)

		dpP0.X = -udtSetting.FTorsoDartPosition - dDartWidth
		dpP0.Y = 0
		dpP1.X = -udtSetting.FTorsoDartPosition
		dpP1.Y = -udtSetting.LFDartLength
		DrawDartLeg(dpP0, dpP1)

		dpP0.X = -udtSetting.FTorsoDartPosition + dDartWidth
		dpP0.Y = 0
		dpP1.X = -udtSetting.FTorsoDartPosition
		dpP1.Y = -udtSetting.LFDartLength
		DrawDartLeg(dpP0, dpP1)

		If udtStyle.NumFTorsoDarts = 2 Then
			Dim dTempDist As Double

			' The second dart sits half the first dart's distance further out: with
			' FTorsoDartPosition 4 the darts center at x = -4 and x = -6.
			dTempDist = udtSetting.FTorsoDartPosition / 2

			dpP0.X = -(udtSetting.FTorsoDartPosition + dTempDist)
			dpP0.Y = udtSetting.UFDartLength
			dpP1.X = -(udtSetting.FTorsoDartPosition + dTempDist)
			dpP1.Y = -udtSetting.LFDartLength
			DrawDartCenter(dpP0, dpP1)

			dpP0.X = -(udtSetting.FTorsoDartPosition + dTempDist)
			dpP0.Y = udtSetting.UFDartLength
			dpP1.X = -(udtSetting.FTorsoDartPosition + dTempDist) - dDartWidth
			dpP1.Y = 0
			DrawDartLeg(dpP0, dpP1)

			dpP0.X = -(udtSetting.FTorsoDartPosition + dTempDist)
			dpP0.Y = udtSetting.UFDartLength
			dpP1.X = -(udtSetting.FTorsoDartPosition + dTempDist) + dDartWidth
			dpP1.Y = 0
			DrawDartLeg(dpP0, dpP1)

			dpP0.X = -(udtSetting.FTorsoDartPosition + dTempDist) - dDartWidth
			dpP0.Y = 0
			dpP1.X = -(udtSetting.FTorsoDartPosition + dTempDist)
			dpP1.Y = -udtSetting.LFDartLength
			DrawDartLeg(dpP0, dpP1)

			dpP0.X = -(udtSetting.FTorsoDartPosition + dTempDist) + dDartWidth
			dpP0.Y = 0
			dpP1.X = -(udtSetting.FTorsoDartPosition + dTempDist)
			dpP1.Y = -udtSetting.LFDartLength
			DrawDartLeg(dpP0, dpP1)
		End If

	End Sub

	Friend Sub DrawBackWaistDarts()

		Select Case udtStyle.NumBTorsoDarts
			Case 1
				dDartWidth = udtSetting.DartWidth / 2
			Case 2
				dDartWidth = udtSetting.DartWidth / 4
		End Select

		' Back darts are placed from the far edge: with gdBodyWidth 20 and BTorsoDartPosition 4
		' the center is at x = -16.
		dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
		dpP0.Y = udtSetting.UBDartLength
		dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
		dpP1.Y = -udtSetting.LBDartLength
		DrawDartCenter(dpP0, dpP1)

		dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
		dpP0.Y = udtSetting.UBDartLength
		dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) - dDartWidth
		dpP1.Y = 0
		DrawDartLeg(dpP0, dpP1)

		dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
		dpP0.Y = udtSetting.UBDartLength
		dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) + dDartWidth
		dpP1.Y = 0
		DrawDartLeg(dpP0, dpP1)

		dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) - dDartWidth
		dpP0.Y = 0
		dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
		dpP1.Y = -udtSetting.LBDartLength
		DrawDartLeg(dpP0, dpP1)

		dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) + dDartWidth
		dpP0.Y = 0
		dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
		dpP1.Y = -udtSetting.LBDartLength
		DrawDartLeg(dpP0, dpP1)

		If udtStyle.NumBTorsoDarts = 2 Then
			Dim dTempDist As Double

			' The second back dart moves toward the front by half the position: with the numbers
			' above it centers at x = -(20 - 6) = -14.
			dTempDist = udtSetting.BTorsoDartPosition / 2

			dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dTempDist))
			dpP0.Y = udtSetting.UBDartLength
			dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dTempDist))
			dpP1.Y = -udtSetting.LBDartLength
			DrawDartCenter(dpP0, dpP1)

			dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dTempDist))
			dpP0.Y = udtSetting.UBDartLength
			dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dTempDist)) - dDartWidth
			dpP1.Y = 0
			DrawDartLeg(dpP0, dpP1)

			dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dTempDist))
			dpP0.Y = udtSetting.UBDartLength
			dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dTempDist)) + dDartWidth
			dpP1.Y = 0
			DrawDartLeg(dpP0, dpP1)

			dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dTempDist)) - dDartWidth
			dpP0.Y = 0
			dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dTempDist))
			dpP1.Y = -udtSetting.LBDartLength
			DrawDartLeg(dpP0, dpP1)

			dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dTempDist)) + dDartWidth
			dpP0.Y = 0
			dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dTempDist))
			dpP1.Y = -udtSetting.LBDartLength
			DrawDartLeg(dpP0, dpP1)
		End If

	End Sub

	Friend Sub DrawFrontSideDarts(ByVal FArmDepth As Point2d, ByVal FSideHem As Point2d)
		' These locals shadow the module points, so the dart routines' shared points are left
		' unchanged here.
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		Dim dpA As Point2d

		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)

		' Fit 1 puts the side waist point at the waist measure, and fit 2 moves it halfway toward
		' the hip: FWaist 10 and FHip 12 give x = -11. Abs keeps that shift outward even when the
		' hip is smaller.
		Select Case udtStyle.WaistFit
			Case 1
				dpP0.X = -FWaist
			Case 2
				dpP0.X = -(FWaist + System.Math.Abs((FHip - FWaist) / 2))
		End Select

		' The raised hem point is the one the arc or line below ends at.
		Select Case udtStyleText.HemShape
			Case "Shirt Tail"
				FSideHem.Y = FSideHem.Y + 2
			Case "Round Side"
				FSideHem.Y = FSideHem.Y + 3
		End Select

		dpP0.Y = 0
		AddLineBP(FArmDepth, dpP0)

		dpP1.X = FSideHem.X

		' When the hip depth reaches the finished length, one arc runs from the waist to the hem.
		' Otherwise the arc ends at the hip point (hem X, -HipDepth) and a straight line continues
		' to the hem. In both cases the arc's middle point lies 0.25 above its end at the same X.
		If udtSetting.HipDepth >= udtSetting.FinLength Then
			dpA.X = FSideHem.X
			dpA.Y = FSideHem.Y + 0.25
			AddArcBP(dpP0, dpA, FSideHem)
		Else
			dpP1.Y = -udtSetting.HipDepth
			dpA.X = dpP1.X
			dpA.Y = dpP1.Y + 0.25
			AddArcBP(dpP0, dpA, dpP1)
			AddLineBP(dpP1, FSideHem)
		End If
	End Sub

	Friend Sub DrawBackSideDarts(ByVal BArmDepth As Point2d, ByVal BSideHem As Point2d)
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		Dim dpA As Point2d

		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)

		Select Case udtStyle.WaistFit
			Case 1
				' The back waist point follows the front fit rules but is measured from
				' -gdBodyWidth, so fit 2 moves it halfway toward BHip.
				dpP0.X = -(gdBodyWidth - BWaist)
			Case 2
				dpP0.X = -(gdBodyWidth - (BWaist + System.Math.Abs((BHip - BWaist) / 2)))
		End Select

		dpP0.Y = 0

		' Only Shirt Tail lifts the back hem, by 4 for style T1105-M and by 2 for others. Round
		' Side leaves it unchanged here, unlike the front.
		Select Case udtStyleText.HemShape
			Case "Shirt Tail"
				Select Case udtStyle.StyleName
					Case "T1105-M"
						BSideHem.Y = BSideHem.Y + 4
					Case Else
						BSideHem.Y = BSideHem.Y + 2
				End Select
		End Select

		AddLineBP(BArmDepth, dpP0)

		dpP1.X = BSideHem.X

		If udtSetting.HipDepth >= udtSetting.FinLength Then
			dpA.X = BSideHem.X
			dpA.Y = BSideHem.Y + 0.25
			AddArcBP(dpP0, dpA, BSideHem)
		Else
			dpP1.Y = -udtSetting.HipDepth
			dpA.X = dpP1.X
			dpA.Y = dpP1.Y + 0.25
			AddArcBP(dpP0, dpA, dpP1)
			AddLineBP(dpP1, BSideHem)
		End If
	End Sub

End Module
