' Builds collar pattern pieces in the active CAD drawing: four vee-neck collar shapes, a cut-on
' band collar, and a center back edge chosen by collar style and closure type. Each collar routine
' runs in the same order: set layer 116 and the collar colour, fetch the extensions, draw the
' outline from the back and front neck lengths and collar settings, place the shoulder and center
' front markings, add seams only when SeamAll is positive, then label the piece. All points (dpP0,
' dpP1, P0 to P4, CfNeckPt, ShldNeckPt, CfStylePt) are module-level scratch values that are
' reassigned freely, so each holds only until its next assignment.
Partial Module modCollars

	''' <summary>			 
	''' Draws the center back for the TwoButton collar
	''' </summary>			 
	Private Sub DrawCollarCB(ByVal dCollarWidth As Double)
		
		' The two tests split at 0.75: a width below it gives an allowance of 0.25, and 0.75 or
		' more gives 0.5.
		If udtSetting.ButtonWidth < 0.75 Then dExtension = 0.25
		If udtSetting.ButtonWidth >= 0.75 Then dExtension = 0.5
		
		' Only closures 3 and 4 extend past center back, by half the button width plus dExtension.
		' ButtonWidth 1 gives 0.5 + 0.5 = 1.0, and ButtonWidth 0.5 gives 0.25 + 0.25 = 0.5. Other
		' closures reset the shared BExtension to 0.
		Select Case udtStyle.BClosure
			
			Case 3, 4
				
				BExtension = udtSetting.ButtonWidth / 2 + dExtension
			
			Case Else
				
				BExtension = 0
		
		End Select
		
		' Style 36 draws a center back spanning both sides of y = 0, from -dCollarWidth to
		' +dCollarWidth. Every other style spans only 0 to dCollarWidth.
		Select Case udtStyle.CollarStyle
			
			Case 36		'Mandarin collar
				
				Select Case udtStyle.BClosure
					
					Case 1, 2		'Zipper, Twobutton
						
						dpP0.X = 0
						dpP0.Y = -dCollarWidth
						dpP1.X = 0
						dpP1.Y = dCollarWidth
						AddLineBP(dpP0, dpP1)
						' Last is called directly after AddLineBP, and the handle it fills is
						' passed to SetNumCopiesXData with 3, so keep these calls next to the line
						' they follow.
						gActiveCAD.Last(glEHandle0)
						SetNumCopiesXData(glEHandle0, 3)
						
						dpP0.X = 0.125
						dpP0.Y = dCollarWidth - 0.25
						DrawCBText(dpP0)
						
					Case 3, 4
						
						dpP0.X = 0
						dpP0.Y = -dCollarWidth
						dpP1.X = 0
						dpP1.Y = dCollarWidth
						' For extended closures the center back goes through DrawCB, and the copy
						' count is set on the extension edge instead.
						DrawCB(dpP0, dpP1)
						dpP0.X = 0.125
						dpP0.Y = dCollarWidth - 0.25
						DrawCBText(dpP0)
						
						' The extension edge sits BExtension left of center back. The two lines
						' after it join its ends to the center back ends, closing a rectangle.
						dpP0.X = -BExtension
						dpP0.Y = -dCollarWidth
						dpP1.X = -BExtension
						dpP1.Y = dCollarWidth
						AddLineBP(dpP0, dpP1)
						gActiveCAD.Last(glEHandle0)
						SetNumCopiesXData(glEHandle0, 3)
						
						dpP0.X = 0
						dpP0.Y = dCollarWidth
						dpP1.X = -BExtension
						dpP1.Y = dCollarWidth
						AddLineBP(dpP0, dpP1)
						
						dpP0.X = 0
						dpP0.Y = -dCollarWidth
						dpP1.X = -BExtension
						dpP1.Y = -dCollarWidth
						AddLineBP(dpP0, dpP1)
						
					Case Else
						
						' Closures other than 1 to 4 lengthen the center back by SeamAll at each
						' end and tag it as a mirror line. A tiny circle with copy count 1 goes at
						' its lower end.
						dpP0.X = 0
						dpP0.Y = -(dCollarWidth + udtSetting.SeamAll)
						dpP1.X = 0
						dpP1.Y = dCollarWidth + udtSetting.SeamAll
						DrawCB(dpP0, dpP1)
						gActiveCAD.Last(glEHandle0)
						SetMirrorLineXData(glEHandle0)
						TinyCircleMarking(dpP0)
						gActiveCAD.Last(glEHandle0)
						SetNumCopiesXData(glEHandle0, 1)
						
						dpP0.X = 0.125
						dpP0.Y = dCollarWidth - 1
						DrawPlaceOnFoldText(dpP0)
						
				End Select
				
			Case Else
				
				Select Case udtStyle.BClosure
					
					Case 1, 2		'Zipper, Twobutton
						
						dpP0.X = 0
						dpP0.Y = 0
						dpP1.X = 0
						dpP1.Y = dCollarWidth
						AddLineBP(dpP0, dpP1)
						gActiveCAD.Last(glEHandle0)
						SetNumCopiesXData(glEHandle0, 3)
						
						dpP0.X = 0.125
						dpP0.Y = dCollarWidth - 0.25
						DrawCBText(dpP0)
						
					Case 3, 4
						
						dpP0.X = 0
						dpP0.Y = 0
						dpP1.X = 0
						dpP1.Y = dCollarWidth
						DrawCB(dpP0, dpP1)
						dpP0.X = 0.125
						dpP0.Y = dCollarWidth - 0.25
						DrawCBText(dpP0)
						
						dpP0.X = -BExtension
						dpP0.Y = 0
						dpP1.X = -BExtension
						dpP1.Y = dCollarWidth
						AddLineBP(dpP0, dpP1)
						gActiveCAD.Last(glEHandle0)
						SetNumCopiesXData(glEHandle0, 3)
						
						dpP0.X = 0
						dpP0.Y = dCollarWidth
						dpP1.X = -BExtension
						dpP1.Y = dCollarWidth
						AddLineBP(dpP0, dpP1)
						
						dpP0.X = 0
						dpP0.Y = 0
						dpP1.X = -BExtension
						dpP1.Y = 0
						AddLineBP(dpP0, dpP1)
						
					Case Else
						
						dpP0.X = 0
						dpP0.Y = -udtSetting.SeamAll
						dpP1.X = 0
						dpP1.Y = dCollarWidth + udtSetting.SeamAll
						DrawCB(dpP0, dpP1)
						gActiveCAD.Last(glEHandle0)
						SetMirrorLineXData(glEHandle0)
						' Style 35 skips the tiny circle and its copy count, but the mirror line
						' tag above still applies.
						Select Case udtStyle.CollarStyle
							Case 35
							Case Else
								TinyCircleMarking(dpP0)
								gActiveCAD.Last(glEHandle0)
								SetNumCopiesXData(glEHandle0, 1)
						End Select
						dpP0.X = 0.125 : dpP0.Y = dCollarWidth - 1
						DrawPlaceOnFoldText(dpP0)
						
				End Select
				
		End Select
		
	End Sub

	Friend Sub VeeNotchedCollar()
		
		gActiveCAD.SetLayer(-1L, 116L)
		gActiveCAD.SetColor(-1L, colUCollar)
		Call GetExtensions(FExtension, BExtension)

		Dim FLen As Double
		
		Dim dCollarWidth As Double = udtSetting.CollarWidth
		' The back edge is twice the collar width, so CollarWidth 2 gives a back edge from (0,0)
		' to (0,4).
		Dim dHeight As Double = udtSetting.CollarWidth * 2
		FLen = gdBNeckLength + gdFNeckLength
		
		' This CfNeckPt is only a starting value. LinePt and then LocatePtArc overwrite it from
		' FLen, the back plus front neck length, at minus 35 degrees.
		CfNeckPt.X = gdBNeckLength + gdFNeckLength / 2
		CfNeckPt.Y = udtSetting.CollarBandHeight / 2
		
		ShldNeckPt.X = gdBNeckLength
		ShldNeckPt.Y = 0
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = -0.25
        dAngle = DEG2RAD(35)
        Call LinePt(dpP0, CfNeckPt, FLen, -dAngle, CfNeckPt)
        Call LocatePtArc(dpP0, dpP1, CfNeckPt, FLen, CfNeckPt)
        AddArcBP(dpP0, dpP1, CfNeckPt)

        ' LocatePtArc is given gdBNeckLength and writes into dpP0, so the filled circle goes at
        ' that derived point rather than the origin.
        Call LocatePtArc(dpP0, dpP1, CfNeckPt, gdBNeckLength, dpP0)
        FilledCircleMarking(dpP0)

        ' P0 is half a unit past the final CfNeckPt.X and P1 is at gdBNeckLength, both on y = 0.
        ' P2, derived from them by LocateMid, anchors the notch.
        P0.X = CfNeckPt.X + 0.5
        P0.Y = 0
        P1.X = gdBNeckLength
        P1.Y = 0
        Call LocateMid(P0, P1, P2)
        P4.X = CfNeckPt.X + 1
        P4.Y = CfNeckPt.Y / 2
        AddLineBP(CfNeckPt, P4)
		
		dpP0.X = 0
		dpP0.Y = dHeight
		dpP1.X = 1
		dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
		
		' P3 starts NotchWidth above P2, and LinePt then redirects it with length 2 at -45
		' degrees.
		P3.X = P2.X
		P3.Y = P2.Y + udtSetting.NotchWidth
        Call LinePt(P2, P3, 2, DEG2RAD(-45), P3)

        AddLineBP(P2, P3)
		
		dpP0.X = 1
		dpP0.Y = dHeight
		dpP1.X = 1.25
		dpP1.Y = dHeight
		' The outer arc runs from the top of the back edge toward P3. The next arc joins P2 to P4,
		' the end of the short line from CfNeckPt.
		AddArcBP(dpP0, dpP1, P3)
		
		dpP1.X = P2.X + 0.25
		dpP1.Y = P2.Y
        AddArcBP(P2, dpP1, P4)

        dpP0.X = 0
        dpP0.Y = 0
        DrawMarkings(dpP0, P2)
        DrawDiamondMarking(CfNeckPt)

        ' Seam allowance is added only for a positive SeamAll. Zero or a negative value leaves the
        ' outline without seams.
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = gdBNeckLength - 1 : dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        Call DrawText(dpP0, 116)
		
	End Sub
	
	Friend Sub VeeStarCollar()
		
		gActiveCAD.SetLayer(-1L, 116L)
		gActiveCAD.SetColor(-1L, colUCollar)
		Call GetExtensions(FExtension, BExtension)

		Dim FLen As Double
        ' The height covers both band and collar: CollarWidth 2 with CollarBandHeight 1 gives a
        ' back edge 3 tall.
        Dim dHeight As Double = udtSetting.CollarWidth + udtSetting.CollarBandHeight
		FLen = gdBNeckLength + gdFNeckLength
		
		' This is a starting value only. The final CfNeckPt comes from LocatePtArc after the
		' shoulder arc, at -gdFNeckLength from P0.
		CfNeckPt.X = gdBNeckLength * 2
		CfNeckPt.Y = udtSetting.CollarBandHeight / 2
		
		ShldNeckPt.X = gdBNeckLength
		ShldNeckPt.Y = -0.25
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 1
        dpP1.Y = 0
		AddArcBP(dpP0, dpP1, ShldNeckPt)
		
		' Negative distances derive P0 and then a new dpP1 from the neck arc. dpP1 is both the
		' input and the output of the second call, so the earlier (1,0) value is gone after it.
		LocatePtArc(ShldNeckPt, dpP1, dpP0, -3, P0)
		LocatePtArc(ShldNeckPt, dpP1, dpP0, -0.25, dpP1)
		AddArcBP(ShldNeckPt, dpP1, P0)
		
		LocatePtArc(P0, dpP1, ShldNeckPt, -gdFNeckLength, CfNeckPt)
		AddLineBP(P0, CfNeckPt)

        ' Locate toward P0 and then LinePt turned by -gdRAngle give P1, so the center front edge
        ' is CollarWidth long.
        Locate(CfNeckPt, P0, udtSetting.CollarWidth, P1)
        LinePt(CfNeckPt, P1, udtSetting.CollarWidth, -gdRAngle, P1)
        AddLineBP(CfNeckPt, P1)

        ' The style line meets the band line at (CfNeckPt.X - 3, CollarBandHeight). CollarPoint
        ' shifts the top corner CfStylePt right of that x, so CfNeckPt.X 8 with CollarPoint 0.5
        ' gives 5.5.
        dpP1.X = CfNeckPt.X - 3
        dpP1.Y = udtSetting.CollarBandHeight
        AddLineBP(dpP1, P1)

        dpP1.X = 0
        dpP1.Y = dHeight
        CfStylePt.X = CfNeckPt.X - 3 + udtSetting.CollarPoint
        CfStylePt.Y = dHeight
        AddLineBP(dpP1, CfStylePt)

        dpP1.X = CfNeckPt.X - 3
		dpP1.Y = udtSetting.CollarBandHeight
		AddLineBP(CfStylePt, dpP1)
		
		' The markings run along the band line at y = CollarBandHeight, from the back edge to the
		' style line's lower end.
		dpP0.X = 0
        dpP0.Y = udtSetting.CollarBandHeight
		dpP1.X = CfNeckPt.X - 3
        dpP1.Y = udtSetting.CollarBandHeight
		DrawMarkings(dpP0, dpP1)

        FilledCircleMarking(ShldNeckPt)
        DrawDiamondMarking(CfNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = gdBNeckLength : dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        Call DrawText(dpP0, 116)
		
	End Sub
	
	Friend Sub VeeWingCollar()
		
		gActiveCAD.SetLayer(-1L, 116L)
		gActiveCAD.SetColor(-1L, colUCollar)
		Call GetExtensions(FExtension, BExtension)

		Dim FLen As Double
		
		Dim dCollarWidth As Double = udtSetting.CollarWidth
		FLen = gdBNeckLength + gdFNeckLength
		
		' Here the neck edge is straight on y = 0. BNeck 3 and FNeck 4 put CfNeckPt at (7,0). With
		' CollarWidth 2 and CollarPoint 0.5, CfStylePt is (5, 2.5).
		CfNeckPt.X = gdBNeckLength + gdFNeckLength
		CfNeckPt.Y = 0
		
		ShldNeckPt.X = gdBNeckLength
		ShldNeckPt.Y = 0
		CfStylePt.X = CfNeckPt.X - 2
        CfStylePt.Y = dCollarWidth + udtSetting.CollarPoint
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
        dpP1.Y = dCollarWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
		dpP0.Y = 0
        AddLineBP(dpP0, CfNeckPt)
		
		dpP0.X = 0
        dpP0.Y = dCollarWidth
		dpP1.X = 0.25
        dpP1.Y = dCollarWidth
        ' The outer edge is two arcs: one from the top of the back edge to CfStylePt, then one
        ' down to CfNeckPt using (CfNeckPt.X - 1, dCollarWidth / 2) as its second point.
        AddArcBP(dpP0, dpP1, CfStylePt)
		
		dpP0.X = CfNeckPt.X - 1
        dpP0.Y = dCollarWidth / 2
		AddArcBP(CfStylePt, dpP0, CfNeckPt)

        dpP0.X = gdBNeckLength : dpP0.Y = 0
        FilledCircleMarking(dpP0)
        DrawDiamondMarking(CfNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = gdBNeckLength : dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        Call DrawText(dpP0, 116)
		
	End Sub
	
	Friend Sub VeeCloverCollar()
		
		gActiveCAD.SetLayer(-1L, 116L)
		gActiveCAD.SetColor(-1L, colUCollar)
		Call GetExtensions(FExtension, BExtension)

		Dim FLen As Double
		
		Dim dCollarWidth As Double = udtSetting.CollarWidth
		' dHeight equals CollarWidth here, so the back edge is one width tall, unlike the notched
		' and cut-on-band versions.
		Dim dHeight As Double = udtSetting.CollarWidth
		FLen = gdBNeckLength + gdFNeckLength
		
		CfNeckPt.X = gdBNeckLength + gdFNeckLength
		CfNeckPt.Y = udtSetting.CollarBandHeight / 2
		
		ShldNeckPt.X = gdBNeckLength
		ShldNeckPt.Y = 0
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dHeight

		AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = 0
        ' The neck edge is built the same way as the notched collar, but at 25 degrees.
        dAngle = DEG2RAD(25)
        Call LinePt(dpP0, CfNeckPt, FLen, -dAngle, CfNeckPt)
        Call LocatePtArc(dpP0, dpP1, CfNeckPt, FLen, CfNeckPt)
        AddArcBP(dpP0, dpP1, CfNeckPt)

        Call LocatePtArc(dpP0, dpP1, CfNeckPt, gdBNeckLength, dpP0)
        FilledCircleMarking(dpP0)

        dpP0.X = 0
		dpP0.Y = dHeight
		P1.X = gdBNeckLength
		P1.Y = dHeight
		AddLineBP(dpP0, P1)
		
		' P0 is half a unit before CfNeckPt.X on y = 0, not at CfNeckPt.Y. P1 ends the top edge,
		' and P2 between them splits the rounded outer edge into two arcs.
		P0.X = CfNeckPt.X - 0.5
		P0.Y = 0
		AddLineBP(CfNeckPt, P0)
		
		Call LocateMid(P0, P1, P2)
		
		dpP1.X = P1.X + 0.25
		dpP1.Y = P1.Y
        AddArcBP(P1, dpP1, P2)
		
		dpP1.X = P0.X - 0.1
		dpP1.Y = P0.Y + 0.25
		AddArcBP(P2, dpP1, P0)
		
		dpP0.X = 0
		' The markings run from half the back edge height to P2.
		dpP0.Y = dHeight / 2
        DrawMarkings(dpP0, P2)

        DrawDiamondMarking(CfNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        dpP0.X = gdBNeckLength - 1 : dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        Call DrawText(dpP0, 116)
		
	End Sub
	
	Friend Sub CutOnBandCollar()
		
		gActiveCAD.SetLayer(-1L, 116L)
		gActiveCAD.SetColor(-1L, colUCollar)
		Call GetExtensions(FExtension, BExtension)

		Dim FLen As Double
		
		Dim dCollarWidth As Double = udtSetting.CollarWidth
		' The back edge is twice CollarWidth. Half of it, dHeight / 2, sets the center front edge
		' length and the marking line.
		Dim dHeight As Double = udtSetting.CollarWidth * 2
		FLen = gdBNeckLength + gdFNeckLength
		
		CfNeckPt.X = gdBNeckLength + gdFNeckLength
		CfNeckPt.Y = udtSetting.CollarBandHeight / 2
		
		ShldNeckPt.X = gdBNeckLength
		ShldNeckPt.Y = 0
		
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = dHeight

		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = 0
		AddLineBP(dpP0, ShldNeckPt)
		
		' The neck edge runs straight to the shoulder point, then arcs to CfNeckPt at
		' (gdBNeckLength + gdFNeckLength, CollarBandHeight / 2).
		dpP0.X = ShldNeckPt.X + 0.25
		dpP0.Y = 0
		AddArcBP(ShldNeckPt, dpP0, CfNeckPt)
		
		' P0 lies dHeight / 2 from CfNeckPt, turned by -gdRAngle, so the center front edge has
		' that length.
		LocatePtArc(CfNeckPt, dpP0, ShldNeckPt, dHeight / 2, P0)
		LinePt(CfNeckPt, P0, dHeight / 2, -gdRAngle, P0)
		AddLineBP(CfNeckPt, P0)
		
		' The outline steps 1 left of P0 at y = dHeight / 2, then rises to dHeight + 1, where the
		' top arc from (0, dHeight) ends. For example, CollarWidth 1.5 gives dHeight 3, the step
		' at y = 1.5, and the top end at y = 4.
		dpP0.X = P0.X - 1
		dpP0.Y = dHeight / 2
		AddLineBP(P0, dpP0)
		
		dpP0.X = P0.X - 1
		dpP0.Y = dHeight / 2
		dpP1.X = P0.X - 1
		dpP1.Y = dHeight + 1
		AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dHeight
        dpP1.X = 1
        dpP1.Y = dHeight
        dpP2.X = P0.X - 1
        dpP2.Y = dHeight + 1
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = dHeight / 2
        dpP1.X = P0.X - 1
        dpP1.Y = dHeight / 2
        DrawMarkings(dpP0, dpP1)

        dpP0.X = gdBNeckLength : dpP0.Y = 0
        FilledCircleMarking(dpP0)
        DrawDiamondMarking(CfNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        ' The label sits at the shoulder x, halfway up one collar width, and is named from the
        ' style text plus " Collar".
        dpP0.X = gdBNeckLength : dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        Call DrawText(dpP0, 116)

	End Sub
End Module
