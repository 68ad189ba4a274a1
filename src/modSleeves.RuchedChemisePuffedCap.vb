' Drafts sleeve pattern pieces onto CAD layers: a three-piece ruched sleeve (back, mid and front),
' a gathered rectangular chemise sleeve, a one-piece puffed cap sleeve and an underarm gusset. The
' ruched and puffed drafts turn armhole lengths into a cap height. They get each bicep half from a
' right triangle and place cap control points with Locate and FindInt. They then draw arcs and
' lines and publish cap lengths and differences in module-level globals. GetSleeveCapline supplies
' the capline and cap height ratio for the ruched sleeve. Scratch points such as dpP0, dpP1 and P0
' are module-level and reused, so each value must be set right before the call that reads it.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors.XtraMessageBox
Imports System.windows.Forms
Partial Module modSleeves
	
	' Point array for drawing the side seam
	
	' Dimensions for the half circle layout.
	
	' Dimension for the Exceed Sleeve
	
	'************************************************************************************
	Friend Sub RuchedSleeve()
		
		' Hem points that split the hem between the back, mid and front pieces.
		Dim BMidHem, FMidHem As modStructures.Point2d

		Try

        gbShirtSleeve = False
		' GetSleeveCapline
		GetSleeveCapline(FCapline, BCapline, CapHeight)
		' Cap height is the average capline times the ratio from GetSleeveCapline, plus a fixed
		' setting; e.g. capline 9 front and 10 back at ratio 0.5 gives 4.75 plus SleeveCapHeight.
		Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight
		
		' Each capline is the hypotenuse and Cap the vertical leg, so the bicep half is the other
		' leg; back capline 10 and Cap 6 give 8. A Cap larger than the capline makes Math.Sqrt
		' return NaN, which then flows into every point.
		BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
		FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
		Bicep = BBicep + FBicep
		
		' Elbow stays under both the measured and the drafted bicep; drafted 13 against measured
		' 12 gives 11.875, drafted 11 gives 10.75.
		If Bicep > udtMeas.Bicep Then 
			Elbow = udtMeas.Bicep - 1 / 8
		Else
			Elbow = Bicep - 1 / 4
		End If
		
		FElbow = udtSetting.SleeveElbowCir / 2
		BElbow = udtSetting.SleeveElbowCir / 2
		' The hem sits on y = 0, the bicep line on y = SleeveLength and the crown on y =
		' SleeveLength + Cap.
		SlvLength = Cap + udtSetting.SleeveLength
		UArmLength = udtSetting.SleeveLength
		' The bicep runs from -BBicep to +FBicep, so its midpoint is (FBicep - BBicep) / 2; BBicep
		' 8 and FBicep 6 give -1.
		CenterBicep = - (BBicep - Bicep / 2)
		
		ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
		Wrist = udtSetting.SleeveHemCir / 2
		
		' Locate the back bicep control point.
		dpP0.X = - (BBicep - BBicep / 8)
		dpP0.Y = UArmLength
		dpP1.X = - (Bicep / 8)
		dpP1.Y = SlvLength
		Distance = BBicep / 8
		' Cap1 lies BBicep/8 from a point seven-eighths of the way out the back bicep, heading
		' toward the crown-side point at -Bicep/8.
		Call Locate(dpP0, dpP1, Distance, Cap1)
		' Find the back cap control point.
		PtA.X = - (BBicep - BBicep / 2)
		PtA.Y = UArmLength
		PtB.X = - (Elbow / 4)
		PtB.Y = ShldElbow
		PtC.X = - (Bicep / 8)
		PtC.Y = SlvLength
		PtD.X = - (BBicep - BBicep / 8)
		PtD.Y = UArmLength
		FindInt(PtA, PtB, PtC, PtD, Cap2)
		Call Locate(Cap2, PtA, - 0.25, Cap2)
		
		' Locate the front bicep control point.
		dpP0.X = - (Bicep / 8)
		dpP0.Y = SlvLength
		dpP1.X = - (BBicep - BBicep / 8)
		dpP1.Y = UArmLength
		Distance = Bicep / 8
		' Cap3 is where the back piece meets the mid piece at the top.
		Call Locate(dpP0, dpP1, Distance, Cap3)
		
		' Locate the front bicep control point.
		' Front bicep arc
		dpP0.X = FBicep / 2 + FBicep / 4
		dpP0.Y = UArmLength
		dpP1.X = Bicep / 8
		dpP1.Y = SlvLength
		Distance = FBicep / 4
		Call Locate(dpP0, dpP1, Distance, Cap4)
		
		dpP0.X = Bicep / 8
		dpP0.Y = SlvLength
		dpP1.X = FBicep / 2 + FBicep / 4
		dpP1.Y = UArmLength
		Distance = Bicep / 8
		' Cap5 is the matching top corner between the mid and front pieces, as Cap4 is the front
		' counterpart of Cap1.
		Call Locate(dpP0, dpP1, Distance, Cap5)
		
		BUArmPt.X = - BBicep
		BUArmPt.Y = UArmLength
		BElbowPt.X = - BElbow
		BElbowPt.Y = ShldElbow
		FUarmPt.X = FBicep
		FUarmPt.Y = UArmLength
		FElbowPt.X = FElbow
		FElbowPt.Y = ShldElbow
        ' Wrist points are centred under the bicep midpoint, and their Y works out to 0 because
        ' UArmLength equals SleeveLength.
        BWristPt.X = CenterBicep - Wrist
        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
        FWristPt.X = CenterBicep + Wrist
        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
        ' The wrist points are a full hem circumference apart, so stepping a third in from each
        ' end splits the hem into equal thirds; with a hem of 9 the mid points sit 3 in from each
        ' wrist point.
        Call Locate(BWristPt, FWristPt, udtSetting.SleeveHemCir / 3, BMidHem)
        Call Locate(FWristPt, BWristPt, udtSetting.SleeveHemCir / 3, FMidHem)

        ' Locate the mid point for the arc this is the back sleeve
        '**********************************************************************************
        gActiveCAD.SetLayer(-1, 119)
        ' Each piece gets its own layer so AddSeams and SeparatePieces can later act on one piece
        ' at a time.
        gActiveCAD.SetColor(-1, colSleeve)

        dpP1.X = BUArmPt.X + 0.25
        dpP1.Y = BUArmPt.Y
        AddArcBP(BUArmPt, dpP1, Cap1)
        ' LENGTHOFARC takes the same three points as AddArcBP, so the recorded length matches the
        ' drawn curve.
        BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

        Call AddLineBP(Cap1, Cap3)
        BCap2 = LINELENGTH(Cap1, Cap3)

        Call Locate(Cap1, Cap3, 1.5, dpEasePt)
        Call EaseCircleMarking(dpEasePt)
        ' Offsetting by gdBArmBot - BCap1 along the straight segment puts the notch gdBArmBot from
        ' the underarm measured along the cap; gdBArmBot 3 and BCap1 1.2 place it 1.8 past Cap1.
        Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
        Call FilledCircleMarking(P0)

        ' Add the back underarm sleeve
        Call AddLineBP(BUArmPt, BWristPt)
        ' The back piece is closed from Cap3 down to the first hem third.
        Call AddLineBP(Cap3, BMidHem)
        Call AddLineBP(BWristPt, BMidHem)

        ' The back grainline runs through the notch's x, from 4 below the crown to 1 above the
        ' hem.
        dpP0.X = P0.X
        dpP0.Y = SlvLength - 4
        dpP1.X = dpP0.X
        dpP1.Y = BWristPt.Y + 1
        Call DrawGrainline(dpP0, dpP1)

        ' Piece identification text
        dpP0.X = dpP0.X - 2
        dpP0.Y = SlvLength - 6
        gsPieceName = udtStyleText.SleeveStyle & " Back Sleeve"
        DrawText(dpP0, 119)
        '******************************************************************************


        ' Locate the mid point for the arc this is the mid sleeve 
        '**********************************************************************************
        gActiveCAD.SetLayer(-1, 120)
        ' The mid piece carries the crown; both crown arcs start at (0, SlvLength) and end at Cap3
        ' and Cap5.
        gActiveCAD.SetColor(-1, colUSleeve)

        dpP0.X = 0
        dpP0.Y = SlvLength
        dpP1.X = -0.25
        dpP1.Y = SlvLength
        AddArcBP(dpP0, dpP1, Cap3)
        BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

        ' The back cap total is complete only here, because its third segment is the crown arc on
        ' the mid piece.
        gdBCapLength = BCap1 + BCap2 + BCap3

        dpP0.X = 0
        dpP0.Y = SlvLength
        dpP1.X = 0.25
        dpP1.Y = SlvLength
        AddArcBP(dpP0, dpP1, Cap5)
        FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

        ' Add the back mid sleeve
        P0.X = BMidHem.X
        ' The mid piece's hem points drop by SlvLength, so its sides run to y = -SlvLength, far
        ' longer than the back and front sides that end at y = 0.
        P0.Y = BMidHem.Y - SlvLength
        P1.X = FMidHem.X
        P1.Y = FMidHem.Y - SlvLength
        AddLineBP(Cap3, P0)
        Call AddLineBP(Cap5, P1)
        Call AddLineBP(P0, P1)

        'Add Grainline
        dpP0.X = 0
        dpP0.Y = SlvLength - 2
        dpP1.X = 0
        dpP1.Y = BWristPt.Y + 1
        DrawGrainline(dpP0, dpP1)

        If udtStyle.ArmholeType = 3 Then
            CapDiff = 0
            gdCapDiff = 0
        End If

        ' Piece identification text
        dpP0.X = -1
        dpP0.Y = SlvLength - 3
        gsPieceName = udtStyleText.SleeveStyle & " Mid Sleeve"
        DrawText(dpP0, 120)

        '**********************************************************************************

        ' Front Sleeve
        '**********************************************************************************
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)


        AddLineBP(Cap4, Cap5)
        ' FCap2 is the straight run of the front cap, matching BCap2 on the back.
        FCap2 = LINELENGTH(Cap4, Cap5)

        EaseCircleMarking(Cap4)

        dpP1.X = FUarmPt.X - 0.25
        dpP1.Y = FUarmPt.Y
        AddArcBP(Cap4, dpP1, FUarmPt)
        FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

        ' The front cap total adds the mid piece's front crown arc to the front piece's own line
        ' and arc.
        gdFCapLength = FCap1 + FCap2 + FCap3

        ' The front notch is placed like the back one but marked with a filled rectangle, where
        ' the back uses a filled circle.
        Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
        FilledRectangleMarking(dpP1)

        Call AddLineBP(FUarmPt, FWristPt)
        Call AddLineBP(Cap5, FMidHem)
        Call AddLineBP(FWristPt, FMidHem)

        ' dpP1 still holds the front notch point, so the front grainline passes through it.
        dpP0.X = dpP1.X
        dpP0.Y = SlvLength - 4
        dpP1.X = dpP0.X
        dpP1.Y = BWristPt.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.Y = SlvLength - 6
        gsPieceName = udtStyleText.SleeveStyle & " Front Sleeve"
        DrawText(dpP0, 101)
        '**********************************************************************************


        Select Case udtGlobal.iUnits
            ' In inches both differences are rounded to 0.01. CapDiff is half of front excess
            ' minus back excess; front 0.5 and back 0.3 give CapDiff 0.1 and gdCapDiff 0.8.
            Case 0  ' Inches
                gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                CapDiff = Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)
                gdCapDiff = gdCapDiff + gdBCapDiff
            Case 1  ' Centimeters
                ' For centimetres the reported differences are scaled by dUnits. CapDiff stays in
                ' drawing units because it is used as a coordinate below.
                gdCapDiff = (gdFCapLength - gdFArmLength) * (udtGlobal.dUnits)
                gdBCapDiff = (gdBCapLength - gdBArmLength) * (udtGlobal.dUnits)
                CapDiff = Math.Round((((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2), 3)
                gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
        End Select

        ' Add a notch to the mid sleeve, now that CapDiff is computed
        gActiveCAD.SetLayer(-1, 120)
        ' The crown notch shifts by -CapDiff, so a longer front cap moves it toward the back side
        ' of the mid piece.
        dpP0.X = -CapDiff
        dpP0.Y = SlvLength
        dpP1.X = -CapDiff
        dpP1.Y = SlvLength - 0.25
        Call DrawNotch(dpP0, dpP1)

        ' These globals hand the crown height and bicep width to code outside this routine.
        gdSleeveSloperYOffset = SlvLength
        gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

        ' Seams are added per layer before the pieces are moved apart.
        If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
        If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        ' The back moves 6 left and the front 6 right; the mid piece stays where it was drafted.
        dpP0.X = -6
        dpP0.Y = 0
        SeparatePieces(119, dpP0)
        dpP0.X = 6
        dpP0.Y = 0
        SeparatePieces(101, dpP0)

		Catch ex As Exception
			Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	
	'************************************************************->by request
	Friend Sub ChemiseSleeve()
			
		' No Try block here, so an exception reaches the caller instead of GeneralError.
		gActiveCAD.SetLayer(-1, 119)
		gActiveCAD.SetColor(-1, colSleeve)
		
		P0.X = 0
		P0.Y = 0
		' Width is the measured bicep times the gathering factor; bicep 12 at factor 1.5 gives 18,
		' with the top dip P4 at (9, -2).
		P1.X = udtMeas.Bicep * udtSetting.SleeveGathers
		P1.Y = 0
		P2.X = 0
		P2.Y = udtSetting.SleeveLength
		P3.X = P1.X
		P3.Y = P2.Y
		P4.X = P1.X / 2
		P4.Y = - 2
		' P5 is the midpoint of each half of the top edge, and the two arcs meeting there shape
		' that half of the curve down to the dip at P4.
		Call LocateMid(P0, P4, P5)
		dpP0.X = P4.X - 0.25
		dpP0.Y = P4.Y
		AddArcBP(P5, dpP0, P4)
		dpP0.X = P0.X + 0.25
		dpP0.Y = P0.Y
		AddArcBP(P5, dpP0, P0)
		
		Call LocateMid(P1, P4, P5)
		dpP0.X = P4.X + 0.25
		dpP0.Y = P4.Y
		AddArcBP(P4, dpP0, P5)
		dpP0.X = P1.X - 0.25
		dpP0.Y = P1.Y
		AddArcBP(P5, dpP0, P1)
		
		AddLineBP(P0, P2)
		AddLineBP(P2, P3)
		AddLineBP(P1, P3)
		
		' The marking line crosses the full width at half the sleeve length.
		dpP0.X = P0.X
		dpP0.Y = P2.Y / 2
		dpP1.X = P1.X
		dpP1.Y = dpP0.Y
		DrawMarkings(dpP0, dpP1)
		
		dpP0.X = P1.X / 2
		dpP0.Y = P2.Y
		RectangleMarking(dpP0)
		
		dpP0.X = P1.X / 2
		dpP0.Y = P2.Y - 3
		gsPieceName = "Sleeve"
		DrawText(dpP0, 119)
		
		' For this rectangular sleeve the overarm length is just the straight side length.
		gdSleeveOverarmLength = P2.Y
		
		If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
	End Sub
	
	Friend Sub PuffedCapSleeve()
		
		Try

        gbShirtSleeve = False

		' Here the capline is the raw armhole length with no ease, at a fixed 0.7 ratio less the
		' increment.
		FCapline = gdFArmLength
		BCapline = gdBArmLength
		CapHeight = 0.7 - gdCapIncrement
		Cap = ((BCapline + FCapline) / 2) * CapHeight
		
		BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
		FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
		Bicep = BBicep + FBicep
		
		If Bicep > udtMeas.Bicep Then 
			Elbow = udtMeas.Bicep - 1 / 8
		Else
			Elbow = Bicep - 1 / 4
		End If
		
		FElbow = udtSetting.SleeveElbowCir / 2
		BElbow = udtSetting.SleeveElbowCir / 2
		' Unlike the ruched sleeve, the crown height also includes ShoulderHeight.
		SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
		UArmLength = udtSetting.SleeveLength
		CenterBicep = - (BBicep - Bicep / 2)
		
		ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
		
		' Locate the back bicep control point.
		dpP0.X = - (BBicep - BBicep / 8)
		dpP0.Y = UArmLength
		dpP1.X = - (Bicep / 8)
		dpP1.Y = SlvLength
		Distance = BBicep / 8
		Call Locate(dpP0, dpP1, Distance, Cap1)
		' Find the back cap control point.
		PtA.X = - (BBicep - BBicep / 2)
		PtA.Y = UArmLength
		PtB.X = - (Elbow / 4)
		PtB.Y = ShldElbow
		PtC.X = - (Bicep / 8)
		PtC.Y = SlvLength
		PtD.X = - (BBicep - BBicep / 8)
		PtD.Y = UArmLength
		FindInt(PtA, PtB, PtC, PtD, Cap2)
		Call Locate(Cap2, PtA, - 0.25, Cap2)
		
		' Locate the front bicep control point.
		dpP0.X = - (Bicep / 8)
		dpP0.Y = SlvLength
		dpP1.X = - (BBicep - BBicep / 8)
		dpP1.Y = UArmLength
		Distance = Bicep / 8
		Call Locate(dpP0, dpP1, Distance, Cap3)
		
		' Locate the front bicep control point.
		' Front bicep arc
		dpP0.X = FBicep / 2 + FBicep / 4
		dpP0.Y = UArmLength
		dpP1.X = Bicep / 8
		dpP1.Y = SlvLength
		Distance = FBicep / 4
		Call Locate(dpP0, dpP1, Distance, Cap4)
		
		dpP0.X = Bicep / 8
		dpP0.Y = SlvLength
		dpP1.X = FBicep / 2 + FBicep / 4
		dpP1.Y = UArmLength
		Distance = Bicep / 8
		Call Locate(dpP0, dpP1, Distance, Cap5)
		
		BUArmPt.X = - BBicep
		BUArmPt.Y = UArmLength
		BElbowPt.X = - BElbow
		BElbowPt.Y = ShldElbow
        ' Wrist is half the configured hem circumference.
        Wrist = udtSetting.SleeveHemCir / 2
        ' The wrist is centred on x = 0 here, not on CenterBicep.
        BWristPt.X = -Wrist
        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
		FUarmPt.X = FBicep
		FUarmPt.Y = UArmLength
		FElbowPt.X = FElbow
		FElbowPt.Y = ShldElbow
        FWristPt.X = Wrist
        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
		
		
		
		' Used to layout elbow darts
		'******************************************************************************
		Gathers = (gdBArmTop + gdFArmTop) * udtSetting.SleeveGathers
		' GAmount is a quarter of the extra cap length the gathers need; armhole tops summing to
		' 10 at factor 1.4 give 14, so GAmount is 1.
		GAmount = (Gathers - (gdBArmTop + gdFArmTop)) / 4
		
		' Locate starts at each underarm point, so the wrist points are re-placed 1 unit down the
		' seam, giving a short sleeve, then pulled in by 1/8 each.
		Call Locate(FUarmPt, FWristPt, 1, FWristPt)
		Call Locate(BUArmPt, BWristPt, 1, BWristPt)
		
		FWristPt.X = FWristPt.X - 1 / 8
		BWristPt.X = BWristPt.X + 1 / 8
		Call LinePt(BWristPt, BUArmPt, 1 / 2, -gdRAngle, MidHem)
		
		' The hem's middle point is lowered by 1/10 before the hem arc is drawn through it.
		MidHem.Y = MidHem.Y - 1 / 10
		
		' The pivots sit on y = 0 under Cap2 and Cap4. The back points turn about Pivot1 and the
		' front points about Pivot2, in opposite directions.
		Pivot1.X = Cap2.X
		Pivot1.Y = 0
		Pivot2.X = Cap4.X
		Pivot2.Y = 0
		
		DartAngle = INCHtoRAD(Pivot1, Cap2, GAmount)
		
		gActiveCAD.SetLayer(-1, 119)
		gActiveCAD.SetColor(-1, colSleeve)
		
		LegLength = LINELENGTH(Pivot1, BUArmPt)
		' Each point keeps its distance from the pivot and turns by 1.5 times DartAngle; this must
		' happen before the point is drawn.
		Call LinePt(Pivot1, BUArmPt, LegLength, DartAngle * 1.5, BUArmPt)
		LegLength = LINELENGTH(Pivot1, Cap1)
		Call LinePt(Pivot1, Cap1, LegLength, DartAngle * 1.5, Cap1)
		
		dpP1.X = BUArmPt.X + 0.25
		dpP1.Y = BUArmPt.Y + 0.1
		AddArcBP(BUArmPt, dpP1, Cap1)
		BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
		
		LegLength = LINELENGTH(Pivot1, Cap2)
		Call LinePt(Pivot1, Cap2, LegLength, DartAngle * 1.5, Cap2)
		
		LegLength = LINELENGTH(Pivot1, Cap3)
		Call LinePt(Pivot1, Cap3, LegLength, DartAngle * 1.5, Cap3)
		
		AddLineBP(Cap1, Cap3)
		
		' The back notch is placed as in the ruched sleeve, but along the rotated cap.
		Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
		FilledCircleMarking(P0)
		
		dpP0.X = 0
		' The crown arcs end 2 above SlvLength, raising the centre of the spread cap.
		dpP0.Y = SlvLength + 2
		dpP1.X = - 0.25
		dpP1.Y = SlvLength + 2
		AddArcBP(dpP0, dpP1, Cap3)
		
		dpP0.X = 0
		dpP0.Y = SlvLength + 2
		dpP1.X = 0.25
		dpP1.Y = SlvLength + 2
		LegLength = LINELENGTH(Pivot2, Cap5)
		Call LinePt(Pivot2, Cap5, LegLength, -DartAngle * 1.5, Cap5)
		AddArcBP(dpP0, dpP1, Cap5)
		
		LegLength = LINELENGTH(Pivot2, Cap4)
		Call LinePt(Pivot2, Cap4, LegLength, -DartAngle * 1.5, Cap4)
		AddLineBP(Cap4, Cap5)
		FCap2 = LINELENGTH(Cap4, Cap5)
		
		LegLength = LINELENGTH(Pivot2, FUarmPt)
		Call LinePt(Pivot2, FUarmPt, LegLength, -DartAngle * 1.5, FUarmPt)
		dpP1.X = FUarmPt.X - 0.25
		dpP1.Y = FUarmPt.Y + 0.1
		AddArcBP(Cap4, dpP1, FUarmPt)
		FCap3 = LENGTHOFARC(FUarmPt, dpP1, Cap4)
		Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
		FilledRectangleMarking(dpP1)
		
		LegLength = LINELENGTH(Pivot2, FWristPt)
		Call LinePt(Pivot2, FWristPt, LegLength, -DartAngle * 1.5, FWristPt)
		
		LegLength = LINELENGTH(Pivot1, BWristPt)
		Call LinePt(Pivot1, BWristPt, LegLength, DartAngle * 1.5, BWristPt)
		
		' Levelling the front wrist with the back makes the hem arc start and end at the same
		' height.
		FWristPt.Y = BWristPt.Y
		
		AddLineBP(BUArmPt, BWristPt)
		AddLineBP(FUarmPt, FWristPt)
		AddArcBP(BWristPt, MidHem, FWristPt)
		
		dpP0.X = 0
        dpP0.Y = SlvLength - 2
		dpP1.X = 0
		dpP1.Y = BWristPt.Y + 1
		DrawGrainline(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = SlvLength + 2
		dpP1.X = 0
		dpP1.Y = SlvLength + 2 - 0.25
		DrawNotch(dpP0, dpP1)
		
		dpP0.X = - 1
		dpP0.Y = SlvLength - 3
        gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
		DrawText(dpP0, 119)
		
		If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
		   
		' No cap lengths are totalled for this style, so the cap difference is reported as zero.
		gdCapDiff = 0
		gdSleeveSloperYOffset = SlvLength
		gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

		Catch ex As Exception
			Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try

	End Sub
	
	'****************->
	Friend Sub GetSleeveCapline(ByRef FCapline As Double, ByRef BCapline As Double, ByRef CapHeight As Double)
			
		' The promotion is written back into udtStyle, so later callers also see armhole type 2.
		If udtSetting.ShoulderLength > 3 / 8 And udtStyle.armholeType = 1 Then udtStyle.armholeType = 2
			
		Select Case udtGlobal.BodyType
			Case 1 ' Average
            ' For average bodies the ratio falls from 0.5 for normal, to 0.4 for asymmetrical, to
            ' 0.3 for drop. Any other armhole type leaves all three ByRef outputs unchanged.
            Select Case udtStyle.ArmholeType
                Case 1 ' Normal
                    FCapline = gdFArmLength + udtSetting.SleeveCapEase
                    BCapline = gdBArmLength + udtSetting.SleeveCapEase
                    CapHeight = 0.5 - gdCapIncrement
                Case 2 ' asymetrical
                    FCapline = gdFArmLength + udtSetting.SleeveCapEase
                    BCapline = gdBArmLength + udtSetting.SleeveCapEase
                    CapHeight = 0.4 - gdCapIncrement
                Case 3 ' drop
                    FCapline = gdFArmLength + udtSetting.SleeveCapEase
                    BCapline = gdBArmLength + udtSetting.SleeveCapEase
                    CapHeight = 0.3 - gdCapIncrement
            End Select
			Case 2 ' Large Forward
            Select Case udtStyle.ArmholeType
                Case 1 ' Normal
                    ' Large forward normal armholes add 3/20 to both caplines; garment type 9 uses
                    ' ratio 0.4 instead of 0.6.
                    Select Case giGarmentType
                        Case 9
                            FCapline = gdFArmLength + 3 / 20 + udtSetting.SleeveCapEase
                            BCapline = gdBArmLength + 3 / 20 + udtSetting.SleeveCapEase
                            CapHeight = 0.4 - gdCapIncrement
                        Case Else
                            FCapline = gdFArmLength + 3 / 20 + udtSetting.SleeveCapEase
                            BCapline = gdBArmLength + 3 / 20 + udtSetting.SleeveCapEase
                            CapHeight = 0.6 - gdCapIncrement
                    End Select
                Case 2 ' asymetrical
                    FCapline = gdFArmLength + udtSetting.SleeveCapEase
                    BCapline = gdBArmLength + udtSetting.SleeveCapEase
                    CapHeight = 0.5 - gdCapIncrement
                    ' Only the exact style text "Side Placket" lowers the ratio to 0.4.
                    Select Case udtStyleText.UStyle
                        Case "Side Placket"
                            CapHeight = 0.4 - gdCapIncrement
                    End Select
                Case 3 ' drop
                    FCapline = gdFArmLength + udtSetting.SleeveCapEase
                    BCapline = gdBArmLength + udtSetting.SleeveCapEase
                    CapHeight = 0.3 - gdCapIncrement
            End Select
			Case Else ' Small Forward
			Select Case udtStyle.ArmholeType
				Case 1 ' Normal
					FCapline = gdFArmLength + udtSetting.SleeveCapEase
					BCapline = gdBArmLength + udtSetting.SleeveCapEase
					CapHeight = 0.7 - gdCapIncrement
				Case 2 ' asymetrical
					FCapline = gdFArmLength + udtSetting.SleeveCapEase
					BCapline = gdBArmLength + udtSetting.SleeveCapEase
					CapHeight = 0.5 - gdCapIncrement
				Case 3 ' drop
					FCapline = gdFArmLength + udtSetting.SleeveCapEase
					BCapline = gdBArmLength + udtSetting.SleeveCapEase
					CapHeight = 0.3 - gdCapIncrement
				' Only the small forward branch has a default, which repeats the normal armhole
				' values.
				Case Else
					FCapline = gdFArmLength + udtSetting.SleeveCapEase
					BCapline = gdBArmLength + udtSetting.SleeveCapEase
					CapHeight = 0.7 - gdCapIncrement
			End Select
		End Select
		
	End Sub
	
	' Used to cut a 45 degree slope in cap so is may be eased into sleeve.
	Friend Sub SleeveGusset()

        Dim d As Double = 3 ' Width of body at center back of gusset

        gActiveCAD.SetLayer(-1, 128)
        gActiveCAD.SetColor(-1, colSleeveGusset)

        Dim Pt0, Pt1, Pt2, Pt3 As modStructures.Point2d
		
		Pt0.X = 0
		Pt0.Y = 0
		' The gusset is a lens whose two arcs span the combined front and back underarm lengths
		' and bulge d/2 above and below the axis.
		Pt1.X = gdFArmBot + gdBArmBot
		Pt1.Y = 0
		Pt2.X = (gdFArmBot + gdBArmBot) / 2
		Pt2.Y = d / 2
		Pt3.X = Pt2.X
		Pt3.Y = - d / 2
		LocatePtArc(Pt0, Pt2, Pt1, gdFArmBot + gdBArmBot, Pt1)
		' Pt1 is recomputed from the arc and the total underarm length, then its Y is reset to 0
		' so both arcs share the same end points on the axis.
		Pt1.Y = Pt0.Y
		AddArcBP(Pt0, Pt2, Pt1)
		AddArcBP(Pt0, Pt3, Pt1)
		
		' Circle marks sit gdBArmBot along each arc from Pt0; the filled circle at Pt0 and filled
		' rectangle at Pt1 match the back and front notch marks on the sleeves.
		LocatePtArc(Pt0, Pt2, Pt1, gdBArmBot, P0)
		CircleMarking(P0)
		LocatePtArc(Pt0, Pt3, Pt1, gdBArmBot, P0)
		CircleMarking(P0)
		FilledCircleMarking(Pt0)
		FilledRectangleMarking(Pt1)
		
		dpP0.X = Pt2.X - 1
		dpP0.Y = 1 / 2
		gsPieceName = "Sleeve Gusset"
		DrawText(dpP0, 128)
		
		' The grainline runs between the two arc peaks at -gd45Angle, on the bias.
		DrawBiasGrainline(Pt2, Pt3,  - gd45Angle)
		
		If udtSetting.SeamAll > 0 Then AddSeams(128, colSleeveGusset, True)

        ' Sleeve style 16 moves the gusset 22 away instead of 8.
        Select Case udtStyle.SleeveStyle
            Case 16
                dpP0.X = 22
                dpP0.Y = 0
            Case Else
                dpP0.X = 8
                dpP0.Y = 0
        End Select

        SeparatePieces(128, dpP0)

    End Sub
End Module
