' Picks the garment extension symbols for the current style and places each one by name through
' PlaceDrawingSymbolBP. It reads its inputs from shared state (udtStyle, udtStyleText, iLength,
' giGarmentType), so that state must be filled before the call, and it returns nothing. Most
' branches follow the same order. A base extension symbol goes first. Length 2 then adds a sheath
' piece, and length 3 adds both the sheath and the long piece, so longer garments stack pieces
' instead of swapping them. For Peplum styles with a Petal, Split or Handkerchief peplum, the
' branches that test the peplum style leave out their base, sheath and long pieces.
Partial Module modWDrawings

#Region "Variables used by drawing routines"

#End Region

#Region "Draw Garment Extensions"
	''' <summary>
	''' The choice runs in a fixed order of precedence. Front necklines 13 and 14 are checked first.
	''' For any other neckline the closure code decides, and when no listed closure matches, the
	''' darts, neckline and collar settings decide. Symbols are placed in the order of the calls
	''' below.
	''' </summary>
	Friend Sub GetNecklineExtensionDrawing()
		'PD-4865 For Peplum Surplice, Hidden, Square, moved code here
		Dim pt2d As Point2d
		' This holds the name for the next PlaceDrawingSymbolBP call and is set again before every
		' call.
		Dim sSymbol As String

		' Necklines 13 and 14 override the closure, so UClosure is never read for them.
		Select Case udtStyle.FNeckline
			Case 13
				' The Then branch is empty. A Peplum with a Petal, Split or Handkerchief peplum
				' places nothing at all for neckline 13, not even the base surplice piece.
				If udtStyle.StyleName = "Peplum" AndAlso
					(udtStyleText.PeplumStyle = "Petal" OrElse udtStyleText.PeplumStyle = "Split" OrElse udtStyleText.PeplumStyle = "Handkerchief") Then
				Else
					sSymbol = "SurpliceExtension"
					PlaceDrawingSymbolBP(sSymbol, pt2d)
					'PD-1476 Handling the lengths for Saree style
					Select Case iLength
						' Length 2 adds only the sheath piece. Length 3 adds the sheath piece and
						' then the long piece. Length 1 or any other value keeps just the base
						' symbol.
						Case 2
							sSymbol = "SurpliceSheathExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						Case 3
							sSymbol = "SurpliceSheathExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
							sSymbol = "SurpliceLongExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
					End Select
				End If

			' Neckline 14 places the hidden extension whatever the style name or peplum style.
			' Unlike closure 7, which uses the same Hid symbols, it never adds a crotch piece.
			Case 14 'PD-1476 Handling the lengths for Saree style- moved the code inside
				sSymbol = "HidExtension"
				PlaceDrawingSymbolBP(sSymbol, pt2d)
				'PD-1476 Handling the lengths for Saree style
				Select Case iLength
					Case 2
						sSymbol = "HidSheathExtension"
						PlaceDrawingSymbolBP(sSymbol, pt2d)
					Case 3
						sSymbol = "HidSheathExtension"
						PlaceDrawingSymbolBP(sSymbol, pt2d)
						sSymbol = "HidLongExtension"
						PlaceDrawingSymbolBP(sSymbol, pt2d)
				End Select
			' Here the closure code picks the symbol family. Closures 8, 1, 2, 3 and 7 also add a
			' crotch piece when giGarmentType is 5.
			Case Else

				Select Case udtStyle.UClosure
					' Closure 12 draws only for Peplum styles, so any other style name with this
					' closure places no symbol.
					Case 12

						If udtStyle.StyleName = "Peplum" Then
							' This test excludes Petal, Split and Handkerchief, matching the
							' length checks below.
							If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
								sSymbol = "OpenExtension"
								PlaceDrawingSymbolBP(sSymbol, pt2d)
							End If

							Select Case iLength
								Case 2
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "OpenSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If

								Case 3
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "OpenSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
										sSymbol = "OpenLongExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
							End Select
						End If


					' For Peplum styles, closure 11 places the same open extension pieces as
					' closure 12.
					Case 11 'PD-4865
						If udtStyle.StyleName = "Peplum" Then
							If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
								sSymbol = "OpenExtension"
								PlaceDrawingSymbolBP(sSymbol, pt2d)
							End If

							Select Case iLength
								Case 2
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "OpenSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If

								Case 3
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "OpenSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
										sSymbol = "OpenLongExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
							End Select
						Else
							' Non-Peplum closure 11 places exactly one Vee front symbol picked by
							' length instead of stacking pieces. A length outside 1 to 3 places
							' nothing.
							Select Case iLength
								Case 1
									sSymbol = "VeeFrontShort"
									PlaceDrawingSymbolBP(sSymbol, pt2d)

								Case 2
									sSymbol = "VeeFrontKnee"
									PlaceDrawingSymbolBP(sSymbol, pt2d)

								Case 3
									sSymbol = "VeeFrontLong"
									PlaceDrawingSymbolBP(sSymbol, pt2d)

							End Select
						End If

					' Closure 8 uses the Bp symbols for the base, sheath and long pieces, but its
					' crotch piece is SngCrotchExtension, the same name closure 1 places.
					Case 8
						If udtStyle.StyleName = "Peplum" Then
							If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
								sSymbol = "BpExtension"
								PlaceDrawingSymbolBP(sSymbol, pt2d)
							End If
						Else
							sSymbol = "BpExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						End If

						' The crotch piece is not gated by the peplum check. A Peplum with a Split
						' peplum and garment type 5 still gets SngCrotchExtension, though the Bp
						' pieces are skipped.
						If giGarmentType = 5 Then
							sSymbol = "SngCrotchExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						End If

						' The stacking works as before, but each length piece repeats the peplum
						' exclusion used for the base piece.
						Select Case iLength
							Case 2
								'PD-3677 Peplum
								If udtStyle.StyleName = "Peplum" Then
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "BpSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
								Else

									sSymbol = "BpSheathExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
								End If
							Case 3
								'PD-3677 Peplum
								If udtStyle.StyleName = "Peplum" Then
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "BpSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
										sSymbol = "BpLongExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
								Else
									sSymbol = "BpSheathExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
									sSymbol = "BpLongExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)

								End If
						End Select

					' Worked case: a non-Peplum style with closure 1, garment type 5 and length 3
					' places SngExtension, SngCrotchExtension, SngSheathExtension and
					' SngLongExtension, in that order.
					Case 1
						If udtStyle.StyleName = "Peplum" Then
							If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
								sSymbol = "SngExtension"
								PlaceDrawingSymbolBP(sSymbol, pt2d)
							End If
						Else
							sSymbol = "SngExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						End If

						If giGarmentType = 5 Then
							sSymbol = "SngCrotchExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						End If

						Select Case iLength
							Case 2
								If udtStyle.StyleName = "Peplum" Then
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "SngSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
								Else
									sSymbol = "SngSheathExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
								End If

							Case 3
								If udtStyle.StyleName = "Peplum" Then
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "SngSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
										sSymbol = "SngLongExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
								Else
									sSymbol = "SngSheathExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
									sSymbol = "SngLongExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
								End If
						End Select

					' The double closure mirrors closure 1 with Dbl names. Its crotch piece is
					' DblCrotchExtension.
					Case 2
						If udtStyle.StyleName = "Peplum" Then
							If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
								sSymbol = "DblExtension"
								PlaceDrawingSymbolBP(sSymbol, pt2d)
							End If
						Else
							sSymbol = "DblExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						End If

						' Example: a Peplum with a Handkerchief peplum and garment type 5 ends up
						' with only DblCrotchExtension from this branch.
						If giGarmentType = 5 Then
							sSymbol = "DblCrotchExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						End If

						Select Case iLength
							Case 2
								If udtStyle.StyleName = "Peplum" Then
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "DblSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
								Else
									sSymbol = "DblSheathExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
								End If

							Case 3
								If udtStyle.StyleName = "Peplum" Then
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "DblSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
										sSymbol = "DblLongExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
								Else
									sSymbol = "DblSheathExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
									sSymbol = "DblLongExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
								End If
						End Select

					' The base symbol is named ZipperExtension, while the crotch, sheath and long
					' pieces use the shorter Zip prefix.
					Case 3
						If udtStyle.StyleName = "Peplum" Then
							If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
								sSymbol = "ZipperExtension"
								PlaceDrawingSymbolBP(sSymbol, pt2d)
							End If
						Else
							sSymbol = "ZipperExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						End If

						If giGarmentType = 5 Then
							sSymbol = "ZipCrotchExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						End If

						Select Case iLength
							Case 2
								If udtStyle.StyleName = "Peplum" Then
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "ZipSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
								Else
									sSymbol = "ZipSheathExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
								End If
							Case 3
								If udtStyle.StyleName = "Peplum" Then
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "ZipSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
										sSymbol = "ZipLongExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
								Else
									sSymbol = "ZipSheathExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
									sSymbol = "ZipLongExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)

								End If
						End Select

					' The hidden closure uses the same Hid symbols as neckline 14, but it adds the
					' peplum exclusion and the type 5 crotch piece.
					Case 7
						If udtStyle.StyleName = "Peplum" Then
							If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
								sSymbol = "HidExtension"
								PlaceDrawingSymbolBP(sSymbol, pt2d)
							End If
						Else
							sSymbol = "HidExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						End If

						If giGarmentType = 5 Then
							sSymbol = "HidCrotchExtension"
							PlaceDrawingSymbolBP(sSymbol, pt2d)
						End If

						Select Case iLength
							Case 2
								If udtStyle.StyleName = "Peplum" Then
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "HidSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
								Else
									sSymbol = "HidSheathExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
								End If
							Case 3
								If udtStyle.StyleName = "Peplum" Then
									If udtStyleText.PeplumStyle <> "Petal" And udtStyleText.PeplumStyle <> "Split" And udtStyleText.PeplumStyle <> "Handkerchief" Then
										sSymbol = "HidSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
										sSymbol = "HidLongExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									End If
								Else
									sSymbol = "HidSheathExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)
									sSymbol = "HidLongExtension"
									PlaceDrawingSymbolBP(sSymbol, pt2d)

								End If
						End Select

					' No listed closure matched. The settings below choose between a neckline
					' symbol with open extensions, open extensions alone, or a collar symbol
					' alone.
					Case Else
						' When FDarts is not 7, only necklines 9, 10, 15 and 18 pass this test.
						' With FDarts 7 any neckline passes, except 13 and 14, which were handled
						' above.
						If udtStyle.FDarts = 7 Or udtStyle.FNeckline = 9 Or udtStyle.FNeckline = 10 Or udtStyle.FNeckline = 18 Or udtStyle.FNeckline = 15 Then
							' With no collar (style 0), a neckline symbol is drawn first and then
							' the open extension pieces. With any collar, only the open extension
							' pieces are placed.
							If udtStyle.CollarStyle = 0 Then
								' The cases for necklines other than 9, 10, 15 and 18 are reached
								' only when FDarts is 7. A neckline with no case here places no
								' neckline symbol, but the open extension pieces below are still
								' placed.
								Select Case udtStyle.FNeckline

									Case 1,
										  24,
										  25  'The "Undefined Open" which is now Off the Shoulder was drawing the dart drawing. This is now patched.

										' PD-3500  Added a common routine based on the neckline codes to place drawings.
										sSymbol = "FOpenJewel"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 2

										sSymbol = "FOpenScoop"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 3

										sSymbol = "FOpenVNeck"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 16

										sSymbol = "FOpenCurvedVee"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 4

										sSymbol = "FOpenBoat"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 17

										sSymbol = "FOpenVeeBoat"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 5,
										  27

										sSymbol = "FOpenSweetheart"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 6

										sSymbol = "FOpenSquare"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 7
										sSymbol = "FOpenFunnel"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 15 'Open Built up Neck
										sSymbol = "FOpenBuiltUp"
										PlaceDrawingSymbolBP(sSymbol, pt2d)


									Case 8
										sSymbol = "DrapedNeck"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 9

										sSymbol = "FOpenTriangle"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 10

										sSymbol = "FOpenKeyhole"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 22

										sSymbol = "SngStraight"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 23

										sSymbol = "SngSabrina"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 18

										sSymbol = "FOpenDiamond"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
										' A diamond front neckline gets a jewel overlay only when
										' the back neckline code is 1.
										If udtStyle.BNeckline = 1 Then
											sSymbol = "JewelForDiamond"
											PlaceDrawingSymbolBP(sSymbol, pt2d)
										End If

									Case 19

										sSymbol = "SngHorseshoe"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									Case 11

										sSymbol = "FOpenLapel"
										PlaceDrawingSymbolBP(sSymbol, pt2d)

									' Neckline 12 picks a shawl symbol by ShawlType. Type 3 goes
									' one level further, by NotchType. An unmatched shawl or notch
									' type places no shawl symbol, but the open extensions still
									' follow.
									Case 12
										Select Case udtStyle.ShawlType
											Case 1
												sSymbol = "FOpenShawl"
												PlaceDrawingSymbolBP(sSymbol, pt2d)

											Case 2
												sSymbol = "FOpenWingShawl"
												PlaceDrawingSymbolBP(sSymbol, pt2d)

											Case 3
												Select Case udtStyle.NotchType
													Case 1
														sSymbol = "FOpenVNotchShawl"
														PlaceDrawingSymbolBP(sSymbol, pt2d)

													Case 2
														sSymbol = "FOpenSquareNotchShawl"
														PlaceDrawingSymbolBP(sSymbol, pt2d)

													Case 3
														sSymbol = "FOpenRoundNotchShawl"
														PlaceDrawingSymbolBP(sSymbol, pt2d)

												End Select

											Case 4

												sSymbol = "FOpenScallopedShawl"
												PlaceDrawingSymbolBP(sSymbol, pt2d)

										End Select

								End Select
								' This runs after the neckline Select, so the neckline symbol is
								' always placed before the open extension and its length pieces.
								sSymbol = "OpenExtension"
								PlaceDrawingSymbolBP(sSymbol, pt2d)

								Select Case iLength
									Case 2
										sSymbol = "OpenSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									Case 3
										sSymbol = "OpenSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
										sSymbol = "OpenLongExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
								End Select
							Else
								' A collar is present, so no neckline symbol is drawn, but the
								' same open extension stacking applies.
								sSymbol = "OpenExtension"
								PlaceDrawingSymbolBP(sSymbol, pt2d)

								Select Case iLength
									Case 2
										sSymbol = "OpenSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
									Case 3
										sSymbol = "OpenSheathExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
										sSymbol = "OpenLongExtension"
										PlaceDrawingSymbolBP(sSymbol, pt2d)
								End Select

							End If 'udtStyle.CollarStyle = 0

						Else
							' Neither FDarts 7 nor a listed neckline applies, so only collar
							' styles 26, 27 and 28 draw anything. They place a single collar
							' symbol with no open extension or length pieces. Other collar styles
							' place nothing.
							Select Case udtStyle.CollarStyle
								Case 26
									' Collar 26 picks a lapel variant by NotchType 1, 2 or 3. Any
									' other notch type draws nothing.
									Select Case udtStyle.NotchType
										Case 1
											sSymbol = "FOpenLapel"
											PlaceDrawingSymbolBP(sSymbol, pt2d)

										Case 2
											sSymbol = "FOpenLapelClover"
											PlaceDrawingSymbolBP(sSymbol, pt2d)

										Case 3
											sSymbol = "FOpenLapelPeaked"
											PlaceDrawingSymbolBP(sSymbol, pt2d)

									End Select

								' Collar 27 repeats the shawl selection used for neckline 12,
								' including the NotchType step for shawl type 3.
								Case 27
									Select Case udtStyle.ShawlType
										Case 1
											sSymbol = "FOpenShawl"
											PlaceDrawingSymbolBP(sSymbol, pt2d)

										Case 2
											sSymbol = "FOpenWingShawl"
											PlaceDrawingSymbolBP(sSymbol, pt2d)

										Case 3
											Select Case udtStyle.NotchType
												Case 1
													sSymbol = "FOpenVNotchShawl"
													PlaceDrawingSymbolBP(sSymbol, pt2d)

												Case 2
													sSymbol = "FOpenSquareNotchShawl"
													PlaceDrawingSymbolBP(sSymbol, pt2d)

												Case 3
													sSymbol = "FOpenRoundNotchShawl"
													PlaceDrawingSymbolBP(sSymbol, pt2d)

											End Select

										Case 4

											sSymbol = "FOpenScallopedShawl"
											PlaceDrawingSymbolBP(sSymbol, pt2d)

									End Select

								' Collar 28 always places the single revere symbol, with no
								' further sub-type check.
								Case 28

									sSymbol = "FOpenRevere"
									PlaceDrawingSymbolBP(sSymbol, pt2d)

							End Select

						End If 'udtStyle.FDarts = 7

				End Select
		End Select

	End Sub


#End Region

End Module
