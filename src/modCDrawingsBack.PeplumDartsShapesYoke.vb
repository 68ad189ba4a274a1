' Picks which back-view dashline drawing symbols to place for the current style. It reads the
' shared style settings udtStyle, udtStyleText and iLength, and for each symbol calls
' PlaceBackDrawingSymbolBP with a name and the anchor point dpP0. Each routine handles one
' feature: back darts and waist shaping, side seam shape, hemline, or back yoke. Before every
' placement call, a routine writes the shared SymbolName field, so the name passed is always the
' one just assigned. Setting values that no Case matches simply place no symbol for that feature;
' none of the routines returns a value.
Partial Module modCDrawingsBack

#Region "Print Peplum Back Image in Dashline"
    ''' <summary>
    ''' Runs two independent selections one after the other, so one call can place several symbols.
    ''' The first picks the upper back dart or princess line from BDarts. The second picks waist
    ''' pleats or waist darts from NumBTorsoDarts. For example, BDarts 5 with no belted back and
    ''' ULength 2, no waist pleats, FDarts not 11 and NumBTorsoDarts 2 places ShoulderPrincess and
    ''' then UpperWaistDart2.
    ''' </summary>
    Private Sub GetPeplumBackDartsDrawing()
        Select Case udtStyle.BDarts
            Case 1
                ' Shoulder darts are placed only when CollarStyle is neither 19 nor 20. With
                ' either of those collars, BDarts 1 adds nothing in this first selection.
                If udtStyle.CollarStyle <> 19 And udtStyle.CollarStyle <> 20 Then
                    SymbolName = "BShoulderDarts"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case 2
                SymbolName = "BNeckDarts"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 3
                SymbolName = "BArmscyeDarts"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 4
                SymbolName = "BCenterDarts"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 5
                ' Select Case True runs the first branch whose expression is True. A belted back
                ' therefore wins over ULength, though here both lead to the Mid variant; every
                ' other combination gets the full-length princess line.
                Select Case True
                    Case udtStyle.BeltedBack
                        SymbolName = "MidShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case udtStyle.ULength = 3
                        SymbolName = "MidShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 6
                Select Case True
                    Case udtStyle.BeltedBack
                        SymbolName = "MidArmscyePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case udtStyle.ULength = 3
                        SymbolName = "MidArmscyePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ArmscyePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 7
                Select Case True
                    Case udtStyle.BeltedBack
                        SymbolName = "MidBNecklinePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case udtStyle.ULength = 3
                        SymbolName = "MidBNecklinePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "BNecklinePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' BDarts 8 places two symbols, the princess line and its panel. Unlike cases 5 to 7,
            ' ULength 3 on its own does not switch to the Mid versions here; only BeltedBack does.
            Case 8
                Select Case True
                    Case udtStyle.BeltedBack
                        SymbolName = "MidShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "MidPrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select
        ' BWaistPleats is tested before FDarts = 11, so pleats are still drawn when FDarts is 11.
        ' When pleats are off and FDarts is 11, the empty case places no waist symbol at all.
        Select Case True
            Case udtStyle.BWaistPleats
                ' Pleat counts other than 1 to 4 place nothing. Only the single-pleat case
                ' distinguishes a belted back, which uses the midriff version.
                Select Case udtStyle.NumBTorsoDarts
                    Case 1
                        Select Case True
                            Case udtStyle.BeltedBack
                                SymbolName = "MidriffWaistPleats"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "UpperWaistPleats1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        SymbolName = "UpperWaistPleats2"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "UpperWaistPleats3"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "UpperWaistPleats4"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case udtStyle.FDarts = 11
            Case Else
                Select Case udtStyle.NumBTorsoDarts
                    Case 1
                        Select Case True
                            Case udtStyle.BeltedBack
                                ' A single waist dart is drawn only for BDarts 1, 2, 3, 4 or 9.
                                ' For example, BDarts 6 with NumBTorsoDarts 1 places only the
                                ' armscye princess line from the first selection and no waist
                                ' dart.
                                Select Case udtStyle.BDarts
                                    Case 1, 2, 3, 4, 9
                                        SymbolName = "MidriffWaistDarts"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Else
                                Select Case udtStyle.BDarts
                                    Case 1, 2, 3, 4, 9
                                        SymbolName = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case 2
                        ' With two to four torso darts, only BDarts 8 suppresses the waist dart
                        ' through the empty case. Every other BDarts value, including the princess
                        ' values 5 to 7, still places it.
                        Select Case udtStyle.BDarts
                            Case 8
                            Case Else
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case udtStyle.BDarts
                            Case 8
                            Case Else
                                SymbolName = "UpperWaistDart3"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4
                        Select Case udtStyle.BDarts
                            Case 8
                            Case Else
                                SymbolName = "UpperWaistDart4"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
    End Sub
#End Region

#Region "Print SIDE SHAPING Image in Dashline"
    ''' <summary>
    ''' Draws the side seam from the WaistFit text: first the upper side, then the lower side chosen
    ''' by HemlineSweep and iLength. WaistFit text other than the three listed values, and sweeps
    ''' other than 1 to 3, leave the lower side undrawn. As the branches show, iLength 3 adds long
    ''' segments, 2 adds knee segments, and other values stay short.
    ''' </summary>
    Private Sub GetSideShapeBackDrawing()
        Select Case udtStyleText.WaistFit
            Case "Fitted", "Semi-Fitted"
                ' SleeveStyle 22 or 23 selects the kimono version of the fitted upper side; every
                ' other sleeve uses the plain one.
                Select Case udtStyle.SleeveStyle
                    Case 22, 23
                        SymbolName = "KimonoFittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.HemlineSweep
                    Case 1
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' With a straight sweep, iLength values other than 2 or 3 draw only
                        ' FittedLowerSide, with no knee or long extension.
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' HemShape 8 suppresses StraightLong. For example, a fitted
                                ' straight sweep at iLength 3 with HemShape 8 places
                                ' FittedUpperSide, FittedLowerSide and StraightKnee, and the hem
                                ' routine then places FishtailBack.
                                Select Case udtStyle.HemShape
                                    Case 8
                                    Case Else
                                        SymbolName = "StraightLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        ' For a flared sweep, short lengths use a single FlaredLowerSide instead
                        ' of FittedLowerSide. Knee and long lengths build the side from
                        ' FittedLowerSide plus flared segments, and the long length adds both
                        ' FlaredLong and FlaredKnee.
                        Select Case iLength
                            Case 3
                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' For a tapered sweep, the long length pairs StraightKnee with
                        ' TaperedLong. Every other iLength, short included, places TaperedKnee.
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' For unfitted styles, the kimono variants appear only for a straight sweep and for a
            ' flared sweep at short length. A tapered sweep always uses StraightSideStraightShort,
            ' whatever the sleeve.
            Case "Unfitted"
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case udtStyle.SleeveStyle
                            Case 22, 23
                                SymbolName = "KimonoStSideStShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightSideStraightShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        ' For an unfitted flared sweep, long and knee lengths each use one
                        ' combined side symbol. Only the short length checks SleeveStyle.
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightSideFlaredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightSideFlaredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.SleeveStyle
                                    Case 22, 23
                                        SymbolName = "KimonoStSideFlaredShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "StraightSideFlaredShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case 3
                        SymbolName = "StraightSideStraightShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Unlike the fitted tapered case, an unfitted tapered sweep adds nothing
                        ' beyond the straight short side when iLength is neither 2 nor 3.
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TaperedLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TaperedKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
    End Sub
#End Region

#Region "Print HEMLINE Image in Dashline"
    ''' <summary>
    ''' Places at most one hem symbol per call. HemShape 7, 5 and 8 take priority over HemlineSweep;
    ''' any other shape falls back to the sweep, and a sweep outside 1 to 3 places nothing. Within
    ''' each branch, iLength 3 selects the long symbol, 2 the knee symbol, and any other value the
    ''' short one.
    ''' </summary>
    Private Sub GetHemShapeBackDrawing()
        Select Case udtStyle.HemShape
            Case 7
                Select Case iLength
                    Case 3
                        SymbolName = "VFrontHemLong"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "VFrontHemKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "VFrontHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 5
                ' For a side V hem, FDarts 8, 9 or 12 select the princess version of the hem
                ' symbol. Every other FDarts value uses the plain side V hem.
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        Select Case iLength
                            Case 3
                                SymbolName = "SideVHemPrincessLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "SideVHemPrincessKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SideVHemPrincess"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        Select Case iLength
                            Case 3
                                SymbolName = "SideVHemLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "SideVHemKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SideVHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' HemShape 8 places FishtailBack at every length. This matches the side-shaping
            ' routine, which skips StraightLong when HemShape is 8.
            Case 8
                SymbolName = "FishtailBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3
                                SymbolName = "StraightLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "StraightKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3
                                SymbolName = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FlaredShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case iLength
                            Case 3
                                SymbolName = "TaperedLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TaperedKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                ' A tapered sweep at short length uses the straight short hem,
                                ' since no tapered short hem symbol is chosen here.
                                SymbolName = "StraightShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
    End Sub
#End Region

#Region "Print Yoke in Dashline"
    ''' <summary>
    ''' Picks the back yoke symbol from UStyle and UYoke. UStyle 1 uses the sleeved set and UStyle 3
    ''' or 11 the sleeveless set; UYoke 1, 2 and 3 select straight, pointed and curved. For example,
    ''' UStyle 11 with UYoke 2 places SleevelessPointedYokeBack. Any other UStyle or UYoke places no
    ''' yoke.
    ''' </summary>
    Private Sub GetYokeBackDrawing()
        Select Case udtStyle.UStyle
            Case 1
                Select Case udtStyle.UYoke
                    Case 1
                        ' The straight yoke uses one shared name with no Back suffix, while the
                        ' pointed and curved yokes use back-specific names.
                        SymbolName = "StraightYoke"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "PointedYokeBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "CurvedYokeBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 3, 11
                Select Case udtStyle.UYoke
                    Case 1
                        SymbolName = "SleevelessStraightYoke"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SleevelessPointedYokeBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SleevelessCurvedYokeBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select
    End Sub
#End Region

End Module
