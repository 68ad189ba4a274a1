' Chooses which front dart, pleat and princess-seam shapes to place for the current style, and
' hands each one by name to PlaceDrawingSymbolBP. GetFrontDartsDrawing reads the shared udtStyle
' record, plus iLength and giGarmentType, which come from outside the method. It walks nested
' Select Case blocks keyed first on udtStyle.FDarts. Nothing is returned: the result is the
' sequence of PlaceDrawingSymbolBP calls, so the style fields and iLength must be set before this
' runs. Inside a branch the shapes go out in a fixed order, such as upper waist before waist and
' short before knee before long.
Imports PatternFunctions8

Partial Module modWDrawings


	''*******
	''Procedure:		GetFrontDartsDrawing
	''Description:	This function gets any of the front dart drawings in the Sloper Geometry folder
	Friend Sub GetFrontDartsDrawing()
		' Scratch holder for the shape name of the next call. Each assignment is followed at once
		' by its PlaceDrawingSymbolBP call, so no value carries from one branch to another.
		Dim sShapeName As String
		' This is never assigned in the method, so every PlaceDrawingSymbolBP call below receives
		' the same udtStylePoint value.
		Dim udtStylePoint As Point2d

		' FDarts selects the dart family, and the arms handle 0 through 13. Any other value
		' matches no Case, so no shape is placed at all. Most arms end with the same torso block:
		' FWaistPleats picks darts or pleats, and the torso count picks the numbered pair.
		Select Case udtStyle.FDarts
			' No shaping dart of its own. Only the torso waist darts or pleats are drawn, chosen
			' by FWaistPleats and NumFTorsoDarts.
			Case 0	'None
				'Waist & rotation Wide, or leg of mutton short, or jumper
				Select Case udtStyle.FWaistPleats
					' False draws the dart shapes and True the pleat shapes, so the Boolean fully
					' decides which family is used. NumFTorsoDarts 1 to 4 picks the numbered pair.
					' Any other count, including 0, places nothing. Example: NumFTorsoDarts = 3
					' places UpperWaistDart3 and then WaistDart3.
					Case False
						Select Case udtStyle.NumFTorsoDarts
							Case 1
								sShapeName = "UpperWaistDart1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 2
								sShapeName = "UpperWaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

					' The pleat version of the same count table. NumFTorsoDarts = 2 places
					' UpperWaistPleats2 then WaistPleats2, always upper first.
					Case True
						Select Case udtStyle.NumFTorsoDarts
							Case 1
								sShapeName = "UpperWaistPleats1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 2
								sShapeName = "UpperWaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

				End Select

			' WaistFit adds a side dart first: 1 gives SideDart and 2 gives SideDartStraightShort.
			' Any other WaistFit value skips the side dart but still reaches the torso block
			' below.
			Case 1	'Waist Fitted
				Select Case udtStyle.WaistFit
					Case 1
						sShapeName = "SideDart"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
					Case 2
						sShapeName = "SideDartStraightShort"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
				End Select

				' Runs whatever WaistFit held, so the torso darts or pleats never depend on
				' whether a side dart was placed.
				Select Case udtStyle.FWaistPleats
					Case False
						Select Case udtStyle.NumFTorsoDarts
							Case 1
								sShapeName = "UpperWaistDart1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 2
								sShapeName = "UpperWaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

					Case True
						Select Case udtStyle.NumFTorsoDarts
							Case 1
								sShapeName = "UpperWaistPleats1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 2
								sShapeName = "UpperWaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)


						End Select

				End Select

			' WaistFit 1 gives the plain FrenchDart. WaistFit 2 defers to HemlineSweep and
			' iLength. Other WaistFit values place no French dart, but the torso block below still
			' runs.
			Case 2	'Straight
				Select Case udtStyle.WaistFit
					Case 1
						sShapeName = "FrenchDart"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

					Case 2
						' HemlineSweep 1 gives FrenchDartStraight. Sweep 2 picks a flared variant
						' by garment length. Any other sweep value places no French dart.
						Select Case udtStyle.HemlineSweep
							Case 1
								sShapeName = "FrenchDartStraight"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							Case 2
								' Exactly one flared French dart is placed, with no stacking of
								' segments. Example: iLength = 3 places only
								' FrenchDartStFlaredLong. An iLength outside 1 to 3 places none.
								Select Case iLength
									Case 3
										sShapeName = "FrenchDartStFlaredLong"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
									Case 2
										sShapeName = "FrenchDartStFlaredKnee"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
									Case 1
										sShapeName = "FrenchDartStFlaredShort"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								End Select

						End Select
				End Select

				' Same torso dart or pleat table as in Case 0, applied after any French dart.
				Select Case udtStyle.FWaistPleats
					Case False
						Select Case udtStyle.NumFTorsoDarts
							Case 1
								sShapeName = "UpperWaistDart1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 2
								sShapeName = "UpperWaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

					Case True
						Select Case udtStyle.NumFTorsoDarts
							Case 1
								sShapeName = "UpperWaistPleats1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 2
								sShapeName = "UpperWaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

				End Select

			' Leg of mutton splits on SleeveStyle. Styles 22 and 23 take their own waist-dart
			' path, and every other sleeve style branches on giGarmentType.
			Case 3	'Leg of Mutton
				Select Case udtStyle.SleeveStyle
					Case 22, 23
						' For these sleeves the waist dart count comes from NumFWaistDarts, not
						' NumFTorsoDarts. The upper dart is decided separately below. Example:
						' NumFWaistDarts = 2 places WaistDart2 alone at this step.
						Select Case udtStyle.NumFWaistDarts
							Case 1
								sShapeName = "WaistDart1"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							Case 2
								sShapeName = "WaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							Case 3
								sShapeName = "WaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							Case 4
								sShapeName = "WaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
						End Select

						' ULength 2 suppresses the upper waist dart through the empty Then branch.
						' Otherwise only torso counts 1 and 2 have an upper shape here, so a count
						' of 3 or 4 draws no upper dart in this branch.
						If udtStyle.ULength = 2 Then
							'no draw

						Else
							Select Case udtStyle.NumFTorsoDarts
								Case 1
									sShapeName = "UpperWaistDart1"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								Case 2
									sShapeName = "UpperWaistDart2"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							End Select
						End If
					' giGarmentType 2 and 7 run identical logic. Any other garment type falls to
					' the Case Else further down, which skips the style-name and neckline checks.
					Case Else
						Select Case giGarmentType
							Case 2
								' The four listed style names get only the torso darts or pleats,
								' with no princess seam and no extra neckline waist dart. Names
								' are matched as whole strings, so any other spelling goes to Case
								' Else.
								Select Case udtStyle.StyleName
									Case "Yoked", "Jumper", "D1101-W", "Criss Cross"
										' The usual torso table: False gives dart pairs and True
										' gives pleat pairs, for counts 1 to 4.
										Select Case udtStyle.FWaistPleats
											Case False
												Select Case udtStyle.NumFTorsoDarts
													Case 1
														sShapeName = "UpperWaistDart1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 2
														sShapeName = "UpperWaistDart2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 3
														sShapeName = "UpperWaistDart3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 4
														sShapeName = "UpperWaistDart4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

												End Select

											Case True
												Select Case udtStyle.NumFTorsoDarts
													Case 1
														sShapeName = "UpperWaistPleats1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 2
														sShapeName = "UpperWaistPleats2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 3
														sShapeName = "UpperWaistPleats3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 4
														sShapeName = "UpperWaistPleats4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												End Select

										End Select

									' Every other style name on garment type 2 gets the torso
									' darts or pleats first, then either extra waist darts or a
									' princess seam, depending on FNeckline.
									Case Else
										Select Case udtStyle.FWaistPleats
											Case False
												Select Case udtStyle.NumFTorsoDarts
													Case 1
														sShapeName = "UpperWaistDart1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 2
														sShapeName = "UpperWaistDart2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 3
														sShapeName = "UpperWaistDart3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 4
														sShapeName = "UpperWaistDart4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

												End Select

											Case True
												Select Case udtStyle.NumFTorsoDarts
													Case 1
														sShapeName = "UpperWaistPleats1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 2
														sShapeName = "UpperWaistPleats2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 3
														sShapeName = "UpperWaistPleats3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 4
														sShapeName = "UpperWaistPleats4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												End Select

										End Select

										' FNeckline 20 or 21 adds a WaistDart shape counted by
										' NumFWaistDarts, in place of princess lines. Both counts
										' can select waist dart shapes. Example: NumFTorsoDarts 1
										' and NumFWaistDarts 2 place WaistDart1 in the torso block
										' and WaistDart2 here.
										Select Case udtStyle.FNeckline
											Case 20, 21

												Select Case udtStyle.NumFWaistDarts
													Case 1
														sShapeName = "WaistDart1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 2
														sShapeName = "WaistDart2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 3
														sShapeName = "WaistDart3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 4
														sShapeName = "WaistDart4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

												End Select

											' Every other neckline gets a princess seam. The short
											' segment is always placed, and longer garments add
											' further segments.
											Case Else
												sShapeName = "PrincessShort"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

												' HemlineTreatment 6, marked drawstring, leaves the
												' empty Then branch, so the seam stops at
												' PrincessShort whatever the length.
												If udtStyle.HemlineTreatment = 6 Then	'drawstring

												Else
													' Segments stack by length. iLength 2 adds
													' PrincessKnee, and iLength 3 adds PrincessKnee and
													' then PrincessLong, so a long garment gets
													' PrincessShort, PrincessKnee and PrincessLong in
													' that order. iLength 1 or any other value keeps
													' only the short segment.
													Select Case iLength
														Case 2
															sShapeName = "PrincessKnee"
															Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														Case 3
															sShapeName = "PrincessKnee"
															Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

															sShapeName = "PrincessLong"
															Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													End Select

												End If

										End Select

								End Select

							' Garment type 7 repeats the type 2 logic arm for arm: the same
							' style-name list, the same torso table, and the same neckline choice
							' between extra waist darts and a princess seam.
							Case 7
								Select Case udtStyle.StyleName
									' The named styles get only the torso darts or pleats, as for
									' garment type 2.
									Case "Yoked", "Jumper", "D1101-W", "Criss Cross"
										Select Case udtStyle.FWaistPleats
											Case False
												Select Case udtStyle.NumFTorsoDarts
													Case 1
														sShapeName = "UpperWaistDart1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 2
														sShapeName = "UpperWaistDart2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 3
														sShapeName = "UpperWaistDart3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 4
														sShapeName = "UpperWaistDart4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistDart4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

												End Select

											Case True
												Select Case udtStyle.NumFTorsoDarts
													Case 1
														sShapeName = "UpperWaistPleats1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 2
														sShapeName = "UpperWaistPleats2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 3
														sShapeName = "UpperWaistPleats3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 4
														sShapeName = "UpperWaistPleats4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														sShapeName = "WaistPleats4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

												End Select

										End Select

									' Other style names get torso shapes followed by the
									' neckline-dependent extras, as in the type 2 branch.
									Case Else
										Select Case udtStyle.FWaistPleats
											Case False
												Select Case udtStyle.NumFTorsoDarts
													Case 1
														sShapeName = "UpperWaistDart1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

														sShapeName = "WaistDart1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 2
														sShapeName = "UpperWaistDart2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

														sShapeName = "WaistDart2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 3
														sShapeName = "UpperWaistDart3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

														sShapeName = "WaistDart3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 4
														sShapeName = "UpperWaistDart4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

														sShapeName = "WaistDart4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

												End Select

											Case True
												Select Case udtStyle.NumFTorsoDarts
													Case 1
														sShapeName = "UpperWaistPleats1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

														sShapeName = "WaistPleats1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 2
														sShapeName = "UpperWaistPleats2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

														sShapeName = "WaistPleats2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 3
														sShapeName = "UpperWaistPleats3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

														sShapeName = "WaistPleats3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

													Case 4
														sShapeName = "UpperWaistPleats4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

														sShapeName = "WaistPleats4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												End Select

										End Select

										' Necklines 20 and 21 add a WaistDart by NumFWaistDarts.
										' Other necklines fall through to the princess seam.
										Select Case udtStyle.FNeckline
											Case 20, 21

												Select Case udtStyle.NumFWaistDarts
													Case 1
														sShapeName = "WaistDart1"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 2
														sShapeName = "WaistDart2"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 3
														sShapeName = "WaistDart3"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													Case 4
														sShapeName = "WaistDart4"
														Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

												End Select

											' The princess seam starts with PrincessShort, which
											' is placed before the drawstring check, so it appears
											' even for a drawstring hem.
											Case Else
												sShapeName = "PrincessShort"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

												If udtStyle.HemlineTreatment = 6 Then	'drawstring

												Else
													' iLength 2 adds the knee segment, and 3 adds both
													' knee and long. Other values stop at short.
													Select Case iLength
														Case 2
															sShapeName = "PrincessKnee"
															Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
														Case 3
															sShapeName = "PrincessKnee"
															Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

															sShapeName = "PrincessLong"
															Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
													End Select
												End If

										End Select

								End Select

							' Garment types other than 2 and 7 skip the style-name and FNeckline
							' checks. They always get the torso block and then a princess seam.
							Case Else
								Select Case udtStyle.FWaistPleats
									Case False
										Select Case udtStyle.NumFTorsoDarts
											Case 1
												sShapeName = "UpperWaistDart1"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												sShapeName = "WaistDart1"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

											Case 2
												sShapeName = "UpperWaistDart2"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												sShapeName = "WaistDart2"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

											Case 3
												sShapeName = "UpperWaistDart3"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												sShapeName = "WaistDart3"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

											Case 4
												sShapeName = "UpperWaistDart4"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												sShapeName = "WaistDart4"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										End Select

									Case True
										Select Case udtStyle.NumFTorsoDarts
											Case 1
												sShapeName = "UpperWaistPleats1"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												sShapeName = "WaistPleats1"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

											Case 2
												sShapeName = "UpperWaistPleats2"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												sShapeName = "WaistPleats2"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

											Case 3
												sShapeName = "UpperWaistPleats3"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												sShapeName = "WaistPleats3"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

											Case 4
												sShapeName = "UpperWaistPleats4"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
												sShapeName = "WaistPleats4"
												Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										End Select

								End Select

								' Unlike the type 2 and type 7 paths, the princess seam here is
								' not gated by neckline. PrincessShort is placed for every style
								' that reaches this branch.
								sShapeName = "PrincessShort"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								' HemlineTreatment 6 keeps only the short segment.
								If udtStyle.HemlineTreatment = 6 Then	'drawstring

								Else
									' Stacking as elsewhere: iLength 3 places PrincessKnee and
									' then PrincessLong after PrincessShort.
									Select Case iLength
										Case 2
											sShapeName = "PrincessKnee"
											Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										Case 3
											sShapeName = "PrincessKnee"
											Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

											sShapeName = "PrincessLong"
											Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
									End Select
								End If

						End Select

				End Select

			' The shoulder dart is placed before the style check, so "Yoked Swing" still receives
			' ShoulderDart and loses only the torso darts or pleats.
			Case 4	'Shoulder Dart
				sShapeName = "ShoulderDart"
				Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

				' "Yoked Swing" matches the empty arm and draws nothing further. Every other style
				' name runs the torso table.
				Select Case udtStyle.StyleName
					Case "Yoked Swing"
						'do not draw the centre dart
					Case Else
						' FWaistPleats picks darts or pleats, and NumFTorsoDarts 1 to 4 picks the
						' numbered pair. Other counts place nothing.
						Select Case udtStyle.FWaistPleats
							Case False
								Select Case udtStyle.NumFTorsoDarts
									Case 1
										sShapeName = "UpperWaistDart1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistDart1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 2
										sShapeName = "UpperWaistDart2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistDart2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 3
										sShapeName = "UpperWaistDart3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistDart3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 4
										sShapeName = "UpperWaistDart4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistDart4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								End Select

							Case True
								Select Case udtStyle.NumFTorsoDarts
									Case 1
										sShapeName = "UpperWaistPleats1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistPleats1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 2
										sShapeName = "UpperWaistPleats2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistPleats2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 3
										sShapeName = "UpperWaistPleats3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistPleats3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 4
										sShapeName = "UpperWaistPleats4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistPleats4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								End Select

						End Select

				End Select

			' ArmholeType 1 gives ArmscyeDart and 4 gives SleevelessArmscyeDart. Other armhole
			' types get no armscye shape, but the style check and torso block below still run.
			Case 5	'Armscye Dart
				Select Case udtStyle.ArmholeType
					Case 1
						sShapeName = "ArmscyeDart"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
					Case 4
						sShapeName = "SleevelessArmscyeDart"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
				End Select

				' As for the shoulder dart, "Yoked Swing" suppresses only the torso shapes, not
				' the armscye dart placed above.
				Select Case udtStyle.StyleName
					Case "Yoked Swing"
						'do not draw the centre dart
					Case Else
						' The usual dart or pleat pair, upper then waist, for counts 1 to 4.
						Select Case udtStyle.FWaistPleats
							Case False
								Select Case udtStyle.NumFTorsoDarts
									Case 1
										sShapeName = "UpperWaistDart1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistDart1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 2
										sShapeName = "UpperWaistDart2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistDart2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 3
										sShapeName = "UpperWaistDart3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistDart3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
									Case 4
										sShapeName = "UpperWaistDart4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistDart4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								End Select

							Case True
								Select Case udtStyle.NumFTorsoDarts
									Case 1
										sShapeName = "UpperWaistPleats1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistPleats1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 2
										sShapeName = "UpperWaistPleats2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistPleats2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 3
										sShapeName = "UpperWaistPleats3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistPleats3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 4
										sShapeName = "UpperWaistPleats4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

										sShapeName = "WaistPleats4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								End Select
						End Select

				End Select

			' Exactly one neckline shape is always placed. FNeckline 24 and 25 take the
			' symbol-only variants, and every other value takes NecklineDart.
			Case 6	'Neckline Dart

				Select Case udtStyle.FNeckline
					Case 24
						sShapeName = "PleatedNeck"	'dart symbols without lines
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

					Case 25
						sShapeName = "ShirredNeck"	'dart symbols without lines
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
					Case Else
						sShapeName = "NecklineDart"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
				End Select

				' "Yoked Swing" again skips the torso darts or pleats, leaving just the neckline
				' shape.
				Select Case udtStyle.StyleName
					Case "Yoked Swing"
						'do not draw the centre dart
					Case Else
						' Same torso table. A count outside 1 to 4 leaves only the neckline shape.
						Select Case udtStyle.FWaistPleats
							Case False
								Select Case udtStyle.NumFTorsoDarts
									Case 1
										sShapeName = "UpperWaistDart1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistDart1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 2
										sShapeName = "UpperWaistDart2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistDart2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 3
										sShapeName = "UpperWaistDart3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistDart3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 4
										sShapeName = "UpperWaistDart4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistDart4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								End Select

							Case True
								Select Case udtStyle.NumFTorsoDarts
									Case 1
										sShapeName = "UpperWaistPleats1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistPleats1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 2
										sShapeName = "UpperWaistPleats2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistPleats2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 3
										sShapeName = "UpperWaistPleats3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistPleats3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 4
										sShapeName = "UpperWaistPleats4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistPleats4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								End Select

						End Select

				End Select

			' CenterDart is placed for every style except "T1107-W". This check is separate from
			' the "Yoked Swing" check below, so "Yoked Swing" gets CenterDart but no torso shapes,
			' while "T1107-W" gets torso shapes but no CenterDart.
			Case 7	'Centre	Front Dart
				If udtStyle.StyleName <> "T1107-W" Then
					sShapeName = "CenterDart"
					Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

				End If

				' Only "Yoked Swing" skips the torso block here.
				Select Case udtStyle.StyleName
					Case "Yoked Swing"
						'do not draw the centre dart
					Case Else
						' Darts when FWaistPleats is False and pleats when True, numbered by
						' NumFTorsoDarts.
						Select Case udtStyle.FWaistPleats
							Case False
								Select Case udtStyle.NumFTorsoDarts
									Case 1
										sShapeName = "UpperWaistDart1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistDart1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 2
										sShapeName = "UpperWaistDart2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistDart2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 3
										sShapeName = "UpperWaistDart3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistDart3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 4
										sShapeName = "UpperWaistDart4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistDart4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								End Select

							Case True
								Select Case udtStyle.NumFTorsoDarts
									Case 1
										sShapeName = "UpperWaistPleats1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistPleats1"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 2
										sShapeName = "UpperWaistPleats2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistPleats2"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 3
										sShapeName = "UpperWaistPleats3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistPleats3"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									Case 4
										sShapeName = "UpperWaistPleats4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
										sShapeName = "WaistPleats4"
										Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								End Select

						End Select
				End Select

			' The upper seam depends on the style name, the hem segments on HemlineSweep and
			' iLength, and the torso shapes on FWaistPleats. The three steps are independent and
			' always run in that order.
			Case 8	'Sundress

				Select Case udtStyle.StyleName
					Case "Sundress"

						' For the "Sundress" style only FNeckline 3 and 22 have an upper princess
						' shape. Any other neckline places no upper seam, but the hem and torso
						' steps still run.
						Select Case udtStyle.FNeckline
							Case 3
								sShapeName = "SunVNeckPrincess"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							Case 22
								sShapeName = "SunSqNeckPrincess"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
						End Select

					Case Else
						' Every other style except "D1103-W" gets ShoulderPrincess. "D1103-W" gets
						' no upper seam but still gets hem segments.
						If udtStyle.StyleName <> "D1103-W" Then
							sShapeName = "ShoulderPrincess"
							Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
						End If
				End Select

				' Sweeps 1 and 3 use stacked straight segments. Sweep 2 uses single flared shapes.
				' Any other sweep places no hem segment.
				Select Case udtStyle.HemlineSweep
					Case 1, 3
						sShapeName = "PrincessShort"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						' A drawstring hem, HemlineTreatment 6, keeps only PrincessShort.
						If udtStyle.HemlineTreatment = 6 Then	'drawstring

						Else
							' iLength 2 adds knee, and 3 adds knee then long, after the short
							' segment already placed.
							Select Case iLength
								Case 2
									sShapeName = "PrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								Case 3
									sShapeName = "PrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "PrincessLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							End Select

						End If


					' In the flared sweep one shape stands for the whole seam, with no stacking,
					' and a drawstring hem suppresses even the short one. Example: iLength 2
					' places only FlaredPrincessKnee, and iLength 3 only FlaredPrincessLong.
					Case 2
						If udtStyle.HemlineTreatment = 6 Then	'drawstring

						Else
							Select Case iLength
								Case 1
									sShapeName = "PrincessShort"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								Case 2
									sShapeName = "FlaredPrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								Case 3
									sShapeName = "FlaredPrincessLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							End Select

						End If

				End Select

				' In this branch the torso table starts at 2. NumFTorsoDarts 1, like 0, places no
				' torso dart or pleat.
				Select Case udtStyle.FWaistPleats
					Case False
						Select Case udtStyle.NumFTorsoDarts
							Case 2
								sShapeName = "UpperWaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

					Case True
						Select Case udtStyle.NumFTorsoDarts
							Case 2
								sShapeName = "UpperWaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

				End Select

			' The upper seam follows ArmholeType: 1, 2, 4 and 0 each have their own armscye
			' princess shape. Other armhole types place none, but the hem and torso steps still
			' run.
			Case 9	'Princess

				Select Case udtStyle.ArmholeType
					Case 1
						sShapeName = "ArmscyePrincess"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
					Case 2
						sShapeName = "CasualArmscyePrincess"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
					Case 4
						sShapeName = "SleevelessArmscyePrincess"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
					Case 0
						sShapeName = "JumperArmscyePrincess"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

				End Select

				' Sweeps 1 and 3 stack straight segments from PrincessShort. Sweep 2 uses flared
				' hem and seam shapes.
				Select Case udtStyle.HemlineSweep
					Case 1, 3
						sShapeName = "PrincessShort"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						' HemlineTreatment 6 keeps only the short segment.
						If udtStyle.HemlineTreatment = 6 Then	'drawstring

						Else
							Select Case iLength
								Case 2
									sShapeName = "PrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								Case 3
									sShapeName = "PrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "PrincessLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							End Select

						End If

					' For a flared sweep the hem shapes stack but the princess shape does not.
					' Example: iLength 3 places FlaredKnee, FlaredLong and then
					' FlaredPrincessLong, with no FlaredPrincessKnee. A drawstring hem places none
					' of these.
					Case 2
						If udtStyle.HemlineTreatment = 6 Then	'drawstring

						Else
							Select Case iLength
								Case 1
									sShapeName = "PrincessShort"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								Case 2
									sShapeName = "FlaredKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "FlaredPrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								Case 3
									sShapeName = "FlaredKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "FlaredLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "FlaredPrincessLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							End Select
						End If

				End Select

				' Counts start at 2 here as well, so a torso count of 1 draws nothing.
				Select Case udtStyle.FWaistPleats
					Case False
						Select Case udtStyle.NumFTorsoDarts
							Case 2
								sShapeName = "UpperWaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

					Case True
						Select Case udtStyle.NumFTorsoDarts
							Case 2
								sShapeName = "UpperWaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

				End Select

			' This arm comes before Case 10 in the text, but Select Case matches on value, so arm
			' order does not change which branch runs. NecklinePrincess is always placed first.
			Case 12	'Neckline Princess
				sShapeName = "NecklinePrincess"
				Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

				' The same hem logic as the armscye princess, with sweeps 1 and 3 stacked and
				' sweep 2 flared.
				Select Case udtStyle.HemlineSweep
					Case 1, 3
						sShapeName = "PrincessShort"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						' A drawstring hem stops at PrincessShort.
						If udtStyle.HemlineTreatment = 6 Then	'drawstring

						Else
							Select Case iLength
								Case 2
									sShapeName = "PrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								Case 3
									sShapeName = "PrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "PrincessLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							End Select

						End If

					' Flared sweep. Example: iLength 2 places FlaredKnee then FlaredPrincessKnee.
					' A drawstring hem places nothing here.
					Case 2
						If udtStyle.HemlineTreatment = 6 Then	'drawstring

						Else
							Select Case iLength
								Case 1
									sShapeName = "PrincessShort"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								Case 2
									sShapeName = "FlaredKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "FlaredPrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								Case 3
									sShapeName = "FlaredKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "FlaredLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "FlaredPrincessLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							End Select

						End If

				End Select

				' Torso darts or pleats for counts 2 to 4 only.
				Select Case udtStyle.FWaistPleats
					Case False
						Select Case udtStyle.NumFTorsoDarts
							Case 2
								sShapeName = "UpperWaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistDart4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

					Case True
						Select Case udtStyle.NumFTorsoDarts
							Case 2
								sShapeName = "UpperWaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats2"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "UpperWaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats3"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 4
								sShapeName = "UpperWaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "WaistPleats4"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						End Select

				End Select

			' No style, armhole or hem-treatment check. The panel seam, the panel armscye dart and
			' the short panel segment are always placed, and a drawstring hem does not cut the
			' length.
			Case 10	'Princess Panel
				sShapeName = "PrincessPanel"
				Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

				sShapeName = "PanelArmscyeDart"
				Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

				sShapeName = "PrincessPanelShort"
				Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

				' Stacking by length: iLength 3 adds PrincessPanelKnee and then PrincessPanelLong
				' after PrincessPanelShort.
				Select Case iLength
					Case 2
						sShapeName = "PrincessPanelKnee"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
					Case 3
						sShapeName = "PrincessPanelKnee"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						sShapeName = "PrincessPanelLong"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
				End Select

			' Each length places a side line with its matching hem shape. Case Else catches
			' iLength 1 and any out-of-range value, so this arm always draws a pair. Example:
			' iLength 0 places StraightSideFlaredShort and FlaredShortHem.
			Case 11	'Straight Side
				Select Case iLength
					Case 2
						sShapeName = "StraightSideFlaredKnee"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						sShapeName = "FlaredKneeHem"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

					Case 3
						sShapeName = "StraightSideFlaredLong"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						sShapeName = "FlaredLongHem"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

					Case Else
						sShapeName = "StraightSideFlaredShort"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						sShapeName = "FlaredShortHem"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
				End Select

			' Places a panel seam chosen by ArmholeType, then ShoulderPrincess, then hem segments
			' for both the princess and the panel lines.
			Case 13	'Swing Back

				' ArmholeType 1, 2, 4 and 0 each select a panel variant. Other armhole types skip
				' the panel shape, but ShoulderPrincess is still placed.
				Select Case udtStyle.ArmholeType
					Case 1
						sShapeName = "PrincessPanel"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
					Case 2
						sShapeName = "CasualPrincessPanel"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
					Case 4
						sShapeName = "SleevelessPrincessPanel"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
					Case 0
						sShapeName = "JumperPrincessPanel"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

				End Select

				' Placed for every armhole type, after the panel shape.
				sShapeName = "ShoulderPrincess"
				Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

				' Sweeps 1 and 3 draw both the princess and the panel short segments, then extend
				' both. Sweep 2 uses flared shapes. Other sweeps place no hem segments.
				Select Case udtStyle.HemlineSweep
					Case 1, 3
						sShapeName = "PrincessShort"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						sShapeName = "PrincessPanelShort"
						Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

						' A drawstring hem keeps only the two short segments.
						If udtStyle.HemlineTreatment = 6 Then	'drawstring

						Else
							' Princess segments stack first. iLength 3 places PrincessKnee and
							' PrincessLong, and the panel select that follows adds
							' PrincessPanelKnee and PrincessPanelLong.
							Select Case iLength
								Case 2
									sShapeName = "PrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								Case 3
									sShapeName = "PrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "PrincessLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							End Select

							' The panel segments use the same length rule as the princess segments
							' above, so both lines always reach the same length.
							Select Case iLength
								Case 2
									sShapeName = "PrincessPanelKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								Case 3
									sShapeName = "PrincessPanelKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "PrincessPanelLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
							End Select

						End If

					' The flared hem shapes are placed before the drawstring check, so a
					' drawstring hem still gets FlaredKnee and FlaredLong. iLength 1 places
					' neither.
					Case 2
						Select Case iLength
							Case 2
								sShapeName = "FlaredKnee"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							Case 3
								sShapeName = "FlaredKnee"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
								sShapeName = "FlaredLong"
								Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)
						End Select

						' Only the seam shapes depend on the hem treatment. Example: iLength 3
						' without a drawstring adds FlaredPrincessLong and FlaredPrincessPanelLong
						' after the flared hems.
						If udtStyle.HemlineTreatment = 6 Then	'drawstring

						Else
							Select Case iLength
								Case 1
									sShapeName = "PrincessShort"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								Case 2
									sShapeName = "FlaredPrincessKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "FlaredPrincessPanelKnee"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

								Case 3
									sShapeName = "FlaredPrincessLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

									sShapeName = "FlaredPrincessPanelLong"
									Call PlaceDrawingSymbolBP(sShapeName, udtStylePoint)

							End Select

						End If

				End Select

		End Select

	End Sub


End Module
