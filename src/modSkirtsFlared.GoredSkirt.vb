' Builds the back of a flared yoke skirt and the front and back of a flared gored skirt as lines,
' arcs and markings on layers, grouped into numbered pieces (108 and 109 for the front, 112 and
' 113 for the back). Each routine picks a layer and fills the shared waist, hip and dart points
' through GetSkirtDimensions and the dart and hemline helpers. It then turns seam lines about
' pivot points by a flare angle held in the shared dAngle. In the gored routines the dart-side
' panel is drawn first, and the centre panel reuses its dAngle and pivot point, so that order must
' be kept. Hem and waist lengths build up in shared totals, and the gored back adds the front hem
' total into gdHemLength, so FlaredGoredSkirtFront must run first for that sum to include the
' front.
Option Strict Off
Option Explicit On

Imports DevExpress.Utils.CommonDialogs.Internal
Imports DrabevanControls

Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.Skins
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraRichEdit.Utils

Partial Module modSkirtsFlared
	
	''' <summary>
	''' Draws one back piece for the yoke skirt. Both waist ends are moved by dShift, the side
	''' points are swung about the moved side waist using whatever dAngle the shared variable
	''' already holds, and the hem is a three-point curve whose length feeds gdBHemline.
	''' </summary>
	Friend Sub FlaredYokeSkirtBack()
		Dim dShift As Double
		
		GetLayer(iLayerNum, colLayerColor, 2)
		
		GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		
		' Half the gap between hip depth and centre-back drop; for HipDepth 8 and CbDrop 0.5 the
		' waist moves by 3.75.
		dShift = (udtSetting.HipDepth - udtSetting.CbDrop) / 2
		'waist height
		dpP0.x = CbWaistPt.x
		dpP0.y = CbWaistPt.y - dShift
		
		CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		'PLACE LINES
		SkirtBackSeams(dpP0, CbHem)
		
		'side waist
		dpP1.x = BSideHip.x
		dpP1.y = BSideHip.y + 0.25
		' dpP1, 0.25 past BSideHip in y, gives LocatePtArc a third point on the waist-to-hip side
		' curve so it can walk dShift along it. The result overwrites BSideWaist, which every
		' later pivot in this routine uses.
		modFunctionCalls.LocatePtArc(BSideWaist, dpP1, BSideHip, dShift, BSideWaist)
		' dpP0 is rebuilt from CbWaistPt with the same dShift so the waist line runs between the
		' two moved ends.
		dpP0.x = CbWaistPt.x
		dpP0.y = CbWaistPt.y - dShift
		AddLineBP(dpP0, BSideWaist)
		BMidHip.x = BSideHip.x
		BMidHip.y = BSideHip.y + 0.25
		' y = 0 is the hem level, also used for the starting hem points of the gored pieces.
		BSideHem.x = BSideHip.x
		BSideHem.y = 0
		'HEM LENGTH--------------------------------------------------------------------
		'Note: all calcs are based on circle radius from bside waist
		
		LegLength = LINELENGTH(BSideHip, BSideWaist)
		' Keeps BSideHip at its radius from BSideWaist while turning it by dAngle, as the note
		' above says. BMidHip is turned the same way so the side arc keeps its shape.
		LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHip)
		
		
		LegLength = LINELENGTH(BMidHip, BSideWaist)
		LinePt(BSideWaist, BMidHip, LegLength, dAngle, BMidHip)
		
		'Place Lines
		AddArcBP(BSideWaist, BMidHip, BSideHip)
		LegLength = LINELENGTH(DartPt1, BSideHem)
		LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
		AddLineBP(BSideHip, BSideHem)
		
		'place markings
		FilledRectangleMarking(BSideHip)
		
		' Third point for DrawHemlineCurve: 0.25 beyond centre-back x, at the centre-back hem
		' level.
		dpP1.x = CbWaistPt.x + 0.25
		dpP1.y = CbHem.y
		DrawHemlineCurve(CbHem, dpP1, BSideHem)
		' The back hem total is the curve's arc length plus the shared extension gdBHemlineExt.
		gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
		
		If udtSetting.SeamAll > 0 Then
			DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
			AddSeams(112, colLBack, True)
		End If
		
		' The label goes at x = -(gdBodyWidth - 2) and 4 below the waist in y; for gdBodyWidth 10,
		' x is -8.
		dpP0.x = -(gdBodyWidth - 2)
		dpP0.y = CbWaistPt.y - 4
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(112, dpP0)
		
	End Sub
	
	''' <summary>
	''' Draws the front as two gores: the side front on layer 7 as piece 109, between dart and side
	''' seam, and the centre front on layer 1 as piece 108. FlareDepth decides where each seam stops
	''' following the body and starts to flare. The side-front branches set dAngle and
	''' p2RightDartPoint, which the centre-front branches then reuse. Any exception goes to
	''' GeneralError with this method's name.
	''' </summary>
	Friend Sub FlaredGoredSkirtFront()
		Dim p2LeftDartPoint As Point2d
		Dim p2RightDartPoint As Point2d
		Dim p2HemPoint As Point2d
		
		Try
			GetLayer(iLayerNum, colLayerColor, 1)
			GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			
			' RDart1, LDart1 and the tip DartPt1 come from here; the tip is the pivot for both
			' dart-side gore edges when flaring starts above it.
			CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
			CalcFrontSkirtHemline(p2HemPoint, FSideHip, FSideHem)
			SkirtFrontSeams(CfWaistPt, p2HemPoint)
			
			'WAIST
			GetLayer(iLayerNum, colLayerColor, 7)
			' Both dart-side hem points start straight below the dart tip at y = 0; LinePt later
			' swings each one about its pivot.
			FCenterHem.x = DartPt1.x
			FCenterHem.y = 0
			SideFrontHem.x = DartPt1.x
			SideFrontHem.y = 0
			
			' FlareDepth = 0 is tested first, so the next branch takes every other value below
			' HipDepth. Together the four branches cover every number, so dAngle is set before the
			' centre-front code uses it.
			If udtSetting.FlareDepth = 0 Then
				p2RightDartPoint.x = DartPt1.x
				p2RightDartPoint.y = DartPt1.y
				p2LeftDartPoint.x = FSideWaist.x
				p2LeftDartPoint.y = FSideWaist.y
				
				dpP1.x = FSideWaist.x
				dpP1.y = SideFrontHem.y
				' HemFlare / 3 is the flare each gore edge gains at the hem, e.g. 2 for HemFlare
				' 6. INCHtoRAD gives the angle about the pivot, using a point straight below at
				' hem level.
				dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)
				
				AddLineBP(LDart1, DartPt1)
				FilledRectangleMarking(DartPt1)
				LegLength = LINELENGTH(FSideHip, FSideWaist)
				' The side seam is the waist-to-hip line turned by -dAngle about the side waist.
				' Locate then cuts it to FinLength - SsDrop from the waist, e.g. 24 - 0.5 = 23.5.
				LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
				Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
				AddLineBP(FSideWaist, FSideHem)
				
				LegLength = LINELENGTH(p2RightDartPoint, SideFrontHem)
				' The dart-side edge turns by +dAngle about the dart tip, the opposite sign from
				' the side seam, so the gore gains flare on both edges.
				LinePt(p2RightDartPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
				AddLineBP(p2RightDartPoint, SideFrontHem)
			ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 
				p2RightDartPoint.x = DartPt1.x
				p2RightDartPoint.y = DartPt1.y
				dpP1.x = FSideHip.x
				dpP1.y = FSideHip.y + 0.25
				' Walks FlareDepth along the side curve to find where flaring starts; the curve is
				' drawn only down to that point.
				LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, p2LeftDartPoint)
				dpP1.x = p2LeftDartPoint.x
				dpP1.y = p2LeftDartPoint.y + 0.25
				AddArcBP(FSideWaist, dpP1, p2LeftDartPoint)
				
				dpP1.x = p2LeftDartPoint.x
				dpP1.y = SideFrontHem.y
				dAngle = INCHtoRAD(p2LeftDartPoint, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(p2LeftDartPoint, dpP1)
				LinePt(p2LeftDartPoint, dpP1, LegLength, -dAngle, FSideHem)
				AddLineBP(p2LeftDartPoint, FSideHem)
				
				' If flaring starts at or below the dart length, the dart line is extended
				' straight down to the flare-start level and the edge pivots there. Otherwise the
				' edge pivots at the dart tip.
				If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
					p2RightDartPoint.x = DartPt1.x
					p2RightDartPoint.y = p2LeftDartPoint.y
					LegLength = LINELENGTH(p2RightDartPoint, SideFrontHem)
					LinePt(p2RightDartPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
					AddLineBP(LDart1, DartPt1)
					AddLineBP(DartPt1, p2RightDartPoint)
					AddLineBP(p2RightDartPoint, SideFrontHem)
					FilledRectangleMarking(DartPt1)
				Else
					p2RightDartPoint.x = DartPt1.x
					p2RightDartPoint.y = DartPt1.y
					LegLength = LINELENGTH(p2RightDartPoint, SideFrontHem)
					LinePt(p2RightDartPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
					AddLineBP(LDart1, DartPt1)
					AddLineBP(p2RightDartPoint, SideFrontHem)
					FilledRectangleMarking(DartPt1)
				End If
			ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then 
				' Both branches below set p2RightDartPoint.y again, so only its x is kept from
				' here.
				p2RightDartPoint.x = DartPt1.x
				p2RightDartPoint.y = -udtSetting.LFDartLength
				p2LeftDartPoint.x = FSideHip.x
				p2LeftDartPoint.y = FSideHip.y
				
				dpP1.x = FSideHip.x
				dpP1.y = FSideHip.y + 0.25
				AddArcBP(FSideWaist, dpP1, FSideHip)
				dpP1.x = p2LeftDartPoint.x
				dpP1.y = SideFrontHem.y
				dAngle = INCHtoRAD(p2LeftDartPoint, dpP1, udtSetting.HemFlare / 3)
				LegLength = LINELENGTH(p2LeftDartPoint, dpP1)
				LinePt(p2LeftDartPoint, dpP1, LegLength, -dAngle, FSideHem)
				AddLineBP(p2LeftDartPoint, FSideHem)
				
				If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
					p2RightDartPoint.y = FSideHip.y
					LegLength = LINELENGTH(p2RightDartPoint, SideFrontHem)
					LinePt(p2RightDartPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
					AddLineBP(LDart1, DartPt1)
					AddLineBP(DartPt1, p2RightDartPoint)
					AddLineBP(p2RightDartPoint, SideFrontHem)
					FilledRectangleMarking(DartPt1)
				Else
					p2RightDartPoint.y = DartPt1.y
					LegLength = LINELENGTH(p2RightDartPoint, SideFrontHem)
					LinePt(p2RightDartPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
					AddLineBP(LDart1, DartPt1)
					AddLineBP(p2RightDartPoint, SideFrontHem)
					FilledRectangleMarking(DartPt1)
				End If
			ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then 
				dpP1.x = FSideHip.x
				dpP1.y = FSideHip.y + 0.25
				AddArcBP(FSideWaist, dpP1, FSideHip)
				' Past the hip, the side seam runs straight toward the computed hem for FlareDepth
				' - HipDepth before flaring; for FlareDepth 10 and HipDepth 8 that is 2.
				Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, p2LeftDartPoint)
				AddLineBP(FSideHip, p2LeftDartPoint)
				dpP1.x = p2LeftDartPoint.x
				dpP1.y = SideFrontHem.y
				dAngle = INCHtoRAD(p2LeftDartPoint, dpP1, udtSetting.HemFlare / 3)
				
				LegLength = LINELENGTH(p2LeftDartPoint, dpP1)
				LinePt(p2LeftDartPoint, dpP1, LegLength, -dAngle, FSideHem)
				AddLineBP(p2LeftDartPoint, FSideHem)
				
				' In this branch the dart is always extended to the flare-start level, with no
				' dart-length test.
				AddLineBP(LDart1, DartPt1)
				FilledRectangleMarking(DartPt1)
				
				p2RightDartPoint.x = DartPt1.x
				p2RightDartPoint.y = p2LeftDartPoint.y
				
				AddLineBP(DartPt1, p2RightDartPoint)
				LegLength = LINELENGTH(p2RightDartPoint, SideFrontHem)
				LinePt(p2RightDartPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
				AddLineBP(p2RightDartPoint, SideFrontHem)
			End If
			
			AddLineBP(LDart1, FSideWaist)
			' Front waist length is FCwd plus the side-front waist segment.
			gdFWaistLength = FCwd + LINELENGTH(LDart1, FSideWaist)
			dpP0.x = LDart1.x - 2
			dpP0.y = LDart1.y - 2
			dpP1.x = LDart1.x - 2
			dpP1.y = FSideHem.y + 2
			DrawGrainline(dpP0, dpP1)
			
			dpP1.x = SideFrontHem.x - 3
			dpP1.y = SideFrontHem.y - 0.25
			DrawHemline(FSideHem, SideFrontHem)
			' gdFHemline restarts with the side-front hem width; the centre-front hem is added
			' once that piece is drawn.
			gdFHemline = LINELENGTH(SideFrontHem, FSideHem)
			
			GetLayer(iLayerNum, colLayerColor, 1)
			
			AddLineBP(CfWaistPt, RDart1)
			' Each centre-front rotation has the opposite sign from its side-front partner, so the
			' dart edge turns by -dAngle. dAngle still holds the angle from the branch above.
			If udtSetting.FlareDepth = 0 Then
				AddLineBP(RDart1, DartPt1)
				FilledRectangleMarking(DartPt1)
				FCenterHem.x = DartPt1.x
				FCenterHem.y = FCenterHem.y
				LegLength = LINELENGTH(DartPt1, FCenterHem)
				LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(DartPt1, FCenterHem)
				' With two gores the centre-front edge also flares, turned by +dAngle about
				' CfWaistPt; otherwise p2HemPoint is used as it is.
				If udtStyle.NumGores = 2 Then
					LegLength = LINELENGTH(CfWaistPt, p2HemPoint)
					LinePt(CfWaistPt, p2HemPoint, LegLength, dAngle, p2HemPoint)
					AddLineBP(CfWaistPt, p2HemPoint)
				Else
				End If
			ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
				AddLineBP(RDart1, DartPt1)
				FilledRectangleMarking(DartPt1)
				FCenterHem.x = DartPt1.x
				FCenterHem.y = FCenterHem.y
				LegLength = LINELENGTH(DartPt1, FCenterHem)
				LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(DartPt1, FCenterHem)
				If udtStyle.NumGores = 2 Then
					LegLength = LINELENGTH(CfWaistPt, p2HemPoint)
					LinePt(CfWaistPt, p2HemPoint, LegLength, dAngle, p2HemPoint)
					AddLineBP(CfWaistPt, p2HemPoint)
				Else
				End If
				
			Else
				' Flaring starts below the dart here, so the dart is extended to p2RightDartPoint,
				' the level chosen above, and the edge flares from there.
				AddLineBP(RDart1, DartPt1)
				FilledRectangleMarking(DartPt1)
				AddLineBP(DartPt1, p2RightDartPoint)
				FCenterHem.x = p2RightDartPoint.x
				FCenterHem.y = FCenterHem.y
				LegLength = LINELENGTH(p2RightDartPoint, FCenterHem)
				LinePt(p2RightDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
				AddLineBP(p2RightDartPoint, FCenterHem)
				If udtStyle.NumGores = 2 Then
					' For two gores the centre front first runs straight down at x = 0 to that
					' same level.
					dpP1.x = 0
					dpP1.y = p2RightDartPoint.y
					AddLineBP(CfWaistPt, dpP1)
					LegLength = LINELENGTH(dpP1, p2HemPoint)
					LinePt(dpP1, p2HemPoint, LegLength, dAngle, p2HemPoint)
					AddLineBP(dpP1, p2HemPoint)
				Else
				End If
			End If
			
			
			' Straight wrap shapes get markings between the hem points instead of a line. Either
			' way, the centre hem width and gdFHemlineExt are added to gdFHemline.
			Select Case udtStyleText.SkirtWrapShape
				Case "Straight"
					DrawMarkings(p2HemPoint, FCenterHem)
					gdFHemline = gdFHemline + LINELENGTH(p2HemPoint, FCenterHem) + gdFHemlineExt
				Case Else
					
					AddLineBP(p2HemPoint, FCenterHem)
					gdFHemline = gdFHemline + LINELENGTH(p2HemPoint, FCenterHem) + gdFHemlineExt
			End Select
			
			If udtSetting.SeamAll > 0 Then
				DrawFlaredGoredFrontHemline(p2HemPoint, DartPt1, DartPt1, FSideHip, FCenterHem, SideFrontHem, FSideHem)
				AddSeams(108, colLFront, True)
				AddSeams(109, colLSFront, True)
			End If
			
			' Piece 108 is labelled through DrawStyleText and piece 109 through DrawText. Only 109
			' is separated here, at the front offset.
			dpP0.x = -3
			dpP0.y = CfWaistPt.y - 4
			gsPieceName = "Skirt Front"
			DrawStyleText(dpP0, 108)
			
			dpP0.x = FSideHip.x + 1
			dpP0.y = CfWaistPt.y - 4
			gsPieceName = "Skirt Side Front"
			DrawText(dpP0, 109)
			
			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(109, dpP0)
			
		Catch ex As Exception
			Dim sProcName As String
			sProcName = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
		
	End Sub
	
	
	''' <summary>
	''' Back version of the gored front, with the side back on layer 8 as piece 113 and the centre
	''' back on layer 2 as piece 112. It uses LBDartLength and circle markings. Every rotation has
	''' the reverse sign of the matching front rotation.
	''' </summary>
	Friend Sub FlaredGoredSkirtBack()
		Dim p2LeftDartPoint As Point2d
		Dim p2RightDartPoint As Point2d
		Dim p2HemPoint As Point2d
		
		GetLayer(iLayerNum, colLayerColor, 2)
		
		GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		
		CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
		CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		SkirtBackSeams(CbWaistPt, CbHem)
		
		'side hem point as center
		GetLayer(iLayerNum, colLayerColor, 8)
		BCenterHem.x = DartPt1.x
		BCenterHem.y = 0
		SideBackHem.x = DartPt1.x
		SideBackHem.y = 0
		
		If udtSetting.FlareDepth = 0 Then
			p2LeftDartPoint.x = DartPt1.x
			p2LeftDartPoint.y = DartPt1.y
			p2RightDartPoint.x = BSideWaist.x
			p2RightDartPoint.y = BSideWaist.y
			
			dpP1.x = BSideWaist.x
			dpP1.y = SideBackHem.y
			dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
			AddLineBP(RDart1, DartPt1)
			FilledCircleMarking(DartPt1)
			LegLength = LINELENGTH(BSideHip, BSideWaist)
			LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)
			Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)
			AddLineBP(BSideWaist, BSideHem)
			
			LegLength = LINELENGTH(p2LeftDartPoint, SideBackHem)
			LinePt(p2LeftDartPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(p2LeftDartPoint, SideBackHem)
			
		ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 
			
			p2LeftDartPoint.x = DartPt1.x
			p2LeftDartPoint.y = DartPt1.y
			dpP1.x = BSideHip.x
			dpP1.y = BSideHip.y + 0.25
			LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, p2RightDartPoint)
			
			dpP1.x = p2RightDartPoint.x
			dpP1.y = p2RightDartPoint.y + 0.25
			AddArcBP(BSideWaist, dpP1, p2RightDartPoint)
			
			dpP1.x = p2RightDartPoint.x
			dpP1.y = SideBackHem.y
			dAngle = INCHtoRAD(p2RightDartPoint, dpP1, udtSetting.HemFlare / 3)
			
			LegLength = LINELENGTH(p2RightDartPoint, dpP1)
			LinePt(p2RightDartPoint, dpP1, LegLength, dAngle, BSideHem)
			AddLineBP(p2RightDartPoint, BSideHem)
			
			AddLineBP(RDart1, DartPt1)
			
			If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
				p2LeftDartPoint.x = DartPt1.x
				p2LeftDartPoint.y = p2RightDartPoint.y
				LegLength = LINELENGTH(p2LeftDartPoint, SideBackHem)
				LinePt(p2LeftDartPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
				AddLineBP(DartPt1, p2LeftDartPoint)
				AddLineBP(p2LeftDartPoint, SideBackHem)
				FilledCircleMarking(DartPt1)
			Else
				p2LeftDartPoint.x = DartPt1.x
				p2LeftDartPoint.y = DartPt1.y
				LegLength = LINELENGTH(p2LeftDartPoint, SideBackHem)
				LinePt(p2LeftDartPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
				AddLineBP(p2LeftDartPoint, SideBackHem)
			End If
		ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then 
			dpP1.x = BSideHip.x
			dpP1.y = BSideHip.y + 0.25
			' p2RightDartPoint is found at FlareDepth along the side curve, though the arc and
			' flare here use BSideHip. It is passed on to DrawFlaredGoredBackHemline.
			LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, p2RightDartPoint)
			dpP1.x = BSideHip.x
			dpP1.y = BSideHip.y + 0.25
			AddArcBP(BSideWaist, dpP1, BSideHip)
			
			dpP1.x = BSideHip.x
			dpP1.y = SideBackHem.y
			dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
			
			LegLength = LINELENGTH(BSideHip, dpP1)
			LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
			AddLineBP(BSideHip, BSideHem)
			
			If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
				'especially for 5" flair and higher, dart on side
				p2LeftDartPoint.x = DartPt1.x
				p2LeftDartPoint.y = BSideHip.y
				LegLength = LINELENGTH(p2LeftDartPoint, SideBackHem)
				LinePt(p2LeftDartPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
				AddLineBP(RDart1, DartPt1)
				AddLineBP(DartPt1, p2LeftDartPoint)
				AddLineBP(p2LeftDartPoint, SideBackHem)
				FilledCircleMarking(DartPt1)
			Else
				p2LeftDartPoint.x = DartPt1.x
				p2LeftDartPoint.y = DartPt1.y
				LegLength = LINELENGTH(p2LeftDartPoint, SideBackHem)
				LinePt(p2LeftDartPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
				AddLineBP(RDart1, DartPt1)
				AddLineBP(p2LeftDartPoint, SideBackHem)
				FilledCircleMarking(DartPt1)
			End If
		ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then 
			dpP1.x = BSideHip.x
			dpP1.y = BSideHip.y + 0.25
			AddArcBP(BSideWaist, dpP1, BSideHip)
			
			' The straight side seam continues FlareDepth - HipDepth below the hip before flaring.
			Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, p2RightDartPoint)
			AddLineBP(BSideHip, p2RightDartPoint)
			
			dpP1.x = p2RightDartPoint.x
			dpP1.y = SideBackHem.y
			dAngle = INCHtoRAD(p2RightDartPoint, dpP1, udtSetting.HemFlare / 3)
			
			LegLength = LINELENGTH(p2RightDartPoint, dpP1)
			LinePt(p2RightDartPoint, dpP1, LegLength, dAngle, BSideHem)
			AddLineBP(p2RightDartPoint, BSideHem)
			
			AddLineBP(RDart1, DartPt1)
			FilledCircleMarking(DartPt1)
			p2LeftDartPoint.x = DartPt1.x
			p2LeftDartPoint.y = p2RightDartPoint.y
			AddLineBP(DartPt1, p2LeftDartPoint)
			
			LegLength = LINELENGTH(p2LeftDartPoint, SideBackHem)
			LinePt(p2LeftDartPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
			AddLineBP(p2LeftDartPoint, SideBackHem)
		End If
		
		dpP1.x = SideBackHem.x + 3
		dpP1.y = SideBackHem.y - 0.25
		DrawHemline(BSideHem, SideBackHem)
		' Reset to the side-back hem width, so a value left by FlaredYokeSkirtBack does not carry
		' over.
		gdBHemline = LINELENGTH(SideBackHem, BSideHem)
		
		AddLineBP(RDart1, BSideWaist)
		' Back waist length is BCwd plus the side-back waist segment.
		gdBWaistLength = BCwd + LINELENGTH(RDart1, BSideWaist)
		
		dpP0.x = LDart1.x + 2
		dpP0.y = LDart1.y - 2
		dpP1.x = LDart1.x + 2
		dpP1.y = BSideHem.y + 2
		DrawGrainline(dpP0, dpP1)
		
		'BCENTER
		GetLayer(iLayerNum, colLayerColor, 2)
		
		AddLineBP(CbWaistPt, LDart1)
		If udtSetting.FlareDepth = 0 Then
			AddLineBP(LDart1, DartPt1)
			FilledCircleMarking(DartPt1)
			BCenterHem.x = DartPt1.x
			BCenterHem.y = BCenterHem.y
			LegLength = LINELENGTH(DartPt1, BCenterHem)
			LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(DartPt1, BCenterHem)
			If udtStyle.NumGores = 2 Then
				LegLength = LINELENGTH(CbWaistPt, CbHem)
				LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
				AddLineBP(CbWaistPt, CbHem)
			Else
			End If
		ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
			AddLineBP(LDart1, DartPt1)
			FilledCircleMarking(DartPt1)
			BCenterHem.x = DartPt1.x
			BCenterHem.y = BCenterHem.y
			LegLength = LINELENGTH(DartPt1, BCenterHem)
			LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(DartPt1, BCenterHem)

			If udtStyle.NumGores = 2 Then
				LegLength = LINELENGTH(CbWaistPt, CbHem)
				LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
				AddLineBP(CbWaistPt, CbHem)
			Else
			End If
		Else
			AddLineBP(LDart1, DartPt1)
			FilledCircleMarking(DartPt1)
			' Only x is assigned. p2LeftDartPoint keeps the flare-start y set above, which is
			' where the extended dart ends.
			p2LeftDartPoint.x = DartPt1.x
			AddLineBP(DartPt1, p2LeftDartPoint)
			BCenterHem.x = p2LeftDartPoint.x
			BCenterHem.y = BCenterHem.y
			LegLength = LINELENGTH(p2LeftDartPoint, BCenterHem)
			LinePt(p2LeftDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
			AddLineBP(p2LeftDartPoint, BCenterHem)
			If udtStyle.NumGores = 2 Then
				dpP1.x = CbWaistPt.x
				dpP1.y = p2LeftDartPoint.y
				AddLineBP(CbWaistPt, dpP1)
				LegLength = LINELENGTH(dpP1, CbHem)
				LinePt(dpP1, CbHem, LegLength, -dAngle, CbHem)
				AddLineBP(dpP1, CbHem)
			Else
			End If
		End If
		DrawHemline(CbHem, BCenterHem)
		gdBHemline = gdBHemline + LINELENGTH(CbHem, BCenterHem) + gdBHemlineExt
		
		' Adds the front total that FlaredGoredSkirtFront left in gdFHemline.
		gdHemLength = gdFHemline + gdBHemline
		
		If udtSetting.SeamAll > 0 Then
			DrawFlaredGoredBackHemline(CbHem, DartPt1, DartPt1, p2RightDartPoint, BCenterHem, SideBackHem, BSideHem)
		End If
		
		If udtSetting.SeamAll > 0 Then
			AddSeams(112, colLBack, True)
			AddSeams(113, colLSBack, True)
		End If
		
		dpP0.x = -(gdBodyWidth - 1)
		dpP0.y = CbWaistPt.y - 4
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		
		' Side-back label x: for gdBodyWidth 10, BCwd 3 and BDart 1 it is -(10 - 4) + 0.5 = -5.5.
		dpP0.x = -(gdBodyWidth - (BCwd + BDart)) + 0.5
		dpP0.y = CbWaistPt.y - 4
		gsPieceName = "Skirt Side Back"
		DrawText(dpP0, 113)
		
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(113, dpP0)
		' Piece 112 is separated 5 further in negative x than piece 113, with y set to 0.
		dpP0.x = dpP0.x - 5
		dpP0.y = 0
		SeparatePieces(112, dpP0)
		
	End Sub

End Module
