' Builds the back view of a dress pattern on the gsDrawBackCAD canvas from the current style and
' measurement settings. It hides and clears the canvas, then places named symbols through
' PlaceBackDrawingSymbolBP in passes: armhole, style-specific pieces, lower-length details,
' waistline, neckline, skirt, sleeve, hem, yoke and pockets. It also calls sibling Get…BackDrawing
' routines for darts, skirts, sleeves and hems. The choices are driven by fields of
' modStructures.udtStyle, udtStyleText and udtSetting, and by gdSideseam. It also sets the shared
' iLength. The canvas is shown again and zoomed to fit only after every pass has run.
Partial Module modWDrawingsBack

	Friend Sub GetDressBackDrawing()
		' The same point variable is passed to every PlaceBackDrawingSymbolBP call in this
		' routine.
		Dim ptInsertPoint As modStructures.Point2d

		'place upper length symbol
		If modStructures.udtSetting.FinLength > gdSideseam - (gdSideseam - modStructures.udtSetting.KneeDepth) / 2 Then  'petite dress
			iLength = 3
		ElseIf modStructures.udtSetting.FinLength >= modStructures.udtSetting.KneeDepth And modStructures.udtSetting.FinLength <= gdSideseam - (gdSideseam - modStructures.udtSetting.KneeDepth) / 2 Then  'knee length dress
			' The upper bound here equals the first test's threshold, so the first two ranges meet
			' without overlapping.
			iLength = 2
		Else
			' Anything below KneeDepth ends up here.
			iLength = 1

		End If
		'**** Geometrically create Back pattern for SketchGS
		gsDrawBackCAD.Visible = False
		gsDrawBackCAD.ClearDrawing()

		' SleeveStyle 27 skips every armhole symbol in this first pass.
		If Not (modStructures.udtStyle.SleeveStyle = 27) Then

			' SleeveStyles 31 and 7 force the Classic armhole whatever the neckline or armhole
			' type.
			If modStructures.udtStyle.SleeveStyle = 31 Or modStructures.udtStyle.SleeveStyle = 7 Then
				Dim strClassic As String
				strClassic = "Classic"
				PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)

			Else
				Select Case modStructures.udtStyle.StyleName
					' These styles place no armhole symbol in this pass. Their own upper pieces,
					' such as Kimono and Dolman, come from the style-name Select further down.
					Case "D1101-W", "D1102-W", "D1103-W", "D1105-W", "D1107-W", "D1108-W", "D1109-W"
					Case Else
						' Back necklines 23 and 22 take precedence over ArmholeType. Neckline 22
						' adds the upper-arm piece only when a sleeve style is set, but always
						' adds the lower-arm piece.
						Select Case modStructures.udtStyle.BNeckline
							Case 23
								Dim strClassic As String
								strClassic = "ClassicUpperArm"
								PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
								strClassic = "ClassicLowerArm"
								PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
							Case 22
								If modStructures.udtStyle.SleeveStyle > 0 Then
									Dim strClassic As String
									strClassic = "ClassicUpperArm"
									PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
								End If
								Dim strClassic2 As String
								strClassic2 = "ClassicLowerArm"
								PlaceBackDrawingSymbolBP(strClassic2, ptInsertPoint)
							Case Else
								' ArmholeTypes 2 and 3 both use Casual. Type 4 is Sleeveless
								' except for the Jumper style. Values outside 1 to 5 place no
								' armhole symbol.
								Select Case modStructures.udtStyle.ArmholeType
									Case 1
										Dim strClassic As String
										strClassic = "Classic"
										PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
									Case 2
										Dim strClassic As String
										strClassic = "Casual"
										PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
									Case 3
										Dim strClassic As String
										strClassic = "Casual"
										PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
									Case 4
										If Not modStructures.udtStyle.StyleName = "Jumper" Then
											Dim strClassic As String
											strClassic = "Sleeveless"
											PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
										End If

									Case 5
										Dim strClassic As String
										strClassic = "StraightArm"
										PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)

								End Select
						End Select
				End Select
			End If
		End If

		' Second pass by style name adds side seams, closures and darts. Style names not listed
		' here add nothing in this pass.
		Select Case modStructures.udtStyle.StyleName
			Case "D1100-W"

				' WaistFit 3 gives a straight side seam; every other value gives the fitted upper
				' side.
				Select Case modStructures.udtStyle.WaistFit
					Case 3
						Dim strClassic As String
						strClassic = "StraightSideseam"
						PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
					Case Else
						Dim strClassic3 As String
						strClassic3 = "FittedUpperSide"
						PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)

				End Select

				GetDressBackDartsDrawing()


			Case "D1101-W"
				' BClosure 1 places the zipper top and 3 the single top; any other value,
				' including 0, places the back-tie top.
				Select Case modStructures.udtStyle.BClosure
					Case 1
						Dim strClassic As String
						strClassic = "ZipTieTop"
						PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
					Case 3
						Dim strClassic As String
						strClassic = "SngTieTop"
						PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
					Case Else
						Dim strClassic1 As String
						strClassic1 = "BackTieTop"
						PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)
				End Select


				Dim strClassic2 As String
				strClassic2 = "StraightSideseam"
				PlaceBackDrawingSymbolBP(strClassic2, ptInsertPoint)

			Case "D1102-W"
				Dim strClassic As String
				strClassic = "D1102"
				PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)

				Dim strClassic3 As String
				strClassic3 = "StraightSideseam"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)


			Case "D1103-W"

				Dim strClassic As String
				strClassic = "StraplessBack"
				PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
				strClassic = "StraplessBackPrincess"
				PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)

				Dim strClassic3 As String
				strClassic3 = "FittedUpperSide"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)
				strClassic3 = "FittedLowerSide"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)
				' For D1103-W, closure values other than 1 and 3 add no closure symbol.
				Select Case modStructures.udtStyle.BClosure
					Case 3
						Dim strClassic1 As String
						strClassic1 = "SngStraplessBack"
						PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)
					Case 1
						Dim strClassic1 As String
						strClassic1 = "ZipStraplessBack"
						PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)
				End Select
				' Back darts are drawn only when ULength is 0. The neckline extension is drawn in
				' every case.
				If modStructures.udtStyle.ULength = 0 Then
					GetBackDartsDrawing()
				End If
				GetNecklineExtensionBackDrawing()

			Case "D1104-W"

				Dim strClassic3 As String
				strClassic3 = "FittedUpperSide"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)
				strClassic3 = "FittedLowerSide"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)
				GetDressBackDartsDrawing()

			Case "D1105-W"

				Dim strClassic2 As String
				strClassic2 = "FittedLowerSide"
				PlaceBackDrawingSymbolBP(strClassic2, ptInsertPoint)
				strClassic2 = "Kimono"
				PlaceBackDrawingSymbolBP(strClassic2, ptInsertPoint)
				strClassic2 = "Dolman"
				PlaceBackDrawingSymbolBP(strClassic2, ptInsertPoint)
				strClassic2 = "KimonoFittedUpperSide"
				PlaceBackDrawingSymbolBP(strClassic2, ptInsertPoint)

			Case "D1106-W"

				Dim strClassic As String
				strClassic = "FittedUpperSide"
				PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
				Dim strClassic3 As String
				strClassic3 = "FittedLowerSide"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)
				GetDressBackDartsDrawing()
				' The general hem-shape step near the end skips D1106-W, so this is the only hem-shape
				' call for it.
				If modStructures.udtStyle.HemlineTreatment <> 6 Then
					GetHemShapeBackDrawing()
				End If

			Case "D1107-W"

				Dim strClassic3 As String
				strClassic3 = "Kimono"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)
				strClassic3 = "Dolman"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)
				strClassic3 = "KimonoFittedUpperSide"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)
				strClassic3 = "FittedLowerSide"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)
				strClassic3 = "ShirtCasing"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)

			Case "D1108-W"

				Dim str1108 As String
				str1108 = "D1108Back"
				PlaceBackDrawingSymbolBP(str1108, ptInsertPoint)

			Case "D1109-W"

				Dim str1109 As String
				str1109 = "D1109Back"
				PlaceBackDrawingSymbolBP(str1109, ptInsertPoint)
				Dim strClassic3 As String
				strClassic3 = "FittedUpperSide"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)
				strClassic3 = "FittedLowerSide"
				PlaceBackDrawingSymbolBP(strClassic3, ptInsertPoint)

		End Select

		'********** Place lower length details *********
		Select Case modStructures.udtStyle.FDarts
			Case 11  'pleated 
				Select Case modStructures.udtStyle.ULength
					Case 1  'waist length
						Dim strClassic As String
						strClassic = "Blouson"
						PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)

					Case 2
						Dim strClassic1 As String
						strClassic1 = "EmpireBlouson"
						PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)


					Case 3
						Dim strClassic1 As String
						strClassic1 = "EmpireBlouson"
						PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)

					Case 4
						Dim strClassic1 As String
						strClassic1 = "DropBlouson"
						PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)

				End Select
		End Select

		' ULength selects the waistline treatment. With pleated darts (11), ULengths 1 and 4 add
		' nothing here, because the blouson above covers them. ULengths 2 and 3 call the dress
		' darts routine instead of placing an empire seam.
		Select Case modStructures.udtStyle.ULength
			Case 1  'waist length

				Select Case modStructures.udtStyle.FDarts
					Case 11  'pleated 
					Case Else
						'place waistline and tailored fit
						Select Case modStructures.udtStyle.WaistFit
							' In this waist-length branch, WaistFit 3 means straight and every
							' other value places the shaped Waistline.
							Case 3
								Dim strClassic As String
								strClassic = "StraightWaistline"
								PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
							Case Else
								Dim strClassic2 As String
								strClassic2 = "Waistline"
								PlaceBackDrawingSymbolBP(strClassic2, ptInsertPoint)

						End Select
				End Select

			Case 2
				Select Case modStructures.udtStyle.FDarts
					Case 11  'pleated 
						GetDressBackDartsDrawing()
					Case Else
						Dim strClassic As String
						strClassic = "EmpireWaist"
						PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)

						' MidriffStyle is compared as exact text, so any other wording places no
						' midriff symbol.
						Select Case modStructures.udtStyleText.MidriffStyle
							Case "Gathered"
								Dim strClassic1 As String
								strClassic1 = "MidriffGathers"
								PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)

							Case "Pleated"
								Dim strClassic1 As String
								strClassic1 = "MidriffPleats"
								PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)

							Case "Cummerbund"
								Dim strClassic1 As String
								strClassic1 = "MidriffCummerbund"
								PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)


						End Select

				End Select

				' This runs for pleated and unpleated empire styles alike. WaistFit 1 places
				' Waistline and 2 places StraightWaistline, unlike the mapping used for ULength 1.
				' Other values place nothing.
				Select Case modStructures.udtStyle.WaistFit
					Case 1
						Dim strClassic2 As String
						strClassic2 = "Waistline"
						PlaceBackDrawingSymbolBP(strClassic2, ptInsertPoint)
					Case 2
						Dim strClassic1 As String
						strClassic1 = "StraightWaistline"
						PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)

				End Select
			Case 3
				Select Case modStructures.udtStyle.FDarts
					' For front dart counts 1 to 7, the empire bodice dart is added only when
					' there is exactly one back torso dart and BDarts is not 5 to 8.
					Case 1, 2, 3, 4, 5, 6, 7  'one dart,two,three,four,five,six darts
						Select Case modStructures.udtStyle.BDarts
							Case 5, 6, 7, 8
							Case Else
								If modStructures.udtStyle.NumBTorsoDarts = 1 Then
									Dim strClassic As String
									strClassic = "EmpireBodiceDart"
									PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
								End If
						End Select

						'place waistline and tailored fit
						Select Case modStructures.udtStyle.BWaistStyle
							Case 1
								Dim strClassic As String
								strClassic = "EmpireWaist"
								PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
							Case 2
								Dim strClassic As String
								strClassic = "EmpirePointedUp"
								PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
							Case 3
								Dim strClassic As String
								strClassic = "EmpirePointedDown"
								PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
						End Select

					Case 11  'pleated 
						GetDressBackDartsDrawing()
					' Other FDarts values get the same three empire waist shapes but never the
					' bodice dart. A BWaistStyle outside 1 to 3 places no waist symbol.
					Case Else
						Select Case modStructures.udtStyle.BWaistStyle
							Case 1
								Dim strClassic As String
								strClassic = "EmpireWaist"
								PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
							Case 2
								Dim strClassic As String
								strClassic = "EmpirePointedUp"
								PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
							Case 3
								Dim strClassic As String
								strClassic = "EmpirePointedDown"
								PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)

						End Select
				End Select

			Case 4
				Select Case modStructures.udtStyle.FDarts
					Case 11  'pleated 
					Case Else
						'place waistline and tailored fit
						Select Case modStructures.udtStyle.BWaistStyle
							Case 1
								Dim strClassic As String
								strClassic = "StraightShortHem"
								PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
							Case 2
								Dim strClassic1 As String
								strClassic1 = "DropPointedUp"
								PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)
							Case 3
								Dim strClassic2 As String
								strClassic2 = "DropPointedDown"
								PlaceBackDrawingSymbolBP(strClassic2, ptInsertPoint)

						End Select
				End Select
		End Select

		'place Sleeve
		'********** Place Neckline ************************
		'********** Place Length ************************
		Select Case modStructures.udtStyle.StyleName

			' Sundress chooses its square back neckline by closure. For single and zipper
			' closures, ULength 4 adds a matching extension.
			Case "Sundress"

				Select Case modStructures.udtStyle.BClosure
					Case 3
						Dim strClassic As String
						strClassic = "SundressSngSqNeck"
						PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
						Select Case modStructures.udtStyle.ULength
							Case 4
								Dim strClassic1 As String
								strClassic1 = "SngExtension"
								PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)

						End Select

					Case 1
						Dim strClassic As String
						strClassic = "SundressZipSqNeck"
						PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)
						Select Case modStructures.udtStyle.ULength
							Case 4
								Dim strClassic1 As String
								strClassic1 = "ZipperExtension"
								PlaceBackDrawingSymbolBP(strClassic1, ptInsertPoint)

						End Select
					Case Else
						Dim strClassic As String
						strClassic = "SundressBackSqNeck"
						PlaceBackDrawingSymbolBP(strClassic, ptInsertPoint)

				End Select

			Case Else

				Select Case modStructures.udtStyle.StyleName
					' These styles skip the generic back neckline. D1103-W already drew its
					' neckline extension in the style pass, and D1108-W and D1109-W placed whole
					' back symbols there.
					Case "D1101-W", "D1102-W", "D1103-W", "D1108-W", "D1109-W", "Strapped", "Off Shoulder"
					Case Else
						GetNecklineBackDrawing()
				End Select

		End Select

		' D1108-W gets no skirt call. For other styles, ULengths 1 and 2 use the waist-length
		' skirt routine and 0, 3 and 4 use the full dress skirt. Any other ULength draws no skirt.
		Select Case modStructures.udtStyle.StyleName
			Case "D1108-W"
			Case Else
				Select Case modStructures.udtStyle.ULength
					Case 1, 2
						GetDressWaistLengthSkirtBackDrawing()
					Case 0, 3, 4
						GetDressSkirtBackDrawing()
				End Select

		End Select
		If modStructures.udtStyle.SleeveStyle > 0 Then
			' SleeveStyles 1 and 38 draw no back sleeve.
			Select Case modStructures.udtStyle.SleeveStyle
				Case 0, 1, 38
				Case Else

					Select Case modStructures.udtStyle.StyleName
						Case "D1108-W", "D1109-W" 'no sleeve back drawing
						' One Shoulder draws only the left back sleeve instead of the full sleeve
						' drawing.
						Case "One Shoulder"
							GetSleeveLeftBackDrawing()

						Case Else
							GetSleeveBackDrawing()

					End Select
			End Select
		End If

		' D1106-W is excluded because its hem shape was already drawn in its own case. D1108-W
		' gets no hem shape at all. HemlineTreatment 6 suppresses the shape for every other style.
		Select Case modStructures.udtStyle.StyleName
			Case "D1108-W", "D1106-W"
			Case Else
				If modStructures.udtStyle.HemlineTreatment <> 6 Then
					GetHemShapeBackDrawing()
				End If

		End Select

		' Any positive treatment, including 6, adds the treatment drawing. For treatment 6 this
		' drawing stands in place of the skipped hem shape.
		If modStructures.udtStyle.HemlineTreatment > 0 Then
			GetHemlineTreatmentBackDrawing()
		End If

		' Yoke and pockets are placed after skirt, sleeve and hem, and only when their style
		' values are positive.
		If modStructures.udtStyle.UYoke > 0 Then
			GetYokeBackDrawing()
		End If

		' Either an upper or a lower pocket value triggers the same lower-pocket drawing.
		If modStructures.udtStyle.UPocket > 0 Or modStructures.udtStyle.LPocket > 0 Then
			GetLowerPocketDrawing()
		End If
		' Clearing the selection before showing the canvas means the finished view opens with
		' nothing selected. Zooming last fits every piece placed above.
		gsDrawBackCAD.DeSelectAll()
		gsDrawBackCAD.Visible = True
		gsDrawBackCAD.ZoomAllTool()

	End Sub


End Module
