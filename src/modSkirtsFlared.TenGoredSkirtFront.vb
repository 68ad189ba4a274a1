' Drafts the front of a flared ten-gored skirt as three pieces, each on its own layer: side front,
' center front and front. It first fills shared module points (waist, hip, two darts), then, piece
' by piece, branches on udtSetting.FlareDepth against 0, HipDepth and LFDartLength to choose where
' each seam stops following the body and starts flaring. Seams flare by rotating toward the hem
' through dAngle, which is derived from HemFlare / 5. dAngle, AA and BB set while drafting one
' piece are reused by the next, so the three blocks must run in this order. Waist and hem lengths
' are summed into gdFWaistLength and gdFHemline; seam allowances are added when SeamAll > 0, and
' finally two pieces are moved apart.
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Html.Internal

Partial Module modSkirtsFlared

#Region "MODULE LEVEL VARIABLES"

#Region "**************** LENGTHS *****************"
#End Region

#Region "**************** WIDTHS *****************"
#End Region

#Region "***************** ANGLES ******************"
#End Region

#Region "************ MISCELLANEOUS LEFT SIDE ***********"

#End Region

#End Region

#Region "MODULE LEVEL POINTS"

#End Region

#Region "MODULE LEVEL INTEGERS"

#End Region

#Region "FLARED SKIRT STYLE PIECES"

	''' <summary>
	''' Works on module-level scratch values (dpP0, dpP1, dAngle, LegLength) and overwrites them.
	''' gdFWaistLength is assigned rather than added to at its first use, so each call restarts the
	''' waist total.
	''' </summary>
	Friend Sub FlaredTenGoredSkirtFront()

		Try
			Dim AA As New Point2d
			Dim BB As New Point2d
			Dim CC As New Point2d
			Dim DD As New Point2d
			Dim EE As New Point2d

			Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, _
					FCwd, BCwd, FWaist, BWaist, FDart, BDart)

			Call CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

			'CALCULATE SIDE FRONT HEMLINE
			Call CalcFrontSkirtHemline(CC, FSideHip, FSideHem)

			'CONSTRUCT SIDE FRONT SEAMS
			Call SkirtFrontSeams(CfWaistPt, CC)

			'SET LAYER NUMBER AND COLOR
			Call GetLayer(iLayerNum, colLayerColor, LeftSide.FrontLayer)

			' These hem seeds start at Y = 0 directly below DartPt2; LinePt later swings them
			' sideways by the flare angle.
			FCenterHem.X = DartPt2.X
			FCenterHem.Y = 0

			SideFrontHem.X = DartPt2.X
			SideFrontHem.Y = 0

			EE.X = DartPt2.X
			EE.Y = 0

			' A FlareDepth of 0 starts the flare at the waist, so the side seam runs straight from
			' FSideWaist with no hip curve.
			If udtSetting.FlareDepth = 0 Then
				AA.X = DartPt2.X
				AA.Y = DartPt2.Y

				BB.X = FSideWaist.X
				BB.Y = FSideWaist.Y
				dpP1.X = FSideWaist.X
				dpP1.Y = EE.Y

				' The third argument is HemFlare / 5; for example, a HemFlare of 2.5 passes 0.5.
				' dpP1 lies straight below the waist point at hem level and fixes the reference
				' direction.
				dAngle = modCalc.INCHtoRAD(FSideWaist, dpP1, CDbl(udtSetting.HemFlare / 5))

				Call AddLineBP(LDart2, DartPt2)

				Call FilledRectangleMarking(DartPt2)

				LegLength = modCalc.LINELENGTH(FSideHip, FSideWaist)
				' FSideHem is first placed by turning the waist-to-hip direction by -dAngle;
				' Locate then moves it along that line using FinLength - SsDrop.
				Call modCalc.LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)

				Call modCalc.Locate(FSideWaist, FSideHem, _
						udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
				Call AddLineBP(FSideWaist, FSideHem)

				LegLength = modCalc.LINELENGTH(AA, EE)
				' EE turns by +dAngle, the opposite sign to the side seam, so the two edges of
				' this piece spread apart toward the hem.
				Call modCalc.LinePt(AA, EE, LegLength, dAngle, EE)
				Call AddLineBP(AA, EE)

			ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
				AA.X = DartPt2.X
				AA.Y = DartPt2.Y

				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25

				' When the flare starts above the hip, BB is found on the hip arc at FlareDepth.
				' The point offset 0.25 in Y shapes that arc.
				Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, BB)

				dpP1.X = BB.X
				dpP1.Y = BB.Y + 0.25
				Call AddArcBP(FSideWaist, dpP1, BB)

				dpP1.X = BB.X
				dpP1.Y = EE.Y

				dAngle = modCalc.INCHtoRAD(BB, dpP1, (CDbl(udtSetting.HemFlare / 5)))

				LegLength = modCalc.LINELENGTH(BB, dpP1)
				Call modCalc.LinePt(BB, dpP1, LegLength, -dAngle, FSideHem)
				Call AddLineBP(BB, FSideHem)

				' When the flare starts at or below the dart tip, the inner seam drops straight
				' from the dart point to AA at BB's level before it flares. Otherwise the flare
				' begins at the dart point itself.
				If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
					AA.X = DartPt2.X
					AA.Y = BB.Y

					LegLength = modCalc.LINELENGTH(AA, EE)
					Call modCalc.LinePt(AA, EE, LegLength, dAngle, EE)

					Call AddLineBP(LDart2, DartPt2)
					Call AddLineBP(DartPt2, AA)
					Call AddLineBP(AA, EE)

					Call FilledRectangleMarking(DartPt2)

				Else
					AA.X = DartPt2.X
					AA.Y = DartPt2.Y

					LegLength = modCalc.LINELENGTH(AA, EE)
					Call modCalc.LinePt(AA, EE, LegLength, dAngle, EE)

					Call AddLineBP(LDart2, DartPt2)
					Call AddLineBP(AA, EE)

					Call FilledRectangleMarking(DartPt2)
				End If

			ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
				AA.X = DartPt2.X
				' This Y is replaced in both inner branches below. The branch at 175 keeps only
				' the X set here.
				AA.Y = -udtSetting.LFDartLength

				BB.X = FSideHip.X
				BB.Y = FSideHip.Y
				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25

				' The flare starts exactly at the hip, so the arc ends at FSideHip and BB equals
				' the hip point.
				Call AddArcBP(FSideWaist, dpP1, FSideHip)

				dpP1.X = BB.X
				dpP1.Y = EE.Y

				dAngle = modCalc.INCHtoRAD(BB, dpP1, (CDbl(udtSetting.HemFlare / 5)))
				LegLength = modCalc.LINELENGTH(BB, dpP1)
				Call modCalc.LinePt(BB, dpP1, LegLength, -dAngle, FSideHem)
				Call AddLineBP(BB, FSideHem)

				If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
					AA.X = DartPt2.X
					AA.Y = FSideHip.Y

					LegLength = modCalc.LINELENGTH(AA, EE)
					Call modCalc.LinePt(AA, EE, LegLength, dAngle, EE)

					Call AddLineBP(LDart2, DartPt2)
					Call AddLineBP(DartPt2, AA)
					Call AddLineBP(AA, EE)

					Call FilledRectangleMarking(DartPt2)

				Else
					AA.Y = DartPt2.Y

					LegLength = modCalc.LINELENGTH(AA, EE)
					Call modCalc.LinePt(AA, EE, LegLength, dAngle, EE)

					Call AddLineBP(LDart2, DartPt2)
					Call AddLineBP(AA, EE)

					Call FilledRectangleMarking(DartPt2)

				End If
				'FlareDepth>HipDepth
			ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

				dpP1.X = FSideHip.X
				dpP1.Y = FSideHip.Y + 0.25

				Call AddArcBP(FSideWaist, dpP1, FSideHip)

				' Below the hip, the seam runs straight for FlareDepth - HipDepth toward FSideHem.
				' For example, with FlareDepth 10 and HipDepth 8, BB sits 2 past the hip.
				Call Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BB)

				Call AddLineBP(FSideHip, BB)

				dpP1.X = BB.X
				dpP1.Y = EE.Y

				dAngle = modCalc.INCHtoRAD(BB, dpP1, (CDbl(udtSetting.HemFlare / 5)))

				LegLength = modCalc.LINELENGTH(BB, dpP1)
				Call modCalc.LinePt(BB, dpP1, LegLength, -dAngle, FSideHem)

				Call AddLineBP(BB, FSideHem)
				Call AddLineBP(LDart2, DartPt2)
				Call FilledRectangleMarking(DartPt2)

				AA.X = DartPt2.X
				AA.Y = BB.Y

				Call AddLineBP(DartPt2, AA)

				LegLength = modCalc.LINELENGTH(AA, EE)
				Call modCalc.LinePt(AA, EE, LegLength, dAngle, EE)
				Call AddLineBP(AA, EE)
			End If

			' DD keeps the first piece's flare point for the seam-allowance hemline, because AA is
			' reused by the next pieces.
			DD.X = AA.X
			DD.Y = AA.Y

			dpP1.X = LDart2.X - 0.25
			dpP1.Y = LDart2.Y - 0.05

			Call AddLineBP(LDart2, FSideWaist)

			' The waist length is FCwd plus the waist segment between LDart2 and the side waist,
			' measured through the nearby point dpP1.
			gdFWaistLength = FCwd + modCalc.LENGTHOFARC(LDart2, dpP1, FSideWaist)

			dpP0.X = LDart2.X - 2
			dpP0.Y = LDart2.Y - 2

			dpP1.X = LDart2.X - 2
			dpP1.Y = FSideHem.Y + 2
			Call DrawGrainline(dpP0, dpP1)

			dpP1.X = EE.X - 3
			dpP1.Y = EE.Y - 0.25
			Call DrawHemline(FSideHem, EE)
			' Stored so it can be added into gdFHemline after the last piece is drawn.
			dSideHemLength = modCalc.LENGTHOFARC(FSideHem, dpP1, EE)

			dpP0.X = FSideHip.X + 1
			dpP0.Y = CfWaistPt.Y - 4

			gsPieceName = "Skirt Side Front"
			Call DrawText(dpP0, LeftSide.FPieceName)

			'SET LAYER NUMBER AND COLOR
			Call GetLayer(iLayerNum, colLayerColor, Marking.LeftFrontLayer)
			SideFrontHem.X = DartPt1.X
			SideFrontHem.Y = 0

			FPanelHem.X = DartPt2.X
			FPanelHem.Y = 0

			' Only the zero-depth case recomputes dAngle, from DartPt2. The other branches reuse
			' the angle left by the side-front block.
			If udtSetting.FlareDepth = 0 Then
				AA.X = DartPt1.X
				AA.Y = DartPt1.Y
				BB.X = DartPt2.X
				BB.Y = DartPt2.Y
				dpP1.X = DartPt2.X
				dpP1.Y = FPanelHem.Y

				dAngle = modCalc.INCHtoRAD(DartPt2, dpP1, (CDbl(udtSetting.HemFlare / 5)))

				Call AddLineBP(LDart1, DartPt1)

				Call FilledRectangleMarking(DartPt1)
				Call AddLineBP(RDart2, DartPt2)
				Call FilledRectangleMarking(DartPt2)

				LegLength = modCalc.LINELENGTH(FPanelHem, DartPt2)
				Call modCalc.LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)

				Call AddLineBP(DartPt2, FPanelHem)

				LegLength = modCalc.LINELENGTH(AA, SideFrontHem)
				Call modCalc.LinePt(AA, SideFrontHem, LegLength, dAngle, SideFrontHem)

				Call AddLineBP(AA, SideFrontHem)

			ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
				Call AddLineBP(LDart1, DartPt1)
				Call FilledRectangleMarking(DartPt1)
				Call AddLineBP(RDart2, DartPt2)
				Call FilledRectangleMarking(DartPt2)

				LegLength = modCalc.LINELENGTH(DartPt1, SideFrontHem)
				Call modCalc.LinePt(DartPt1, SideFrontHem, LegLength, dAngle, SideFrontHem)

				LegLength = modCalc.LINELENGTH(DartPt2, FPanelHem)
				Call modCalc.LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)
				Call AddLineBP(DartPt1, SideFrontHem)
				Call AddLineBP(DartPt2, FPanelHem)

			Else
				' AA.Y and BB.Y still hold the flare level from the side-front branch. Only X is
				' moved to the dart points, so both seams drop straight to that level and then
				' flare.
				AA.X = DartPt1.X
				BB.X = DartPt2.X
				BB.Y = BB.Y
				FPanelHem.Y = FPanelHem.Y

				Call AddLineBP(LDart1, DartPt1)
				Call FilledRectangleMarking(DartPt1)
				Call AddLineBP(RDart2, DartPt2)
				Call FilledRectangleMarking(DartPt2)
				Call AddLineBP(DartPt1, AA)

				SideFrontHem.X = AA.X
				SideFrontHem.Y = SideFrontHem.Y

				LegLength = modCalc.LINELENGTH(AA, SideFrontHem)
				Call modCalc.LinePt(AA, SideFrontHem, LegLength, dAngle, SideFrontHem)

				Call AddLineBP(AA, SideFrontHem)

				Call AddLineBP(DartPt2, BB)

				FPanelHem.X = BB.X

				LegLength = modCalc.LINELENGTH(BB, FPanelHem)
				Call modCalc.LinePt(BB, FPanelHem, LegLength, -dAngle, FPanelHem)
				Call AddLineBP(BB, FPanelHem)

			End If

			dpP1.X = LDart1.X - 0.25
			dpP1.Y = LDart1.Y - 0.05

			Call AddLineBP(LDart1, RDart2)
			' Adds this piece's waist segment, LDart1 to RDart2, to the total started at 228.
			gdFWaistLength = gdFWaistLength + modCalc.LENGTHOFARC(LDart1, dpP1, RDart2)

			dpP0.X = LDart1.X - 1
			dpP0.Y = LDart1.Y - 2

			dpP1.X = LDart1.X - 1
			dpP1.Y = FSideHem.Y + 2

			Call DrawGrainline(dpP0, dpP1)

			dpP1.X = FPanelHem.X + 1
			dpP1.Y = FPanelHem.Y - 0.125

			Call DrawHemline(FPanelHem, SideFrontHem)

			' The middle point sits 1 to the right of FPanelHem and 0.125 below it, and bends the
			' measured arc.
			dCenterHemLength = modCalc.LENGTHOFARC(FPanelHem, dpP1, SideFrontHem)

			dpP0.X = RDart2.X + 0.5
			dpP0.Y = CfWaistPt.Y - 4

			gsPieceName = "Skirt Center Front"
			Call DrawText(dpP0, LeftSide.MPieceName)

			'SET LAYER NUMBER AND COLOR
			Call GetLayer(iLayerNum, colLayerColor, Marking.MarkingLayer)

			Call AddLineBP(CfWaistPt, RDart1)

			' Only the dart-side seam of this piece is drafted here. The hem runs from CC, set by
			' CalcFrontSkirtHemline, to FCenterHem, whose Y is still the 0 set earlier.
			If udtSetting.FlareDepth = 0 Then
				Call AddLineBP(RDart1, DartPt1)
				Call FilledRectangleMarking(DartPt1)

				FCenterHem.X = DartPt1.X
				FCenterHem.Y = FCenterHem.Y

				LegLength = modCalc.LINELENGTH(DartPt1, FCenterHem)
				Call modCalc.LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)

				Call AddLineBP(DartPt1, FCenterHem)

			ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
				Call AddLineBP(RDart1, DartPt1)
				Call FilledRectangleMarking(DartPt1)

				FCenterHem.X = DartPt1.X
				FCenterHem.Y = FCenterHem.Y

				LegLength = modCalc.LINELENGTH(DartPt1, FCenterHem)
				Call modCalc.LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)

				Call AddLineBP(DartPt1, FCenterHem)
			Else
				Call AddLineBP(RDart1, DartPt1)
				Call FilledRectangleMarking(DartPt1)
				' AA here comes from the center-front block: X at DartPt1 and Y at the flare
				' level.
				Call AddLineBP(DartPt1, AA)

				FCenterHem.X = AA.X
				FCenterHem.Y = FCenterHem.Y

				LegLength = modCalc.LINELENGTH(AA, FCenterHem)
				Call modCalc.LinePt(AA, FCenterHem, LegLength, -dAngle, FCenterHem)
				Call AddLineBP(AA, FCenterHem)
			End If


			dpP1.X = CC.X - 3
			dpP1.Y = CC.Y - 0.1

			Call DrawHemline(CC, FCenterHem)

			' The front hemline total is the three hem arcs plus gdFHemlineExt.
			gdFHemline = modCalc.LENGTHOFARC(CC, dpP1, FCenterHem) + _
					dSideHemLength + dCenterHemLength + gdFHemlineExt

			dpP0.X = -3
			dpP0.Y = CfWaistPt.Y - 4

			gsPieceName = "Skirt Front"
			Call DrawStyleText(dpP0, Skirt.FlaredTenGoredSkirtFrontPiece)

			' Seam allowances and the allowance hemline are added only when SeamAll is positive.
			' Each piece gets its own layer color.
			If udtSetting.SeamAll > 0 Then
				'CONSTRUCT HEMLINE WITH ALLOWANCE
				Call DrawFlaredPrincessPanelFrontHemline( _
					CC, DartPt1, DartPt1, BB, DD, FCenterHem, SideFrontHem, _
					FSideHem, FPanelHem, EE)

				Call AddSeams(Skirt.FlaredTenGoredSkirtFrontPiece, modLayerConstants.colLFront, True)
				Call AddSeams(Skirt.FlaredTenGoredSkirtSidePiece, modLayerConstants.colLSFront, True)
				Call AddSeams(Skirt.FlaredTenGoredSkirtPanelPiece, modLayerConstants.colLSSFront, True)
			End If

			'MOVE TO NEW POSITION FOR PIECE
			Call GetSeparatePiecesFrontOffset(dpP0)
			' The side piece is moved by the front offset. The panel piece is then shifted 5
			' further left, with the Y offset zeroed.
			Call SeparatePieces(Skirt.FlaredTenGoredSkirtSidePiece, dpP0)

			dpP0.X = dpP0.X - 5
			dpP0.Y = 0
			Call SeparatePieces(Skirt.FlaredTenGoredSkirtPanelPiece, dpP0)

		Catch ex As System.Exception

			' The failing method's name becomes the title of the error report, and the routine
			' returns without rethrowing.
			Dim sTitle As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sTitle, ex)

		End Try

	End Sub

#End Region

End Module
