' Translates the current style settings in udtStyle, udtStyleText and iLength into named symbols
' placed on the back drawing through PlaceBackDrawingSymbolBP, and every call passes dpP0 as the
' point. The four procedures return nothing and never call one another; the drawing is built up
' purely by the side effects of the placement calls. Some procedures place several symbols in
' sequence, for example an upper side piece followed by knee and long extensions. The procedures
' share only the style state, plus SymbolName and dpP0, which they take from wider scope. Any
' combination of settings that no branch matches places nothing.
Option Explicit On

Partial Module modWDrawingsBack

    ''' <summary>
    ''' Works in two stages. First it places a dart or princess symbol by BDarts. Then it places
    ''' either waist pleats, which end the method, or waist darts. Example: BDarts 5, BeltedBack
    ''' False, ULength 3, BWaistPleats False, NumBTorsoDarts 2 and FDarts 0 give
    ''' MidShoulderPrincess, then UpperWaistDart2.
    ''' </summary>
    Friend Sub GetPeplumBackDartsDrawing()

        ' dpP0 is never assigned here, so each call in this method receives its default value.
        ' This local also hides the wider-scope dpP0 that the other procedures use.
        Dim dpP0 As Point2d
        ' Lets Select Case test Boolean style fields against True. A field equal to True matches
        ' Case blnTrue, and any other value goes to Case Else.
        Dim blnTrue As Boolean = True
        Dim SymbolName As String

        Select Case udtStyle.BDarts
            Case 1  'Placing Back Shoulder Darts
                ' In a single-line If, both colon-separated statements belong to Then, so collar
                ' styles 19 and 20 get no shoulder darts at all. The parentheses around SymbolName
                ' pass a copy, so the callee cannot change the local even through a ByRef
                ' parameter.
                If udtStyle.CollarStyle <> 19 And udtStyle.CollarStyle <> 20 Then SymbolName = "BShoulderDarts" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
            Case 2  'Placing Back Neck Darts
                SymbolName = "BNeckDarts" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
            Case 3   'Placing Back Armscye Darts
                SymbolName = "BArmscyeDarts" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
            Case 4    'Placing Back Center Darts
                SymbolName = "BCenterDarts" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
            ' For cases 5 to 7, a belted back or a ULength of 3 selects the "Mid" variant, and
            ' every other combination gets the full symbol. Example: BeltedBack False with ULength
            ' 2 gives "ShoulderPrincess".
            Case 5  'Placing Back Shoulder Princess
                Select Case udtStyle.BeltedBack
                    Case blnTrue
                        SymbolName = "MidShoulderPrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case Else
                        Select Case udtStyle.ULength
                            Case 3  'Mini Length
                                SymbolName = "MidShoulderPrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case Else
                                SymbolName = "ShoulderPrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        End Select
                End Select
            Case 6  'Placing Back Armscye Princess
                Select Case udtStyle.BeltedBack
                    Case blnTrue
                        SymbolName = "MidArmscyePrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case Else
                        Select Case udtStyle.ULength
                            Case 3  'Mini Length
                                SymbolName = "MidArmscyePrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case Else
                                SymbolName = "ArmscyePrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        End Select
                End Select
            Case 7  'Placing Back Neckline Princess
                Select Case udtStyle.BeltedBack
                    Case blnTrue
                        SymbolName = "MidBNecklinePrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case Else
                        Select Case udtStyle.ULength
                            Case 3  'Mini Length
                                SymbolName = "MidBNecklinePrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case Else
                                SymbolName = "BNecklinePrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        End Select
                End Select
            ' Places two symbols, the princess line and then the panel, both Mid or both full.
            ' Unlike cases 5 to 7, ULength is not consulted, so a mini length without a belt still
            ' gets the full pair. BDarts values outside 1 to 8 place nothing in this block.
            Case 8  'Placing Back Princess Panels
                Select Case udtStyle.BeltedBack
                    Case blnTrue
                        SymbolName = "MidShoulderPrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        SymbolName = "MidPrincessPanel" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case Else
                        SymbolName = "ShoulderPrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        SymbolName = "PrincessPanel" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                End Select
        End Select
        'Placing Back Pleats
        Select Case udtStyle.BWaistPleats
            ' With pleats on, one pleat symbol is placed for a NumBTorsoDarts value of 1 to 4.
            ' With a single dart, a belted back takes the midriff version instead.
            Case blnTrue
                Select Case udtStyle.NumBTorsoDarts
                    Case 1
                        Select Case udtStyle.BeltedBack
                            Case blnTrue
                                SymbolName = "MidriffWaistPleats" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case Else
                                SymbolName = "UpperWaistPleats1" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        End Select
                    Case 2
                        SymbolName = "UpperWaistPleats2" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case 3
                        SymbolName = "UpperWaistPleats3" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case 4
                        SymbolName = "UpperWaistPleats4" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                End Select
                ' The exit is reached whenever BWaistPleats is True, even when NumBTorsoDarts is
                ' outside 1 to 4 and no pleat was placed. As a result, pleats and waist darts are
                ' never drawn together.
                Exit Sub
        End Select

        ' An FDarts value of 11 suppresses every back waist dart, so the front dart setting also
        ' governs this back stage.
        If udtStyle.FDarts <> 11 Then
            Select Case udtStyle.NumBTorsoDarts
                Case 1
                    Select Case udtStyle.BeltedBack
                        Case blnTrue
                            Select Case udtStyle.BDarts
                                ' With a single dart, only dart styles 1 to 4 and 9 get a waist
                                ' dart. Princess styles 5 to 8 and any other BDarts value get
                                ' none.
                                Case 1, 2, 3, 4, 9
                                    SymbolName = "MidriffWaistDarts" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            End Select
                        Case Else
                            Select Case udtStyle.BDarts
                                Case 1, 2, 3, 4, 9
                                    SymbolName = "UpperWaistDart1" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            End Select
                    End Select
                Case 2
                    ' With two to four darts, only BDarts 8 (panels) suppresses the dart, so
                    ' princess styles 5 to 7 are drawn with waist darts as well. Example:
                    ' NumBTorsoDarts 3 with BDarts 6 gives an armscye princess plus
                    ' UpperWaistDart3.
                    If udtStyle.BDarts <> 8 Then SymbolName = "UpperWaistDart2" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                Case 3
                    If udtStyle.BDarts <> 8 Then SymbolName = "UpperWaistDart3" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                Case 4
                    If udtStyle.BDarts <> 8 Then SymbolName = "UpperWaistDart4" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Builds the back side seam. It places an upper or short side piece first, then stacks lower
    ''' side and length extensions for knee (iLength 2) and long (iLength 3). SymbolName and dpP0
    ''' are not declared here, so under Option Explicit they resolve to wider-scope variables, and
    ''' SymbolName is passed without parentheses. A WaistFit outside the three listed strings places
    ''' nothing. Example: "Semi-Fitted", SleeveStyle 22, HemlineSweep 2 and iLength 2 give
    ''' KimonoFittedUpperSide, FittedLowerSide, FlaredKnee.
    ''' </summary>
    Friend Sub GetSideShapeBackDrawing()

        Select Case udtStyleText.WaistFit
            Case "Fitted", "Semi-Fitted"
                ' Sleeve styles 22 and 23 take the kimono upper side, and every other sleeve style
                ' takes the plain fitted one.
                Select Case udtStyle.SleeveStyle
                    Case 22, 23
                        SymbolName = "KimonoFittedUpperSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "FittedUpperSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.HemlineSweep
                    Case 1
                        SymbolName = "FittedLowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' A long straight side is built from two pieces, the knee extension with
                        ' the long extension added on top.
                        Select Case iLength
                            Case 3  'Long
                                SymbolName = "StraightKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' A fish-tail hem omits the straight long extension.
                                ' GetHemShapeBackDrawing then places FishtailBack instead of a
                                ' sweep-based hem.
                                If udtStyleText.HemShape <> "Fish Tail" Then
                                    SymbolName = "StraightLong" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case 2  'Knee
                                SymbolName = "StraightKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3  'Long
                                SymbolName = "FittedLowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLong" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  'Knee
                                SymbolName = "FittedLowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Short flared fitted sides use FlaredLowerSide alone. This is the
                            ' only branch among sweeps 1 to 3 here that skips FittedLowerSide.
                            Case Else
                                SymbolName = "FlaredLowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3    'Tapered Hemline
                        SymbolName = "FittedLowerSide" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            ' A tapered long side reuses the straight knee extension beneath
                            ' TaperedLong, while a tapered knee side uses TaperedKnee alone.
                            Case 3  'Long
                                SymbolName = "StraightKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TaperedLong" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  'Knee
                                SymbolName = "TaperedKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Unfitted sides start from a straight-side symbol. The kimono variant is chosen only
            ' for the straight sweep and for the flared short length.
            Case "Unfitted"
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case udtStyle.SleeveStyle
                            Case 22, 23
                                SymbolName = "KimonoStSideStShort" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "StraightSideStraightShort" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case iLength
                            Case 3  'Long
                                SymbolName = "StraightKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightLong" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  'Knee
                                SymbolName = "StraightKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        ' Flared unfitted long and knee lengths each use one combined symbol with
                        ' no separate short side. Only shorter lengths check the sleeve style.
                        Select Case iLength
                            Case 3  'Long
                                SymbolName = "StraightSideFlaredLong" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  'Knee
                                SymbolName = "StraightSideFlaredKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.SleeveStyle
                                    Case 22, 23
                                        SymbolName = "KimonoStSideFlaredShort" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "StraightSideFlaredShort" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case 3    'Tapered Hemline
                        ' The tapered unfitted side always starts from the plain straight short
                        ' side, whatever the sleeve style.
                        SymbolName = "StraightSideStraightShort" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case 3  'Long
                                SymbolName = "StraightKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "TaperedLong" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2  'Knee
                                SymbolName = "TaperedKnee" : PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Places one back hem symbol, chosen by the HemShape text and, for every shape except "Fish
    ''' Tail", by iLength (3 long, 2 knee, anything else short). Shapes not listed fall through to
    ''' sweep-based hems, and a sweep outside 1 to 3 places nothing.
    ''' </summary>
    Friend Sub GetHemShapeBackDrawing()

        Dim strS6 As String

        strS6 = udtStyleText.HemShape
        Select Case strS6
            Case "Curved"       'Placing Blouse 'Different Hem Shape Drawings
                Select Case iLength
                    Case 3  'Long
                        SymbolName = "CurvedHemLong" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case 2  'Knee
                        SymbolName = "CurvedHemKnee" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case Else
                        SymbolName = "CurvedHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                End Select
            Case "V-Back"
                Select Case iLength
                    Case 3  'Long
                        SymbolName = "VFrontHemLong" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case 2  'Knee
                        SymbolName = "VFrontHemKnee" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case Else
                        SymbolName = "VFrontHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                End Select
            Case "V-Side"
                ' The V-Side choice reads the front dart setting. FDarts 8, 9 or 12 select the
                ' princess versions of the side-V hem.
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        Select Case iLength
                            Case 3  'Long
                                SymbolName = "SideVHemPrincessLong" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case 2  'Knee
                                SymbolName = "SideVHemPrincessKnee" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case Else
                                SymbolName = "SideVHemPrincess" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        End Select
                    Case Else
                        Select Case iLength
                            Case 3  'Long
                                SymbolName = "SideVHemLong" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case 2  'Knee
                                SymbolName = "SideVHemKnee" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case Else
                                SymbolName = "SideVHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        End Select
                End Select
            ' Fish tail uses a single symbol for every length.
            Case "Fish Tail"
                SymbolName = "FishtailBack" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
            Case Else
                'Placing Straight, Flared or Tapered Hems'
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case iLength
                            Case 3  'Long
                                SymbolName = "StraightLongHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case 2  'Knee
                                SymbolName = "StraightKneeHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case Else
                                SymbolName = "StraightShortHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 3  'Long
                                SymbolName = "FlaredLongHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case 2  'Knee
                                SymbolName = "FlaredKneeHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case Else
                                SymbolName = "FlaredShortHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        End Select
                    Case 3    'Tapered Hemline
                        Select Case iLength
                            Case 3  'Long
                                SymbolName = "TaperedLongHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            Case 2  'Knee
                                SymbolName = "TaperedKneeHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                            ' A short tapered hem reuses StraightShortHem, just as
                            ' GetSideShapeBackDrawing adds no tapered piece at short lengths.
                            Case Else
                                SymbolName = "StraightShortHem" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                        End Select
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Places at most one back yoke symbol, where UYoke 1 is straight, 2 pointed and 3 curved.
    ''' UStyle picks the set, and any other UStyle or UYoke value places no yoke.
    ''' </summary>
    Friend Sub GetYokeBackDrawing()

        Select Case udtStyle.UStyle
            Case 1
                Select Case udtStyle.UYoke
                    Case 1
                        SymbolName = "StraightYoke" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case 2
                        SymbolName = "PointedYokeBack" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case 3
                        SymbolName = "CurvedYokeBack" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                End Select
            ' UStyles 3 and 11 share the Sleeveless yoke set, while UStyle 1 uses the standard
            ' set.
            Case 3, 11
                Select Case udtStyle.UYoke
                    Case 1
                        SymbolName = "SleevelessStraightYoke" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case 2
                        SymbolName = "SleevelessPointedYokeBack" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                    Case 3
                        SymbolName = "SleevelessCurvedYokeBack" : PlaceBackDrawingSymbolBP((SymbolName), dpP0)
                End Select
        End Select

    End Sub

End Module
