''' <summary>
''' Works out hem heights and hem allowances for skirt, dress, underskirt, knitwear and swimwear
''' pieces from udtStyle, udtStyleText and udtSetting, choosing a formula by garment type, ULength,
''' hem shape, waist style and giComponentFlag. The four Calc…SkirtHemline routines (front and back,
''' plain and drop) first call GetSkirtFinLength, which fills the module's front, side and back
''' fields and then calls GetHemAllowance. They then place the centre and side hem points from those
''' fields, the extension settings, gdBodyWidth and the body-side flags. The PMV routines fill the
''' same fields through GetDressWaistLength instead. The fields are module-level and passed ByRef,
''' so any branch that assigns nothing keeps the value left by an earlier call, and results depend
''' on call order. Depths such as FinLength are entered negated, while RaiseWaist is entered as a
''' positive value.
''' </summary>
Module modCalcSkirtLengths

	''' <summary>
	''' Working values shared by the routines below. The hemline routines pass these fields ByRef
	''' into GetSkirtFinLength and GetDressWaistLength, and GetKnitDressWaistLength and
	''' PMVGetDressWaistLength write the side fields and HemAllowance directly, so values carry over
	''' between calls. One fishtail routine shadows FHip with a local and the other shadows BHip.
	''' </summary>
	Private BackFinLength As Double, HemAllowance As Double, FrontFinLength As Double, FHip As Double, BHip As Double, SideFrontFinLength As Double, SideBackFinLength As Double

	''' <summary>
	''' Sets four Y offsets for the hem (centre front, side front, centre back, side back). It
	''' branches on garment type, then ULength, then hem shape or component flag, and ends by
	''' calling GetHemAllowance. Any combination with no matching branch leaves that output as it
	''' was passed in.
	''' </summary>
	Friend Sub GetSkirtFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double, ByRef SideFrontFinLength As Double, ByRef SideBackFinLength As Double, ByRef HemAllowance As Double)

		Select Case giGarmentType
			Case Is = constDress
				Select Case udtStyle.ULength
					Case 0 'Set the skirt segment cross point depths
						Select Case udtStyle.HemShape
							' Sweep drops only the centre front further: with FinLength 60 and
							' FrontHemDepth 5, the front is -65 and the other three are -60.
							Case Is = constSWEEP
								FrontFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
								SideFrontFinLength = -(udtSetting.FinLength)
								BackFinLength = -(udtSetting.FinLength)
								SideBackFinLength = -(udtSetting.FinLength)
							Case Is = constPanel, constPegged
								FrontFinLength = -(udtSetting.FinLength)
								SideFrontFinLength = -(udtSetting.FinLength)
								BackFinLength = -(udtSetting.FinLength)
								SideBackFinLength = -(udtSetting.FinLength)
							' High-low mirrors sweep and puts the extra FrontHemDepth on the
							' centre back instead of the centre front.
							Case Is = constHighLow
								FrontFinLength = -(udtSetting.FinLength)
								SideFrontFinLength = -(udtSetting.FinLength)
								BackFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
								SideBackFinLength = -(udtSetting.FinLength)
							' Fishtail ignores FinLength and works from KneeDepth: KneeDepth 50
							' gives -50 + 25 = -25 for both front values and -50 - 3 = -53 for
							' both back values.
							Case Is = constFishTail
								FrontFinLength = -udtSetting.KneeDepth + (udtSetting.KneeDepth / 2)
								SideFrontFinLength = -udtSetting.KneeDepth + (udtSetting.KneeDepth / 2)
								BackFinLength = -udtSetting.KneeDepth - 3
								SideBackFinLength = -udtSetting.KneeDepth - 3
							Case Else
								FrontFinLength = -(udtSetting.FinLength)
								SideFrontFinLength = -(udtSetting.FinLength)
								BackFinLength = -(udtSetting.FinLength)
								SideBackFinLength = -(udtSetting.FinLength)
						End Select
						' Casing runs after the hem-shape choice and replaces it, so a sweep or
						' fishtail with a casing also ends with all four at -(FinLength + 2), for
						' example -62 when FinLength is 60.
						If udtStyle.Casing Then
							FrontFinLength = -(udtSetting.FinLength + 2)
							SideFrontFinLength = -(udtSetting.FinLength + 2)
							BackFinLength = -(udtSetting.FinLength + 2)
							SideBackFinLength = -(udtSetting.FinLength + 2)
						End If
					' ULength 1 measures from zero instead of FinLength. High-low is not listed
					' here, so it falls through to the component-flag branch.
					Case 1
						Select Case udtStyle.HemShape
							Case Is = constSWEEP
								FrontFinLength = -(udtSetting.FrontHemDepth)
								SideFrontFinLength = 0
								BackFinLength = 0
								SideBackFinLength = 0
							Case Is = constPanel, constPegged
								FrontFinLength = 0
								SideFrontFinLength = 0
								BackFinLength = 0
								SideBackFinLength = 0
							' These fishtail values come out positive: KneeDepth 50 gives 25 for
							' the front and 47 for the back.
							Case Is = constFishTail
								FrontFinLength = (udtSetting.KneeDepth / 2)
								SideFrontFinLength = (udtSetting.KneeDepth / 2)
								BackFinLength = (udtSetting.KneeDepth - 3)
								SideBackFinLength = (udtSetting.KneeDepth - 3)
							Case Else
								' A component flag other than 1, 2, 3 or 5 assigns nothing, so all
								' four values stay as they came in.
								Select Case giComponentFlag
									Case 1, 2, 3
										FrontFinLength = -(udtSetting.Blousing)
										SideFrontFinLength = -(udtSetting.Blousing)
										BackFinLength = -(udtSetting.Blousing)
										SideBackFinLength = -(udtSetting.Blousing)
									Case 5
										FrontFinLength = 0
										SideFrontFinLength = 0
										BackFinLength = 0
										SideBackFinLength = 0
								End Select
						End Select
					' Components 1 to 3 all sit at the raised waist. Every other component uses
					' the zero-based hem-shape values, the same as ULength 1.
					Case 2
						Select Case giComponentFlag
							Case 1, 2, 3
								FrontFinLength = udtSetting.RaiseWaist
								SideFrontFinLength = udtSetting.RaiseWaist
								BackFinLength = udtSetting.RaiseWaist
								SideBackFinLength = udtSetting.RaiseWaist
							Case Else
								Select Case udtStyle.HemShape
									Case Is = constSWEEP
										FrontFinLength = -(udtSetting.FrontHemDepth)
										SideFrontFinLength = 0
										BackFinLength = 0
										SideBackFinLength = 0
									Case Is = constPanel, constPegged
										FrontFinLength = 0
										SideFrontFinLength = 0
										BackFinLength = 0
										SideBackFinLength = 0
									Case Is = constFishTail
										FrontFinLength = (udtSetting.KneeDepth / 2)
										SideFrontFinLength = (udtSetting.KneeDepth / 2)
										BackFinLength = (udtSetting.KneeDepth - 3)
										SideBackFinLength = (udtSetting.KneeDepth - 3)
									Case Else
										FrontFinLength = 0
										SideFrontFinLength = 0
										BackFinLength = 0
										SideBackFinLength = 0
								End Select
						End Select
					' Outside components 1 to 3, ULength 3 repeats the FinLength formulas of
					' ULength 0 but has no casing override.
					Case 3
						Select Case giComponentFlag
							Case 1, 2, 3
								FrontFinLength = udtSetting.RaiseWaist
								SideFrontFinLength = udtSetting.RaiseWaist
								BackFinLength = udtSetting.RaiseWaist
								SideBackFinLength = udtSetting.RaiseWaist
							Case Else
								Select Case udtStyle.HemShape
									' A sweep hem drops the centre front a further FrontHemDepth;
									' the back values sit at FinLength.
									Case Is = constSWEEP
										FrontFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
										SideFrontFinLength = -(udtSetting.FinLength)
										BackFinLength = -(udtSetting.FinLength)
										SideBackFinLength = -(udtSetting.FinLength)
										' GetHemAllowance, which runs at the end, assigns
										' HemAllowance again; for this case it also picks SeamAll.
										HemAllowance = udtSetting.SeamAll
									Case Is = constPanel, constPegged
										FrontFinLength = -(udtSetting.FinLength)
										SideFrontFinLength = -(udtSetting.FinLength)
										BackFinLength = -(udtSetting.FinLength)
										SideBackFinLength = -(udtSetting.FinLength)
									Case Is = constHighLow
										FrontFinLength = -(udtSetting.FinLength)
										SideFrontFinLength = -(udtSetting.FinLength)
										BackFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
										SideBackFinLength = -(udtSetting.FinLength)
									Case Is = constFishTail
										FrontFinLength = -udtSetting.KneeDepth + (udtSetting.KneeDepth / 2)
										SideFrontFinLength = -udtSetting.KneeDepth + (udtSetting.KneeDepth / 2)
										BackFinLength = -udtSetting.KneeDepth - 3
										SideBackFinLength = -udtSetting.KneeDepth - 3
									Case Else
										FrontFinLength = -(udtSetting.FinLength)
										SideFrontFinLength = -(udtSetting.FinLength)
										BackFinLength = -(udtSetting.FinLength)
										SideBackFinLength = -(udtSetting.FinLength)
								End Select
						End Select
					Case 4
						Select Case giComponentFlag
							Case 1, 2, 3
								' The front depth is HipDepth less RaiseWaist, shifted by
								' CfWaistDepth according to waist style. HipDepth 20, RaiseWaist 3
								' and CfWaistDepth 4 give -17 for style 1, -13 for style 2 and -21
								' for style 3. Any other style leaves both front values unchanged.
								Select Case udtStyle.FWaistStyle
									Case 1
										FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
										SideFrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
									Case 2
										FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CfWaistDepth)
										SideFrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
									Case 3
										FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CfWaistDepth)
										SideFrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
								End Select
								' The back follows the same rule with CbWaistDepth; a back style
								' outside 1 to 3 leaves both back values unchanged.
								Select Case udtStyle.BWaistStyle
									Case 1
										BackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
										SideBackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
									Case 2
										BackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CbWaistDepth)
										SideBackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
									Case 3
										BackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CbWaistDepth)
										SideBackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
								End Select
								' Only the centre values are clamped: a result of zero or more
								' becomes -0.5. For example, HipDepth 2 with RaiseWaist 3 gives
								' +1, which is clamped. The side values are left as calculated.
								If FrontFinLength >= 0 Then FrontFinLength = -1 / 2
								If BackFinLength >= 0 Then BackFinLength = -1 / 2
							' Only component 5 gets hem formulas here. Components 4 and above 5
							' keep their incoming values.
							Case 5
								Select Case udtStyle.HemShape
									' The back values are left as they were on entry.
									Case Is = constSWEEP
										FrontFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
										SideFrontFinLength = -(udtSetting.FinLength)
									Case Is = constPanel, constPegged
										FrontFinLength = -(udtSetting.FinLength)
										SideFrontFinLength = -(udtSetting.FinLength)
										BackFinLength = -(udtSetting.FinLength)
										SideBackFinLength = -(udtSetting.FinLength)
									Case Is = constHighLow
										FrontFinLength = -(udtSetting.FinLength)
										SideFrontFinLength = -(udtSetting.FinLength)
										BackFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
										SideBackFinLength = -(udtSetting.FinLength)
									Case Is = constFishTail
										FrontFinLength = -udtSetting.KneeDepth + (udtSetting.KneeDepth / 2)
										SideFrontFinLength = -udtSetting.KneeDepth + (udtSetting.KneeDepth / 2)
										BackFinLength = -udtSetting.KneeDepth - 3
										SideBackFinLength = -udtSetting.KneeDepth - 3
									Case Else
										FrontFinLength = -(udtSetting.FinLength)
										SideFrontFinLength = -(udtSetting.FinLength)
										BackFinLength = -(udtSetting.FinLength)
										SideBackFinLength = -(udtSetting.FinLength)
								End Select
						End Select
				End Select
			' Underskirt offsets start from zero. Sweep adds FrontHemDepth at the front and
			' high-low adds it at the back. Fishtail gives the positive knee-based values.
			Case Is = constUnderskirt
				Select Case udtStyle.HemShape
					Case Is = constSWEEP
						FrontFinLength = -(udtSetting.FrontHemDepth)
						SideFrontFinLength = 0
						BackFinLength = 0
						SideBackFinLength = 0
					Case Is = constPanel, constPegged
						FrontFinLength = 0
						SideFrontFinLength = 0
						BackFinLength = 0
						SideBackFinLength = 0
					Case Is = constHighLow
						FrontFinLength = 0
						SideFrontFinLength = 0
						BackFinLength = -(udtSetting.FrontHemDepth)
						SideBackFinLength = 0
					Case Is = constFishTail
						FrontFinLength = (udtSetting.KneeDepth / 2)
						SideFrontFinLength = (udtSetting.KneeDepth / 2)
						BackFinLength = (udtSetting.KneeDepth - 3)
						SideBackFinLength = (udtSetting.KneeDepth - 3)
					Case Else
						FrontFinLength = 0
						SideFrontFinLength = 0
						BackFinLength = 0
						SideBackFinLength = 0
				End Select
			' For knitwear, ULength 2 rises to the waist and ULength 1 applies Blousing. Every
			' other length sets only the centre values to half of HipDepth (HipDepth 20 gives -10)
			' and leaves the side values as passed.
			Case Is = constKnitwear
				Select Case udtStyle.ULength
					Case 2
						FrontFinLength = udtSetting.RaiseWaist
						SideFrontFinLength = udtSetting.RaiseWaist
						BackFinLength = udtSetting.RaiseWaist
						SideBackFinLength = udtSetting.RaiseWaist
					Case 1
						FrontFinLength = -(udtSetting.Blousing)
						SideFrontFinLength = -(udtSetting.Blousing)
						BackFinLength = -(udtSetting.Blousing)
						SideBackFinLength = -(udtSetting.Blousing)
					Case Else
						FrontFinLength = -(udtSetting.HipDepth / 2)
						BackFinLength = -(udtSetting.HipDepth / 2)
				End Select
			' Every other garment type uses the ULength 0 dress formulas, without the casing
			' override.
			Case Else
				Select Case udtStyle.HemShape
					Case Is = constSWEEP
						FrontFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
						SideFrontFinLength = -(udtSetting.FinLength)
						BackFinLength = -(udtSetting.FinLength)
						SideBackFinLength = -(udtSetting.FinLength)
					Case Is = constPanel, constPegged
						FrontFinLength = -(udtSetting.FinLength)
						SideFrontFinLength = -(udtSetting.FinLength)
						BackFinLength = -(udtSetting.FinLength)
						SideBackFinLength = -(udtSetting.FinLength)
					Case Is = constHighLow
						FrontFinLength = -(udtSetting.FinLength)
						SideFrontFinLength = -(udtSetting.FinLength)
						BackFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
						SideBackFinLength = -(udtSetting.FinLength)
					Case Is = constFishTail
						FrontFinLength = -udtSetting.KneeDepth + (udtSetting.KneeDepth / 2)
						SideFrontFinLength = -udtSetting.KneeDepth + (udtSetting.KneeDepth / 2)
						BackFinLength = -udtSetting.KneeDepth - 3
						SideBackFinLength = -udtSetting.KneeDepth - 3
					Case Else
						FrontFinLength = -(udtSetting.FinLength)
						SideFrontFinLength = -(udtSetting.FinLength)
						BackFinLength = -(udtSetting.FinLength)
						SideBackFinLength = -(udtSetting.FinLength)
				End Select

		End Select

		' This always runs last, so wherever GetHemAllowance assigns a value it replaces anything
		' a branch above set.
		GetHemAllowance(HemAllowance)

	End Sub

	''' <summary>
	''' Chooses between SeamAll and HemWidth. Sweep, panel, pegged and fishtail hems take SeamAll;
	''' high-low is not in that list and is handled as a plain hem. Branches that assign nothing
	''' leave HemAllowance unchanged.
	''' </summary>
	Friend Sub GetHemAllowance(ByRef HemAllowance As Double)

		Select Case giGarmentType
			Case Is = constSwimwear
				HemAllowance = udtSetting.SeamAll
			Case Is = constDress
				Select Case udtStyle.ULength
					Case 0
						Select Case udtStyle.HemShape
							Case Is = constSWEEP, constPanel, constPegged, constFishTail
								HemAllowance = udtSetting.SeamAll
							Case Else
								HemAllowance = udtSetting.HemWidth
						End Select
					Case 1
						Select Case udtStyle.HemShape
							Case Is = constSWEEP, constPanel, constPegged, constFishTail
								HemAllowance = udtSetting.SeamAll
							Case Else
								Select Case giComponentFlag
									Case 1, 2, 3
										HemAllowance = udtSetting.SeamAll
									Case 5
										HemAllowance = udtSetting.HemWidth
								End Select
						End Select
					Case 2
						Select Case giComponentFlag
							' For components 1 to 3 at ULength 2 this case is empty, so
							' HemAllowance keeps its incoming value.
							Case 1, 2, 3
							Case Else
								Select Case udtStyle.HemShape
									Case Is = constSWEEP, constPanel, constPegged, constFishTail
										HemAllowance = udtSetting.SeamAll
									Case Else
										HemAllowance = udtSetting.HemWidth
								End Select
						End Select
					Case 3
						Select Case giComponentFlag
							Case 1, 2, 3
								HemAllowance = udtSetting.SeamAll
							Case Else
								Select Case udtStyle.HemShape
									Case Is = constSWEEP, constPanel, constPegged, constFishTail
										HemAllowance = udtSetting.SeamAll
									Case Else
										HemAllowance = udtSetting.HemWidth
								End Select
						End Select
					Case 4
						Select Case giComponentFlag
							Case 1, 2, 3
								HemAllowance = udtSetting.SeamAll
							Case 5
								Select Case udtStyle.HemShape
									Case Is = constSWEEP, constPanel, constPegged, constFishTail
										HemAllowance = udtSetting.SeamAll
									Case Else
										HemAllowance = udtSetting.HemWidth
								End Select
						End Select
				End Select
			Case Is = constUnderskirt
				Select Case udtStyle.HemShape
					Case Is = constSWEEP, constPanel, constPegged, constFishTail
						HemAllowance = udtSetting.SeamAll
					Case Else
						HemAllowance = udtSetting.HemWidth
				End Select
			Case Is = constKnitwear
				HemAllowance = udtSetting.SeamAll
			Case Else
				' The listed style names take SeamAll before hem shape is checked. After that, a
				' plain hem takes SeamAll for component 2, HemWidth for components 1 and 5, and
				' nothing for any other component.
				Select Case udtStyle.StyleName
					Case Is = "T1104-W", "J1100-W", "T1104-C", "T1108-W", "T1108-C", "J1100-C", "T1103-M"
						HemAllowance = udtSetting.SeamAll
					Case Else
						Select Case udtStyle.HemShape
							Case Is = constSWEEP, constPanel, constPegged, constFishTail
								HemAllowance = udtSetting.SeamAll
							Case Else
								Select Case giComponentFlag
									Case 2
										HemAllowance = udtSetting.SeamAll
									Case 1, 5
										HemAllowance = udtSetting.HemWidth
								End Select
						End Select
				End Select
		End Select
	End Sub

	''' <summary>
	''' Sets centre front and back to the waist position. The two listed style names go straight to
	''' RaiseWaist whatever the garment type.
	''' </summary>
	Friend Sub GetDressWaistLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)

		Select Case udtStyle.StyleName

			Case Is = "T1104-W", "T1110-W"
				FrontFinLength = udtSetting.RaiseWaist
				BackFinLength = udtSetting.RaiseWaist
			Case Else
				Select Case giGarmentType
					Case constDress, constKnitwear
						' ULength values other than 1, 2 and 3 assign nothing here, so both values
						' keep what the caller passed.
						Select Case udtStyle.ULength
							Case 1
								FrontFinLength = -(udtSetting.Blousing)
								BackFinLength = -(udtSetting.Blousing)
							Case 2, 3
								FrontFinLength = udtSetting.RaiseWaist
								BackFinLength = udtSetting.RaiseWaist
						End Select
					Case Else
						' A belted front adds KickPleatHeight on top of RaiseWaist, so 3 + 4 gives
						' 7. The back follows the same rule with BeltedBack.
						If udtStyle.BeltedFront Then
							FrontFinLength = udtSetting.KickPleatHeight + udtSetting.RaiseWaist
						Else
							FrontFinLength = udtSetting.RaiseWaist
						End If

						If udtStyle.BeltedBack Then
							BackFinLength = udtSetting.KickPleatHeight + udtSetting.RaiseWaist
						Else
							BackFinLength = udtSetting.RaiseWaist
						End If
				End Select
		End Select
	End Sub

	''' <summary>
	''' Refreshes the module fields through GetSkirtFinLength, then places CfHem on X 0 and FSideHem
	''' on the X of FSideHip. FSideHip is only read. Cases with no matching branch leave both points
	''' unchanged.
	''' </summary>
	Friend Sub CalcFrontSkirtHemline(ByRef CfHem As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

		Select Case udtStyle.StyleName
			' The listed styles skip the garment-type rules: CfHem.Y is FrontFinLength minus
			' CfExtension (so -65 - 2 = -67), and the side hem is never flared.
			Case Is = "T1100-W", "T1110-W", "D1101-W", "D1104-W", "D1105-W", "D1107-W", "D1109-W"
				CfHem.X = 0
				CfHem.Y = FrontFinLength - udtSetting.CfExtension
				FSideHem.X = FSideHip.X
				FSideHem.Y = SideFrontFinLength
			Case Else
				Select Case giGarmentType 'Calculate front hemline point
					Case constDress
						Select Case udtStyle.ULength
							Case 3
								' The mermaid fishtail ignores the fin lengths and puts both hem
								' points at the negated FYokeDepth.
								If udtStyle.LStyle = constFishTailMermaid Then
									CfHem.X = 0
									CfHem.Y = -(udtSetting.FYokeDepth)
									FSideHem.X = FSideHip.X
									FSideHem.Y = -(udtSetting.FYokeDepth)
								Else
									CfHem.X = 0
									CfHem.Y = FrontFinLength - udtSetting.CfExtension
									' A flared hem moves the side hem 1 unit sideways, +1 for
									' frLEFT and -1 for frRIGHT. Any other giFBodySide leaves
									' FSideHem as it was.
									If udtStyle.HemlineSweep = constFLARED Then
										Select Case giFBodySide
											Case frLEFT
												FSideHem.X = FSideHip.X + 1
												FSideHem.Y = SideFrontFinLength
											Case frRIGHT
												FSideHem.X = FSideHip.X - 1
												FSideHem.Y = SideFrontFinLength
										End Select
									Else
										FSideHem.X = FSideHip.X
										FSideHem.Y = SideFrontFinLength
									End If
								End If
							Case 0, 4
								Select Case giComponentFlag
									' Components 1 to 3 take FrontFinLength directly, with no
									' CfExtension and no flare.
									Case 1, 2, 3
										CfHem.X = 0
										CfHem.Y = FrontFinLength
										FSideHem.X = FSideHip.X
										FSideHem.Y = SideFrontFinLength
									Case 5
										CfHem.X = 0
										CfHem.Y = FrontFinLength - udtSetting.CfExtension
										If udtStyle.HemlineSweep = constFLARED Then
											Select Case giFBodySide
												Case frLEFT
													FSideHem.X = FSideHip.X + 1
													FSideHem.Y = SideFrontFinLength
												Case frRIGHT
													FSideHem.X = FSideHip.X - 1
													FSideHem.Y = SideFrontFinLength
											End Select
										Else
											FSideHem.X = FSideHip.X
											FSideHem.Y = SideFrontFinLength
										End If
								End Select
							' For ULength 1 and 2 the side hem stays at Y 0, whatever
							' SideFrontFinLength holds.
							Case 1, 2
								CfHem.X = 0
								CfHem.Y = FrontFinLength - udtSetting.CfExtension
								If udtStyle.HemlineSweep = constFLARED Then
									Select Case giFBodySide
										Case frLEFT
											FSideHem.X = FSideHip.X + 1
											FSideHem.Y = 0
										Case frRIGHT
											FSideHem.X = FSideHip.X - 1
											FSideHem.Y = 0
									End Select
								Else
									FSideHem.X = FSideHip.X
									FSideHem.Y = 0
								End If
						End Select
					' These garment types are given as plain numbers and use the same rule as
					' ULength 3 dresses.
					Case 1, 2, 4, 7
						CfHem.X = 0
						CfHem.Y = FrontFinLength - udtSetting.CfExtension
						If udtStyle.HemlineSweep = constFLARED Then
							Select Case giFBodySide
								Case frLEFT
									FSideHem.X = FSideHip.X + 1
									FSideHem.Y = SideFrontFinLength
								Case frRIGHT
									FSideHem.X = FSideHip.X - 1
									FSideHem.Y = SideFrontFinLength
							End Select
						Else
							FSideHem.X = FSideHip.X
							FSideHem.Y = SideFrontFinLength
						End If
					' The underskirt always keeps its side hem at Y 0; only the centre point uses
					' the fin length.
					Case constUnderskirt
						CfHem.X = 0
						CfHem.Y = FrontFinLength - udtSetting.CfExtension
						If udtStyle.HemlineSweep = constFLARED Then
							Select Case giFBodySide
								Case frLEFT
									FSideHem.X = FSideHip.X + 1
									FSideHem.Y = 0
								Case frRIGHT
									FSideHem.X = FSideHip.X - 1
									FSideHem.Y = 0
							End Select
						Else
							FSideHem.X = FSideHip.X
							FSideHem.Y = 0
						End If
				End Select
		End Select
	End Sub

	''' <summary>
	''' Mirrors CalcFrontSkirtHemline for the back. The centre back sits at X -gdBodyWidth and uses
	''' CbExtension. When flared, giBBodySide 0 subtracts 1 from the side X and 1 adds 1; any other
	''' value leaves BSideHem unchanged.
	''' </summary>
	Friend Sub CalcBackSkirtHemline(ByRef CbHem As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

		Select Case udtStyle.StyleName
			Case Is = "T1100-W", "T1110-W", "D1101-W", "D1104-W", "D1105-W", "D1107-W", "D1109-W"
				CbHem.X = -gdBodyWidth
				CbHem.Y = BackFinLength - udtSetting.CbExtension
				BSideHem.X = BSideHip.X
				BSideHem.Y = SideBackFinLength
			Case Else
				Select Case giGarmentType 'Calculate back hemline point
					Case constDress
						Select Case udtStyle.ULength
							Case 3
								If udtStyle.LStyle = constFishTailMermaid Then
									CbHem.X = -gdBodyWidth
									CbHem.Y = -(udtSetting.FYokeDepth)
									BSideHem.X = BSideHip.X
									BSideHem.Y = -(udtSetting.FYokeDepth)
								Else
									CbHem.X = -gdBodyWidth
									CbHem.Y = BackFinLength - udtSetting.CbExtension
									If udtStyle.HemlineSweep = constFLARED Then
										Select Case giBBodySide
											Case 0
												BSideHem.X = BSideHip.X - 1
												BSideHem.Y = SideBackFinLength
											Case 1
												BSideHem.X = BSideHip.X + 1
												BSideHem.Y = SideBackFinLength
										End Select
									Else
										BSideHem.X = BSideHip.X
										BSideHem.Y = SideBackFinLength
									End If
								End If
							' Components 1 to 3 take BackFinLength directly, with no CbExtension
							' and no flare; any component other than 1, 2, 3 or 5 leaves both
							' points untouched.
							Case 0, 4
								Select Case giComponentFlag
									Case 1, 2, 3
										CbHem.X = -gdBodyWidth
										CbHem.Y = BackFinLength
										BSideHem.X = BSideHip.X
										BSideHem.Y = SideBackFinLength
									Case 5
										CbHem.X = -gdBodyWidth
										CbHem.Y = BackFinLength - udtSetting.CbExtension
										If udtStyle.HemlineSweep = constFLARED Then
											Select Case giBBodySide
												Case 0
													BSideHem.X = BSideHip.X - 1
													BSideHem.Y = SideBackFinLength
												Case 1
													BSideHem.X = BSideHip.X + 1
													BSideHem.Y = SideBackFinLength
											End Select
										Else
											BSideHem.X = BSideHip.X
											BSideHem.Y = SideBackFinLength
										End If
								End Select
							Case 1, 2
								CbHem.X = -gdBodyWidth
								CbHem.Y = BackFinLength - udtSetting.CbExtension
								If udtStyle.HemlineSweep = constFLARED Then
									Select Case giBBodySide
										Case 0
											BSideHem.X = BSideHip.X - 1
											BSideHem.Y = 0
										Case 1
											BSideHem.X = BSideHip.X + 1
											BSideHem.Y = 0
									End Select
								Else
									BSideHem.X = BSideHip.X
									BSideHem.Y = 0
								End If
						End Select
					Case 1, 2, 4, 7
						CbHem.X = -gdBodyWidth
						CbHem.Y = BackFinLength - udtSetting.CbExtension
						If udtStyle.HemlineSweep = constFLARED Then
							Select Case giBBodySide
								Case 0
									BSideHem.X = BSideHip.X - 1
									BSideHem.Y = SideBackFinLength
								Case 1
									BSideHem.X = BSideHip.X + 1
									BSideHem.Y = SideBackFinLength
							End Select
						Else
							BSideHem.X = BSideHip.X
							BSideHem.Y = SideBackFinLength
						End If
					Case constUnderskirt
						CbHem.X = -gdBodyWidth
						CbHem.Y = BackFinLength - udtSetting.CbExtension
						If udtStyle.HemlineSweep = constFLARED Then
							Select Case giBBodySide
								Case 0
									BSideHem.X = BSideHip.X - 1
									BSideHem.Y = 0
								Case 1
									BSideHem.X = BSideHip.X + 1
									BSideHem.Y = 0
							End Select
						Else
							BSideHem.X = BSideHip.X
							BSideHem.Y = 0
						End If
				End Select
		End Select
	End Sub

	''' <summary>
	''' The local FHip hides the module field, so the hip value used below is whatever GetHip leaves
	''' in the local; the BHip passed is the module field. The side hem sits 2 units inside FHip, so
	''' FHip 24 gives X -22.
	''' </summary>
	Friend Sub GetFrontFishTailHem(ByRef CfHem As Point2d, ByRef FSideHem As Point2d)

		Dim FHip As Double

		GetHip(FHip, BHip)

		Select Case giGarmentType
			' Here FinLength is added as a positive value: FinLength 60 and KneeDepth 50 give
			' CfHem.Y 35 and FSideHem.Y 60 - 52 = 8.
			Case Is = constUnderskirt
				CfHem.X = 0
				CfHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth / 2)
				FSideHem.X = -(FHip - 2)
				FSideHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 2)
			Case Is = constDress
				Select Case udtStyle.ULength
					' KneeDepth 50 gives CfHem.Y -25 and FSideHem.Y -48. Dress ULength values
					' other than 1 to 4 leave both points unchanged.
					Case 3, 4
						CfHem.X = 0
						CfHem.Y = -(udtSetting.KneeDepth - (udtSetting.KneeDepth / 2))
						FSideHem.X = -(FHip - 2)
						FSideHem.Y = -(udtSetting.KneeDepth - 2)
					Case 1, 2
						CfHem.X = 0
						CfHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth / 2)
						FSideHem.X = -(FHip - 2)
						FSideHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 2)
				End Select
			Case Else
				CfHem.X = 0
				CfHem.Y = -(udtSetting.KneeDepth - (udtSetting.KneeDepth / 2))
				FSideHem.X = -(FHip - 2)
				FSideHem.Y = -(udtSetting.KneeDepth - 2)

		End Select
	End Sub

	''' <summary>
	''' The local BHip hides the module field, and the FHip passed to GetHip is the module field.
	''' The side X is measured in from the centre back: gdBodyWidth 50 and BHip 24 give -(50 - 22) =
	''' -28.
	''' </summary>
	Friend Sub GetBackFishTailHem(ByRef CbHem As Point2d, ByRef BSideHem As Point2d)

		Dim BHip As Double

		GetHip(FHip, BHip)

		Select Case giGarmentType
			' FinLength 60 and KneeDepth 50 give CbHem.Y 60 - 53 = 7 and BSideHem.Y 60 - 48 = 12.
			Case Is = constUnderskirt
				CbHem.X = -(gdBodyWidth)
				CbHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 3)
				BSideHem.X = -(gdBodyWidth - (BHip - 2))
				BSideHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth - 2)
			Case Is = constDress
				Select Case udtStyle.ULength
					Case 3, 4
						CbHem.X = -(gdBodyWidth)
						CbHem.Y = -(udtSetting.KneeDepth + 3)
						BSideHem.X = -(gdBodyWidth - (BHip - 2))
						BSideHem.Y = -(udtSetting.KneeDepth - 2)
					Case 1, 2
						CbHem.X = -(gdBodyWidth)
						CbHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 3)
						BSideHem.X = -(gdBodyWidth - (BHip - 2))
						BSideHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth - 2)
				End Select
			Case Else
				CbHem.X = -(gdBodyWidth)
				CbHem.Y = -(udtSetting.KneeDepth + 3)
				' Only this branch depends on the body side. Side 1 places the hem beyond the
				' centre back, at -(50 + 22) = -72 in the example above; any other side value
				' leaves BSideHem unchanged.
				Select Case giBBodySide
					Case 0
						BSideHem.X = -(gdBodyWidth - (BHip - 2))
						BSideHem.Y = -(udtSetting.KneeDepth - 2)
					Case 1
						BSideHem.X = -(gdBodyWidth + (BHip - 2))
						BSideHem.Y = -(udtSetting.KneeDepth - 2)
				End Select
		End Select
	End Sub

	''' <summary>
	''' Garment type 7 and dress ULength 3 or 4 use -FinLength; the underskirt and dress ULength 1
	''' or 2 use zero. Every other case leaves both values unchanged.
	''' </summary>
	Friend Sub GetFishTailFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)

		Select Case giGarmentType
			Case 7
				FrontFinLength = -udtSetting.FinLength
				BackFinLength = -udtSetting.FinLength
			Case Is = constUnderskirt
				FrontFinLength = 0
				BackFinLength = 0
			Case Is = constDress
				Select Case udtStyle.ULength
					Case 1, 2 : FrontFinLength = 0 : BackFinLength = 0
					Case 3, 4 : FrontFinLength = -udtSetting.FinLength : BackFinLength = -udtSetting.FinLength
				End Select
		End Select
	End Sub

	''' <summary>
	''' Writes the front and back parameters. The ULength 1 side values, the leotard HemAllowance
	''' and the casing side adjustments write module fields, not parameters.
	''' </summary>
	Friend Sub GetKnitDressWaistLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)

		Select Case udtStyle.ULength
			Case 3
				' Here waist style 2 raises the hem and style 3 lowers it: RaiseWaist 3 with
				' CfWaistDepth 4 gives 7 or -1. The back uses CbWaistDepth the same way.
				Select Case udtStyle.FWaistStyle
					Case 2
						FrontFinLength = udtSetting.RaiseWaist + udtSetting.CfWaistDepth
					Case 3
						FrontFinLength = udtSetting.RaiseWaist - udtSetting.CfWaistDepth
					Case Else
						FrontFinLength = udtSetting.RaiseWaist
				End Select
				Select Case udtStyle.BWaistStyle
					Case 2
						BackFinLength = udtSetting.RaiseWaist + udtSetting.CbWaistDepth
					Case 3
						BackFinLength = udtSetting.RaiseWaist - udtSetting.CbWaistDepth
					Case Else
						BackFinLength = udtSetting.RaiseWaist
				End Select
			Case 1
				FrontFinLength = -(udtSetting.Blousing)
				SideFrontFinLength = -(udtSetting.Blousing)
				BackFinLength = -(udtSetting.Blousing)
				SideBackFinLength = -(udtSetting.Blousing)
			Case 4
				FrontFinLength = -(udtSetting.HipDepth / 2)
				BackFinLength = -(udtSetting.HipDepth / 2)
			Case Else
				Select Case giGarmentType
					Case Is = constSwimwear
						' Silhouette text other than the three listed leaves both values
						' unchanged.
						Select Case udtStyleText.Silhouette
							Case "Maillot" : FrontFinLength = 0 : BackFinLength = 0
							Case "Bikini"
								Select Case giComponentFlag
									Case Is = 5
										FrontFinLength = 0
										BackFinLength = 0
									Case Else
										FrontFinLength = udtSetting.RaiseWaist
										BackFinLength = udtSetting.RaiseWaist
								End Select
							Case "Tankini"
								FrontFinLength = -udtSetting.FinLength
								BackFinLength = -udtSetting.FinLength
						End Select
					Case Else
						Select Case udtStyle.StyleName
							Case Is = "Leotard", "Fitting Leotard", "Bodysuit"
								FrontFinLength = 0
								BackFinLength = 0
								HemAllowance = 0
							' "Sports Top" sits at the raised waist and does not touch
							' HemAllowance.
							Case Is = "Sports Top"
								FrontFinLength = udtSetting.RaiseWaist
								BackFinLength = udtSetting.RaiseWaist
							Case Else
								Select Case giGarmentType
									Case Is = 6
										FrontFinLength = 0
										BackFinLength = 0
									Case Else
										FrontFinLength = -udtSetting.FinLength
										BackFinLength = -udtSetting.FinLength
								End Select
						End Select
				End Select
		End Select
		If udtStyle.Casing Then ' leotard without side seam
			' This runs after whichever branch ran and takes 2 plus ElasticWidth off all four
			' values, so -60 with ElasticWidth 1 becomes -63.
			FrontFinLength = FrontFinLength - (2 + udtSetting.ElasticWidth)
			BackFinLength = BackFinLength - (2 + udtSetting.ElasticWidth)
			SideFrontFinLength = SideFrontFinLength - (2 + udtSetting.ElasticWidth)
			SideBackFinLength = SideBackFinLength - (2 + udtSetting.ElasticWidth)
		End If
	End Sub

	''' <summary>
	''' ULength 1, 3 and 4 always take SeamAll. For other lengths, "Sports Top" assigns nothing and
	''' keeps its incoming HemAllowance, and of the remaining styles only "T1108-W" takes SeamAll.
	''' </summary>
	Friend Sub GetKnitDressHemAllowance(ByRef HemAllowance As Double)

		Select Case udtStyle.ULength
			Case 1, 3, 4
				HemAllowance = udtSetting.SeamAll
			Case Else
				Select Case giGarmentType
					Case Is = constSwimwear
						HemAllowance = udtSetting.SeamAll
					Case Else
						Select Case udtStyle.StyleName
							Case Is = "Leotard", "Fitting Leotard", "Bodysuit"
								HemAllowance = 0
							Case Is = "Sports Top"
							Case Else
								Select Case giGarmentType
									Case Is = 6
										HemAllowance = udtSetting.HemWidth
									Case Else
										Select Case udtStyle.StyleName
											Case Is = "T1108-W"
												HemAllowance = udtSetting.SeamAll
											Case Else
												HemAllowance = udtSetting.HemWidth
										End Select
								End Select
						End Select
				End Select
		End Select
	End Sub

	''' <summary>
	''' The back waist style is assigned after the front, so when BWaistStyle is 1 to 3 it decides
	''' FinLength. For example, FWaistStyle 2 with BWaistStyle 1 gives plain RaiseWaist. If neither
	''' style is 1 to 3, FinLength is unchanged.
	''' </summary>
	Friend Sub GetSwimwearLength(ByRef FinLength As Double)

		Select Case udtStyle.ULength
			Case 3
				Select Case udtStyle.FWaistStyle
					Case 1 : FinLength = udtSetting.RaiseWaist
					Case 2 : FinLength = udtSetting.RaiseWaist + udtSetting.CfWaistDepth
					Case 3 : FinLength = udtSetting.RaiseWaist - udtSetting.CfWaistDepth
				End Select
				Select Case udtStyle.BWaistStyle
					Case 1 : FinLength = udtSetting.RaiseWaist
					Case 2 : FinLength = udtSetting.RaiseWaist + udtSetting.CbWaistDepth
					Case 3 : FinLength = udtSetting.RaiseWaist - udtSetting.CbWaistDepth
				End Select
			Case Else : FinLength = 0
		End Select
	End Sub

	''' <summary>
	''' Refreshes the module fields, then places the drop-skirt hem points. For garment types other
	''' than dress and underskirt, only the fields change and both points are left alone.
	''' </summary>
	Friend Sub CalcFrontDropSkirtHemline(ByRef CfHem As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

		Select Case giGarmentType 'Calculate front hemline point
			Case Is = constDress
				Select Case udtStyle.ULength
					' For short lengths the computed fin lengths are ignored. The centre front
					' drops by FrontHemDepth for a sweep and by CfExtension otherwise, and the
					' side hem stays at Y 0.
					Case 0, 1, 2
						If udtStyle.HemShape = constSWEEP Then
							CfHem.X = 0
							CfHem.Y = -(udtSetting.FrontHemDepth)
						Else
							CfHem.X = 0
							CfHem.Y = -(udtSetting.CfExtension)
						End If
						If udtStyle.HemlineSweep = constFLARED Then
							Select Case giFBodySide
								Case frLEFT
									FSideHem.X = FSideHip.X + 1
									FSideHem.Y = 0
								Case frRIGHT
									FSideHem.X = FSideHip.X - 1
									FSideHem.Y = 0
							End Select
						Else
							FSideHem.X = FSideHip.X
							FSideHem.Y = 0
						End If
					' Longer lengths use FrontFinLength minus CfExtension and SideFrontFinLength,
					' the same as the ULength 3 rule in CalcFrontSkirtHemline.
					Case 3, 4, 5
						CfHem.X = 0
						CfHem.Y = FrontFinLength - udtSetting.CfExtension
						If udtStyle.HemlineSweep = constFLARED Then
							Select Case giFBodySide
								Case frLEFT
									FSideHem.X = FSideHip.X + 1
									FSideHem.Y = SideFrontFinLength
								Case frRIGHT
									FSideHem.X = FSideHip.X - 1
									FSideHem.Y = SideFrontFinLength
							End Select
						Else
							FSideHem.X = FSideHip.X
							FSideHem.Y = SideFrontFinLength
						End If
				End Select
			Case Is = constUnderskirt
				CfHem.X = 0
				CfHem.Y = FrontFinLength - udtSetting.CfExtension
				If udtStyle.HemlineSweep = constFLARED Then
					Select Case giFBodySide
						Case frLEFT
							FSideHem.X = FSideHip.X + 1
							FSideHem.Y = 0
						Case frRIGHT
							FSideHem.X = FSideHip.X - 1
							FSideHem.Y = 0
					End Select
				Else
					FSideHem.X = FSideHip.X
					FSideHem.Y = 0
				End If
		End Select
	End Sub

	''' <summary>
	''' Back counterpart of CalcFrontDropSkirtHemline. Here the high-low shape, not sweep, gets the
	''' FrontHemDepth drop at the centre back.
	''' </summary>
	Friend Sub CalcBackDropSkirtHemline(ByRef CbHem As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

		Select Case giGarmentType 'Calculate back hemline point
			Case Is = constDress
				Select Case udtStyle.ULength
					Case 0, 1, 2
						CbHem.X = -(gdBodyWidth)
						CbHem.Y = -(udtSetting.CbExtension)
						' This test decides the final CbHem, replacing the two assignments just
						' above.
						If udtStyle.HemShape = constHighLow Then
							CbHem.X = -(gdBodyWidth)
							CbHem.Y = -(udtSetting.FrontHemDepth)
						Else
							CbHem.X = -(gdBodyWidth)
							CbHem.Y = -(udtSetting.CbExtension)
						End If
						If udtStyle.HemlineSweep = constFLARED Then
							Select Case giBBodySide
								Case 0
									BSideHem.X = BSideHip.X - 1
									BSideHem.Y = 0
								Case 1
									BSideHem.X = BSideHip.X + 1
									BSideHem.Y = 0
							End Select
						Else
							BSideHem.X = BSideHip.X
							BSideHem.Y = 0
						End If
					' Longer lengths use BackFinLength minus CbExtension and SideBackFinLength.
					Case 3, 4, 5
						CbHem.X = -(gdBodyWidth)
						CbHem.Y = BackFinLength - udtSetting.CbExtension
						If udtStyle.HemlineSweep = constFLARED Then
							Select Case giBBodySide
								Case 0
									BSideHem.X = BSideHip.X - 1
									BSideHem.Y = SideBackFinLength
								Case 1
									BSideHem.X = BSideHip.X + 1
									BSideHem.Y = SideBackFinLength
							End Select
						Else
							BSideHem.X = BSideHip.X
							BSideHem.Y = SideBackFinLength
						End If
				End Select
			Case Is = constUnderskirt
				If udtStyle.HemShape = constHighLow Then
					CbHem.X = -(gdBodyWidth)
					CbHem.Y = -(udtSetting.FrontHemDepth)
				Else
					CbHem.X = -(gdBodyWidth)
					CbHem.Y = -(udtSetting.CbExtension)
				End If
				If udtStyle.HemlineSweep = constFLARED Then
					Select Case giBBodySide
						Case 0
							BSideHem.X = BSideHip.X - 1
							BSideHem.Y = 0
						Case 1
							BSideHem.X = BSideHip.X + 1
							BSideHem.Y = 0
					End Select
				Else
					BSideHem.X = BSideHip.X
					BSideHem.Y = 0
				End If
		End Select
	End Sub

	''' <summary>
	''' Uses one FrontFinLength for both points: RaiseWaist 3 and CfExtension 2 give CfHem.Y 1 and
	''' FSideHem.Y 3. For dress and knitwear types, GetDressWaistLength assigns nothing at ULength 0
	''' except for its two listed styles, so the module field's earlier value is used.
	''' </summary>
	Friend Sub PMVCalcFrontSkirtHemline(ByRef CfHem As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

		Select Case udtStyle.ULength
			Case 0
				GetDressWaistLength(FrontFinLength, BackFinLength)
			' Any length other than 0 puts the side hem at Y 0 and the centre front at the negated
			' CfExtension.
			Case Else : FrontFinLength = 0
		End Select
		CfHem.X = 0
		CfHem.Y = FrontFinLength - udtSetting.CfExtension
		FSideHem.X = FSideHip.X
		FSideHem.Y = FrontFinLength
	End Sub

	''' <summary>
	''' Back counterpart of PMVCalcFrontSkirtHemline, using BackFinLength for both points and
	''' CbExtension for the centre back.
	''' </summary>
	Friend Sub PMVCalcBackSkirtHemline(ByRef CbHem As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

		Select Case udtStyle.ULength
			Case 0
				GetDressWaistLength(FrontFinLength, BackFinLength)
			Case Else : BackFinLength = 0
		End Select
		CbHem.X = -gdBodyWidth
		CbHem.Y = BackFinLength - udtSetting.CbExtension
		BSideHem.X = BSideHip.X
		BSideHem.Y = BackFinLength
	End Sub

	''' <summary>
	''' Follows GetKnitDressWaistLength but also sets the HemAllowance parameter. Its leotard list
	''' names "Leotard Sloper" instead of "Fitting Leotard". The ULength 1 side values and the
	''' casing step still write the module fields.
	''' </summary>
	Friend Sub PMVGetDressWaistLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double, ByRef HemAllowance As Double)

		Select Case udtStyle.ULength
			Case 3
				Select Case udtStyle.FWaistStyle
					Case 2
						FrontFinLength = udtSetting.RaiseWaist + udtSetting.CfWaistDepth
					Case 3
						FrontFinLength = udtSetting.RaiseWaist - udtSetting.CfWaistDepth
					Case Else
						FrontFinLength = udtSetting.RaiseWaist
				End Select
				Select Case udtStyle.BWaistStyle
					Case 2
						BackFinLength = udtSetting.RaiseWaist + udtSetting.CbWaistDepth
					Case 3
						BackFinLength = udtSetting.RaiseWaist - udtSetting.CbWaistDepth
					Case Else
						BackFinLength = udtSetting.RaiseWaist
				End Select
				HemAllowance = udtSetting.SeamAll
			Case 1
				FrontFinLength = -(udtSetting.Blousing)
				SideFrontFinLength = -(udtSetting.Blousing)
				BackFinLength = -(udtSetting.Blousing)
				SideBackFinLength = -(udtSetting.Blousing)
				HemAllowance = udtSetting.SeamAll
			Case 4
				FrontFinLength = -(udtSetting.HipDepth / 2)
				BackFinLength = -(udtSetting.HipDepth / 2)
				HemAllowance = udtSetting.SeamAll
			Case Else
				Select Case giGarmentType
					Case Is = constSwimwear
						Select Case udtStyleText.Silhouette
							Case "Maillot" : FrontFinLength = 0 : BackFinLength = 0
							Case "Bikini"
								Select Case giComponentFlag
									Case Is = 5
										FrontFinLength = 0
										BackFinLength = 0
									Case Else
										FrontFinLength = udtSetting.RaiseWaist
										BackFinLength = udtSetting.RaiseWaist
								End Select
							Case "Tankini"
								FrontFinLength = -udtSetting.FinLength
								BackFinLength = -udtSetting.FinLength
						End Select
						' Swimwear always takes SeamAll, even when its silhouette matches none of
						' the three listed and the lengths are left unchanged.
						HemAllowance = udtSetting.SeamAll
					Case Else
						Select Case udtStyle.StyleName
							Case Is = "Leotard", "Leotard Sloper", "Bodysuit"
								FrontFinLength = 0
								BackFinLength = 0
								HemAllowance = 0
							' "Sports Top" does not assign HemAllowance, so it keeps the caller's
							' value.
							Case Is = "Sports Top"
								FrontFinLength = udtSetting.RaiseWaist
								BackFinLength = udtSetting.RaiseWaist
							Case Else
								Select Case giGarmentType
									Case Is = 6
										FrontFinLength = 0
										BackFinLength = 0
										HemAllowance = udtSetting.HemWidth
									Case Else
										FrontFinLength = -udtSetting.FinLength
										BackFinLength = -udtSetting.FinLength
										' Among the remaining styles, only "Sweatshirt" takes
										' SeamAll; all others take HemWidth.
										Select Case udtStyle.StyleName
											Case Is = "Sweatshirt"
												HemAllowance = udtSetting.SeamAll
											Case Else
												HemAllowance = udtSetting.HemWidth
										End Select
								End Select
						End Select
				End Select
		End Select
		If udtStyle.Casing Then ' leotard without side seam
			' This runs after every branch: 2 plus ElasticWidth comes off all four values, so a
			' RaiseWaist of 3 with ElasticWidth 1 becomes 0.
			FrontFinLength = FrontFinLength - (2 + udtSetting.ElasticWidth)
			BackFinLength = BackFinLength - (2 + udtSetting.ElasticWidth)
			SideFrontFinLength = SideFrontFinLength - (2 + udtSetting.ElasticWidth)
			SideBackFinLength = SideBackFinLength - (2 + udtSetting.ElasticWidth)
		End If
	End Sub
End Module
