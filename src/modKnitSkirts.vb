''' <summary>
''' Draws knit skirt pattern pieces as lines, arcs, markings and labels in the active CAD drawing,
''' with Friend routines per style, most of them in front and back pairs. Each routine reloads the
''' module-level points from GetKnitSkirtDimensions and the front or back hemline routine, reshapes
''' them for the style, and draws onto numbered layers 108 to 113 with matching colours. Style and
''' setting values choose the waist treatment, a straight or arced hip line, box and kick pleats and
''' seam allowances, and waist lengths measured on the way are left in gdFWaistLength and
''' gdBWaistLength. The module fields are shared scratch state, so KnitSidePanelSkirtBack relies on
''' KnitSidePanelSkirtFront having run first.
''' </summary>
Module modKnitSkirts
	''' <summary>
	''' Front side-seam length, built up by KnitSidePanelSkirtFront from the waist-to-hip line or
	''' arc plus the hip-to-hem line, which is added only when there is no side box pleat.
	''' KnitSkirtSidePanel then uses it as the Y of the panel's top edge, so it only holds a
	''' meaningful value after the front side-panel routine has run.
	''' </summary>
	Dim dFSideseamLength As Double
	''' <summary>
	''' Back counterpart, built up the same way by KnitSidePanelSkirtBack.
	''' </summary>
	Dim dBSideseamLength As Double
	''' <summary>
	''' Hem ends at centre front and centre back, filled by CalcFrontSkirtHemline and
	''' CalcBackSkirtHemline and then passed to the seam and hem-shape routines.
	''' </summary>
	Dim CfHem As Point2d, CbHem As Point2d
	''' <summary>
	''' Scratch points reused across routines for markings, arc middle points and label positions; a
	''' value set in one block means nothing once the next block reassigns it.
	''' </summary>
	Dim dpP0 As Point2d, dpP1 As Point2d
	Dim BSideWaist As Point2d, FSideHip As Point2d, BSideHip As Point2d
	''' <summary>
	''' Hip widths used only by the slash-waist piece: FHip is the absolute front side hip X, and
	''' BHip is gdBodyWidth less the absolute back side hip X.
	''' </summary>
	Dim FHip As Double, BHip As Double
    ''' <summary>
    ''' Waist widths returned by GetKnitSkirtDimensions; the puzzle, full-back and scarf-hem
    ''' routines place points from them (FWaist / 2, gdBodyWidth + BWaist, FWaist * 2).
    ''' </summary>
    Dim FWaist As Double, BWaist As Double

	''' <summary>
	''' Centre waist points, whose Y several routines move to match a raised or lowered side waist
	''' so that the waistline stays level. dAngle holds the rotation that INCHtoRAD returns in the
	''' shirred and crossover routines.
	''' </summary>
	Dim CfWaistPt As Point2d, CbWaistPt As Point2d, dAngle As Double
	''' <summary>
	''' Points 0.25 above the side hip, used as the middle point when the waist-to-hip side is drawn
	''' as an arc instead of a line.
	''' </summary>
	Dim FMidHip As Point2d, BMidHip As Point2d
	''' <summary>
	''' R-prefixed points are the mirrored right half. Front ones negate the X of the matching left
	''' point, so the two halves sit either side of X = 0, while the full back mirrors about X =
	''' -gdBodyWidth.
	''' </summary>
	Dim FSideHem As Point2d, BSideHem As Point2d, RFSideWaist As Point2d, RBSideWaist As Point2d, RFSideHip As Point2d, RBSideHip As Point2d
	Dim RFSideHem As Point2d, RBSideHem As Point2d, RFMidHip As Point2d, RBMidHip As Point2d, FSideWaist As Point2d
	''' <summary>
	''' Scratch distance fed to Locate, LinePt and LocatePtArc, overwritten before each use.
	''' </summary>
	Dim LegLength As Double
	Dim P0 As Point2d, P1 As Point2d, P2 As Point2d
	
	''' <summary>
	''' Draws a one-piece front on layer 108. It gets the dimensions and hemline, picks the waist by
	''' LWaist, draws the CF seam and the side from waist to hip, then either a plain side seam or a
	''' box-pleat extension, then the hem, seam allowances, label and optional kick pleat. An
	''' exception goes to GeneralError with this routine's name.
	''' </summary>
	Friend Sub KnitStraightSkirtFront()
		Try
			
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			
			' Reloads the waist and hip points and widths before any style change is applied, so
			' shifts made by an earlier routine to these fields do not carry over.
			Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
			Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			
			' Style T1110-W raises the CF waist by RaiseWaist and gives the side waist the same Y,
			' so the waistline is drawn level at the new height. For example, a CF Y of 30 with
			' RaiseWaist 1.5 puts both ends at 31.5.
			Select Case udtStyle.StyleName
				Case "T1110-W"
					CfWaistPt.Y = CfWaistPt.Y + udtSetting.RaiseWaist
					FSideWaist.Y = CfWaistPt.Y
			End Select
			
			
			' FMidHip sits 0.25 above the side hip at the same X, giving the side arc its third
			' point.
			FMidHip.X = FSideHip.X
			FMidHip.Y = FSideHip.Y + 0.25
			'*** DRAW WAISTLINE
			Select Case udtStyle.LWaist
				' LWaist 2, 3, 5 and 10 get a casing; 1 and 13 a plain line whose length is kept
				' in gdFWaistLength; 9 a yoke; any other value a plain line with no recorded
				' length.
				Case 2, 3, 5, 10
					Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
				Case 1, 13
					Call AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
				Case 9
					' The length is taken before the waist is lowered, so gdFWaistLength keeps the
					' full waistline length rather than the yoke seam length.
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
					' With a straight side (WaistFit 3) the side waist drops straight down by
					' LYokeDepth. Otherwise LocatePtArc finds the point LYokeDepth along the
					' waist-to-hip arc and writes it back into FSideWaist itself, which is also
					' its first argument.
					Select Case udtStyle.WaistFit
						Case 3 ''*** YOKE THE WHOLE FRONT
							FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
						Case Else
							LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, FSideWaist)
					End Select
					' CF takes the new side waist Y so the yoke seam stays horizontal.
					CfWaistPt.Y = FSideWaist.Y
					Call AddLineBP(CfWaistPt, FSideWaist)
				Case Else
					Call AddLineBP(CfWaistPt, FSideWaist)
			End Select
			
			'*** DRAW CF AND CB SEAMS
			Call KnitSkirtFrontSeams(CfWaistPt, CfHem)
			
			'*** SIDE PIECE
			Select Case udtStyle.WaistFit
				' WaistFit 3 joins the side waist to the side hip with a straight line; any other
				' value uses the three-point arc through FMidHip.
				Case 3 'STRAIGHT
					Call AddLineBP(FSideWaist, FSideHip)
				Case Else
					Call AddArcBP(FSideWaist, FMidHip, FSideHip) 'WAISTLINE
			End Select
			
			' For pants, a marking line crosses the front at hip level from X = 0 to the side hip.
			If giGarmentType = GarmentType.Pant Then
				dpP0.X = 0
				dpP0.Y = FSideHip.Y
				Call DrawMarkings(dpP0, FSideHip)
			End If
			
			Call FilledRectangleMarking(FSideHip)
			' With a box pleat the side seam becomes markings instead of a cut line, and a
			' parallel cut line PleatWidth away is drawn and joined back to the hip. The front
			' subtracts PleatWidth where the back adds it, so the two extensions run in opposite
			' directions from the seam.
			If udtStyle.SideBoxPleat Then
				Call DrawMarkings(FSideHip, FSideHem)
				' Example: FSideHip.X = -9 and PleatWidth = 2 put this cut line at X = -11, from
				' hip level down to hem level.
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
				
				' With seam allowances on, the hem allowance at the pleat is marked by a vertical
				' line SeamAll beyond the pleat edge, dropping HemWidth below the hem, and a
				' horizontal line at that depth back to the side hem X.
				If udtSetting.SeamAll > 0 Then
					dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP0.Y = FSideHem.Y
					dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP1.Y = FSideHem.Y - udtSetting.HemWidth
					Call DrawMarkings(dpP0, dpP1)
					
					dpP0.X = FSideHem.X
					dpP0.Y = FSideHem.Y - udtSetting.HemWidth
					dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP1.Y = FSideHem.Y - udtSetting.HemWidth
					Call DrawMarkings(dpP0, dpP1)
				End If
			Else
				'''*** SIDE SEAM
				Call AddLineBP(FSideHip, FSideHem)
			End If
			
			' The hem runs from CF hem to the side hem point; with a box pleat this is still the
			' seam point, not the pleat edge.
			Call SkirtFrontHemShapes(CfHem, FSideHem)
			
			'*** ADD SEAMS
			If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
			
			' The label Y follows CfWaistPt, so it moves with any raise or yoke change made above.
			dpP0.X = -6
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 108)
			
			If udtStyle.FKickPleat Then Call DrawFrontKickPleat(0)
		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Back counterpart of the straight front, on layer 112 using the CB points, back casing and
	''' back hem shapes. The pant hip marking starts at X = -gdBodyWidth, the pleat offsets are
	''' added, and the piece ends with SeparatePieces. There is no Try block here, so an exception
	''' reaches the caller rather than GeneralError.
	''' </summary>
	Friend Sub KnitStraightSkirtBack()
		
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)
		
		'*** GET SKIRT DIMENSIONS
		Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
		
		' Only the CB hem and back side hem are recalculated; FSideHem keeps whatever a front
		' routine last left in it.
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		Select Case udtStyle.StyleName
			Case "T1110-W"
				CbWaistPt.Y = CbWaistPt.Y + udtSetting.RaiseWaist
				BSideWaist.Y = CbWaistPt.Y
		End Select
		BMidHip.X = BSideHip.X
		BMidHip.Y = BSideHip.Y + 0.25
		'*** DRAW WAISTLINE
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, 112, colLBack)
			Case 1, 13
				Call AddLineBP(CbWaistPt, BSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
			Case 9
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
				Select Case udtStyle.WaistFit
					Case 3 ''*** YOKE THE WHOLE BACK
						BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
					Case Else
						LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth, BSideWaist)
				End Select
				CbWaistPt.Y = BSideWaist.Y
				Call AddLineBP(CbWaistPt, BSideWaist)
			Case Else
				Call AddLineBP(CbWaistPt, BSideWaist)
		End Select
		
		'*** WAISTLINE / DART
		Call KnitSkirtBackSeams(CbWaistPt, CbHem)
		
		
		Select Case udtStyle.WaistFit
			Case 3 'STRAIGHT
				Call AddLineBP(BSideWaist, BSideHip)
			Case Else
				Call AddArcBP(BSideWaist, BMidHip, BSideHip)
		End Select
		
		
		
		If giGarmentType = GarmentType.Pant Then
			' The back pant marking starts at X = -gdBodyWidth, the back's counterpart of the
			' front's X = 0.
			dpP0.X = -gdBodyWidth
			dpP0.Y = BSideHip.Y
			Call DrawMarkings(dpP0, BSideHip)
		End If
		
		'*** SIDE SEAM PLEAT
		If udtStyle.SideBoxPleat Then
			' The box-pleat steps mirror the front's, but with PleatWidth and SeamAll added to X.
			Call DrawMarkings(BSideHip, BSideHem)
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
				dpP1.Y = BSideHem.Y - udtSetting.HemWidth
				Call DrawMarkings(dpP0, dpP1)
				
				dpP0.X = BSideHem.X
				dpP0.Y = BSideHem.Y - udtSetting.HemWidth
				dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
				dpP1.Y = BSideHem.Y - udtSetting.HemWidth
				Call DrawMarkings(dpP0, dpP1)
			End If
		Else
			Call AddLineBP(BSideHip, BSideHem)
		End If
		
		Call FilledRectangleMarking(BSideHip)
		
		'*** HEM LINE
		Call SkirtBackHemShapes(CbHem, BSideHem)
		
		'*** ADD SEAMS
		If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
		
		'*** BACK PLEAT
		If udtStyle.BKickPleat Then Call DrawBackKickPleat(0)
		
		' The back label X is measured from -gdBodyWidth; with gdBodyWidth 20 it lands at X = -18.
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		Call DrawText(dpP0, 112)
		
		' SeparatePieces gets an offset whose X is the front side hip X reloaded at the top of
		' this routine.
		dpP0.X = FSideHip.X
		dpP0.Y = 0
		Call SeparatePieces(112, dpP0)
	End Sub
	
	''' <summary>
	''' Front with a stretch yoke: the whole waist is lowered by LYokeDepth and the side is squared
	''' off down to the hip. The rest follows the straight front's side seam, pleat, hem and label
	''' steps.
	''' </summary>
	Friend Sub KnitStretchYokeSkirtFront()
		Try
			
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			
			Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
			Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			
			'*** YOKE
			gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			' The waist length was recorded just above, before the side waist moves out to the hip
			' X and down by LYokeDepth. CF then takes the same Y, so the yoke seam is horizontal
			' and the side below it is vertical. For example, side waist (-7, 30), hip X -9 and
			' yoke 3 give (-9, 27).
			FSideWaist.X = FSideHip.X
			FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
			CfWaistPt.Y = FSideWaist.Y
			
			' This uses SkirtFrontSeams with the lowered CF point, not the KnitSkirtFrontSeams
			' used by the straight style.
			Call SkirtFrontSeams(CfWaistPt, CfHem)
			Call AddLineBP(CfWaistPt, FSideWaist)
			Call AddLineBP(FSideWaist, FSideHip)
			
			'**** SIDE SEAM
			If udtStyle.SideBoxPleat Then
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
				
				If udtSetting.SeamAll > 0 Then
					dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP0.Y = FSideHem.Y
					dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP1.Y = FSideHem.Y - udtSetting.HemWidth
					Call DrawMarkings(dpP0, dpP1)
					
					dpP0.X = FSideHem.X
					dpP0.Y = FSideHem.Y - udtSetting.HemWidth
					dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP1.Y = FSideHem.Y - udtSetting.HemWidth
					Call DrawMarkings(dpP0, dpP1)
				End If
			Else
				Call AddLineBP(FSideHip, FSideHem)
			End If
			
			'*** HEM LINE
			Call SkirtFrontHemShapes(CfHem, FSideHem)
			
			'*** ADD SEAMS
			If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
			
			dpP0.X = -6
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 108)
			
			If udtStyle.FKickPleat Then Call DrawFrontKickPleat(0)
		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Back counterpart of the stretch yoke: the back waist is squared out to the hip X and lowered
	''' by LYokeDepth, CB follows it, and the pleat offsets are added rather than subtracted. It has
	''' no Try block.
	''' </summary>
	Friend Sub KnitStretchYokeSkirtBack()
		
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)
		
		'*** GET SKIRT DIMENSIONS
		Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
		
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		'*** YOKE
		gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		' The original back waist length is kept in gdBWaistLength just above, before these moves.
		BSideWaist.X = BSideHip.X
		BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
		CbWaistPt.Y = BSideWaist.Y
		
		'*** WAISTLINE / DART
		Call SkirtBackSeams(CbWaistPt, CbHem)
		' The yoke line and the vertical side are drawn after the CB seams, from the moved points.
		Call AddLineBP(CbWaistPt, BSideWaist)
		Call AddLineBP(BSideWaist, BSideHip)
		
		'*** SIDE SEAM PLEAT
		If udtStyle.SideBoxPleat Then
			Call DrawMarkings(BSideHip, BSideHem)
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
				dpP1.Y = BSideHem.Y - udtSetting.HemWidth
				Call DrawMarkings(dpP0, dpP1)
				
				dpP0.X = BSideHem.X
				dpP0.Y = BSideHem.Y - udtSetting.HemWidth
				dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
				dpP1.Y = BSideHem.Y - udtSetting.HemWidth
				Call DrawMarkings(dpP0, dpP1)
			End If
		Else
			Call AddLineBP(BSideHip, BSideHem)
		End If
		
		
		'*** HEM LINE
		Call SkirtBackHemShapes(CbHem, BSideHem)
		
		'*** ADD SEAMS
		If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
		
		'*** BACK PLEAT
		If udtStyle.BKickPleat Then Call DrawBackKickPleat(0)
		
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		Call DrawText(dpP0, 112)
		
		dpP0.X = FSideHip.X
		dpP0.Y = 0
		Call SeparatePieces(112, dpP0)
	End Sub
	
	''' <summary>
	''' Full front with both halves on layer 108. The left half follows the straight front, then the
	''' same waist, side, pleat and hem steps are repeated on the mirrored R points. giFBodySide is
	''' set to Center first.
	''' </summary>
	Friend Sub KnitSkirtFront()
		Try
			
			giFBodySide = FrontBodySide.Center
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			
			Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
			Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			
			FMidHip.X = FSideHip.X
			FMidHip.Y = FSideHip.Y + 0.25
			' Mirrors about X = 0 by negating X; for example, a side waist at (-7, 30) gives
			' RFSideWaist at (7, 30).
			RFSideWaist.X = -FSideWaist.X
			RFSideWaist.Y = FSideWaist.Y
			RFSideHip.X = -FSideHip.X
			RFSideHip.Y = FSideHip.Y
			RFMidHip.X = -FSideHip.X
			RFMidHip.Y = FSideHip.Y + 0.25
			RFSideHem.X = -FSideHem.X
			RFSideHem.Y = FSideHem.Y
			
			'*** DRAW WAISTLINE
			Select Case udtStyle.LWaist
				' Unlike the straight front there is no Case Else, so LWaist values outside these
				' lists draw no waistline, and 9 is a plain line with no yoke.
				Case 2, 3, 5, 10
					Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
				Case 1, 9, 13
					Call AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select
			
			'*** DRAW CF AND CB SEAMS
			Call SkirtFrontSeams(CfWaistPt, CfHem)
			
			'*** FRONT LEFT SIDE
			Select Case udtStyle.WaistFit
				Case 3 ''STRAIGHT
					Call AddLineBP(FSideWaist, FSideHip)
				Case Else
					Call AddArcBP(FSideWaist, FMidHip, FSideHip)
			End Select
			
			Call FilledRectangleMarking(FSideHip)
			
			'*** SIDE SEAM
			If udtStyle.SideBoxPleat Then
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
				
				If udtSetting.SeamAll > 0 Then
					dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP0.Y = FSideHem.Y
					dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP1.Y = FSideHem.Y - udtSetting.HemWidth
					Call DrawMarkings(dpP0, dpP1)
					
					dpP0.X = FSideHem.X
					dpP0.Y = FSideHem.Y - udtSetting.HemWidth
					dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP1.Y = FSideHem.Y - udtSetting.HemWidth
					Call DrawMarkings(dpP0, dpP1)
				End If
			Else
				Call AddLineBP(FSideHip, FSideHem)
			End If
			
			'*** HEM LINE
			Call SkirtFrontHemShapes(CfHem, FSideHem)
			
			'*** DRAW CASING
			Select Case udtStyle.LWaist
				' The right waist repeats the left choice; for 1, 9 and 13, gdFWaistLength is
				' overwritten with the right half's length.
				Case 2, 3, 5, 10
					Call DrawSkirtFrontCasing(CfWaistPt, RFSideWaist, 108, colLFront)
				Case 1, 9, 13
					Call AddLineBP(CfWaistPt, RFSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, RFSideWaist)
			End Select
			
			'*** WAISTLINE
			Select Case udtStyle.WaistFit
				Case 3 ''STRAIGHT
					Call AddLineBP(RFSideWaist, RFSideHip)
				Case Else
					Call AddArcBP(RFSideWaist, RFMidHip, RFSideHip) '' WAISTLINE
			End Select
			
			Call FilledRectangleMarking(RFSideHip)
			
			'*** SIDE SEAM
			If udtStyle.SideBoxPleat Then
				Call DrawMarkings(RFSideHip, RFSideHem)
				' The right half adds PleatWidth where the left subtracts it, so its pleat
				' extension mirrors the left one.
				dpP0.X = RFSideHip.X + udtSetting.PleatWidth
				dpP0.Y = RFSideHip.Y
				dpP1.X = RFSideHem.X + udtSetting.PleatWidth
				dpP1.Y = RFSideHem.Y
				Call AddLineBP(dpP0, dpP1)
				
				dpP0.X = RFSideHip.X + udtSetting.PleatWidth
				dpP0.Y = RFSideHip.Y
				Call AddLineBP(dpP0, RFSideHip)
				
				dpP0.X = RFSideHem.X + udtSetting.PleatWidth
				dpP0.Y = RFSideHem.Y
				Call DrawMarkings(dpP0, RFSideHem)
				
				If udtSetting.SeamAll > 0 Then
					dpP0.X = RFSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
					dpP0.Y = RFSideHem.Y
					dpP1.X = RFSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
					dpP1.Y = RFSideHem.Y - udtSetting.HemWidth
					Call DrawMarkings(dpP0, dpP1)
					
					dpP0.X = RFSideHem.X
					dpP0.Y = RFSideHem.Y - udtSetting.HemWidth
					dpP1.X = RFSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
					dpP1.Y = RFSideHem.Y - udtSetting.HemWidth
					Call DrawMarkings(dpP0, dpP1)
				End If
			Else
				Call AddLineBP(RFSideHip, RFSideHem)
			End If
			
			'*** HEM LINE
			Call SkirtFrontHemShapes(CfHem, RFSideHem)
			
			'*** ADD SEAMS
			If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
			
			dpP0.X = -6
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 108)
		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Full back with both halves on layer 112, the right half mirrored about X = -gdBodyWidth.
	''' giBBodySide is set to Center. The left half is drawn completely, including its hem, before
	''' the right half starts. There is no Try block.
	''' </summary>
	Friend Sub KnitSkirtBack()
		
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)
		
		giBBodySide = BackBodySide.Center
		
		'*** GET SKIRT DIMENSIONS
		Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
		
		'*** GET HEMLINE
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		'*** LOCATE POINTS
		BMidHip.X = BSideHip.X
		BMidHip.Y = BSideHip.Y + 0.25
		' The right back points sit as far past -gdBodyWidth as the left ones sit short of it. For
		' example, gdBodyWidth 20 and BSideHip.X -11 give a 9 offset, so RBSideHip.X = -29; with
		' BWaist 7, RBSideWaist.X = -27.
		RBSideWaist.X = -(gdBodyWidth + BWaist)
		RBSideWaist.Y = BSideWaist.Y
		RBSideHip.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BSideHip.X)))
		RBSideHip.Y = BSideHip.Y
		RBMidHip.X = RBSideHip.X
		RBMidHip.Y = RBSideHip.Y + 0.25
		' The right hem shares the right hip X, so the right side seam is vertical.
		RBSideHem.X = RBSideHip.X
		RBSideHem.Y = BSideHem.Y
		
		'*** DRAW WAISTLINE
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, 112, colLBack)
			Case 1, 9, 13
				Call AddLineBP(CbWaistPt, BSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
		End Select
		
		'*** DRAW CF AND CB SEAMS
		Call SkirtBackSeams(CbWaistPt, CbHem)
		
		
		'*** DRAW BACK LEFT SIDE
		Select Case udtStyle.WaistFit
			Case 3 'STRAIGHT
				Call AddLineBP(BSideWaist, BSideHip)
			Case Else
				Call AddArcBP(BSideWaist, BMidHip, BSideHip)
		End Select
		
		
		
		'**** DRAW SIDE SEAM
		If udtStyle.SideBoxPleat Then
			Call DrawMarkings(BSideHip, BSideHem)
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
				dpP1.Y = BSideHem.Y - udtSetting.HemWidth
				Call DrawMarkings(dpP0, dpP1)
				
				dpP0.X = BSideHem.X
				dpP0.Y = BSideHem.Y - udtSetting.HemWidth
				dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
				dpP1.Y = BSideHem.Y - udtSetting.HemWidth
				Call DrawMarkings(dpP0, dpP1)
			End If
		Else
			Call AddLineBP(BSideHip, BSideHem)
		End If
		
		Call FilledRectangleMarking(BSideHip)
		
		'*** HEMLINE
		Call SkirtBackHemShapes(CbHem, BSideHem)
		
		'*** DRAW RIGHT BACK SIDE
		Select Case udtStyle.LWaist
			' For dresses with these waist types the right half gets a plain line instead of a
			' second casing.
			Case 2, 3, 5, 10
				'''*** DRAW FOLD LINE RIGHT SIDE
				If giGarmentType = GarmentType.Dress Then
					Call AddLineBP(CbWaistPt, RBSideWaist)
				Else
					Call DrawSkirtBackCasing(CbWaistPt, RBSideWaist, 112, colLBack)
				End If
			Case 1, 9, 13
				Call AddLineBP(CbWaistPt, RBSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, RBSideWaist)
		End Select
		
		'*** WAISTLINE
		Select Case udtStyle.WaistFit
			Case 3 'STRAIGHT
				Call AddLineBP(RBSideWaist, RBSideHip)
			Case Else
				Call AddArcBP(RBSideWaist, RBMidHip, RBSideHip)
		End Select
		
		
		'*** SIDE SEAM
		If udtStyle.SideBoxPleat Then
			Call DrawMarkings(RBSideHip, RBSideHem)
			' The right back subtracts PleatWidth where the left back adds it.
			dpP0.X = RBSideHip.X - udtSetting.PleatWidth
			dpP0.Y = RBSideHip.Y
			dpP1.X = RBSideHem.X - udtSetting.PleatWidth
			dpP1.Y = RBSideHem.Y
			Call AddLineBP(dpP0, dpP1)
			
			dpP0.X = RBSideHip.X - udtSetting.PleatWidth
			dpP0.Y = RBSideHip.Y
			Call AddLineBP(dpP0, RBSideHip)
			
			dpP0.X = RBSideHem.X - udtSetting.PleatWidth
			dpP0.Y = RBSideHem.Y
			Call DrawMarkings(dpP0, RBSideHem)
			If udtSetting.SeamAll > 0 Then
				dpP0.X = RBSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
				dpP0.Y = RBSideHem.Y
				dpP1.X = RBSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
				dpP1.Y = RBSideHem.Y - udtSetting.HemWidth
				Call DrawMarkings(dpP0, dpP1)
				
				dpP0.X = RBSideHem.X
				dpP0.Y = RBSideHem.Y - udtSetting.HemWidth
				dpP1.X = RBSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
				dpP1.Y = RBSideHem.Y - udtSetting.HemWidth
				Call DrawMarkings(dpP0, dpP1)
			End If
		Else
			Call AddLineBP(RBSideHip, RBSideHem)
		End If
		
		Call FilledRectangleMarking(RBSideHip)
		
		'*** HEM LINE
		Call SkirtBackHemShapes(CbHem, RBSideHem)
		
		'*** ADD SEAMS
		If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
		
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		Call DrawText(dpP0, 112)
		
		' SeparatePieces gets an offset built from the front side hip X, as in the other back
		' routines.
		dpP0.X = FSideHip.X
		dpP0.Y = 0
		Call SeparatePieces(112, dpP0)
	End Sub
	
	''' <summary>
	''' Splits a full front into six sections, each on its own layer 108 to 113 with its own colour,
	''' from points placed at midpoints and fractions of existing lines. All points are worked out
	''' before anything is drawn. The R points and P0 to P3 are local, so the module fields of those
	''' names are left as they were.
	''' </summary>
	Friend Sub KnitPuzzleSkirtFront()
		Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d
		Try
			
			giFBodySide = FrontBodySide.Center
			Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
			Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			
			FMidHip.X = FSideHip.X
			FMidHip.Y = FSideHip.Y + 0.25
			Dim RFSideWaist As Point2d
			RFSideWaist.X = -FSideWaist.X
			RFSideWaist.Y = FSideWaist.Y
			Dim RFSideHip As Point2d
			RFSideHip.X = -FSideHip.X
			RFSideHip.Y = FSideHip.Y
			Dim RFMidHip As Point2d
			RFMidHip.X = -FSideHip.X
			RFMidHip.Y = FSideHip.Y + 0.25
			Dim RFSideHem As Point2d
			RFSideHem.X = -FSideHem.X
			RFSideHem.Y = FSideHem.Y
			
			' P0 is the middle of the right side from waist to hip, on the line or on the arc
			' through RFMidHip depending on WaistFit.
			Select Case udtStyle.WaistFit
				Case 3 ''STRAIGHT
					Call LocateMid(RFSideWaist, RFSideHip, P0)
				Case Else
					Call LocateMidArc(RFSideWaist, RFMidHip, RFSideHip, P0)
			End Select
			
			' RFSideEllipse is an anchor half the front waist width from CF X and 2 below hip
			' level; for example, CF X 0, FWaist 7 and hip Y 20 give (3.5, 18).
			Dim RFSideEllipse As Point2d
			RFSideEllipse.X = (CfWaistPt.X) + (FWaist / 2)
			RFSideEllipse.Y = RFSideHip.Y - 2
			
			' P1 is midway from the left side waist to the anchor, P2 midway down the left side
			' from hip to hem, and P3 midway between them. P3 is marked on layers 109, 110 and
			' 111, where those sections meet.
			Call LocateMid(FSideWaist, RFSideEllipse, P1)
			Call LocateMid(FSideHip, FSideHem, P2)
			
			Call LocateMid(P1, P2, P3)
			
			' P4 is a third of the right side's hip-to-hem length down from the hip; a 24-long
			' side puts it 8 below the hip.
			Call Locate(RFSideHip, RFSideHem, LINELENGTH(RFSideHip, RFSideHem) / 3, P4)
			Dim P5 As Point2d
			' P5 is midway from P3 to the right hem corner. P6 is a quarter of the P3-to-hem
			' length in from RFSideHem towards P3, and P7 is midway along the front hem.
			Call LocateMid(P3, RFSideHem, P5)
			Dim P6 As Point2d
			Call Locate(RFSideHem, P3, LINELENGTH(P3, RFSideHem) / 4, P6)
			Dim P7 As Point2d
			Call LocateMid(FSideHem, CfHem, P7)
			
			
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			
			' Because the left waist is drawn first, the ULength 3 raise in the next block changes
			' only the right waist line and the labels placed later.
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
				Case 1, 9, 13
					Call AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
			End Select
			
			' A dress with ULength 3 raises CF by RaiseWaist and brings the right side waist to
			' the same Y before drawing a plain line; other dresses also get a plain line, and
			' non-dresses a casing.
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					If giGarmentType = GarmentType.Dress Then
						If udtStyle.ULength = 3 Then
							CfWaistPt.Y = CfWaistPt.Y + udtSetting.RaiseWaist
							RFSideWaist.Y = CfWaistPt.Y
						End If
						Call AddLineBP(CfWaistPt, RFSideWaist)
					Else
						Call DrawSkirtFrontCasing(CfWaistPt, RFSideWaist, 108, colLFront)
					End If
				Case 1, 9, 13
					Call AddLineBP(CfWaistPt, RFSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, RFSideWaist)
			End Select
			
			' The curved right side from waist to P0 uses a middle point 0.03 to the lower-X side
			' of P0 and 0.25 above it.
			Select Case udtStyle.WaistFit
				Case 3 ''STRAIGHT
					Call AddLineBP(RFSideWaist, P0)
				Case Else
					dpP1.X = P0.X - 0.03
					dpP1.Y = P0.Y + 0.25
					Call AddArcBP(RFSideWaist, dpP1, P0)
			End Select
			
			' The layer-108 section is closed by lines from P0 to the anchor and from the anchor
			' back to the left side waist.
			Call AddLineBP(P0, RFSideEllipse)
			Call AddLineBP(FSideWaist, RFSideEllipse)
			
			' Each shared point gets the same marker on each layer that uses it, for example the
			' circle at P1 on 108, 109 and 111 and the diamond at the anchor on 108 and 111, so
			' adjacent sections can be matched.
			Call CircleMarking(P1)
			Call DrawDiamondMarking(RFSideEllipse)
			
			' Layer 109 takes the left side from waist to hip, then lines to P1, P2 and back to
			' the hip.
			gActiveCAD.SetLayer(-1, 109)
			gActiveCAD.SetColor(-1, colLSFront)
			
			Select Case udtStyle.WaistFit
				Case 3 ''STRAIGHT
					Call AddLineBP(FSideWaist, FSideHip)
				Case Else
					Call AddArcBP(FSideWaist, FMidHip, FSideHip)
			End Select
			
			Call FilledRectangleMarking(FSideHip)
			Call AddLineBP(FSideWaist, P1)
			Call AddLineBP(P1, P2)
			Call AddLineBP(FSideHip, P2)
			Call CircleMarking(P1)
			Call RectangleMarking(P3)
			
			' Layer 110 runs from P2 down to the left hem, along to P7, then up through P5 to P3.
			gActiveCAD.SetLayer(-1, 110)
			gActiveCAD.SetColor(-1, colLSSFront)
			
			Call AddLineBP(P2, FSideHem)
			Call AddLineBP(P3, P2)
			Call AddLineBP(P3, P5)
			Call AddLineBP(P5, P7)
			Call AddLineBP(FSideHem, P7)
			Call RectangleMarking(P3)
			Call FilledCircleMarking(P5)
			
			
			' Layer 111 runs from P0 down the right side to P4, across to P6 and P3, up to P1, and
			' round through the anchor back to P0.
			gActiveCAD.SetLayer(-1, 111)
			gActiveCAD.SetColor(-1, colLCFront)
			
			Select Case udtStyle.WaistFit
				Case 3 ''STRAIGHT
					Call AddLineBP(P0, RFSideHip)
				Case Else
					dpP1.X = RFSideHip.X
					dpP1.Y = RFSideHip.Y + 0.25
					Call AddArcBP(P0, dpP1, RFSideHip)
			End Select
			
			Call AddLineBP(RFSideHip, P4)
			Call AddLineBP(P4, P6)
			Call AddLineBP(P3, P6)
			Call AddLineBP(P1, RFSideEllipse)
			Call AddLineBP(RFSideEllipse, P0)
			Call AddLineBP(P3, P1)
			Call FilledRectangleMarking(RFSideHip)
			Call CircleMarking(P1)
			Call RectangleMarking(P3)
			Call FilledRectangleMarking(P6)
			Call DrawDiamondMarking(RFSideEllipse)
			Call FilledCircleMarking(P5)
			Call DrawTriangleMarking(P4)
			
			' Layers 112 and 113 hold the two lower triangles, P4-P6-RFSideHem and
			' P5-P7-RFSideHem.
			gActiveCAD.SetLayer(-1, 112)
			gActiveCAD.SetColor(-1, colLBack)
			
			Call AddLineBP(P4, P6)
			Call AddLineBP(P6, RFSideHem)
			Call AddLineBP(P4, RFSideHem)
			Call FilledRectangleMarking(P6)
			Call DrawTriangleMarking(P4)
			
			gActiveCAD.SetLayer(-1, 113)
			gActiveCAD.SetColor(-1, colLSBack)
			
			Call AddLineBP(P5, P7)
			Call AddLineBP(P7, RFSideHem)
			Call AddLineBP(P5, RFSideHem)
			Call FilledRectangleMarking(P6)
			Call FilledCircleMarking(P5)
			
			
			' Each section's layer gets its own seam allowance pass.
			If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(110, colLSSFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront, True)
			If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
			If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)
			
			
			' Each section is labelled "Cut 2" near one of its own points; only section 1 uses
			' DrawStyleText.
			dpP0.X = 0
			dpP0.Y = CfWaistPt.Y - 2
			gsPieceName = "Section 1 - Cut 2"
			Call DrawStyleText(dpP0, 108)
			
			dpP0.X = FSideHip.X + 2
			dpP0.Y = FSideHip.Y + 1
			gsPieceName = "Section 2 - Cut 2"
			Call DrawText(dpP0, 109)
			
			dpP0.X = RFSideEllipse.X
			dpP0.Y = RFSideEllipse.Y - 2
			gsPieceName = "Section 3 - Cut 2"
			Call DrawText(dpP0, 111)
			
			dpP0.X = FSideHem.X + 3
			dpP0.Y = FSideHem.Y + 5
			gsPieceName = "Section 4 - Cut 2"
			Call DrawText(dpP0, 110)
			
			dpP0.X = P5.X
			dpP0.Y = P5.Y - 3
			gsPieceName = "Section 5 - Cut 2"
			Call DrawText(dpP0, 113)
			
			dpP0.X = P6.X + 1
			dpP0.Y = P6.Y + 1
			gsPieceName = "Section 6 - Cut 2"
			Call DrawText(dpP0, 112)
			
			
			' Each layer goes to SeparatePieces with its own fixed offset.
			dpP0.X = 0
			dpP0.Y = 10
			Call SeparatePieces(108, dpP0)
			
			dpP0.X = -6
			dpP0.Y = 3
			Call SeparatePieces(109, dpP0)
			
			dpP0.X = 0
			dpP0.Y = 3
			Call SeparatePieces(111, dpP0)
			
			dpP0.X = -6
			dpP0.Y = -4
			Call SeparatePieces(110, dpP0)
			
			dpP0.X = 6
			dpP0.Y = -4
			Call SeparatePieces(112, dpP0)
			
			dpP0.X = 0
			dpP0.Y = -4
			Call SeparatePieces(113, dpP0)
		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Front for a skirt with a separate side panel. The side is moved toward the panel, the waist
	''' length is adjusted for half the panel, and dFSideseamLength is measured for
	''' KnitSkirtSidePanel. Drawing otherwise follows the straight front.
	''' </summary>
	Friend Sub KnitSidePanelSkirtFront()
		Try
			
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			
			'*** GET SKIRT DIMENSIONS
			Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
			
			'*** GET HEMLINE
			Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			
			' The side points shift by half of PantPanelWidth; the back routine shifts its side
			' points the same amount the other way, and the panel itself is PantPanelWidth wide.
			' For example, a width of 4 moves each side by 2.
			FSideWaist.X = FSideWaist.X + (udtSetting.PantPanelWidth / 2)
			FSideHip.X = FSideHip.X + (udtSetting.PantPanelWidth / 2)
			FSideHem.X = FSideHem.X + (udtSetting.PantPanelWidth / 2)
			
			FMidHip.X = FSideHip.X
			FMidHip.Y = FSideHip.Y + 0.25
			
			
			'*** DRAW WAISTLINE
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
				Case 1, 13
					Call AddLineBP(CfWaistPt, FSideWaist)
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
				Case 9
					gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
					Select Case udtStyle.WaistFit
						Case 3 ''*** YOKE THE WHOLE FRONT
							FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
						Case Else
							LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, FSideWaist)
					End Select
					CfWaistPt.Y = FSideWaist.Y
					Call AddLineBP(CfWaistPt, FSideWaist)
			End Select
			
			'*** DRAW CF AND CB SEAMS
			Call SkirtFrontSeams(CfWaistPt, CfHem)
			
			' The waist length is taken again after the CF seams and adds back half the panel
			' width, replacing any value set in the LWaist cases. For example, a 6.5 line with a
			' panel width of 4 gives 8.5.
			gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist) + (udtSetting.PantPanelWidth / 2)
			'*** SIDE PIECE
			Select Case udtStyle.WaistFit
				Case 3 'STRAIGHT
					Call AddLineBP(FSideWaist, FSideHip)
					' dFSideseamLength starts as the waist-to-hip line or arc length and gains the
					' hip-to-hem line only on the plain side-seam branch; with a box pleat it
					' stays at the waist-to-hip length.
					dFSideseamLength = LINELENGTH(FSideWaist, FSideHip)
				Case Else
					Call AddArcBP(FSideWaist, FMidHip, FSideHip) 'WAISTLINE
					dFSideseamLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)
			End Select
			
			Call FilledRectangleMarking(FSideHip)
			
			'*** SIDE SEAM PLEAT
			If udtStyle.SideBoxPleat Then
				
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
				
				If udtSetting.SeamAll > 0 Then
					dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP0.Y = FSideHem.Y
					dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP1.Y = FSideHem.Y - udtSetting.HemWidth
					Call DrawMarkings(dpP0, dpP1)
					
					dpP0.X = FSideHem.X
					dpP0.Y = FSideHem.Y - udtSetting.HemWidth
					dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
					dpP1.Y = FSideHem.Y - udtSetting.HemWidth
					Call DrawMarkings(dpP0, dpP1)
				End If
			Else
				Call AddLineBP(FSideHip, FSideHem)
				dFSideseamLength = dFSideseamLength + LINELENGTH(FSideHip, FSideHem)
			End If
			
			Call SkirtFrontHemShapes(CfHem, FSideHem)
			
			'*** ADD SEAMS
			If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
			
			dpP0.X = -6
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 108)
			
			If udtStyle.FKickPleat Then Call DrawFrontKickPleat(0)
		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Back counterpart of the side-panel front, which ends by drawing the side panel itself. It
	''' has no Try block.
	''' </summary>
	Friend Sub KnitSidePanelSkirtBack()
		
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)
		
		'*** GET SKIRT DIMENSIONS
		Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
		
		'*** GET HEMLINE
		Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		' The opposite shift to the front's, half of PantPanelWidth each.
		BSideWaist.X = BSideWaist.X - (udtSetting.PantPanelWidth / 2)
		BSideHip.X = BSideHip.X - (udtSetting.PantPanelWidth / 2)
		BSideHem.X = BSideHem.X - (udtSetting.PantPanelWidth / 2)
		
		'*** LOCATE POINTS
		BMidHip.X = BSideHip.X
		BMidHip.Y = BSideHip.Y + 0.25
		
		'*** DRAW WAISTLINE
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, 112, colLBack)
			Case 1, 13
				Call AddLineBP(CbWaistPt, BSideWaist)
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
			Case 9
				gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
				Select Case udtStyle.WaistFit
					Case 3 ''*** YOKE THE WHOLE BACK
						BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
					Case Else
						LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth, BSideWaist)
				End Select
				CbWaistPt.Y = BSideWaist.Y
				Call AddLineBP(CbWaistPt, BSideWaist)
		End Select
		
		'*** DRAW CF AND CB SEAMS
		Call SkirtBackSeams(CbWaistPt, CbHem)
		
		' As on the front, the back waist length gains half the panel width.
		gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist) + (udtSetting.PantPanelWidth / 2)
		
		'*** DRAW BACK LEFT SIDE
		Select Case udtStyle.WaistFit
			Case 3 'STRAIGHT
				Call AddLineBP(BSideWaist, BSideHip)
				dBSideseamLength = LINELENGTH(BSideWaist, BSideHip)
			Case Else
				Call AddArcBP(BSideWaist, BMidHip, BSideHip)
				dBSideseamLength = LENGTHOFARC(BSideWaist, BMidHip, BSideHip)
		End Select
		
		'''*** SIDE SEAM PLEAT
		If udtStyle.SideBoxPleat Then
			
			Call DrawMarkings(BSideHip, BSideHem)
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
				dpP1.Y = BSideHem.Y - udtSetting.HemWidth
				Call DrawMarkings(dpP0, dpP1)
				
				dpP0.X = BSideHem.X
				dpP0.Y = BSideHem.Y - udtSetting.HemWidth
				dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
				dpP1.Y = BSideHem.Y - udtSetting.HemWidth
				Call DrawMarkings(dpP0, dpP1)
			End If
		Else
			Call AddLineBP(BSideHip, BSideHem)
			dBSideseamLength = dBSideseamLength + LINELENGTH(BSideHip, BSideHem)
		End If
		
		Call FilledRectangleMarking(BSideHip)
		
		'*** HEM LINE
		Call SkirtBackHemShapes(CbHem, BSideHem)
		
		'*** ADD SEAMS
		If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
		
		'*** BACK PLEAT
		If udtStyle.BKickPleat Then Call DrawBackKickPleat(0)
		
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		Call DrawText(dpP0, 112)
		
		' The SeparatePieces offset is the front side hip X less a full panel width.
		dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
		dpP0.Y = 0
		Call SeparatePieces(112, dpP0)
		
		' The panel uses the module FSideHip reloaded at the top of this routine, without the
		' panel shift. FSideHem is not refreshed here and keeps what the last front routine left;
		' the panel reads only its Y.
		Call KnitSkirtSidePanel(FSideHip, FSideHem)
	End Sub
	
	'Draw Skirt Left Side Panel
	Friend Sub KnitSkirtSidePanel(ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)
		' Draws the side panel on layer 113 as a rectangle PantPanelWidth wide, running from
		' FSideHip.X toward lower X, with its top at Y = dFSideseamLength and its bottom at the
		' hem Y. The ByVal parameters hide the module fields of the same names.
		gActiveCAD.SetLayer(-1, 113)
		gActiveCAD.SetColor(-1, colLSBack)
		
		'*** DRAW WAISTLINE ON RIGHT SIDE
		dpP0.X = FSideHip.X
		dpP0.Y = dFSideseamLength
		dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
		dpP1.Y = dFSideseamLength
		' The top edge is a casing for LWaist 2, 3, 5 and 10, except an empire dress (ULength 3),
		' which goes to EmpireSidePanel. It is a plain line for 1, 9 and 13, and other values
		' leave the top undrawn.
		Select Case udtStyle.LWaist
			Case 2, 3, 5, 10
				Select Case giGarmentType
					Case GarmentType.Dress
						If udtStyle.ULength = 3 Then
							Call EmpireSidePanel(dpP0, dpP0, dpP1)
						Else
							Call DrawSkirtBackCasing(dpP0, dpP1, 113, colLSBack)
						End If
					Case Else
						Call DrawSkirtBackCasing(dpP0, dpP1, 113, colLSBack)
				End Select
			Case 1, 9, 13
				Call AddLineBP(dpP1, dpP0)
		End Select
		
		gActiveCAD.SetLayer(-1, 113)
		gActiveCAD.SetColor(-1, colLSBack)
		
		dpP0.X = FSideHip.X
		dpP0.Y = dFSideseamLength
		dpP1.X = FSideHip.X
		dpP1.Y = FSideHem.Y
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
		dpP0.Y = dFSideseamLength
		dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
		dpP1.Y = FSideHem.Y
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = FSideHip.X
		dpP0.Y = FSideHem.Y
		dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
		dpP1.Y = FSideHem.Y
		
		' Non-straight hem shapes get a plain line; only a Straight hem uses DrawHemline, for this
		' edge and for the allowance outline below.
		If udtStyleText.HemShape <> "Straight" Then
			Call AddLineBP(dpP0, dpP1)
		Else
			Call DrawHemline(dpP0, dpP1)
		End If
		
		'''*** ADD SEAMS
		If udtSetting.SeamAll > 0 Then
			AddSeams(113, colLSBack, True)
			If udtStyleText.HemShape = "Straight" Then
				' The hem allowance outline has verticals SeamAll outside each panel edge, from
				' the hem down HemWidth, joined by a horizontal at that depth. For example,
				' FSideHip.X -9, panel 4 and seam 0.5 put the verticals at -13.5 and -8.5.
				dpP0.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
				dpP0.Y = FSideHem.Y
				dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
				dpP1.Y = FSideHem.Y - udtSetting.HemWidth
				Call DrawHemline(dpP0, dpP1)
				dpP0.X = FSideHip.X + udtSetting.SeamAll
				dpP0.Y = FSideHem.Y
				dpP1.X = FSideHip.X + udtSetting.SeamAll
				dpP1.Y = FSideHem.Y - udtSetting.HemWidth
				Call DrawHemline(dpP0, dpP1)
				dpP0.X = FSideHip.X + udtSetting.SeamAll
				dpP0.Y = FSideHem.Y - udtSetting.HemWidth
				dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
				dpP1.Y = FSideHem.Y - udtSetting.HemWidth
				Call DrawHemline(dpP0, dpP1)
			End If
		End If
		
		' The label Y reads the module FSideWaist, which the back side-panel routine reloads
		' before calling here.
		dpP0.X = FSideHip.X - (udtSetting.PantPanelWidth - 1)
		dpP0.Y = FSideWaist.Y - 5
		gsPieceName = "Side Panel"
		Call DrawText(dpP0, 113)
		
		dpP0.X = -udtSetting.PantPanelWidth
		dpP0.Y = 0
		Call SeparatePieces(113, dpP0)
	End Sub
	
	''' <summary>
	''' Draws the slash-waist skirt as one rectangle on layer 108, sized from FinLength and the
	''' combined hip widths, with a marking line across it drawn twice: level, then turned by 45
	''' degrees about its middle.
	''' </summary>
	Friend Sub KnitSlashWaistSkirt()
		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, colLFront)
		
		Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
		
		' For example, FSideHip.X -9, gdBodyWidth 20 and BSideHip.X -10 give FHip 9 and BHip 10.
		FHip = Math.Abs(FSideHip.X)
		BHip = gdBodyWidth - Math.Abs(BSideHip.X)
		
		
		' The local P0 to P4 and dpP1 hide the module fields of the same names; the label below
		' still uses the module dpP0.
		Dim P0 As Point2d
		P0.X = 0
		P0.Y = 0
		
		Dim P1 As Point2d
		P1.X = 0
		' With FinLength 24 and a combined hip of 19, the rectangle is 67 wide and 48 high, with
		' corners P0, P1, P3 and P2.
		P1.Y = udtSetting.FinLength * 2
		
		Dim P2 As Point2d
		P2.X = (udtSetting.FinLength * 2) + (FHip + BHip)
		P2.Y = 0
		
		Dim P3 As Point2d
		P3.X = (udtSetting.FinLength * 2) + (FHip + BHip)
		P3.Y = udtSetting.FinLength * 2
		
		Dim P4 As Point2d
		' P4 and dpP1 mark a level line FinLength in from the left and bottom edges, as long as
		' the combined hip (19 in the example).
		P4.X = udtSetting.FinLength
		P4.Y = udtSetting.FinLength
		
		Dim dpP1 As Point2d
		dpP1.X = udtSetting.FinLength + (FHip + BHip)
		dpP1.Y = udtSetting.FinLength
		
		Call AddLineBP(P0, P1)
		Call AddLineBP(P1, P3)
		Call AddLineBP(P3, P2)
		Call AddLineBP(P2, P0)
		Call DrawMarkings(P4, dpP1)
		
		' The midpoint overwrites P0, and each end is placed by LinePt at half the length from it
		' with DEG2RAD(45). The second marking therefore shares the first one's centre.
		LegLength = LINELENGTH(P4, dpP1)
		Call LocateMid(P4, dpP1, P0)
		Call LinePt(P0, P4, LegLength / 2, DEG2RAD(45), P4)
		Call LinePt(P0, dpP1, LegLength / 2, DEG2RAD(45), dpP1)
		
		Call DrawMarkings(P4, dpP1)
		
		' AddSeams gets False here, where the other pieces pass True.
		If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)
		
		dpP0.X = udtSetting.FinLength
		dpP0.Y = udtSetting.FinLength / 2
		gsPieceName = "Slash Waist Skirt"
		Call DrawStyleText(dpP0, 108)
		
		dpP0.X = 5
		dpP0.Y = 0
		Call SeparatePieces(108, dpP0)
		
	End Sub
	
	''' <summary>
	''' Draws both halves of a shirred front and back as one piece on layer 108. Side and hem points
	''' are swung through three rotation passes, and a note gives the length the left side seam is
	''' gathered to.
	''' </summary>
	Friend Sub KnitShirredSkirt()
        Try

            Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d
            giFBodySide = FrontBodySide.Center
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RFSideHip.X = -FSideHip.X
            RFSideHip.Y = FSideHip.Y
            RFSideHem.X = -FSideHem.X
            RFSideHem.Y = FSideHem.Y

            RFMidHip.X = RFSideHip.X
            RFMidHip.Y = RFSideHip.Y + 0.25

            ' P0 and P1 are the middles of the left and right waist-to-hip arcs; P2 and P3 are the
            ' middles of the left and right hip-to-hem lines.
            Call LocateMidArc(FSideWaist, FMidHip, FSideHip, P0)
            Call LocateMidArc(RFSideWaist, RFMidHip, RFSideHip, P1)
            Call LocateMid(FSideHip, FSideHem, P2)
            Call LocateMid(RFSideHip, RFSideHem, P3)

            ' dAngle is what INCHtoRAD returns for a third of FinLength against the hip-to-hip
            ' points.
            dAngle = INCHtoRAD(FSideHip, RFSideHip, udtSetting.FinLength / 3)
            ' There are three passes by -dAngle, each about a different pivot. The first is about
            ' P0 and moves P1, both hips, P2, P3 and both hems; the second about the moved
            ' FSideHip moves the right hip, P2, P3 and both hems; the third about the moved P2
            ' moves P3 and both hems. Each call gets the point's current distance from the pivot,
            ' and the waist points are not moved.
            LegLength = LINELENGTH(P0, P1)
            Call LinePt(P0, P1, LegLength, -dAngle, P1)
            LegLength = LINELENGTH(P0, FSideHip)
            Call LinePt(P0, FSideHip, LegLength, -dAngle, FSideHip)
            LegLength = LINELENGTH(P0, RFSideHip)
            Call LinePt(P0, RFSideHip, LegLength, -dAngle, RFSideHip)
            LegLength = LINELENGTH(P0, P2)
            Call LinePt(P0, P2, LegLength, -dAngle, P2)
            LegLength = LINELENGTH(P0, P3)
            Call LinePt(P0, P3, LegLength, -dAngle, P3)
            LegLength = LINELENGTH(P0, FSideHem)
            Call LinePt(P0, FSideHem, LegLength, -dAngle, FSideHem)
            LegLength = LINELENGTH(P0, RFSideHem)
            Call LinePt(P0, RFSideHem, LegLength, -dAngle, RFSideHem)

            LegLength = LINELENGTH(FSideHip, RFSideHip)
            Call LinePt(FSideHip, RFSideHip, LegLength, -dAngle, RFSideHip)
            LegLength = LINELENGTH(FSideHip, P2)
            Call LinePt(FSideHip, P2, LegLength, -dAngle, P2)
            LegLength = LINELENGTH(FSideHip, P3)
            Call LinePt(FSideHip, P3, LegLength, -dAngle, P3)
            LegLength = LINELENGTH(FSideHip, FSideHem)
            Call LinePt(FSideHip, FSideHem, LegLength, -dAngle, FSideHem)
            LegLength = LINELENGTH(FSideHip, RFSideHem)
            Call LinePt(FSideHip, RFSideHem, LegLength, -dAngle, RFSideHem)

            LegLength = LINELENGTH(P2, P3)
            Call LinePt(P2, P3, LegLength, -dAngle, P3)
            LegLength = LINELENGTH(P2, FSideHem)
            Call LinePt(P2, FSideHem, LegLength, -dAngle, FSideHem)
            LegLength = LINELENGTH(P2, RFSideHem)
            Call LinePt(P2, RFSideHem, LegLength, -dAngle, RFSideHem)

            '*** DRAW WAISTLINE ON LEFT SIDE
            Select Case udtStyle.LWaist
                ' Empire dresses (ULength 3) pass CF to EmpireFrontBothSides, other dresses get a
                ' plain line, and other garments a casing.
                Case 2, 3, 5, 10
                    Select Case giGarmentType
                        Case GarmentType.Dress
                            Select Case udtStyle.ULength
                                Case 3
                                    Call EmpireFrontBothSides(CfWaistPt)
                                Case Else
                                    Call AddLineBP(CfWaistPt, FSideWaist)
                            End Select
                        Case Else
                            Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
                    End Select
                Case 1, 9, 13
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            ' DrawCF runs from CF waist to CF hem. The left side is then an arc from the unmoved
            ' side waist through P0 to P2, raised 0.5 first, and a line on to the rotated hem.
            Call DrawCF(CfWaistPt, CfHem)
            P2.Y = P2.Y + 0.5
            Call AddArcBP(FSideWaist, P0, P2)
            Call AddLineBP(P2, FSideHem)

            '*** FRONT RIGHT SIDE
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    Select Case giGarmentType
                        Case GarmentType.Dress
                            ' With ULength 3 no right waist line is drawn in this block; on that
                            ' path the left block's only waist call was EmpireFrontBothSides.
                            If udtStyle.ULength <> 3 Then Call AddLineBP(CfWaistPt, RFSideWaist)
                        Case Else
                            Call DrawSkirtFrontCasing(CfWaistPt, RFSideWaist, 108, colLFront)
                    End Select
                Case 1, 9, 13
                    Call AddLineBP(CfWaistPt, RFSideWaist)
            End Select
            Call AddArcBP(RFSideWaist, P1, P3)
            Call AddLineBP(RFSideHem, P3)
            ' The hem is a straight line between the two rotated hem points.
            Call AddLineBP(FSideHem, RFSideHem)

            '*** ADD SEAMS
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Shirred Skirt Front and Back"
            Call DrawStyleText(dpP0, 108)
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 8
            ' The note converts FinLength by dUnits and rounds with CInt; FinLength 24 and dUnits
            ' 2.54 give 61, followed by sUnits.
            gsPieceName = "Gather left sideseam to " & CInt(udtSetting.FinLength * udtGlobal.dUnits) & " " & udtGlobal.sUnits
            Call AddTextBP(dpP0, gsPieceName)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a wrap-style front on layers 108 (front) and 109 (side front), with an arced edge from
    ''' the right side waist to the middle of the hem. It then adds the flounce named by
    ''' SkirtFlounce.
    ''' </summary>
    Friend Sub KnitCabanaSkirtFront()
        Try

            giFBodySide = FrontBodySide.Center
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RFSideHip.X = -FSideHip.X
            RFSideHip.Y = FSideHip.Y
            RFMidHip.X = -FSideHip.X
            RFMidHip.Y = FSideHip.Y + 0.25
            RFSideHem.X = -FSideHem.X
            RFSideHem.Y = FSideHem.Y

            '*** DRAW WAISTLINE

            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
                Case 1, 9, 13
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            '*** DRAW CASING FOLD
            dpP0.X = CfWaistPt.X
            ' A CF marking runs 5 down from the CF waist through DrawCF, instead of a CF line to
            ' the hem.
            dpP0.Y = CfWaistPt.Y - 5
            Call DrawCF(CfWaistPt, dpP0)

            '*** FRONT LEFT SIDE

            Select Case udtStyle.WaistFit
                Case 3 ''*** STRAIGHT
                    Call AddLineBP(FSideWaist, FSideHip)
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            Call FilledRectangleMarking(FSideHip)
            Call AddLineBP(FSideHip, FSideHem)
            ' P0 is the middle of the front hem. The wrap edge is an arc from the right side waist
            ' to P0, with its middle point 0.1 to higher X and 0.25 above P0. Its length goes to
            ' gdRuffleLength before the flounce routines run at the end.
            Call LocateMid(FSideHem, CfHem, P0)

            dpP0.X = P0.X + 0.1
            dpP0.Y = P0.Y + 0.25
            Call AddArcBP(RFSideWaist, dpP0, P0)
            gdRuffleLength = LENGTHOFARC(RFSideWaist, dpP0, P0)

            ' The hem from the side to P0 is drawn as markings; with seam allowances, an allowance
            ' box reaches SeamAll beyond each end and HemWidth below.
            Call DrawMarkings(FSideHem, P0)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)

                dpP0.X = P0.X + udtSetting.SeamAll
                dpP0.Y = P0.Y
                dpP1.X = P0.X + udtSetting.SeamAll
                dpP1.Y = P0.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)

                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                dpP1.X = P0.X + udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
            End If

            '*** FRONT RIGHT SIDE
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, RFSideWaist, 108, colLFront)
                Case 1, 9, 13
                    Call AddLineBP(CfWaistPt, RFSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, RFSideWaist)
            End Select

            ' Layer 109 is the side front: the right side from waist to hip, the same wrap arc as
            ' on 108, and the right side seam, with its hem again drawn as markings.
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            Select Case udtStyle.WaistFit
                Case 3 ''*** STRAIGHT
                    Call AddLineBP(RFSideWaist, RFSideHip)
                Case Else
                    Call AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
            End Select

            dpP0.X = P0.X + 0.1
            dpP0.Y = P0.Y + 0.25
            Call AddArcBP(RFSideWaist, dpP0, P0)
            Call FilledRectangleMarking(RFSideHip)
            Call AddLineBP(RFSideHip, RFSideHem)
            Call DrawMarkings(P0, RFSideHem)

            If udtSetting.SeamAll > 0 Then
                dpP0.X = RFSideHem.X + udtSetting.SeamAll
                dpP0.Y = RFSideHem.Y
                dpP1.X = RFSideHem.X + udtSetting.SeamAll
                dpP1.Y = RFSideHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = P0.X - udtSetting.SeamAll
                dpP0.Y = P0.Y
                dpP1.X = P0.X - udtSetting.SeamAll
                dpP1.Y = P0.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = RFSideHem.X + udtSetting.SeamAll
                dpP0.Y = RFSideHem.Y - udtSetting.HemWidth
                dpP1.X = P0.X - udtSetting.SeamAll
                dpP1.Y = RFSideHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
            End If

            '*** ADD SEAMS
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)


            dpP0.X = RFSideHip.X - 4
            dpP0.Y = CfWaistPt.Y - 8
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 109)

            dpP0.X = 6
            dpP0.Y = 0
            Call SeparatePieces(109, dpP0)

            '*** RUFFLES
            Select Case udtStyleText.SkirtFlounce
                ' "Circular", "Gathered" and "Handkerchief" each pick a flounce routine; any other
                ' text adds none.
                Case "Circular"
                    Call CircularRuffles(udtSetting.RuffleWidth)
                Case "Gathered"
                    Call StraightRuffles()
                Case "Handkerchief"
                    Call HandkerchiefFlounce(udtSetting.RuffleWidth)
            End Select
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a crossover front on layer 108. The side is flared into one straight line from waist
    ''' to hem, the wrap edge is an arc from the right side waist to that hem point, and its length
    ''' goes to gdRuffleLength.
    ''' </summary>
    Friend Sub KnitCrossoverSkirtFront()
        Try

            giFBodySide = FrontBodySide.Center
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RFSideHip.X = -FSideHip.X
            RFSideHip.Y = FSideHip.Y
            RFMidHip.X = -FSideHip.X
            RFMidHip.Y = FSideHip.Y + 0.25
            RFSideHem.X = -FSideHem.X
            RFSideHem.Y = FSideHem.Y

            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
                Case 1, 9, 13
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            '*** DRAW CASING FOLD
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - 5
            Call DrawCF(CfWaistPt, dpP0)

            '*** LOCATE FLARE
            dpP0.X = udtSetting.FDartPosition
            ' A vertical line at X = FDartPosition from waist Y to hem Y is the reference
            ' INCHtoRAD uses for HemFlare. The side hem is turned about the side waist by -dAngle,
            ' then cut to FinLength + RaiseWaist - SsDrop from it; for example, 24 + 1 - 0.5 gives
            ' 24.5.
            dpP0.Y = CfWaistPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(FSideHem, FSideWaist)
            Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            Call Locate(FSideWaist, FSideHem, udtSetting.FinLength + udtSetting.RaiseWaist - udtSetting.SsDrop, FSideHem)
            Call AddLineBP(FSideWaist, FSideHem)
            ' The hip marker sits HipDepth along the new straight side line, not at FSideHip.
            Call Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
            Call FilledRectangleMarking(dpP0)
            Call LocateMid(FSideHem, CfHem, P0)
            ' The wrap arc's middle point is 0.25 below the right side waist.
            dpP0.X = RFSideWaist.X
            dpP0.Y = RFSideWaist.Y - 0.25

            Call AddArcBP(RFSideWaist, dpP0, FSideHem)
            gdRuffleLength = LENGTHOFARC(RFSideWaist, dpP0, FSideHem)


            '*** DRAW FRONT RIGHT SIDE
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, RFSideWaist, 108, colLFront)
                Case 1, 9, 13
                    Call AddLineBP(CfWaistPt, RFSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, RFSideWaist)
            End Select

            '*** ADD SEAMS
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a contoured front split into a CF piece on layer 108 and a side front on 109. Both
    ''' pieces share a seam that curves from the waist-to-hip line down to hip level and then drops
    ''' straight to the hem.
    ''' </summary>
    Friend Sub KnitContouredSkirtFront()
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            ' P2 is a quarter of the waist-to-hip arc length from the side waist; P0 is the middle
            ' of the hem, and P1 sits directly above it at hip level.
            LegLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)
            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, LegLength / 4, P2)
            Call LocateMid(FSideHem, CfHem, P0)
            P1.X = P0.X
            P1.Y = FSideHip.Y

            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
                Case 1, 9, 13
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            '*** FRONT LEFT SIDE
            Call AddLineBP(FSideWaist, P2)
            ' The P2-to-P1 arc, with its middle point 0.25 above P1, and the P1-to-P0 line are
            ' drawn here and again on layer 109, with a filled circle at P1 on both, so the two
            ' pieces share one edge.
            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            Call AddArcBP(P2, dpP0, P1)
            Call AddLineBP(P0, P1)
            Call FilledCircleMarking(P1)
            ' The CF piece's hem runs from CF hem to P0, and its allowance marking reaches SeamAll
            ' past P0 and HemWidth down.
            Call DrawHemline(CfHem, P0)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = P0.X - udtSetting.SeamAll
                dpP0.Y = P0.Y
                dpP1.X = P0.X - udtSetting.SeamAll
                dpP1.Y = P0.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y - udtSetting.HemWidth
                dpP1.X = P0.X - udtSetting.SeamAll
                dpP1.Y = CfHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
            End If

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            ' With WaistFit 3 the side front gets a straight side from the side waist itself;
            ' otherwise it gets an arc from P2 through FMidHip to the hip.
            Select Case udtStyle.WaistFit
                Case 3 ''*** STRAIGHT
                    Call AddLineBP(FSideWaist, FSideHip)
                Case Else
                    Call AddArcBP(P2, FMidHip, FSideHip)
            End Select

            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            Call AddArcBP(P2, dpP0, P1)
            Call AddLineBP(P0, P1)

            Call FilledCircleMarking(P1)
            Call FilledRectangleMarking(FSideHip)

            '*** SIDE SEAM
            Call AddLineBP(FSideHip, FSideHem)
            Call DrawHemline(FSideHem, P0)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = P0.X + udtSetting.SeamAll
                dpP0.Y = P0.Y
                dpP1.X = P0.X + udtSetting.SeamAll
                dpP1.Y = P0.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                dpP1.X = P0.X + udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawMarkings(dpP0, dpP1)
            End If

            '*** ADD SEAMS
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHip.Y
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 109)

            dpP0.X = FSideHip.X + 4
            dpP0.Y = 0
            Call SeparatePieces(109, dpP0)

            If udtStyle.FKickPleat Then Call DrawFrontKickPleat(0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the contoured front, on layers 112 and 113, with the SeamAll offsets at
    ''' P0 reversed. It has no Try block.
    ''' </summary>
    Friend Sub KnitContouredSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        ' These are the same quarter-arc, mid-hem and hip-level points as on the front, taken from
        ' the back side.
        LegLength = LENGTHOFARC(BSideWaist, BMidHip, BSideHip)
        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, LegLength / 4, P2)
        Call LocateMid(BSideHem, CbHem, P0)
        P1.X = P0.X
        P1.Y = BSideHip.Y

        '***DRAW WAISTLINE ON RIGHT SIDE

        Select Case udtStyle.LWaist
            Case 2, 3, 5, 10
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, 112, colLBack)
            Case 1, 9, 13
                Call AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        Call SkirtBackSeams(CbWaistPt, CbHem)

        '*** DRAW BACK LEFT SIDE
        Call AddLineBP(BSideWaist, P2)
        dpP0.X = P1.X
        dpP0.Y = P1.Y + 0.25
        Call AddArcBP(P2, dpP0, P1)
        Call AddLineBP(P0, P1)
        Call FilledCircleMarking(P1)
        Call DrawHemline(CbHem, P0)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = P0.X + udtSetting.SeamAll
            dpP0.Y = P0.Y
            dpP1.X = P0.X + udtSetting.SeamAll
            dpP1.Y = P0.Y - udtSetting.HemWidth
            Call DrawMarkings(dpP0, dpP1)
            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.HemWidth
            dpP1.X = P0.X + udtSetting.SeamAll
            dpP1.Y = CbHem.Y - udtSetting.HemWidth
            Call DrawMarkings(dpP0, dpP1)
        End If
        ' Layer 113 is the side back, sharing the P2-P1-P0 seam with the back piece.
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        Select Case udtStyle.WaistFit
            Case 3 ''*** STRAIGHT
                Call AddLineBP(BSideWaist, BSideHip)
            Case Else
                Call AddArcBP(P2, BMidHip, BSideHip)
        End Select

        dpP0.X = P1.X
        dpP0.Y = P1.Y + 0.25
        Call AddArcBP(P2, dpP0, P1)
        Call AddLineBP(P0, P1)
        Call FilledCircleMarking(P1)
        Call AddLineBP(BSideHip, BSideHem)
        Call FilledRectangleMarking(BSideHip)
        Call DrawHemline(BSideHem, P0)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BSideHem.X + udtSetting.SeamAll
            dpP0.Y = BSideHem.Y
            dpP1.X = BSideHem.X + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
            Call DrawMarkings(dpP0, dpP1)
            dpP0.X = P0.X - udtSetting.SeamAll
            dpP0.Y = P0.Y
            dpP1.X = P0.X - udtSetting.SeamAll
            dpP1.Y = P0.Y - udtSetting.HemWidth
            Call DrawMarkings(dpP0, dpP1)
            dpP0.X = BSideHem.X + udtSetting.SeamAll
            dpP0.Y = BSideHem.Y - udtSetting.HemWidth
            dpP1.X = P0.X - udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
            Call DrawMarkings(dpP0, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)
        If udtStyle.BKickPleat Then Call DrawBackKickPleat(0)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        dpP0.X = BSideHip.X - 3
        dpP0.Y = BSideHip.Y
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 113)

        ' The two layers get SeparatePieces offsets 4 apart, both based on the front side hip X.
        dpP0.X = FSideHip.X - 4
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)

    End Sub
    
    ''' <summary>
    ''' Draws a scarf-hem front on layer 108 whose side runs in a straight line well out from the
    ''' waist to a point part way down, then straight down to the hem.
    ''' </summary>
    Friend Sub KnitScarfHemSkirtFront()
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' FMidHip becomes a point FinLength - 3 from the side waist, in the direction of
            ' (-(FWaist * 2), FinLength * 0.33). FWaist 7 and FinLength 24 aim at (-14, 7.92) and
            ' stop 21 away. The side hem then takes that X, so the lower side is vertical.
            FMidHip.X = -(FWaist * 2)
            FMidHip.Y = udtSetting.FinLength * 0.33
            Call Locate(FSideWaist, FMidHip, udtSetting.FinLength - 3, FMidHip)
            FSideHem.X = FMidHip.X

            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 108, colLFront)
                Case 1, 13
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                ' The yoke case passes this moved FMidHip as the arc's middle point.
                Case 9
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Select Case udtStyle.WaistFit
                        Case 3 ''*** YOKE THE WHOLE FRONT
                            FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
                        Case Else
                            LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, FSideWaist)
                    End Select
                    CfWaistPt.Y = FSideWaist.Y
                    Call AddLineBP(CfWaistPt, FSideWaist)
            End Select

            '*** DRAW CF AND CB SEAMS
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            '*** FRONT LEFT SIDE
            Call AddLineBP(FSideWaist, FMidHip)

            ' The side is two lines: side waist to FMidHip, marked with a rectangle, then FMidHip
            ' to the side hem.
            Call RectangleMarking(FMidHip)
            Call AddLineBP(FMidHip, FSideHem)

            Call SkirtFrontHemShapes(CfHem, FSideHem)

            '*** ADD SEAMS
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the scarf-hem front, on layer 112. It has no Try block.
    ''' </summary>
    Friend Sub KnitScarfHemSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        ' The aim point's X is -(gdBodyWidth - BWaist * 2); gdBodyWidth 20 and BWaist 7 give -6.
        BMidHip.X = -(gdBodyWidth - (BWaist * 2))
        BMidHip.Y = udtSetting.FinLength * 0.33
        Call Locate(BSideWaist, BMidHip, udtSetting.FinLength - 3, BMidHip)
        BSideHem.X = BMidHip.X

        Select Case udtStyle.LWaist
            Case 2, 3, 5, 10
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, 112, colLBack)
            Case 1, 13
                Call AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case 9
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Select Case udtStyle.WaistFit
                    Case 3 ''*** YOKE THE WHOLE BACK
                        BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
                    Case Else
                        LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth, BSideWaist)
                End Select
                CbWaistPt.Y = BSideWaist.Y
                Call AddLineBP(CbWaistPt, BSideWaist)
        End Select

        Call SkirtBackSeams(CbWaistPt, CbHem)
        Call AddLineBP(BSideWaist, BMidHip)
        Call RectangleMarking(BMidHip)
        Call AddLineBP(BMidHip, BSideHem)

        Call SkirtBackHemShapes(CbHem, BSideHem)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtStyle.BKickPleat Then Call DrawBackKickPleat(0)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Back"
        Call DrawText(dpP0, 112)
        ' The SeparatePieces offset comes from FWaist rather than a hip X; FWaist 7 gives -21.
        dpP0.X = -(FWaist * 3)
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub
End Module
