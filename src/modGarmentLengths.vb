' Works out finished garment lengths and hem circumferences for sheaths, jackets, skirts, pants
' and sleeves from body measurements and the chosen length option, and keeps the form's length and
' style buttons consistent with them. The Get* routines turn an option number into a length in
' base units plus a display label, and rewrite any unrecognised option to a fallback. The
' Set*Options routines call them, write the results into combo boxes scaled by udtGlobal.dUnits,
' and enable, disable or reselect dependent buttons. SetComboGarmentLength goes the other way: it
' divides the typed length by dUnits and stores it. The Load*FactoryDefaultSettings routines fill
' udtDefault from the same measurements, and all state is shared through module globals and form
' controls.
Option Explicit On
Module modGarmentLengths
	
	''' <summary>
	''' Sheath (7) and jacket (4) have six length buttons; skirt (8) and pant (5, 6) have five. Any
	''' other garment type leaves every button unchanged.
	''' </summary>
	Friend Sub EnableLengthOptions(ByVal bEnabled As Boolean)
		Select Case giGarmentType
			Case 7
				SheathLengthBtns(1).Enabled = bEnabled
				SheathLengthBtns(2).Enabled = bEnabled
				SheathLengthBtns(3).Enabled = bEnabled
				SheathLengthBtns(4).Enabled = bEnabled
				SheathLengthBtns(5).Enabled = bEnabled
				SheathLengthBtns(6).Enabled = bEnabled
				
			Case 4
				JacketLengthBtns(1).Enabled = bEnabled
				JacketLengthBtns(2).Enabled = bEnabled
				JacketLengthBtns(3).Enabled = bEnabled
				JacketLengthBtns(4).Enabled = bEnabled
				JacketLengthBtns(5).Enabled = bEnabled
				JacketLengthBtns(6).Enabled = bEnabled
				
			Case 8
				SkirtLengthBtns(1).Enabled = bEnabled
				SkirtLengthBtns(2).Enabled = bEnabled
				SkirtLengthBtns(3).Enabled = bEnabled
				SkirtLengthBtns(4).Enabled = bEnabled
				SkirtLengthBtns(5).Enabled = bEnabled
				
			Case 5, 6
				PantLengthBtns(1).Enabled = bEnabled
				PantLengthBtns(2).Enabled = bEnabled
				PantLengthBtns(3).Enabled = bEnabled
				PantLengthBtns(4).Enabled = bEnabled
				PantLengthBtns(5).Enabled = bEnabled
				
				' This runs after the blanket enable so it can override it: leg styles 3 and 5
				' lock out options 1 to 3 even when bEnabled is True. A selection in that range
				' moves to option 5 "Pant".
				Select Case udtStyle.PantLegStyle
					Case 3, 5
						PantLengthBtns(1).Enabled = False
						PantLengthBtns(2).Enabled = False
						PantLengthBtns(3).Enabled = False
						Select Case udtStyle.PantLenOption
							Case 1, 2, 3
								udtStyle.PantLenOption = 5
								udtStyleText.PantLenOption = "Pant"
								PantLengthBtns(udtStyle.PantLenOption).Checked = True
						End Select
				End Select
				
				' Disabling outside a style load resets pants to full length and recomputes both
				' values through GetPantLength. While gbLoadStyle is set, the loaded values are
				' kept.
				If Not bEnabled And Not gbLoadStyle Then
					udtStyle.PantLenOption = 5
					udtStyleText.PantLenOption = "Pant"
					PantLengthBtns(udtStyle.PantLenOption).Checked = True
					GetPantLength()
					' Lengths are held in base units and shown multiplied by dUnits, rounded by
					' CInt. For example, with a dUnits of 2 a PantsFinLength of 30 shows as "60".
					cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
					cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
				End If
		End Select
	End Sub
	
	''' <summary>
	''' CInt on cmbLength.Text throws on empty or non-numeric text, and nothing here catches it, so
	''' the exception reaches the caller.
	''' </summary>
	Friend Sub SetComboGarmentLength()
		Select Case giGarmentType
			Case 3, 8
				' Types 3 and 8 store the whole length. For example, text "50" with a dUnits of 2
				' gives a FinLength of 25.
				udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)
				Select Case udtStyle.HemlineSweep
					Case 2
						' For hemline sweep 2 the length is kept at least 3 past FlareDepth. For
						' example, FlareDepth 20 with a typed FinLength of 22 is raised to 23, and
						' the combo is rewritten to match.
						If udtSetting.FinLength - 3 < udtSetting.FlareDepth Then
							udtSetting.FinLength = udtSetting.FlareDepth + 3
							cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
						End If
				End Select
				
			Case 2, 4, 7
				' For types 2, 4 and 7 the combo shows the length including the rounded
				' udtMeas.Cb, so Cb is taken off here, and SetSheathLengthOptions adds it back.
				' For example, text "40" with a dUnits of 1 and a Cb of 16 gives a FinLength of
				' 24.
				udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
				
				' Flare depth becomes editable only when the length exceeds HipDepth by more than
				' 1, and FlareDepth is then clamped to FinLength - 3. This code never disables the
				' control again.
				If udtSetting.FinLength > udtSetting.HipDepth + 1 Then
					cmbFlareDepth.Enabled = True
					If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
						udtSetting.FlareDepth = udtSetting.FinLength - 3
						cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
					End If
				End If
				' turn off front torso dart options for peplums that will have fishtails
				' that are less than the calculated length of the dart.
				Select Case udtStyle.HemShape
					Case 4, 3
						' The negated comparison is the same as FinLength <= LFDartLength. Any
						' non-zero dart count counts as True, so it is cleared and button 0 is
						' selected.
						If -udtSetting.FinLength >= -udtSetting.LFDartLength Then
							FTorsoDartBtns(1).Enabled = False
							FTorsoDartBtns(2).Enabled = False
							If udtStyle.NumFTorsoDarts Then
								FTorsoDartBtns(0).Checked = True
								udtStyle.NumFTorsoDarts = 0
							End If
						Else
							FTorsoDartBtns(1).Enabled = True
							FTorsoDartBtns(2).Enabled = True
						End If
				End Select
			Case 5, 6
				' Pant lengths are stored as typed, with no Cb adjustment.
				udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)
		End Select
	End Sub
	
	''' <summary>
	''' Any exception is passed to GeneralError with this method's name instead of propagating. The
	''' button changes depend on the length option as GetPantLength has normalised it.
	''' </summary>
	Friend Sub SetPantLengthOptions()
		Try
			GetPantLength()
			
			cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
			cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
			Select Case udtStyle.PantLenOption
				' For the short options 1 to 3, styles other than Culottes and Side Placket are
				' limited to leg styles 2 and 4, and styles 1, 3 and 5 switch to 2 "Tapered". Hem
				' button 1 is turned off and hem move is forced to 0 for every style.
				Case 1, 2, 3
					Select Case udtStyleText.LStyle
						Case "Culottes", "Side Placket"
						Case Else
							PantLegStyleBtns(1).Enabled = False
							PantLegStyleBtns(4).Enabled = True
							PantLegStyleBtns(2).Enabled = True
							PantLegStyleBtns(3).Enabled = False
							PantLegStyleBtns(5).Enabled = False
							Select Case udtStyle.PantLegStyle
								Case 1, 3, 5
									udtStyle.PantLegStyle = 2
									udtStyleText.PantLegStyle = "Tapered"
									PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
							End Select
					End Select
					PantHemBtns(1).Enabled = False
					If udtStyle.PantsHemline = 1 Then
						udtStyle.PantsHemline = 0
						udtStyleText.PantsHemline = "None"
						PantHemBtns(udtStyle.PantsHemline).Checked = True
					End If
					cmbPantHemMove.Enabled = False
					cmbPantHemMove.Text = "0"
					udtSetting.PantHemMove = 0
					
				' For Capri, hem move takes its default only for the listed styles. A style in
				' neither list leaves the control and PantHemMove as they were.
				Case 4
					Select Case giGarmentType
						Case 5
							Select Case udtStyleText.LStyle
								Case "Culottes", "Side Placket"
									cmbPantHemMove.Enabled = False
								Case Else
									cmbPantHemMove.Enabled = True
									udtSetting.PantHemMove = udtDefault.PantHemMove
									cmbPantHemMove.Text = System.Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End Select
						Case 6
							Select Case udtStyleText.LStyle
								Case "Culottes", "Side Placket"
									cmbPantHemMove.Enabled = False
								Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "No Sideseam", "Inset Panel", "Pegged", "Stretch Yoke", "Sailor", "Convertible"
									Select Case udtStyleText.LStyle
										Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "Inset Panel", "Pegged", "Stretch Yoke"
											cmbPantHemMove.Enabled = True
											udtSetting.PantHemMove = udtDefault.PantHemMove
											cmbPantHemMove.Text = System.Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
										' These styles get no hem move: the value is zeroed and
										' the control is locked.
										Case "No Sideseam", "Sailor", "Convertible"
											cmbPantHemMove.Enabled = False
											cmbPantHemMove.Text = "0"
											udtSetting.PantHemMove = 0
									End Select
							End Select
					End Select
					PantHemBtns(1).Enabled = False
					If udtStyle.PantsHemline = 1 Then
						udtStyle.PantsHemline = 0
						udtStyleText.PantsHemline = "None"
						PantHemBtns(udtStyle.PantsHemline).Checked = True
					End If
					
				' Full length differs from Capri in two ways: for type 5 only Culottes locks hem
				' move, and hem button 1 is not turned off unconditionally.
				Case 5
					Select Case giGarmentType
						Case 5
							If udtStyleText.LStyle = "Culottes" Then
								cmbPantHemMove.Enabled = False
							Else
								cmbPantHemMove.Enabled = True
								udtSetting.PantHemMove = udtDefault.PantHemMove
								cmbPantHemMove.Text = System.Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
							End If
						Case 6
							Select Case udtStyleText.LStyle
								Case "Culottes", "Side Placket"
									cmbPantHemMove.Enabled = False
								Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "No Sideseam", "Inset Panel", "Pegged", "Stretch Yoke", "Sailor", "Convertible"
									Select Case udtStyleText.LStyle
										Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "Inset Panel", "Pegged", "Stretch Yoke"
											cmbPantHemMove.Enabled = True
											udtSetting.PantHemMove = udtDefault.PantHemMove
											cmbPantHemMove.Text = System.Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
										Case "No Sideseam", "Sailor", "Convertible"
											cmbPantHemMove.Enabled = False
											cmbPantHemMove.Text = "0"
											udtSetting.PantHemMove = 0
									End Select
							End Select
							
					End Select
					' A skort panel rules out hem options 1 and 5 and resets either one to 0
					' "None". Otherwise hem 1 is re-enabled only for leg styles 1 and 2 on a
					' non-seated figure, and it is never disabled on this path.
					If udtStyle.SkortPanel Then
						PantHemBtns(5).Enabled = False
						PantHemBtns(1).Enabled = False
						Select Case udtStyle.PantsHemline
							Case 1, 5
								udtStyle.PantsHemline = 0
								udtStyleText.PantsHemline = "None"
								PantHemBtns(udtStyle.PantsHemline).Checked = True
						End Select
					Else
						Select Case udtStyle.PantLegStyle
							Case 1, 2
								If udtMeas.SeatedFigure = False Then
									PantHemBtns(1).Enabled = True
								End If
						End Select
					End If
			End Select
		Catch ex As System.Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
	End Sub
	
	Friend Sub SetSkirtLengthOptions()
		GetSkirtLength()
		cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
	End Sub
	
	''' <summary>
	''' This mirrors the Cb subtraction in SetComboGarmentLength. For example, Cb 16 and FinLength
	''' 24 with a dUnits of 1 show "40".
	''' </summary>
	Friend Sub SetSheathLengthOptions()
		GetSheathLength()
		cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
	End Sub
	
	Friend Sub SetSleeveLengthOptions()
		Try
			GetSleeveLength()
			If Not gbLoadStyle Then
				' Unlike the pant values, these are not passed through CInt, so the text can show
				' a fraction.
				cmbSleeveLength.Text = (udtSetting.SleeveLength * udtGlobal.dUnits).ToString
				cmbSleeveHemCir.Text = (udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
			End If
			
			' Case Else covers option 4, because GetSleeveLength rewrites any other value to 4
			' first. Seam options 4 to 6 are re-enabled only for the listed non-detachable sleeve
			' styles; other styles leave them as they were.
			Select Case udtStyle.SleeveLenOption
				Case 1, 2, 3
					SleeveSeamBtns(6).Enabled = False
					SleeveSeamBtns(4).Enabled = False
					SleeveSeamBtns(5).Enabled = False
					Select Case udtStyle.SleeveSeam
						Case 4, 5, 6
							udtStyle.SleeveSeam = 1
							udtStyleText.SleeveSeam = "Tapered"
							SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
					End Select
				Case Else
					Select Case udtStyle.SleeveStyle
						Case 2, 3, 10, 18, 39
							If Not udtStyle.SleeveDetachable Then
								SleeveSeamBtns(6).Enabled = True
								SleeveSeamBtns(4).Enabled = True
								SleeveSeamBtns(5).Enabled = True
							End If
					End Select
			End Select
		Catch ex As System.Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
	End Sub
	
	Friend Sub GetSleeveLength()
		' The elbow depth is a third of gdShWrist, rounded. For example, 23 gives 8. These two
		' values must be set before LoadSleeveFactoryDefaultSettings reads SleeveElbowDepth.
		udtSetting.SleeveElbowDepth = CInt(gdShWrist / 3)
		udtSetting.SleeveElbowCir = 10
		
		Select Case udtStyle.SleeveLenOption
			Case 1
				'MidElbow
				udtSetting.SleeveLength = CInt(udtSetting.SleeveElbowDepth - 2)
				udtSetting.SleeveHemCir = CInt(udtMeas.Bicep + 1)
				' A cuff, when chosen, always takes the hem circumference as its length.
				If udtStyle.SleeveCuff > 0 Then
					udtSetting.SleeveCuffLength = udtSetting.SleeveHemCir
				End If
				udtStyleText.SleeveLenOption = "Short"
			Case 2
				'Elbow
				udtSetting.SleeveLength = CInt(udtSetting.SleeveElbowDepth)
				udtSetting.SleeveHemCir = CInt(udtMeas.Bicep - 1)
				If udtStyle.SleeveCuff > 0 Then
					udtSetting.SleeveCuffLength = udtSetting.SleeveHemCir
				End If
				udtStyleText.SleeveLenOption = "Elbow"
			Case 3
				'Three Qrt
				udtSetting.SleeveLength = CInt(gdShWrist - 5)
				udtSetting.SleeveHemCir = CInt(udtMeas.Bicep - 1)
				If udtStyle.SleeveCuff > 0 Then
					udtSetting.SleeveCuffLength = udtSetting.SleeveHemCir
				End If
				udtStyleText.SleeveLenOption = "Three Qtr"
			Case Else
				'Wrist
				udtSetting.SleeveLength = CInt(gdShWrist - 3)
				' This reads udtDefault.SleeveWristHem, so LoadSleeveFactoryDefaultSettings must
				' have filled it beforehand.
				udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
				If udtStyle.SleeveCuff > 0 Then
					udtSetting.SleeveCuffLength = udtSetting.SleeveHemCir
				End If
				udtStyleText.SleeveLenOption = "Wrist"
				' Rewriting the option to 4 lets later Select Case blocks treat an unknown value
				' as wrist length.
				udtStyle.SleeveLenOption = 4
		End Select
	End Sub
	
	Friend Sub GetSheathLength()
		Select Case udtStyle.SheathLenOption
			Case 1
				'Short
				udtSetting.FinLength = CInt(udtSetting.HipDepth)
				udtStyleText.SheathLenOption = "Short"
			Case 2
				'Mini
				udtSetting.FinLength = CInt(udtSetting.KneeDepth - (udtSetting.KneeDepth * 0.5))
				udtStyleText.SheathLenOption = "Mini"
			Case 3
				'Knee
				udtSetting.FinLength = CInt(udtSetting.KneeDepth)
				udtStyleText.SheathLenOption = "Knee"
			Case 4
				'Midi
				udtSetting.FinLength = CInt(gdSideseam - udtSetting.KneeDepth / 2)
				udtStyleText.SheathLenOption = "Midi"
			Case 5
				'Maxi
				udtSetting.FinLength = CInt(gdSideseam - 2)
				udtStyleText.SheathLenOption = "Maxi"
			Case 6
				' Floor
				udtSetting.FinLength = CInt(gdSideseam)
				udtStyleText.SheathLenOption = "Floor"
			Case Else
				' An unknown option falls back to Short for types 2 and 4 and to Knee for all
				' others, and the option number is rewritten to match.
				Select Case giGarmentType
					Case 2, 4
						' Short
						udtSetting.FinLength = CInt(udtSetting.HipDepth)
						udtStyleText.SheathLenOption = "Short"
						udtStyle.SheathLenOption = 1
					Case Else
						' Knee
						udtSetting.FinLength = CInt(udtSetting.KneeDepth)
						udtStyleText.SheathLenOption = "Knee"
						udtStyle.SheathLenOption = 3
				End Select
		End Select
	End Sub
	
	Friend Sub GetSkirtLength()
		Select Case udtStyle.SkirtLenOption
			Case 1
				'Mini
				udtSetting.FinLength = CInt(udtSetting.KneeDepth - 4)
				udtStyleText.SkirtLenOption = "Mini"
			Case 3
				'Midi
				udtSetting.FinLength = CInt(gdSideseam - udtSetting.KneeDepth / 2)
				udtStyleText.SkirtLenOption = "Midi"
			Case 4
				'Maxi
				udtSetting.FinLength = CInt(gdSideseam - 2)
				udtStyleText.SkirtLenOption = "Maxi"
			Case 5
				' Floor
				udtSetting.FinLength = CInt(gdSideseam)
				udtStyleText.SkirtLenOption = "Floor"
			' Knee has no case of its own: option 2 and any unknown value land here, and the
			' option is set to 2.
			Case Else
				'Knee(2)
				udtSetting.FinLength = CInt(udtSetting.KneeDepth)
				udtStyleText.SkirtLenOption = "Knee"
				udtStyle.SkirtLenOption = 2
		End Select
	End Sub
	
	Friend Sub GetPantLength()
		Select Case udtStyle.PantLenOption
			Case 1
				'Shorts
				udtSetting.PantsFinLength = CInt(giInseam / 2 - 5)
				udtSetting.PantHemCir = CInt(udtMeas.HipCir * 0.5 + 2)
				udtStyleText.PantLenOption = "Shorts"
			Case 2
				'Bermuda
				udtSetting.PantsFinLength = CInt(giInseam / 2 - 2)
				udtSetting.PantHemCir = CInt(udtMeas.HipCir * 0.5 + 1)
				udtStyleText.PantLenOption = "Bermuda"
			Case 3
				'Knee
				udtSetting.PantsFinLength = CInt(giInseam / 2)
				udtSetting.PantHemCir = CInt(udtMeas.HipCir * 0.4 + 1)
				udtStyleText.PantLenOption = "Knee"
			Case 4
				'Capri
				Select Case udtGlobal.BodyType
					' Body type 1 gets a length 4 short of the inseam, labelled "Mid Calf". All
					' other body types get 3 short, labelled "Capri".
					Case 1
						udtSetting.PantsFinLength = giInseam - 4
						udtSetting.PantHemCir = CInt(udtMeas.HipCir * 0.4 - 2)
						udtStyleText.PantLenOption = "Mid Calf"
					Case Else
						udtSetting.PantsFinLength = giInseam - 3
						udtSetting.PantHemCir = CInt(udtMeas.HipCir * 0.4 - 2)
						udtStyleText.PantLenOption = "Capri"
				End Select
			' Option 5 and any unknown value give full inseam length, and the option is set to 5.
			Case Else
				udtSetting.PantsFinLength = giInseam
				udtSetting.PantHemCir = CInt(udtMeas.HipCir * 0.4 - 1)
				udtStyleText.PantLenOption = "Pant"
				udtStyle.PantLenOption = 5

		End Select
	End Sub
	
	''' <summary>
	''' These need HipDepth, KneeDepth and gdSideseam to be set already. Here Mini is KneeDepth - 6
	''' and Midi takes off a quarter of KneeDepth. For example, a sideseam of 40 and a knee depth of
	''' 22 give 35 (34.5 rounded to even).
	''' </summary>
	Friend Sub LoadSheathFactoryDefaultSettings()
		udtDefault.SheathShortLen = CInt(udtSetting.HipDepth)
		udtDefault.SheathMiniLen = CInt(udtSetting.KneeDepth - 6)
		udtDefault.SheathKneeLen = CInt(udtSetting.KneeDepth)
		udtDefault.SheathMidiLen = CInt(gdSideseam - udtSetting.KneeDepth / 4)
		udtDefault.SheathMaxiLen = CInt(gdSideseam - 2)
		udtDefault.SheathFloorLen = CInt(gdSideseam)
	End Sub
	
	Friend Sub LoadSkirtFactoryDefaultSettings()
		udtDefault.SkirtMiniLen = CInt(udtSetting.KneeDepth - 6)
		udtDefault.SkirtKneeLen = CInt(udtSetting.KneeDepth)
		udtDefault.SkirtMidiLen = CInt(gdSideseam - udtSetting.KneeDepth / 4)
		udtDefault.SkirtMaxiLen = CInt(gdSideseam - 2)
		udtDefault.SkirtFloorLen = CInt(gdSideseam)
	End Sub
	
	''' <summary>
	''' The Capri default uses the 3-inch rule for every body type.
	''' </summary>
	Friend Sub LoadPantFactoryDefaultSettings()
		udtDefault.PantShortsLen = CInt(giInseam / 2 - 5)
		udtDefault.PantBermudaLen = CInt(giInseam / 2 - 2)
		udtDefault.PantKneeLen = CInt(giInseam / 2)
		udtDefault.PantCapriLen = giInseam - 3
		udtDefault.PantAnkleLen = giInseam
		
		udtDefault.PantShortsHem = CInt(udtMeas.HipCir * 0.5 + 2)
		udtDefault.PantBermudaHem = CInt(udtMeas.HipCir * 0.5 + 1)
		udtDefault.PantKneeHem = CInt(udtMeas.HipCir * 0.4 + 1)
		udtDefault.PantCapriHem = CInt(udtMeas.HipCir * 0.4 - 2)
		udtDefault.PantAnkleHem = CInt(udtMeas.HipCir * 0.4 - 1)
	End Sub
	
	''' <summary>
	''' SleeveElbowDepth must already have been set by GetSleeveLength. The wrist hem comes from
	''' body type alone: 10 for type 1, 5 for type 2 and 8 for any other.
	''' </summary>
	Friend Sub LoadSleeveFactoryDefaultSettings()
		udtDefault.SleeveShortLen = CInt(udtSetting.SleeveElbowDepth - 2)
		udtDefault.SleeveElbowLen = CInt(udtSetting.SleeveElbowDepth)
		udtDefault.SleeveThreeQtrLen = CInt(gdShWrist - 9)
		udtDefault.SleeveWristLen = CInt(gdShWrist - 6)
		
		udtDefault.SleeveShortHem = CInt(udtMeas.Bicep + 1)
		udtDefault.SleeveElbowHem = CInt(udtMeas.Bicep - 1)
		udtDefault.SleeveThreeQtrHem = CInt(udtMeas.Bicep - 1)
		Select Case udtGlobal.BodyType
			Case 1
				udtDefault.SleeveWristHem = 10
			Case 2
				udtDefault.SleeveWristHem = 5
			Case Else
				udtDefault.SleeveWristHem = 8
		End Select
	End Sub
End Module
