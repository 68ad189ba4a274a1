' Draws two sleeve pattern pieces, a ruffle sleeve and a short flange sleeve, on layer 120 in the
' sleeve colour, sizing each from gdBArmTop plus gdFArmTop. Each routine overwrites the shared
' points dpP0, dpP1 and dpP2 before every drawing call. It then optionally adds seams, labels,
' separates the piece and calls BoundArmholeFacing. Exceptions go to GeneralError with the
' routine's name.
Option Explicit On

Imports DevExpress.XtraEditors
Imports cyneRia.modBodiceConstruction
Imports cyneRia.modBodicePleatTucks
Imports cyneRia.modDartSubFunctions
Imports cyneRia.modGlobals
Imports cyneRia.modLayerConstants
Imports cyneRia.modLookups
Imports cyneRia.modMarkings
Imports cyneRia.modProDialogue
Imports cyneRia.modStructures
Imports cyneRia.modText
Imports cyneRia.modArmholeFacings
Imports cyneRia.modDrawings
Imports cyneRia.modErrorCodes
Imports cyneRia.modFunctionCalls

Partial Module modSleeves

	Friend Sub RuffleSleeve()
		Try
			gActiveCAD.SetLayer(-1, 120)
			gActiveCAD.SetColor(-1, colUSleeve)

			' The piece is 2.5 times the combined armhole top, so tops of 4 and 5 give a length of
			' 22.5 and ruffle ends of 5.625.
			Dim dLength As Double = (gdBArmTop + gdFArmTop) * 2.5
			Dim dHeight As Double = 3
			Dim dRuffle As Double = dLength / 4
			'Marking lines
			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = dLength
			dpP1.Y = 0
			DrawMarkings(dpP0, dpP1)
			'Filled markings
			FilledCircleMarking(dpP0)
			FilledRectangleMarking(dpP1)
			'Centre notches
			dpP0.X = dLength / 2
			dpP0.Y = dHeight
			dpP1.X = dLength / 2
			dpP1.Y = dHeight - 0.25
			DrawNotch(dpP0, dpP1)
			'
			dpP0.X = dLength / 2
			dpP0.Y = -dHeight
			dpP1.X = dLength / 2
			dpP1.Y = -(dHeight - 0.25)
			DrawNotch(dpP0, dpP1)
			'Top and bottom lines
			dpP0.X = dRuffle
			dpP0.Y = dHeight
			dpP1.X = dLength - dRuffle
			dpP1.Y = dHeight
			AddLineBP(dpP0, dpP1)
			dpP0.X = dRuffle
			dpP0.Y = -dHeight
			dpP1.X = dLength - dRuffle
			dpP1.Y = -dHeight
			AddLineBP(dpP0, dpP1)

			' Each arc runs from an end of the centre axis, passes a quarter unit short of the
			' straight edge's end and finishes on it, so the ends join the edges without a gap.
			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = dRuffle - 0.25
			dpP1.Y = dHeight
			dpP2.X = dRuffle
			dpP2.Y = dHeight
			AddArcBP(dpP0, dpP1, dpP2)
			dpP0.X = dLength
			dpP0.Y = 0
			dpP1.X = dLength - (dRuffle - 0.25)
			dpP1.Y = dHeight
			dpP2.X = dLength - dRuffle
			dpP2.Y = dHeight
			AddArcBP(dpP0, dpP1, dpP2)


			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = dRuffle - 0.25
			dpP1.Y = -dHeight
			dpP2.X = dRuffle
			dpP2.Y = -dHeight
			AddArcBP(dpP0, dpP1, dpP2)
			dpP0.X = dLength
			dpP0.Y = 0
			dpP1.X = dLength - (dRuffle - 0.25)
			dpP1.Y = -dHeight
			dpP2.X = dLength - dRuffle
			dpP2.Y = -dHeight
			AddArcBP(dpP0, dpP1, dpP2)

			If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

			dpP0.X = dLength / 2
			dpP0.Y = dHeight / 2
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
			DrawText(dpP0, 120)

			dpP0.X = 5
			dpP0.Y = 4
			SeparatePieces(120, dpP0)

			BoundArmholeFacing()

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub
	Friend Sub ShortFlangeSleeve()
		Try
			gActiveCAD.SetLayer(-1, 120)
			gActiveCAD.SetColor(-1, colUSleeve)

			' The flange is a plain rectangle, one combined armhole top wide and 6 high, so the
			' marking line sits at mid-height.
			Dim dLength As Double = gdBArmTop + gdFArmTop
			Dim dHeight As Double = 6	'this is the length of the flange

			Dim dLoop As Double
			'Marking lines
			dpP0.X = 0
			dpP0.Y = dHeight / 2
			dpP1.X = dLength
			dpP1.Y = dHeight / 2
			DrawMarkings(dpP0, dpP1)
			'Filled markings
			FilledCircleMarking(dpP0)
			FilledRectangleMarking(dpP1)

			'main block
			dpP0.X = 0
			dpP0.Y = dHeight
			dpP1.X = 0
			dpP1.Y = 0
			AddLineBP(dpP0, dpP1)
			dpP0.X = dLength
			dpP0.Y = dHeight
			dpP1.X = dLength
			dpP1.Y = 0
			AddLineBP(dpP0, dpP1)
			'top notch
			dpP0.X = dLength / 2
			dpP0.Y = 0
			dpP1.X = dLength / 2
			dpP1.Y = 0.25
			DrawNotch(dpP0, dpP1)
			'bottom notch
			dpP0.X = dLength / 2
			dpP0.Y = dHeight
			dpP1.X = dLength / 2
			dpP1.Y = dHeight - 0.25
			DrawNotch(dpP0, dpP1)
			'
			dLoop = 0

			'top line
			dpP0.X = dLoop
			dpP0.Y = 0
			dpP1.X = dLength - dLoop
			dpP1.Y = 0
			AddLineBP(dpP0, dpP1)
			'bottom line
			dpP0.X = dLoop
			dpP0.Y = dHeight
			dpP1.X = dLength - dLoop
			dpP1.Y = dHeight
			AddLineBP(dpP0, dpP1)
			' Unlike the ruffle piece, this call passes False as the last argument to AddSeams.
			If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, False)

			dpP0.X = dLength / 2
			dpP0.Y = 2
			gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
			DrawText(dpP0, 120)

			dpP0.X = 5
			dpP0.Y = 0
			SeparatePieces(120, dpP0)

			BoundArmholeFacing()

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

End Module
