' Draws the underarm seams and hem of a sleeve on the pattern, choosing the construction from the
' style's seam type and hem shape. Detachable and side-placket sleeves are handed off whole to
' DrawSleeveUnderarmPlacket. Every other path first sets the shared wrist points through
' GetWristPts, then reshapes or overwrites those points and the underarm, elbow and scratch points
' (P0–P5, dpP0–dpP2) while adding lines and arcs. After drawing it stores the bicep width and
' overarm length, sets the finished wrist length in most branches, and adds a hem facing for
' point, truncated and slit hems.
Partial Module modSleeves

	Friend Sub DrawSleeveUnderarmSeam(ByVal SlvLength As Double, ByVal XOffset As Double)
		Dim a As Double
		Dim b As Point2d
		Dim c As Point2d
		Dim d As Point2d
		' DRAW THE SLEEVE CUFF AND HEM
		If udtStyle.SleeveDetachable = True Or udtStyle.StyleName = "Side Placket" Then
			DrawSleeveUnderarmPlacket(SlvLength, XOffset)
		Else
			Try
				' A pleat width of zero is replaced with 1 in the shared settings before drawing,
				' so later code reading it sees a non-zero value.
				If udtSetting.SleevePleatWidth = 0 Then
					udtSetting.SleevePleatWidth = 1
				End If
				'FIND WRIST POINTS
				Call GetWristPts(XOffset, BWristPt, FWristPt)

				' Seam types other than 1 to 6 draw nothing here but still reach the bicep and
				' overarm calculations after this block.
				Select Case udtStyle.SleeveSeam
					Case 1, 2	' INSEAM, OUTSEAM SLEEVE
						Select Case udtStyle.SleeveHemShape
							Case 1 	' STRAIGHT
								Call AddLineBP(BUArmPt, BWristPt)
								Select Case udtStyle.SleeveStyle
									' For jackets the back seam length is passed to Locate from
									' the front wrist toward the front underarm, and the result
									' replaces FUarmPt, so the front seam drawn next uses the
									' adjusted underarm point.
									Case 24 ' JACKET
										LegLength = LINELENGTH(BUArmPt, BWristPt)
										Dim Len1 As Double = LINELENGTH(FUarmPt, FWristPt)
										Call Locate(FWristPt, FUarmPt, LegLength, FUarmPt)
								End Select
								Call AddLineBP(FUarmPt, FWristPt)
								gdFinWrist = LINELENGTH(BWristPt, FWristPt)
								' Cuff code 0 gets a hemline and hem, 7 a rolled cuff, and any
								' other value a plain closing line for a cuff to attach to.
								If udtStyle.SleeveCuff = 0 Then 'NO CUFF

									Call DrawHemline(BWristPt, FWristPt)

									Call DrawShirtSleeveHem()
									' The hem allowance is added only when giGarmentType is not 1
									' and SeamAll is positive.
									If giGarmentType <> 1 Then
										If udtSetting.SeamAll > 0 Then
											Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
										End If
									End If
								ElseIf udtStyle.SleeveCuff = 7 Then ' ROLLED CUFF
									Call DrawHemline(BWristPt, FWristPt)

									Call StraightLegRolledCuff(BUArmPt, BWristPt, FWristPt)

								Else     'CUFF 
									Call AddLineBP(BWristPt, FWristPt)

									Call DrawShirtSleeveHem()
								End If
							Case 2 'DEEP ARC
								AddLineBP(BUArmPt, BWristPt)
								AddLineBP(FUarmPt, FWristPt)

								Call DrawShirtSleeveHem()
							Case 3	' ARC
								Call AddLineBP(BUArmPt, BWristPt)
								Call AddLineBP(FUarmPt, FWristPt)
								' The hem curves through the wrist midpoint moved 0.5 lower in Y,
								' and the finished wrist length is the arc length, not the
								' straight width.
								Call LocateMid(BWristPt, FWristPt, P0)
								P0.Y -= 0.5
								Call AddArcBP(BWristPt, P0, FWristPt)
								gdFinWrist = LENGTHOFARC(BWristPt, P0, FWristPt)

								Call DrawShirtSleeveHem()
							Case 4	' CURVE
								Call AddLineBP(BUArmPt, BWristPt)
								Call AddLineBP(FUarmPt, FWristPt)
								Call DrawShirtSleeveHem()
							Case 5	' POINT
								Call AddLineBP(BUArmPt, BWristPt)
								Call AddLineBP(FUarmPt, FWristPt)
								' The point is built from two shoulders 1 unit from the midpoint
								' toward each wrist and a tip at the midpoint raised 2 in Y.
								Call LocateMid(BWristPt, FWristPt, P0)
								Call Locate(P0, BWristPt, 1, P1)
								Call Locate(P0, FWristPt, 1, P2)
								P0.Y += 2
								Call AddLineBP(BWristPt, P1)
								Call AddLineBP(FWristPt, P2)
								Call AddLineBP(P1, P0)
								Call AddLineBP(P2, P0)
							Case 6 	' TRUNCATED
								Call AddLineBP(BUArmPt, BWristPt)
								Call AddLineBP(FUarmPt, FWristPt)
								' dpP0 sits 1 below the midpoint, and Locate is given a distance
								' of 2 toward it, so the single apex P1 lies beyond dpP0.
								Call LocateMid(BWristPt, FWristPt, P0)
								dpP0.X = P0.X
								dpP0.Y = P0.Y - 1.0#
								Call Locate(P0, dpP0, 2, P1)
								Call AddLineBP(BWristPt, P1)
								Call AddLineBP(FWristPt, P1)

							Case 8	' SLIT
								Call AddLineBP(FUarmPt, FElbowPt)
								Call AddLineBP(BUArmPt, BElbowPt)
								' The seams stop at the elbow here; c (and its copy d) is located
								' 2 along the wrist line from the back wrist, and the lower sleeve
								' is then opened by rotating about b.
								Call Locate(BWristPt, FWristPt, 2, c)
								d = c
								b.X = BElbowPt.X + 2.0#
								b.Y = BElbowPt.Y
								dpP1.X = b.X
								dpP1.Y = SlvLength

								' b is 2 to the right of the back elbow and dpP1 is straight above
								' it at SlvLength; the value 3 is converted to an angle over that
								' span, and both wrist points are rotated by it in opposite
								' directions.
								a = INCHtoRAD(b, dpP1, 3)

								LegLength = LINELENGTH(b, BWristPt)
								LinePt(b, BWristPt, LegLength, -a, BWristPt)

								Call AddLineBP(BElbowPt, BWristPt)
								LegLength = LINELENGTH(b, FWristPt)
								LinePt(b, FWristPt, LegLength, a, FWristPt)
								Call AddLineBP(FElbowPt, FWristPt)
								LegLength = LINELENGTH(b, c)
								LinePt(b, c, LegLength, -a, c)
								LinePt(b, d, LegLength, a, d)
								' P1 and P2 are 2 back from the rotated slit points toward b, and
								' they mark the top of the slit with circles.
								Call Locate(d, b, 2, P1)
								Call Locate(c, b, 2, P2)
								Call AddLineBP(P1, P2)
								Call CircleMarking(P1)
								Call CircleMarking(P2)
								' P3 and P4 come from two Locate calls; P3 is then reset to the
								' length of P2–P4 from P1, so both slit edges come out equal.
								Call Locate(d, FWristPt, -1, P3)
								Call Locate(P3, P1, -0.5, P3)
								Call Locate(c, BWristPt, -1, P4)
								Call Locate(P4, P2, -0.5, P4)
								LegLength = LINELENGTH(P2, P4)
								Call Locate(P1, P3, LegLength, P3)
								Call AddLineBP(P1, P3)
								Call AddLineBP(P2, P4)
								Call Locate(BWristPt, c, 0.5, P5)
								Call AddLineBP(BWristPt, P5)
								Call AddLineBP(P5, P4)
								LegLength = LINELENGTH(P4, P5)
								Call LocateMid(FWristPt, d, P5)
								Call AddLineBP(FWristPt, P5)
								Call AddLineBP(P5, P3)
							Case 7 ' GODET SLEEVE
								AddLineBP(BUArmPt, BWristPt)
								AddLineBP(FUarmPt, FWristPt)
								' Styles 1–3 mark the godet height up from the hem midpoint with a
								' filled circle at its top, and the separate godet piece is drawn
								' after this block; style 4 shapes the inset in the sleeve itself.
								Select Case udtStyle.SleeveGodetStyle
									Case 1, 2, 3
										LocateMid(BWristPt, FWristPt, P0)

										dpP0.X = P0.X
										dpP0.Y = P0.Y + udtSetting.GodetHeight
										DrawMarkings(dpP0, P0)
										Call FilledCircleMarking(dpP0)

										Call DrawHemline(BWristPt, FWristPt)
										If udtSetting.SeamAll > 0 Then
											Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
										End If
										gdFinWrist = LINELENGTH(BWristPt, FWristPt)
									Case 4
										' The inset starts 1 unit each side of the hem midpoint;
										' its arc peaks at GodetHeight, and its ends are 0.75
										' lower. GodetWidth becomes the P1–P2 distance.
										LocateMid(BWristPt, FWristPt, P0)
										Call Locate(P0, BWristPt, 1, P1)
										Call Locate(P0, FWristPt, 1, P2)
										AddLineBP(BWristPt, P1)
										AddLineBP(FWristPt, P2)
										dpP0.X = P1.X
										dpP0.Y = P0.Y + (udtSetting.GodetHeight - 0.75)
										dpP1.X = P0.X
										dpP1.Y = P0.Y + udtSetting.GodetHeight
										dpP2.X = P2.X
										dpP2.Y = P0.Y + (udtSetting.GodetHeight - 0.75)
										AddArcBP(dpP0, dpP1, dpP2)
										AddLineBP(P1, dpP0)
										AddLineBP(P2, dpP2)
										udtSetting.GodetWidth = LINELENGTH(P1, P2)
								End Select

								' This runs after the marking above, so each godet piece is drawn
								' once the height has been marked; style 4 adds no separate piece.
								Select Case udtStyle.SleeveGodetStyle
									Case 1
										Call TriangleGodet()
									Case 2
										Call SemiCircleGodet()
									Case 3
										Call CircularGodet()
									Case 4 ' SHORT SLEEVE
								End Select
						End Select
					Case 3	' FRONT SLEEVE LAPPED OVER BACK SLEEVE
						Select Case udtStyle.SleeveHemShape
							Case 1 	' STRAIGHT
								' The arc's middle point takes the wrist X, so equal underarm and
								' wrist X would put all three arc points on one vertical line; the
								' 0.25 shift keeps them apart.
								If BWristPt.X = BUArmPt.X Then BWristPt.X = BUArmPt.X + 0.25
								If FWristPt.X = FUarmPt.X Then FWristPt.X = FUarmPt.X - 0.25

								'BACK
								dpP1.X = BWristPt.X
								dpP1.Y = BWristPt.Y + 0.25
								' Each lapped seam is an arc ending at the wrist and passing
								' through a point 0.25 higher in Y than the wrist, at the wrist's
								' X.
								Call AddArcBP(BUArmPt, dpP1, BWristPt)
								'FRONT
								dpP1.X = FWristPt.X
								dpP1.Y = FWristPt.Y + 0.25
								Call AddArcBP(FUarmPt, dpP1, FWristPt)
								gdFinWrist = LINELENGTH(BWristPt, FWristPt)

								If udtStyle.SleeveCuff = 0 Then 'NO CUFF
									Call DrawHemline(BWristPt, FWristPt)
									If udtSetting.SeamAll > 0 Then
										Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
									End If

									Call DrawShirtSleeveHem()

								ElseIf udtStyle.SleeveCuff = 7 Then ' ROLLED CUFF
									Call DrawHemline(BWristPt, FWristPt)

									Call StraightLegRolledCuff(BUArmPt, BWristPt, FWristPt)

								Else    'CUFF
									Call AddLineBP(BWristPt, FWristPt)
									gdFinWrist = LINELENGTH(BWristPt, FWristPt)
									Call DrawShirtSleeveHem()
								End If
							Case 2	   'DEEP ARC
								'BACK
								dpP1.X = BWristPt.X
								dpP1.Y = BWristPt.Y + 0.25
								Call AddArcBP(BUArmPt, dpP1, BWristPt)
								'FRONT
								dpP1.X = FWristPt.X
								dpP1.Y = FWristPt.Y + 0.25
								Call AddArcBP(FUarmPt, dpP1, FWristPt)

								Call DrawShirtSleeveHem()
							' The seams are the same as for a deep arc, but the hem also curves
							' through the midpoint moved 0.5 lower in Y, as in the straight-seam
							' arc hem.
							Case 3 'FRONT SEAM ARC UNDER BACK
								'BACK
								dpP1.X = BWristPt.X
								dpP1.Y = BWristPt.Y + 0.25
								Call AddArcBP(BUArmPt, dpP1, BWristPt)
								'FRONT
								dpP1.X = FWristPt.X
								dpP1.Y = FWristPt.Y + 0.25
								Call AddArcBP(FUarmPt, dpP1, FWristPt)
								Call LocateMid(BWristPt, FWristPt, P0)
								P0.Y -= 0.5
								Call AddArcBP(BWristPt, P0, FWristPt)
							Case 4	' CURVE

								'BACK
								dpP1.X = BWristPt.X
								dpP1.Y = BWristPt.Y + 0.25
								Call AddArcBP(BUArmPt, dpP1, BWristPt)
								'FRONT
								dpP1.X = FWristPt.X
								dpP1.Y = FWristPt.Y + 0.25
								Call AddArcBP(FUarmPt, dpP1, FWristPt)
								Call DrawShirtSleeveHem()

							Case 5	' POINT
								'BACK
								dpP1.X = BWristPt.X
								dpP1.Y = BWristPt.Y + 0.25
								Call AddArcBP(BUArmPt, dpP1, BWristPt)
								'FRONT
								dpP1.X = FWristPt.X
								dpP1.Y = FWristPt.Y + 0.25
								Call AddArcBP(FUarmPt, dpP1, FWristPt)

								Call LocateMid(BWristPt, FWristPt, P0)
								Call Locate(P0, BWristPt, 1, P1)
								Call Locate(P0, FWristPt, 1, P2)
								P0.Y += 2
								Call AddLineBP(BWristPt, P1)
								Call AddLineBP(FWristPt, P2)
								Call AddLineBP(P1, P0)
								Call AddLineBP(P2, P0)
							Case 6 	' TRUNCATED
								'BACK
								dpP1.X = BWristPt.X
								dpP1.Y = BWristPt.Y + 0.25
								Call AddArcBP(BUArmPt, dpP1, BWristPt)
								'FRONT
								dpP1.X = FWristPt.X
								dpP1.Y = FWristPt.Y + 0.25
								Call AddArcBP(FUarmPt, dpP1, FWristPt)

								Call LocateMid(BWristPt, FWristPt, P0)
								dpP0.X = P0.X
								dpP0.Y = P0.Y - 1.0#
								Call Locate(P0, dpP0, 2, P1)
								Call AddLineBP(BWristPt, P1)
								Call AddLineBP(FWristPt, P1)
							Case 7 ' GODET SLEEVE
								AddLineBP(BUArmPt, BWristPt)
								AddLineBP(FUarmPt, FWristPt)
								Select Case udtStyle.SleeveGodetStyle
									Case 1, 2, 3
										LocateMid(BWristPt, FWristPt, P0)

										dpP0.X = P0.X
										dpP0.Y = P0.Y + udtSetting.GodetHeight
										DrawMarkings(dpP0, P0)
										Call FilledCircleMarking(dpP0)

										Call DrawHemline(BWristPt, FWristPt)
										If udtSetting.SeamAll > 0 Then
											Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
										End If
										gdFinWrist = LINELENGTH(BWristPt, FWristPt)
									Case 4
										LocateMid(BWristPt, FWristPt, P0)
										Call Locate(P0, BWristPt, 1, P1)
										Call Locate(P0, FWristPt, 1, P2)
										AddLineBP(BWristPt, P1)
										AddLineBP(FWristPt, P2)
										dpP0.X = P1.X
										dpP0.Y = P0.Y + (udtSetting.GodetHeight - 0.75)
										dpP1.X = P0.X
										dpP1.Y = P0.Y + udtSetting.GodetHeight
										dpP2.X = P2.X
										dpP2.Y = P0.Y + (udtSetting.GodetHeight - 0.75)
										AddArcBP(dpP0, dpP1, dpP2)
										AddLineBP(P1, dpP0)
										AddLineBP(P2, dpP2)
										udtSetting.GodetWidth = LINELENGTH(P1, P2)
								End Select

								Select Case udtStyle.SleeveGodetStyle
									Case 1
										Call TriangleGodet()
									Case 2
										Call SemiCircleGodet()
									Case 3
										Call CircularGodet()
									Case 4 ' SHORT SLEEVE
								End Select
						End Select
					Case 4 'ONE PIECE MITERING SLEEVE
						' The wrist points are set 0.5 outside the elbow points and SleeveLength
						' below the back underarm, replacing the result of GetWristPts.
						FWristPt.X = FElbowPt.X + 0.5
						FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						BWristPt.X = BElbowPt.X - 0.5
						BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						AddLineBP(FUarmPt, FElbowPt)
						AddLineBP(FElbowPt, FWristPt)
						AddLineBP(BUArmPt, BElbowPt)
						AddLineBP(BWristPt, BElbowPt)
						LegLength = LINELENGTH(BWristPt, FWristPt)
						' P0 is one fifth of the wrist width in from the back wrist, and P1 leaves
						' SleeveHemCir minus that fifth from the front wrist; with width 10 and
						' SleeveHemCir 12, P0.X = BWristPt.X + 2 and P1.X = FWristPt.X - 10.
						P0.X = BWristPt.X + LegLength / 5
						P0.Y = BWristPt.Y
						AddLineBP(BWristPt, P0)

						P1.X = FWristPt.X - (udtSetting.SleeveHemCir - LegLength / 5)
						P1.Y = FWristPt.Y
						AddLineBP(FWristPt, P1)
						' The miter point sits at elbow height, half the extra hem circumference
						' left of P0; in the example above that is (12 - 10) / 2 = 1 unit.
						dpP1.X = P0.X - (udtSetting.SleeveHemCir - LegLength) / 2
						dpP1.Y = BElbowPt.Y
						AddLineBP(P0, dpP1)
						AddLineBP(P1, dpP1)
						' This point serves only the arc-length measurement for hem shape 2; no
						' arc is added here.
						dpP1.X = P1.X + Wrist
						dpP1.Y = P1.Y + 0.25
						Select Case udtStyle.SleeveHemShape
							Case 2
								gdFinWrist = LENGTHOFARC(P1, dpP1, FWristPt) + LegLength
							Case 6
								LocateMid(P1, FWristPt, P0)

								P2.X = P0.X
								P2.Y = P0.Y - 1.0#
								AddLineBP(P1, P2)
								AddLineBP(FWristPt, P2)
						End Select
					Case 5 	' DART
						' The front wrist is placed at X = Wrist * 3, and FWristPt.Y is
						' SleeveLength below the back underarm.
						FWristPt.X = Wrist * 3
						FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						AddLineBP(FUarmPt, FElbowPt)
						AddLineBP(FElbowPt, FWristPt)
						LegLength = LINELENGTH(FElbowPt, FWristPt)
						dpP0.X = 0
						dpP0.Y = 0
						dpP1.X = BElbowPt.X / 2
						dpP1.Y = FElbowPt.Y
						' P0 is Wrist along the line from the origin to half the back elbow X at
						' elbow height. The back wrist and P2 are found from P0 at +gdRAngle and
						' -gdRAngle.
						Locate(dpP0, dpP1, Wrist, P0)
						LinePt(dpP0, P0, Wrist, gdRAngle, BWristPt)
						LinePt(dpP0, P0, Wrist, -gdRAngle, P2)
						AddLineBP(BUArmPt, BElbowPt)
						' P3 lies toward the back elbow at the front lower-seam length, so the
						' back seam below the elbow matches the front.
						Locate(BWristPt, BElbowPt, LegLength, P3)
						' The dart point is halfway along the back elbow X; DartBottom is placed
						' the same distance from it as the back elbow, so both dart legs are
						' equal.
						DartPoint.X = BElbowPt.X - BElbowPt.X / 2
						DartPoint.Y = BElbowPt.Y
						LegLength = LINELENGTH(DartPoint, BElbowPt)
						Locate(DartPoint, P3, LegLength, DartBottom)
						DrawDartLeg(DartPoint, BElbowPt)
						DrawDartLeg(DartPoint, DartBottom)
						AddLineBP(BWristPt, DartBottom)
						dpP1.X = P2.X + Wrist
						dpP1.Y = P2.Y
						AddLineBP(FWristPt, dpP1)
						LegLength = LINELENGTH(FWristPt, dpP1)
						dpP1.X = P2.X + Wrist
						dpP1.Y = P2.Y
						' The finished wrist is the arc through P2 plus the straight run from the
						' front wrist.
						AddArcBP(BWristPt, P2, dpP1)
						gdFinWrist = LENGTHOFARC(BWristPt, P2, dpP1) + LegLength
						LocateMid(BElbowPt, P3, P0)
						' The dart fold line is found where a line from DartBottom, at pi minus
						' the angle at DartPoint, meets the line from DartPoint to the midpoint of
						' BElbowPt and P3.
						a = CalcAngle(DartPoint, P3, BWristPt)
						LegLength = LINELENGTH(DartPoint, DartBottom)
						LinePt(DartBottom, DartPoint, LegLength, 3.14159265358979 - a, P1)
						FindInt(DartPoint, P0, DartBottom, P1, Int1)
						AddLineBP(DartBottom, Int1)
						AddLineBP(BElbowPt, Int1)
						dpP0.X = BElbowPt.X - BElbowPt.X / 2
						dpP0.Y = BElbowPt.Y
						DrawDartCenter(DartPoint, Int1)
					Case 6 ' FOLD
						' The elbow Y values are reset to SleeveElbowDepth below each underarm
						' point before any fold point is found from them.
						BElbowPt.Y = BUArmPt.Y - udtSetting.SleeveElbowDepth
						FElbowPt.Y = FUarmPt.Y - udtSetting.SleeveElbowDepth
						Call Locate(FElbowPt, FUarmPt, 4, P0)
						Call Locate(FElbowPt, FUarmPt, 3.75, P1)
						Call AddLineBP(FUarmPt, P0)
						Call Locate(BElbowPt, BUArmPt, 4, P4)
						Call Locate(BElbowPt, BUArmPt, 3.75, P5)
						Call AddLineBP(BUArmPt, P4)

						dpP0.X = 0
						dpP0.Y = 2
						dpP1.X = 0
						dpP1.Y = SlvLength

						' The flare angle comes from SleeveFlare over the span from Y = 2 to
						' SlvLength, and it is applied as +a at the front and -a at the back.
						a = INCHtoRAD(dpP0, dpP1, udtSetting.SleeveFlare)
						dpP1.X = FElbowPt.X
						dpP1.Y = 0
						LegLength = LINELENGTH(FElbowPt, dpP1)
						' Each fold is an arc through points 4 and 3.75 along elbow-to-underarm
						' and a point 4 down toward the wrist, giving a rounded turn at the elbow.
						LinePt(FElbowPt, dpP1, LegLength, a, FWristPt)
						Call Locate(FElbowPt, FWristPt, 4, P2)
						Call AddArcBP(P0, P1, P2)

						Call AddLineBP(P2, FWristPt)
						dpP1.X = BElbowPt.X
						dpP1.Y = 0
						LegLength = LINELENGTH(BElbowPt, dpP1)
						LinePt(BElbowPt, dpP1, LegLength, -a, BWristPt)
						Call Locate(BElbowPt, BWristPt, 4, P6)
						Call AddArcBP(P4, P5, P6)
						Call AddLineBP(P6, BWristPt)
						dpP1.X = 0
						dpP1.Y = -0.25
						' The hem arcs through (0, -0.25) between the two wrists, and its arc
						' length becomes the finished wrist.
						Call AddArcBP(FWristPt, dpP1, BWristPt)
						gdFinWrist = LENGTHOFARC(FWristPt, dpP1, BWristPt)
				End Select
				' This runs for every non-placket seam type, using whatever underarm points the
				' chosen branch left.
				gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

				' The overarm length is measured from the back wrist's Y; for example, SlvLength
				' 24 and BWristPt.Y 0.5 give 23.5.
				gdSleeveOverarmLength = (SlvLength - BWristPt.Y)
				' A facing is added for point, truncated and slit hems under any seam type.
				Select Case udtStyle.SleeveHemShape
					Case 5, 6, 8

						Call DrawSleeveHemFacing(SlvLength, XOffset)

				End Select
			Catch ex As Exception
				' On any exception the method name and error go to GeneralError; lines already
				' added before the failure are not removed here.
				Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
				GeneralError(ProcName, ex)
			End Try
		End If
	End Sub
End Module
