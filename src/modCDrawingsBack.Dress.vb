Partial Module modCDrawingsBack

	''' <summary>
	''' Builds the back view of a C dress in a fixed order: body, bodice attachments, darts,
	''' waistline, neckline, skirt, sleeves, hem, hem treatment, yokes. Each step's choice depends
	''' on udtStyle and udtStyleText, and every symbol is placed at dpP0.
	''' </summary>
	Public Sub GetCDressBackDrawing()

        '
        '----------------------------------------
        '
        If udtSetting.FinLength > gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' FinLength is banded against the point halfway between KneeDepth and gdSideseam. With
            ' gdSideseam 40 and KneeDepth 24 that point is 32, so FinLength 35 gives 3, 28 or
            ' exactly 32 gives 2, and anything under 24 gives 1.
            iLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            iLength = 2
        Else
            iLength = 1
        End If
        '
        '----------------------------------------
        '   DRAW THE TOP
        '----------------------------------------
        '   Clear the Active Drawing Window
        '----------------------------------------
        '
        With gsDrawBackCAD
            ' The canvas stays hidden while symbols are placed and is shown again only after every
            ' step below.
            gsDrawBackCAD.Visible = False
            ' The previous drawing is cleared so symbols from an earlier style are not left under
            ' the new ones.
            .ClearDrawing()

			' Sleeve style decides the base body symbol before anything else. Style 27 places
			' none, and 31 or 7 always place Classic regardless of style name or neckline.
			Select Case udtStyle.SleeveStyle
				Case 27
					' Do Nothing for Dolman Sleeves
				Case 31, 7
					'   Always start with the basic drawing
					SymbolName = "Classic"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				Case Else
					' These styles get their body outline from the style-specific symbols placed
					' further down, so no base symbol is placed for them here.
					Select Case udtStyle.StyleName
						Case Is = "D1101-C", "D1102-C", "D1103-C", "D1105-C", "D1107-C", "D1108-C", "D1109-C"
							'Do Nothing
						Case Else
							Select Case udtStyle.BNeckline
								Case 23 ' Princess Neckline
									SymbolName = "ClassicUpperArm"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
									SymbolName = "ClassicLowerArm"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 22 ' Strapless Neckline
									' A strapless back gets the upper arm only when a sleeve style
									' is set; the lower arm is always placed.
									If udtStyle.SleeveStyle > 0 Then
										SymbolName = "ClassicUpperArm"
										PlaceBackDrawingSymbolBP(SymbolName, dpP0)
									End If
									SymbolName = "ClassicLowerArm"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case Else
									'   Next Add the Armholes
									Select Case udtStyle.ArmholeType
										Case 1
											SymbolName = "Classic"
											PlaceBackDrawingSymbolBP(SymbolName, dpP0)
										Case 2
											' The Negative Ease Bodice is handled when the Sleeve is placed / not here
											SymbolName = "Casual"
											PlaceBackDrawingSymbolBP(SymbolName, dpP0)
										Case 3
											SymbolName = "Casual"
											PlaceBackDrawingSymbolBP(SymbolName, dpP0)
										Case 4
											' A Jumper with armhole type 4 gets no Sleeveless
											' symbol.
											If udtStyle.StyleName = "Jumper" Then
												'Do Nothing
											Else
												SymbolName = "Sleeveless"
												PlaceBackDrawingSymbolBP(SymbolName, dpP0)
											End If
										Case 5	' Straight Sleeve
											SymbolName = "StraightArm"
											PlaceBackDrawingSymbolBP(SymbolName, dpP0)
									End Select
							End Select
					End Select
			End Select
			'-------------------------------------------------------
			'	Add the Bodice Features & Attachments
			'-------------------------------------------------------
			' Bodice Attachments
			'-------------------------------------------------------
			Select Case udtStyle.StyleName
				' Styles not listed here add no bodice attachments.
				Case Is = "D1100-C"		' Maxi Length Dress
					Select Case udtStyle.WaistFit
						Case 3	' Fitted            (Straight Sideseam)
							SymbolName = "StraightSideseam"
						Case Else
							SymbolName = "FittedUpperSide"
					End Select
					' The side symbol chosen by WaistFit is placed before the dart drawing.
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					' Still Need to Apply Darts to Minimize Gapping at Side
					GetDressBackDartsDrawing()

				Case Is = "D1101-C"    ' Spaghetti Strap DRESS
					Select Case udtStyle.BClosure
						Case 1 'Zipper at center
							SymbolName = "ZipTieTop"
						Case 3 ' Single Button
							SymbolName = "SngTieTop"
						Case Else
							SymbolName = "BackTieTop"
					End Select
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' Still Need to Apply Side Shape
                    GetSideShapeBackDrawing()

                Case Is = "D1102-C" '	Princess Seamed DRESS
                    SymbolName = "D1102"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Still Need to Apply Side Shape
                    GetSideShapeBackDrawing()

                Case Is = "D1103-C" '	Strapless DRESS
                    SymbolName = "StraplessBack"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "StraplessBackPrincess"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "FittedUpperSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "FittedLowerSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Select Case udtStyle.BClosure
						Case 3 ' Bottom Button
							SymbolName = "SngStraplessBack"
							PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						Case 1 ' Zipper
							SymbolName = "ZipStraplessBack"
							PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					End Select
					' Any ULength other than 0 leaves the strapless back without darts.
					If udtStyle.ULength = 0 Then
						GetBackDartsDrawing()		' Can't Do Darts on Top of a Empire Front / Back Waist 'FB
					End If
					'Has NK Ext, then join & merge as a Blackline Signal.

                    GetNecklineExtensionBackDrawing()

                Case Is = "D1104-C" ' Straight-cut Maxi-length dress
					SymbolName = "FittedUpperSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "FittedLowerSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					' Still Need to Apply Darts to Minimize Gapping at Side
					GetDressBackDartsDrawing()								' In Changing Bodice

				Case Is = "D1105-C" ' A-Line or Straight-Cut Kimono Maxi-length dress
					SymbolName = "FittedLowerSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "Kimono"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "Dolman"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "KimonoFittedUpperSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case Is = "D1106-C" ' Culotte
					Select Case udtStyle.WaistFit
						Case 3
							SymbolName = "StraightSideseam"
						Case Else
							SymbolName = "FittedUpperSide"
					End Select
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)

					' Still Need to Apply Darts to Minimize Gapping at Side
					GetDressBackDartsDrawing()

					'*****************************************
					If udtStyleText.HemlineTreatment <> "Godets" Then
						GetHemShapeBackDrawing()
					End If
					'*****************************************

				Case Is = "D1107-C" '	Shirt Dress
					SymbolName = "Kimono"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "Dolman"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "KimonoFittedUpperSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "FittedLowerSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "ShirtCasing"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)

				Case Is = "D1108-C" '	Sun Dress
					SymbolName = "D1108Back"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)

				Case Is = "D1109-C" '	One-shoulder Strap Dress
					SymbolName = "D1109Back"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "FittedUpperSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					SymbolName = "FittedLowerSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)

				Case Is = "D1110-C"		' D1110-C Classic Dress
					SymbolName = "FittedUpperSide"
					PlaceBackDrawingSymbolBP(SymbolName, dpP0)
			End Select
			'
			'--------------------------------------------------
			'   ADD DARTS,Tucks,Pleats,ETC  AS WARRANTEE
			'--------------------------------------------------
			'
			Select Case udtStyle.FDarts 
				' Only swing darts add a blouson symbol, and a ULength outside 1 to 4 adds none.
				Case 11 'Swing
					Select Case udtStyle.ULength
						Case 1 ' Swing Dart
							SymbolName = "Blouson"
							PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						Case 2 ' Empire Dart
							SymbolName = "EmpireBlouson"
							PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						Case 3 ' Dropped Shoulder Empire
							SymbolName = "EmpireBlouson"
							PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						Case 4 ' Dropped Shoulder Blouson
							SymbolName = "DropBlouson" ' Horizontal Dart in Blouson
							PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					End Select
			End Select
			'----------------------------------------------------------
			'   Add the Waistline Seam - Placement varies with style
			'----------------------------------------------------------
			Select Case udtStyle.ULength
				' The waistline seam depends on ULength; 0 and values above 4 add no waistline
				' symbol.
				Case 1 '   Natural Waistline
					' With FDarts 11 the Blouson symbol placed above stands in for the natural
					' waistline, so no waistline symbol is added here.
					If udtStyle.FDarts <> 11 Then
                        Select Case udtStyle.WaistFit		     	' Natural Waistline
                            Case 3	' Straight
                                SymbolName = "StraightWaistline"
                            Case Else
                                SymbolName = "Waistline"
                        End Select
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					End If

				Case 2 ' Empire
					' With FDarts 11 the empire seam comes from the dart drawing and the
					' EmpireBlouson symbol placed above, so EmpireWaist and the midriff symbols
					' are skipped.
					If udtStyle.FDarts = 11 Then
						GetDressBackDartsDrawing()
					Else
						SymbolName = "EmpireWaist"								' Empire Waist
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						Select Case udtStyleText.MidriffStyle
							Case "Gathered" ' Gathered Midriff
								SymbolName = "MidriffGathers"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)								' Gathered Midriff
							Case "Pleated"
								SymbolName = "MidriffPleats" ' Pleated Midriff
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)	' Pleated Midriff
							Case "Cummerbund" ' Flat Cummerbund
								SymbolName = "MidriffCummerbund"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)	' Flat Cummerbund
						End Select
					End If
					'Bodice
					Select Case udtStyle.WaistFit
						' This runs for every empire waist whatever FDarts is; WaistFit 3 or any
						' other value adds no extra waistline here.
						Case 1
							SymbolName = "Waistline"
							PlaceBackDrawingSymbolBP(SymbolName, dpP0)	' Natural Waist
						Case 2
							SymbolName = "StraightWaistline"
							PlaceBackDrawingSymbolBP(SymbolName, dpP0)	' Fitted Waist
					End Select
				Case 3 ' Empire Blouson

					Select Case udtStyle.FDarts
						' Front dart styles 1 to 7 may add one empire bodice dart, but only with a
						' single back torso dart and back darts outside 5 to 8; the waist style
						' symbol is then the same as in Case Else.
						Case 1, 2, 3, 4, 5, 6, 7
							Select Case udtStyle.BDarts
								Case 5, 6, 7, 8
									' Do Nothing
								Case Else
									If udtStyle.NumBTorsoDarts = 1 Then
										SymbolName = "EmpireBodiceDart"
										PlaceBackDrawingSymbolBP(SymbolName, dpP0)
									End If
							End Select
							Select Case udtStyle.BWaistStyle
								Case 1 'Straight
									SymbolName = "EmpireWaist"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 2 ' Pointed Up
									SymbolName = "EmpirePointedUp"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 3 ' Pointed Down
									SymbolName = "EmpirePointedDown"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							End Select
						' Swing darts draw the dart set in place of an empire waist style symbol.
						Case 11
							GetDressBackDartsDrawing()
						Case Else
							Select Case udtStyle.BWaistStyle
								Case 1 'Straight
									SymbolName = "EmpireWaist"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 2 ' Pointed Up
									SymbolName = "EmpirePointedUp"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 3 ' Pointed Down
									SymbolName = "EmpirePointedDown"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							End Select
					End Select

				Case 4 'Dropped shoulder 
                    ' With FDarts 11 the DropBlouson symbol placed above already forms the dropped
                    ' waist, so no waist style symbol is added.
                    If udtStyle.FDarts <> 11 Then
                        Select Case udtStyle.BWaistStyle
                            Case 1 'Straight
                                SymbolName = "StraightShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2 ' Pointed Up
                                SymbolName = "DropPointedUp"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3 ' Pointed Down
                                SymbolName = "DropPointedDown"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
            End Select
            '-------------------------------------------------------------
            '-------------------------------------------------------------
            Select Case udtStyle.StyleName
                Case Is = "Sundress"
                    Select Case udtStyle.BClosure
                        Case 3
                            SymbolName = "SundressSngSqNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.ULength 'Single Back EXT
                                ' The single-button extension is only added for the dropped
                                ' shoulder length.
                                Case 4
                                    SymbolName = "SngExtension"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 1
                            SymbolName = "SundressZipSqNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.ULength
                                ' The zipper extension is likewise only added for the dropped
                                ' shoulder length.
                                Case 4
                                    SymbolName = "ZipperExtension" ' Add Zip Back Ext.
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case Else
                            SymbolName = "SundressBackSqNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case Else
                    Select Case udtStyle.StyleName
                        ' These styles get no GetNecklineBackDrawing call; their neckline comes
                        ' only from the symbols placed for them above.
                        Case "D1101-C", "D1102-C", "D1103-C", "D1108-C", "D1109-C"
                            ' Do Nothing
                        Case Else
                            GetNecklineBackDrawing()    ' Adds Neckline to Body Symbol
                    End Select
            End Select
            '------------------------------------------------------------
			'================================================
			'   Now Add the Skirt
			'================================================
			' Both Front / Back Bodice Skirt Attachments
			'================================================
			Select Case udtStyle.StyleName

				Case Is = "D1108-C" ' Sun Dress
					' Do Nothing
				Case Else
					Select Case udtStyle.ULength
						' ULength 1 and 2 take the waist-length skirt, while 0, 3 and 4 take the
						' full skirt. D1101-C and D1102-C get no skirt here, and any other ULength
						' adds none.
						Case 1, 2
							GetDressWaistLengthSkirtBackDrawing()
						Case 0, 3, 4
							Select Case udtStyle.StyleName
								Case "D1101-C", "D1102-C"
									' Do Nothing
								Case Else
									GetDressSkirtBackDrawing()
							End Select
					End Select
			End Select
            '----------------------------------------------------------------------
            '   Add the Sleeve Symbol Attachments
            '----------------------------------------------------------------------
            Select Case udtStyle.SleeveStyle
                Case Is > 0
                    Select Case udtStyle.SleeveStyle
                        ' The outer Case already requires a value above zero, so only sleeve
                        ' styles 1 and 38 reach this empty branch; zero or negative styles add no
                        ' sleeve at all.
                        Case 0, 1, 38
                            ' Do Nothing
                        Case Else

                            Select Case udtStyle.StyleName
                                Case "D1108-C", "D1109-C"                           ' No Seam Line is expected in a one shoulder dress.
                                    ' Do Nothing
                                Case "One Shoulder"
                                    GetSleeveLeftBackDrawing()
                                Case Else
                                    GetSleeveBackDrawing()
                            End Select

                    End Select
            End Select
            '--------------------------------------------------
            '   Add the Hemline Finish Symbol, if any
            '--------------------------------------------------
            Select Case udtStyle.StyleName
                ' D1108-C and D1110-C get no hem shape, D1106-C has its hem shape placed with its
                ' bodice attachments, and the Godets treatment skips it for every other style.
                Case "D1106-C", "D1108-C", "D1110-C"
                    ' Do Nothing
                Case Else
                    If Not udtStyleText.HemlineTreatment = "Godets" Then
                        GetHemShapeBackDrawing()
                    End If
            End Select
            '--------------------------------------------------
            '   Add the Hemline Finish Symbol, if any
            '--------------------------------------------------
            ' Both Front / Back Bodice Attachments
            '--------------------------------------------------
            If udtStyle.HemlineTreatment > 0 Then
                ' This depends only on the numeric treatment code, so it runs even when the hem
                ' shape above was skipped for Godets.
                GetHemlineTreatmentBackDrawing()
            End If
            '-----------------------------------------------------------------
            '   ADD ANY YOKES THAT ARE IN PLACE
            '-----------------------------------------------------------------
            If udtStyle.UYoke > 0 Then
                ' Yokes are placed last, after skirt, sleeve and hem symbols.
                GetYokeBackDrawing()
            End If
            ' UnSelect all
            '
            bReturnVal = .DeSelectAll()
            ' Selection is cleared and the canvas shown before ZoomAllTool fits the view.
            gsDrawBackCAD.Visible = True
            .ZoomAllTool()
        End With
    End Sub				'GetCDressBackDrawing
End Module
