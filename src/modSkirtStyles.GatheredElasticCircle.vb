Partial Module modSkirtStyles

	'------------------------------------------------------------------------------------------------
	'Procedures in this module include drafting calculations to generate master patterns for
	'   various styles of skirts supported in zalvaNia.
	'   Laying out and calling subroutines that actually draft each style is in modSkirts
	'
	'   Variables defined for this module. (Variables that are used throughout the module).
	'These following variables define points on an arc
	'   used to draw a corner.
	'These points are used to position common locations on the pattern
	'

	'---------------------------------------------------------------------------
	'
	Friend Sub StraightGatheredSkirtFront()
		' Draws the front of a gathered straight skirt. Center front sits at X=0 and the piece
		' runs toward negative X. The hem is at Y=0 and the waist lies above it.
		Try
			'*********************************************************************************
			'This is for a straight skirt with a 4 sided closure treatment,
			'   but without Pleats, Darts, or a Yoke.
			'*********************************************************************************
			'Amount of waist ease changed by skirt gathers for the front and back skirt
			Dim dg As Double
			'Half the width of the flat fabric piece needed to sew a
			'   simple Gathers treatment.
			Dim dHalfFab As Double

			' The two tests together cover every width: below 0.75 gives 0.25, and 0.75 and up
			' gives 0.5.
			If (udtSetting.ButtonWidth < 0.75) Then
				dHalfFab = 0.25
			End If
			If (udtSetting.ButtonWidth >= 0.75) Then
				dHalfFab = 0.5
			End If

			'Get the correct layer and color
			GetLayer(iLayerNum, colLayerColor, 1)
			'
			'Calculate the amount of gathers that go into either the
			'   front or back waist section
			dg = (udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4)
			'
			'Block the Center Front Waist Point
			CfWaistPt.X = 0
			' Length style 3 lifts the waist above the finished length by RaiseWaist. The side hip
			' is still measured down from FinLength.
			If (udtStyle.ULength = 3) Then
				CfWaistPt.Y = (udtSetting.FinLength + udtSetting.RaiseWaist)
			Else
				CfWaistPt.Y = udtSetting.FinLength
			End If
			'
			'Block the Side Waist points
			FSideWaist.X = -dg
			' The side waist copies Y before the center front drop below is applied, so a drop
			' moves only the center front point.
			FSideWaist.Y = CfWaistPt.Y
			'
			'Block the Side Hip points
			FSideHip.X = FSideWaist.X
			' FinLength 24 and HipDepth 8 put the side hip 16 above the hem.
			FSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
			'
			'If there is a center front waist drop, add it in
			Select Case udtStyle.FWaistStyle
				Case 2
					CfWaistPt.Y += udtSetting.CfWaistDepth
				Case 3
					CfWaistPt.Y -= udtSetting.CfWaistDepth
			End Select
			'
			'Block the hemline
			CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			'
			'Draw front seam
			SkirtFrontSeams(CfWaistPt, CfHem)
			'
			'Draw only the front waistline
			'If any other waistline is selected, the
			'   underlining section takes care of that.
			gdFWaistLength = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)
			' Both quarters are the eased waist, not the gathered width dg. A waist of 28 plus
			' ease of 1 gives 7.25, while SkirtGathers 2 makes the drawn waist 14.5 wide.
			gdBWaistLength = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					' Garment type 3 gets a plain waist line for these waist styles; every other
					' garment draws a casing.
					If (giGarmentType = 3) Then
						AddLineBP(CfWaistPt, FSideWaist)
					Else
						DrawSkirtFrontCasing(CfWaistPt, FSideWaist, iLayerNum, colLayerColor)
					End If
				Case Else
					AddLineBP(CfWaistPt, FSideWaist)
			End Select
			'
			'Draw the side seam
			FSideHem.X = -dg
			' FSideHem.X was set to -dg after the hemline calculation, so the side seam drops
			' straight from the side waist. With side button closure 21, the drawn seam runs only
			' from hip to hem.
			If (udtStyle.LClosure = 21) Then
				DrawMarkings(FSideWaist, FSideHip)
				AddLineBP(FSideHip, FSideHem)
				FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
			Else
				'No closures on the side seams
				AddLineBP(FSideWaist, FSideHem)
			End If
			'
			'Draw the front hemline shape
			Select Case udtStyleText.TrainStyle
				Case "Cut On"
					CutOnTrainStraightFront(CfHem, FSideHem)
				Case Else
					SkirtFrontHemShapes(CfHem, FSideHem)
			End Select

			'
			If udtSetting.SeamAll > 0 Then
				' The same number, 108, goes to AddSeams and DrawStyleText for the front piece.
				AddSeams(108, colLFront, True)
			End If
			'
			'Add in the text
			dpP0.X = -4
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"
			DrawStyleText(dpP0, 108)
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub

	''' <summary>
	''' Draws the gathered back, mirroring the front. Center back sits at X=-gdBodyWidth and the
	''' side waist lies dg to its right.
	''' </summary>
	Friend Sub StraightGatheredSkirtBack()
		Try
			GetLayer(iLayerNum, colLayerColor, 2)
			'
			'Calculate the amount of gathers that go into the
			'   back waist section
			Dim dg As Double = (udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4) 'amount of gathers needed
			'
			'Block the Center Back Waist Point
			CbWaistPt.X = -gdBodyWidth
			If (udtStyle.ULength = 3) Then
				CbWaistPt.Y = (udtSetting.FinLength + udtSetting.RaiseWaist)
			Else
				CbWaistPt.Y = udtSetting.FinLength
			End If
			'
			'Block the Side Waist Point
			BSideWaist.X = -(gdBodyWidth - dg)
			' gdBodyWidth 20 and dg 14.5 put the side waist at X=-5.5.
			BSideWaist.Y = CbWaistPt.Y
			'
			'Block the Side Hip Point
			BSideHip.X = BSideWaist.X
			BSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
			'
			'Raise Waist for CB Drop
			Select Case udtStyle.BWaistStyle
				Case 2
					CbWaistPt.Y += udtSetting.CbWaistDepth
				Case 3
					CbWaistPt.Y -= udtSetting.CbWaistDepth
			End Select
			'
			'Block the Center Back Hemline
			CbHem.X = CbWaistPt.X
			CbHem.Y = 0
			' Hem shape 7 drops the center back hem below Y=0 by FrontHemDepth before the side hem
			' is worked out from it.
			Select Case udtStyle.HemShape
				Case 7
					CbHem.Y -= udtSetting.FrontHemDepth
			End Select
			CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
			'
			'Draw the center back seam
			SkirtBackSeams(CbWaistPt, CbHem)
			'
			'Draw the waistline
			BSideHem.X = BSideWaist.X
			Select Case udtStyle.LWaist
				Case 2, 3, 5, 10
					If (giGarmentType = 3) Then
						AddLineBP(CbWaistPt, BSideWaist)
					Else
						DrawSkirtBackCasing(CbWaistPt, BSideWaist, iLayerNum, colLayerColor)
					End If
				Case Else
					AddLineBP(CbWaistPt, BSideWaist)
			End Select
			'
			'Draw the side seam
			If (udtStyle.LClosure = 21) Then
				DrawMarkings(BSideWaist, BSideHip)
				AddLineBP(BSideHip, BSideHem)
				BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
			Else
				'No closures on the side seams
				AddLineBP(BSideWaist, BSideHem)
			End If
			'
			'Draw the back hemline
			Select Case udtStyleText.TrainStyle
				Case "Cut On"
					CutOnTrainStraightBack(CbHem, BSideHem)
				Case Else
					SkirtBackHemShapes(CbHem, BSideHem)
			End Select

			'
			If udtSetting.SeamAll > 0 Then
				AddSeams(112, colLBack, True)
			End If
			'
			'Add in the text
			dpP0.X = CbWaistPt.X + 4
			dpP0.Y = CbWaistPt.Y - 4
			gsPieceName = "Skirt Back"
			DrawText(dpP0, 112)
			'
			'Separate the pieces and lay out the skirt back pieces
			GetSeparatePiecesBackOffset(dpP0)
			SeparatePieces(112, dpP0)
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub

	''' <summary>
	''' Draws a gathered skirt as one half-ring centered at (pHemLine, pHemLine). The inner
	''' semicircle has radius dRadius and the outer one lies pHipDepth further out.
	''' </summary>
	Friend Sub GatheredCircleSkirt()
		GetLayer(iLayerNum, colLayerColor, 1)
		GetExtensions(FExtension, BExtension)
		'
		'Calculate the location of the hem line as a function of
		'   body length.
		Dim pHemLine As Integer 'Initializes the length of the skirt from the waist plate
		Dim pHipDepth As Double 'Initializes the location of the waist plate front to back
		Dim dRadius As Double 'Raduis of the circular hemline
		Dim dHemCir As Double 'Circumference of the hemline
		' pHemLine is an Integer, so FinLength is rounded to a whole number here and the arc
		' center sits on whole units.
		pHemLine = udtSetting.FinLength
		pHipDepth = udtSetting.FinLength
		If (udtStyle.ULength = 3) Then
			pHipDepth = (udtSetting.FinLength + udtSetting.RaiseWaist)
		End If
		'
		'Calculate the amount of gathers that go
		'   into the skirt front and back
		dHemCir = ((udtMeas.WaistCir + udtSetting.WaistEase) * udtSetting.SkirtGathers)
		'
		'Divide the circumference of the hemline by 2*PI
		'   to find the radius of that arc
		dRadius = dHemCir / (2 * Math.PI)
		'
		'Draw the concave portion of the curveline at the bottom of the skirt
		dpP0.X = pHemLine - dRadius
		dpP0.Y = pHemLine
		dpP1.X = pHemLine
		dpP1.Y = pHemLine - dRadius
		dpP2.X = pHemLine + dRadius
		dpP2.Y = pHemLine
		' The three points give a semicircle of length πr, half of dHemCir. A waist of 29 with
		' gathers 2 gives 58, r of about 9.23 and an arc of about 29.
		AddArcBP(dpP0, dpP1, dpP2)
		'
		'Add in the Closures before drawing the corners
		Select Case udtStyle.UClosure
			' UClosure values other than 0 to 3 draw no straight edges between the two arcs.
			Case 0
				dpP0.X = (pHemLine - dRadius)
				dpP0.Y = pHemLine
				dpP1.X = pHemLine - dRadius - pHipDepth
				dpP1.Y = pHemLine
				DrawCB(dpP0, dpP1)
				'
				dpP0.X = (pHemLine + dRadius)
				dpP0.Y = pHemLine
				dpP1.X = pHemLine + dRadius + pHipDepth
				dpP1.Y = pHemLine
				DrawCF(dpP0, dpP1)
			' The zipper extension is a box FExtension high above the right-hand edge, closed at
			' both ends.
			Case 1, 2
				'Side Zipper Closure
				'Draw the left hand side of the side zipper
				dpP0.X = (pHemLine - dRadius)
				dpP0.Y = pHemLine
				dpP1.X = pHemLine - dRadius - pHipDepth
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)
				'
				'Draw the right hand side of the side zipper
				dpP0.X = (pHemLine + dRadius)
				dpP0.Y = pHemLine
				dpP1.X = pHemLine + dRadius + pHipDepth
				dpP1.Y = pHemLine
				DrawCF(dpP0, dpP1)
				'
				'Draw the extension of the front zipper.
				dpP0.X = (pHemLine + dRadius)
				dpP0.Y = pHemLine + FExtension
				dpP1.X = pHemLine + dRadius + pHipDepth
				dpP1.Y = pHemLine + FExtension
				AddLineBP(dpP0, dpP1)
				'
				'Draw the finished edge of the front zipper
				dpP0.X = (pHemLine + dRadius)
				dpP0.Y = pHemLine + FExtension
				dpP1.X = pHemLine + dRadius
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)
				'
				'Draw the front zipper opening
				dpP0.X = (pHemLine + dRadius + pHipDepth)
				dpP0.Y = pHemLine + FExtension
				dpP1.X = (pHemLine + dRadius + pHipDepth)
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)

			Case 3
				'Side Seam Opening
				'Draw the left hand side of the opening
				dpP0.X = (pHemLine - dRadius)
				dpP0.Y = pHemLine
				dpP1.X = pHemLine - dRadius - pHipDepth
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)
				'
				'Draw the right hand side of the opening
				dpP0.X = (pHemLine + dRadius)
				dpP0.Y = pHemLine
				dpP1.X = pHemLine + dRadius + pHipDepth
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)
		End Select
		'
		'Draw the corners on the skirt
		'Draw the concave portion of the curveline at the bottom of the skirt
		dpP0.X = (pHemLine - dRadius - pHipDepth)
		dpP0.Y = pHemLine
		dpP1.X = pHemLine
		dpP1.Y = pHemLine - dRadius - pHipDepth
		dpP2.X = pHemLine + dRadius + pHipDepth
		dpP2.Y = pHemLine
		' The outer arc has radius dRadius + pHipDepth, so the gap between the arcs is pHipDepth.
		AddArcBP(dpP0, dpP1, dpP2)
		'
		'Add in text
		dpP0.X = pHemLine + 5
		dpP0.Y = pHemLine - 10
		gsPieceName = "Skirt Front/Back"
		DrawStyleText(dpP0, 108)
		'
		AddSeams(108, colLFront, True)
	End Sub

	''' <summary>
	''' Draws the elastic-waist front from the shared skirt dimensions. The waist and the upper side
	''' seam are three-point arcs, not straight lines.
	''' </summary>
	Friend Sub StraightSkirtElasticFront()
		Try
			'*********************************************************************************
			'This is for a straight skirt with only one side seam.
			'*********************************************************************************
			'Get the correct layer and color
			GetLayer(iLayerNum, colLayerColor, 1)
			'
			'Get the Front and Back Skirt Crotch Width
			'   and the front and sideseam darts 
			GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			'
			'Block the hemline on the front and back skirt
			CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
			'
			'Draw front seam
			SkirtFrontSeams(CfWaistPt, CfHem)
			'
			'Draw the front waistline
			dpP0.X = -0.25
			dpP0.Y = CfWaistPt.Y - 0.01
			' The middle point sits 0.01 below center front and 0.25 toward the side. Since an arc
			' is never shorter than its chord, gdFWaistLength is at least the straight waist
			' distance.
			AddArcBP(CfWaistPt, dpP0, FSideWaist)
			'Note: The waistlines for the elastic style skirts
			'are used to drape around the body, similar to the
			'action of a pair of underwear. They are arcs and
			'not straight lines.
			gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)
			'
			'Draw the side hip points.
			dpP1.X = FSideHip.X
			dpP1.Y = (FSideHip.Y + 0.25)
			' The middle point sits 0.25 above the hip, which bends the side seam between waist
			' and hip.
			AddArcBP(FSideWaist, dpP1, FSideHip)
			'Mark the Side Hip Point
			FilledRectangleMarking(FSideHip)
			'
			'Add in the hemline point. If the hem is swept,
			'   add extra fabric here
			If (udtStyle.HemlineSweep = 3) Then
				' A swept hem moves the front side hem 1 unit toward positive X; the back moves it
				' 1 unit the other way.
				FSideHem.X = FSideHip.X + 1
			Else
				FSideHem.X = FSideHip.X
			End If
			FSideHem.Y = 0
			'
			'Draw the sideseam
			If (udtStyle.SsBoxPleat) Then
				DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
			Else
				AddLineBP(FSideHip, FSideHem)
			End If
			'
			'Draw the underlining
			'If there is no hem treatment, then add it in and
			'   draw the underlining of the hem facing in a
			'   different layer.
			If (udtStyle.TrainStyle <> 1) Then
				' With numeric train style 1 no hem line is drawn, yet the hem length below is
				' still taken.
				If (udtStyle.HemlineTreatment > 0) Then
					AddLineBP(FSideHem, CfHem)
				Else
					DrawHemline(FSideHem, CfHem)
				End If
			End If
			' The hem length adds gdFHemlineExt to the straight side-to-center distance.
			gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
			'
			'Draw the Cut on Trains on the front skirt
			Select Case udtStyleText.TrainStyle
				Case "Cut On"
					CutOnTrainStraightFront(CfHem, FSideHem)
				Case Else
					SkirtFrontHemShapes(CfHem, FSideHem)
			End Select

			'
			'Add tuck for Crotch extension when the wearer is sitting.
			'Over the crotch, the fabric needs to be longer to accomodate
			'   the natural movement of the fabric as the leg moves and
			'   crosses. This distance increases fabric from the waist
			'   by 2 1/2 inches.
			If (udtMeas.SeatedFigure = True) Then
				' The crotch tuck and the hip dart are both added only for a seated figure.
				DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
			End If
			If (udtMeas.SeatedFigure = True) Then
				DrawFrontHipDart(FSideWaist, FSideHip)
			End If
			'
			'Draw the Kick Pleat
			If (udtStyle.FKickPleat = True) Then
				DrawFrontKickPleat(0)
			End If
			'
			If udtSetting.SeamAll > 0 Then
				AddSeams(108, colLFront, True)
			End If
			'
			'Add in the text
			dpP0.X = -6
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"
			DrawStyleText(dpP0, 108)
			'
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub

	''' <summary>
	''' Draws the elastic-waist back. It fetches the skirt dimensions again rather than relying on
	''' values left by the front.
	''' </summary>
	Friend Sub StraightSkirtElasticBack()
		GetLayer(iLayerNum, colLayerColor, 2)
		'
		'Get the Front and Back Skirt Crotch Width
		'   and the front and sideseam darts 
		GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
		'
		'Support some new styles of folds on
		'   the front and sideseams
		CalcSkirtDartUptake(FDart, BDart, SDart)
		'
		'Block the hemline on the back skirt
		CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		'
		'Draw the back seam
		SkirtBackSeams(CbWaistPt, CbHem)
		'
		'Draw the back waistline
		dpP0.X = CbWaistPt.X + 0.25
		dpP0.Y = CbWaistPt.Y - 0.01
		AddArcBP(CbWaistPt, dpP0, BSideWaist)
		'Note: The waistlines for the elastic style skirts
		'are used to drape around the body, similar to the
		'action of a pair of underwear. They are arcs and
		'not straight lines.
		gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)
		'
		'Draw the back side hip point using and arc
		dpP1.X = BSideHip.X
		dpP1.Y = (BSideHip.Y + 0.25)
		AddArcBP(BSideWaist, dpP1, BSideHip)
		'
		'If the hem is swept out, then add in that extra fabric here.
		If (udtStyle.HemlineSweep = 3) Then
			BSideHem.X = BSideHip.X - 1
		Else
			BSideHem.X = BSideHip.X
		End If
		BSideHem.Y = 0
		'
		'Draw in the side seam
		If (udtStyle.SsBoxPleat) Then
			DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
		Else
			AddLineBP(BSideHip, BSideHem)
		End If
		'
		'Mark the side Hip Point
		FilledRectangleMarking(BSideHip)
		'
		'Draw the underlining
		'If there is no hem treatment, then add it in and
		'   draw the underlining of the hem facing in a
		'   different layer.
		If (udtStyle.TrainStyle <> 1) Then
			If (udtStyle.HemlineTreatment > 0) Then
				AddLineBP(BSideHem, CbHem)
			Else
				DrawHemline(BSideHem, CbHem)
			End If
		End If
		gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt
		'
		'Draw the Cut on Trains on the back skirt
		Select Case udtStyleText.TrainStyle
			Case "Cut On"
				CutOnTrainStraightBack(CbHem, BSideHem)
			Case Else
				SkirtBackHemShapes(CbHem, BSideHem)
		End Select
		'
		If udtSetting.SeamAll > 0 Then
			AddSeams(112, colLBack, True)
		End If
		'
		'Draw the back Kick Pleat
		Select Case giGarmentType
			Case 3
				' Type 3 needs back closure 1 and other garments need lower closure 4. Both also
				' need no hem treatment and the kick pleat selected.
				If ((udtStyle.BClosure = 1) And (udtStyle.HemlineTreatment = 0) And (udtStyle.BKickPleat = True)) Then
					DrawBackKickPleat(0)
				End If
			Case Else
				If ((udtStyle.LClosure = 4) And (udtStyle.HemlineTreatment = 0) And (udtStyle.BKickPleat = True)) Then
					DrawBackKickPleat(0)
				End If
		End Select
		'
		'Add in the text
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Skirt Back"
		DrawText(dpP0, 112)
		'
		'Separate the pieces and lay out the skirt back pieces
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(112, dpP0)
	End Sub

	''' <summary>
	''' Draws a full circle skirt as a half-ring centered at (0, pHemLine). dRadius comes from a
	''' fitted circumference chosen by garment type and length. pHemLine serves as both the center
	''' height and the width of the ring.
	''' </summary>
	Friend Sub CircleSkirt()
		GetLayer(iLayerNum, colLayerColor, 1)
		GetExtensions(FExtension, BExtension)
		'
		'Calculate the location of the hem line as a function of
		'   body length.
		Dim pHemLine As Integer 'Initializes the length of the skirt from the waist plate
		Dim dRadius As Double 'Raduis of the circular hemline
		Dim iClosure As Integer 'Closure option used for the opening
		'
		Select Case giGarmentType
			Case 3  'Evening Rx
				iClosure = udtStyle.UClosure
				Select Case udtStyle.ULength
					Case 1  'Short Evening Rx
						Dim StWaist As Double
						StWaist = (gdFStWaistLen + gdBStWaistLen) * 2
						' This reduces to StWaist/(2π). Lengths of 7 and 7.5 give StWaist 29 and
						' dRadius of about 4.62.
						dRadius = ((StWaist / 2) / (2 * Math.PI)) * 2
						' Any StyleName other than Yoked or Circle leaves pHemLine at 0.
						Select Case udtStyle.StyleName
							Case "Yoked"
								'Set the Hem Line depth as function of body length.
								pHemLine = (udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist))
							Case "Circle"
								pHemLine = udtSetting.FinLength
						End Select
					Case 2  'Knee Length Evening Rx
						dRadius = (udtMeas.WaistCir + udtSetting.WaistEase) / (2 * Math.PI)
						' Any StyleName other than Yoked or Circle leaves pHemLine at 0.
						Select Case udtStyle.StyleName
							Case "Yoked"
								'Set the Hem Line depth as function of body length.
								pHemLine = (udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist))
							Case "Circle"
								pHemLine = udtSetting.FinLength
						End Select
					Case 3  'Long Evening Rx
						'Circle is along the waist
						dRadius = ((gdEmpireFWaistLength + gdEmpireBWaistLength) * 2) / (2 * Math.PI)
						Select Case udtStyle.StyleName
							Case "Yoked"
								'Yoked is along the hips
								pHemLine = (udtSetting.FinLength - udtSetting.HipDepth)
							Case Else 'The circle Evening Rx skirt is low waisted
								pHemLine = (udtSetting.FinLength + udtSetting.RaiseWaist)
						End Select
					Case 4  'Girls Evening Rx
						Select Case udtStyle.WaistFit
							Case 2  'Mid Riff
								'If the garment is laying flat,
								'   and the waist is EXACTLY at the
								'   midriff line, this circumference
								'   is 2 x the circumference of a circle
								'   with the radius of the waist to front hip line
								dRadius = ((gdFStWaistLen + gdBStWaistLen) * 2) / (2 * Math.PI)
							Case Else 'On or Below Hips
								dRadius = (udtMeas.HipCir + udtSetting.HipEase) / (2 * Math.PI)
						End Select
						pHemLine = (udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist))
				End Select
			Case 8  'Girls Casual
				iClosure = udtStyle.LClosure
				If (udtStyle.StyleName = "Circle") Then
					Select Case udtStyle.LWaist
						Case 3  'Hip Casing Waistline
							dRadius = (udtMeas.HipCir + udtSetting.HipEase) / (2 * Math.PI)
							' A hip casing sizes both the circle and the quarter waist lengths
							' from the eased hip instead of the waist.
							gdFWaistLength = ((udtMeas.HipCir + udtSetting.HipEase) / 4)
							gdBWaistLength = gdFWaistLength
						Case Else  'All other waistbands work along the waist
							dRadius = (udtMeas.WaistCir + udtSetting.WaistEase) / (2 * Math.PI)
							gdFWaistLength = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)
							gdBWaistLength = gdFWaistLength
					End Select
					pHemLine = udtSetting.FinLength
				ElseIf (udtStyle.StyleName = "Yoked") Then  'Yoked style
					dRadius = (udtMeas.HipCir + udtSetting.HipEase) / (2 * Math.PI)
					pHemLine = udtSetting.FinLength - udtSetting.LYokeDepth
				End If
		End Select
		'
		'Draw the concave portion of the curveline at the bottom of the skirt
		dpP0.X = -dRadius
		dpP0.Y = pHemLine
		dpP1.X = 0
		dpP1.Y = pHemLine - dRadius
		dpP2.X = dRadius
		dpP2.Y = pHemLine
		' The semicircle is πr long, half the fitted circumference. A circumference of 29 gives r
		' of about 4.62 and an arc of 14.5.
		AddArcBP(dpP0, dpP1, dpP2)
		'
		'Add in the Closures before drawing the corners
		Select Case iClosure
			' These closures draw a front extension box FExtension high, the same for each option.
			Case 1, 2, 7, 13
				'These closure options are all the same for a single circle skirt.
				'Draw the left hand side of the side seam
				dpP0.X = -dRadius
				dpP0.Y = pHemLine
				dpP1.X = -(dRadius + pHemLine)
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)
				'
				'Draw the right hand side of the side seam
				dpP0.X = (dRadius)
				dpP0.Y = pHemLine
				dpP1.X = (dRadius + pHemLine)
				dpP1.Y = pHemLine
				DrawCF(dpP0, dpP1)
				'
				'Draw the extension of the front closure.
				dpP0.X = (dRadius)
				dpP0.Y = pHemLine + FExtension
				dpP1.X = (pHemLine + dRadius)
				dpP1.Y = pHemLine + FExtension
				AddLineBP(dpP0, dpP1)
				'
				'Draw the finished edge of the front closure
				dpP0.X = (dRadius)
				dpP0.Y = pHemLine
				dpP1.X = (dRadius)
				dpP1.Y = pHemLine + FExtension
				AddLineBP(dpP0, dpP1)
				'
				'Draw the front closure Opening
				dpP0.X = (dRadius + pHemLine)
				dpP0.Y = pHemLine + FExtension
				dpP1.X = (dRadius + pHemLine)
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)
			Case 8
				'Draw the left hand side of the side seam
				dpP0.X = -dRadius
				dpP0.Y = pHemLine
				dpP1.X = -(dRadius + pHemLine)
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)
				'
				'Draw the right hand side of the side seam
				dpP0.X = (dRadius)
				dpP0.Y = pHemLine
				dpP1.X = (dRadius + pHemLine)
				dpP1.Y = pHemLine
				DrawCF(dpP0, dpP1)
				'
				'Draw the extension of the front CF using the same 1/2 inch
				'that is standard for back zippers and Bottomline Casings.
				dpP0.X = (dRadius)
				' Here the extension is FExtension + 1, with a second center front line drawn at
				' FExtension.
				dpP0.Y = pHemLine + FExtension + 1
				dpP1.X = (pHemLine + dRadius)
				dpP1.Y = pHemLine + FExtension + 1
				AddLineBP(dpP0, dpP1)
				'
				'Draw the finished edge of the front CF
				dpP0.X = (dRadius)
				dpP0.Y = pHemLine
				dpP1.X = (dRadius)
				dpP1.Y = pHemLine + FExtension + 1
				AddLineBP(dpP0, dpP1)
				'
				'Draw the closure Opening
				dpP0.X = (dRadius + pHemLine)
				dpP0.Y = pHemLine + FExtension + 1
				dpP1.X = (dRadius + pHemLine)
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)
				'
				'Draw the extension on the far side of the CF to keep the
				'   waist circumference right.
				dpP0.X = (dRadius)
				dpP0.Y = pHemLine + FExtension
				dpP1.X = ((dRadius) + pHemLine)
				dpP1.Y = pHemLine + FExtension
				DrawCF(dpP0, dpP1)
			Case Else
				'Side Seam Opening
				'Draw the left hand side of the Opening
				dpP0.X = -dRadius
				dpP0.Y = pHemLine
				dpP1.X = -(dRadius + pHemLine)
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)
				'
				'Draw the right hand side of the Opening
				dpP0.X = (dRadius)
				dpP0.Y = pHemLine
				dpP1.X = (dRadius + pHemLine)
				dpP1.Y = pHemLine
				AddLineBP(dpP0, dpP1)
		End Select
		'
		'Draw a corner at the bottom of the skirt
		dpP0.X = -(dRadius + pHemLine)
		dpP0.Y = pHemLine
		dpP1.X = 0
		' The outer arc's lowest point is pHemLine - (dRadius + pHemLine), which is -dRadius.
		dpP1.Y = -dRadius
		dpP2.X = (pHemLine + dRadius)
		dpP2.Y = pHemLine
		AddArcBP(dpP0, dpP1, dpP2)
		'
		'Add in text
		dpP0.X = 5
		dpP0.Y = pHemLine - 10
		gsPieceName = "Skirt Front/Back"
		DrawStyleText(dpP0, 108)

		If udtSetting.SeamAll > 0 Then
			AddSeams(108, colLFront, True)
		End If

		' Only the yoked style is separated into its own layout position.
		If (udtStyle.StyleName = "Yoked") Then
			GetSeparatePiecesFrontOffset(dpP0)
			SeparatePieces(108, dpP0)
		End If
	End Sub

End Module
