Partial Module modCDrawings

#Region "Front Waist Darts"
    ''' <summary>
    ''' Chooses the front dart, pleat and princess-seam symbols for the bodice front from udtStyle
    ''' and places each one by name through PlaceDrawingSymbolBP. It makes two passes over
    ''' udtStyle.FDarts. The first places the symbol for the dart style itself. The second adds
    ''' waist and upper-waist darts or pleats that depend on ULength and StyleName. No Select has a
    ''' catch-all error branch, so an unknown FDarts, ULength, count or style name just leaves those
    ''' symbols off the drawing.
    ''' </summary>
    Private Sub GetDressFrontDartsDrawing()
        ' Every call below passes the same ptPlacementBP, which nothing in this method assigns, so
        ' only the symbol name changes from call to call. strSymbolName is reused. Each branch
        ' sets it right before its call, so after a call it only records the last symbol placed.
        ' Visual Basic identifiers are not case-sensitive, so udtstyle and udtStyle below are the
        ' same variable.
        Dim ptPlacementBP As Point2d, GoodName As Boolean = True, strSymbolName As String

        'Code the Front Darts
        Select Case udtStyle.FDarts
            ' Side darts read only WaistFit in this pass and ignore ULength, HemlineSweep and
            ' StyleName. For example, FDarts 1 with WaistFit 1, ULength 2 and StyleName "S1102-C"
            ' places SideDart here. The second pass then adds MidriffWaistDarts and WaistDart1.
            Case 1 'Side

                ' Only WaistFit 1 and 2 are handled. Any other fit value places no side dart.
                Select Case udtStyle.WaistFit
                    Case 1 'Normal Waist
                        strSymbolName = "SideDart"
                        ' No error handling surrounds the PlaceDrawingSymbolBP calls in this
                        ' method. An exception raised by any call would leave the method and skip
                        ' every later placement in both passes.
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                    ' The see-through fit gets the straight short side dart for every hemline
                    ' sweep. The French dart below, by contrast, splits on sweep and then on
                    ' length.
                    Case 2 'See-Thru Waist
                        strSymbolName = "SideDartStraightShort"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                End Select
            ' French darts branch up to three levels deep: WaistFit, then HemlineSweep for the
            ' see-through fit, then iLength for a flared sweep. A value with no case at any level
            ' ends the path, and nothing is placed from this pass.
            Case 2 'French
                ' Only WaistFit 1 and 2 are handled. Any other fit value places no French dart.
                Select Case udtStyle.WaistFit
                    ' With the normal fit, the plain FrenchDart is placed for every HemlineSweep
                    ' and every length. Neither of them is read on this path.
                    Case 1 'Normal
                        strSymbolName = "FrenchDart"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                    ' The see-through French dart is the only first-pass symbol that depends on
                    ' HemlineSweep. For example, WaistFit 2 with HemlineSweep 1 gives
                    ' FrenchDartStraight at any length.
                    Case 2 'See-Thru
                        ' Only HemlineSweep 1 or 2 places a symbol for a see-through French dart.
                        ' Other sweep values leave the dart off.
                        Select Case udtstyle.HemlineSweep
                            Case 1 'Straight
                                ' A straight see-through French dart has one symbol for all
                                ' lengths. Only the flared sweep below splits by length.
                                strSymbolName = "FrenchDartStraight"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 2 'Flared
                                ' This choice reads iLength, not a udtStyle field. The long, knee
                                ' or short French dart therefore depends on iLength holding 3, 2
                                ' or 1 when this runs. Any other value places no French dart for a
                                ' see-through flared style.
                                Select Case iLength
                                    ' For example, iLength 2 places FrenchDartStFlaredKnee. The
                                    ' second pass then adds waist symbols chosen by
                                    ' udtStyle.ULength, not by iLength.
                                    Case 3 'Long
                                        strSymbolName = "FrenchDartStFlaredLong"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    Case 2 'Knee
                                        strSymbolName = "FrenchDartStFlaredKnee"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    ' This case has no inline label. It places the short variant,
                                    ' in line with the 3-long and 2-knee cases above it.
                                    Case 1
                                        strSymbolName = "FrenchDartStFlaredShort"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                End Select
                        End Select
                End Select
            ' Torso darts split first on SleeveStyle and then, for most sleeves, on ULength. The
            ' second pass treats FDarts 3 like the other values 1 to 7, so the final drawing holds
            ' what both passes place.
            Case 3 'Torso
                ' SleeveStyle 22 and 23 take their own branch. It ignores ULength for the waist
                ' symbol and uses NumFWaistDarts. Every other sleeve style goes by ULength in Case
                ' Else.
                Select Case udtstyle.SleeveStyle
                    ' For sleeve styles 22 and 23, ULength only decides whether the upper-waist
                    ' dart is drawn. The waist count comes from NumFWaistDarts. Example:
                    ' NumFWaistDarts 3, FWaistPleats False, ULength 1 and NumFTorsoDarts 2 place
                    ' WaistDart3 and UpperWaistDart2 here. The second pass then adds its own
                    ' ULength 1 symbols.
                    Case 22, 23
                        ' Darts and pleats are exclusive. A set FWaistPleats picks the Pleats
                        ' symbol for the same count instead of the Dart one. Counts outside 1 to
                        ' 4, including 0, place nothing.
                        If Not udtStyle.FWaistPleats Then
                            ' The count maps straight onto the symbol suffix: NumFWaistDarts n
                            ' places WaistDartn.
                            Select Case udtstyle.NumFWaistDarts
                                Case 1
                                    strSymbolName = "WaistDart1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 2
                                    strSymbolName = "WaistDart2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 3
                                    strSymbolName = "WaistDart3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "WaistDart4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select

                        Else
                            ' The pleat select mirrors the dart select case for case. A new count
                            ' has to be added to both selects, or one choice of FWaistPleats will
                            ' silently place nothing for it.
                            Select Case udtstyle.NumFWaistDarts
                                Case 1
                                    strSymbolName = "WaistPleats1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 2
                                    strSymbolName = "WaistPleats2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 3
                                    strSymbolName = "WaistPleats3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "WaistPleats4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select
                        End If
                        ' The upper-waist dart is skipped when ULength is 2. Only NumFTorsoDarts 1
                        ' or 2 place one here, so three or four upper darts are not drawn by this
                        ' branch for these sleeve styles.
                        If Not udtstyle.ULength = 2 Then
                            ' No upper-waist pleats are placed here. Even with FWaistPleats set,
                            ' this step picks UpperWaistDart symbols, so a pleated waist can sit
                            ' under an upper-waist dart.
                            Select Case udtstyle.NumFTorsoDarts
                                Case 1
                                    strSymbolName = "UpperWaistDart1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 2
                                    strSymbolName = "UpperWaistDart2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select
                        End If
                    ' ULength 1, 4 and 0 are the only lengths with cases here. Length 1 combines a
                    ' fixed upper dart with waist symbols keyed on style name. Lengths 4 and 0
                    ' place upper-and-waist pairs keyed on NumFTorsoDarts.
                    Case Else
                        ' ULength 2 and 3 place nothing in this pass and rely on the second pass
                        ' for their waist symbols.
                        Select Case udtstyle.ULength
                            ' Example: ULength 1, StyleName "Classic", NumFWaistDarts 2, no
                            ' pleats. This places UpperWaistDart1 and WaistDart2 here. The second
                            ' pass again places UpperWaistDart1, the count-based upper symbol, and
                            ' WaistDart2 unless HemlineSweep is 2.
                            Case 1
                                ' ULength 1 always places one upper-waist dart here, whatever
                                ' NumFTorsoDarts holds. The second pass adds more upper-waist
                                ' symbols for the same style.
                                strSymbolName = "UpperWaistDart1"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                ' "S1102-C" and "D1100-C" always get a single waist dart
                                ' regardless of NumFWaistDarts. Names not listed get no waist
                                ' symbol from this pass.
                                Select Case udtStyle.StyleName
                                    Case "S1102-C", "D1100-C"
                                        strSymbolName = "WaistDart1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    ' This list includes "Gored", which the second-pass lists for
                                    ' ULength 1 leave out. A Gored torso-dart style therefore gets
                                    ' its waist darts or pleats only from here. Classic, Inset Hem
                                    ' and Yoked can get them again in the second pass.
                                    Case "Classic", "Gored", "Inset Hem", "Yoked"
                                        ' Here the waist count comes from NumFWaistDarts. The
                                        ' ULength 4 and 0 branches below instead key both upper
                                        ' and waist symbols on NumFTorsoDarts. A NumFWaistDarts
                                        ' outside 1 to 4 leaves these styles with only
                                        ' UpperWaistDart1 from this pass.
                                        If Not udtStyle.FWaistPleats Then
                                            Select Case udtstyle.NumFWaistDarts
                                                Case 1
                                                    strSymbolName = "WaistDart1"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 2
                                                    strSymbolName = "WaistDart2"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 3
                                                    strSymbolName = "WaistDart3"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 4
                                                    strSymbolName = "WaistDart4"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            End Select

                                        Else
                                            ' With pleats chosen, the upper symbol placed at the
                                            ' start of this length is still UpperWaistDart1, not
                                            ' UpperWaistPleats1.
                                            Select Case udtstyle.NumFWaistDarts
                                                Case 1
                                                    strSymbolName = "WaistPleats1"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 2
                                                    strSymbolName = "WaistPleats2"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 3
                                                    strSymbolName = "WaistPleats3"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 4
                                                    strSymbolName = "WaistPleats4"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            End Select
                                        End If
                                End Select
                            Case 4
                                ' A Yoked style at ULength 4 gets no short princess line, but it
                                ' still gets the dart or pleat pairs below.
                                If udtStyle.StyleName <> "Yoked" Then
                                    strSymbolName = "PrincessShort"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                End If
                                If Not udtStyle.FWaistPleats Then
                                    ' At ULength 4 the waist and upper-waist symbols are placed in
                                    ' pairs, and both are keyed on NumFTorsoDarts. NumFWaistDarts
                                    ' is not read here.
                                    Select Case udtstyle.NumFTorsoDarts
                                        ' Example: NumFTorsoDarts 3 without pleats places
                                        ' UpperWaistDart3 and then WaistDart3. In each pair the
                                        ' upper symbol is placed first.
                                        Case 1
                                            strSymbolName = "UpperWaistDart1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistDart1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 2
                                            strSymbolName = "UpperWaistDart2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistDart2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 3
                                            strSymbolName = "UpperWaistDart3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistDart3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 4
                                            strSymbolName = "UpperWaistDart4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistDart4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    End Select
                                Else
                                    ' The pleat pairs use UpperWaistPleats names. At ULength 4 and
                                    ' 0, a pleated style therefore gets no upper-waist dart from
                                    ' this pass, unlike at ULength 1.
                                    Select Case udtstyle.NumFTorsoDarts
                                        Case 1
                                            strSymbolName = "UpperWaistPleats1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistPleats1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 2
                                            strSymbolName = "UpperWaistPleats2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistPleats2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 3
                                            strSymbolName = "UpperWaistPleats3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistPleats3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 4
                                            strSymbolName = "UpperWaistPleats4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistPleats4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    End Select
                                End If
                            ' ULength 0 takes the same dart or pleat pairs as ULength 4 but never
                            ' the short princess line.
                            Case 0
                                ' This branch repeats the ULength 4 dart and pleat selects line
                                ' for line but has no princess step. The two stay identical only
                                ' if they are edited together.
                                If Not udtStyle.FWaistPleats Then
                                    Select Case udtstyle.NumFTorsoDarts
                                        Case 1
                                            strSymbolName = "UpperWaistDart1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistDart1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 2
                                            strSymbolName = "UpperWaistDart2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistDart2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 3
                                            strSymbolName = "UpperWaistDart3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistDart3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 4
                                            strSymbolName = "UpperWaistDart4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistDart4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    End Select

                                Else
                                    Select Case udtstyle.NumFTorsoDarts
                                        Case 1
                                            strSymbolName = "UpperWaistPleats1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistPleats1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 2
                                            strSymbolName = "UpperWaistPleats2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistPleats2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 3
                                            strSymbolName = "UpperWaistPleats3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistPleats3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 4
                                            strSymbolName = "UpperWaistPleats4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            strSymbolName = "WaistPleats4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    End Select
                                End If
                        End Select
                End Select
            ' The shoulder dart is placed for every length, fit and style. Waist symbols come only
            ' from the second pass.
            Case 4 'Shoulder
                ' Example: FDarts 4 with ULength 2 places ShoulderDart here. The second pass adds
                ' MidriffWaistDarts and any waist symbol tied to the style name.
                strSymbolName = "ShoulderDart"
                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
            Case 5 'Armscye 
                ' Only ArmholeType 1 and 4 carry an armscye dart. Types 0 and 2, which do have
                ' princess variants further down, get nothing here.
                Select Case udtstyle.ArmholeType
                    ' The armhole type is the only input for the armscye dart. Length, fit and
                    ' style name play no part in choosing it.
                    Case 1 'Set-In Armscye
                        strSymbolName = "ArmscyeDart"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                    Case 4 'Turtleneck/Sleeveless
                        strSymbolName = "SleevelessArmscyeDart"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                End Select
            Case 6 'Neckline
                ' FNeckline 24 and 25 replace the neckline dart with the pleated or shirred neck
                ' symbol. Every other neckline value, including 0, gets the plain neckline dart.
                If udtstyle.FNeckline = 24 Then
                    strSymbolName = "PleatedNeck"
                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                ElseIf udtstyle.FNeckline = 25 Then
                    strSymbolName = "ShirredNeck"
                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                Else
                    strSymbolName = "NecklineDart"
                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                End If
            Case 7 'Center Front dart
                ' Style "T1107-C" gets no center-front dart symbol even though FDarts is 7. It can
                ' still get waist symbols from the second pass.
                If udtStyle.StyleName <> "T1107-C" Then
                    strSymbolName = "CenterDart"
                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                End If
            Case 8 'Shoulder Fitted 
                ' ULength 2 and 3 use the Mid symbol variants. Every other length, including 0, 1,
                ' 4 and unknown values, uses the plain ones.
                Select Case udtstyle.ULength
                    ' Lengths 2 and 3 pick the Mid variants. Within them, StyleName decides
                    ' between the Sundress neckline-specific lines and the general
                    ' MidShoulderPrincess.
                    Case 2, 3
                        Select Case udtstyle.StyleName
                            ' A Sundress gets a princess line only for FNeckline 3 or 22. With any
                            ' other neckline, no princess symbol is placed.
                            Case "Sundress"
                                Select Case udtstyle.FNeckline
                                    ' FNeckline 3 maps to the V-neck princess symbol and 22 to the
                                    ' square-neck one, both in their Mid form at these lengths.
                                    Case 3
                                        strSymbolName = "MidSunVNeckPrincess"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    Case 22
                                        strSymbolName = "MidSunSqNeckPrincess"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                End Select
                            ' Every style name other than "Sundress" takes MidShoulderPrincess at
                            ' these lengths, whatever its neckline or armhole.
                            Case Else
                                strSymbolName = "MidShoulderPrincess"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                        End Select
                    ' Lengths outside 2 and 3 mirror the Mid branch with the plain symbol names.
                    ' The only added rule is the "D1103-C" exclusion below.
                    Case Else
                        Select Case udtStyle.StyleName
                            ' At full length, a Sundress follows the same neckline rule as the Mid
                            ' branch: FNeckline 3 or 22 picks a princess line, and any other value
                            ' places none.
                            Case "Sundress"
                                Select Case udtstyle.FNeckline
                                    Case 3
                                        strSymbolName = "SunVNeckPrincess"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    Case 22
                                        strSymbolName = "SunSqNeckPrincess"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                End Select
                            Case Else
                                ' "D1103-C" gets no shoulder princess line at full length. At
                                ' lengths 2 and 3 it gets MidShoulderPrincess like any other
                                ' non-Sundress style.
                                If udtStyle.StyleName <> "D1103-C" Then
                                    strSymbolName = "ShoulderPrincess"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                End If
                        End Select
                End Select
            ' Armscye-fitted princess lines combine two inputs. The length picks Mid or plain, and
            ' the armhole type picks Set-In, Casual, Sleeveless or Jumper. Example: ULength 3 with
            ' ArmholeType 2 places MidCasualArmscyePrincess, while ULength 1 with the same type
            ' places CasualArmscyePrincess.
            Case 9 'Armscye Fitted 
                Select Case udtstyle.ULength
                    Case 2, 3
                        ' ArmholeType values with no case here, such as 3, place no armscye
                        ' princess line.
                        Select Case udtstyle.ArmholeType
                            Case 1 'Set-In Armscye
                                strSymbolName = "MidArmscyePrincess"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 2 'Casual Armscye
                                strSymbolName = "MidCasualArmscyePrincess"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 4 'Turtleneck/Sleeveless
                                strSymbolName = "MidSleevelessArmscyePrincess"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 0 'Jumper
                                strSymbolName = "MidJumperArmscyePrincess"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                        End Select
                    ' This branch uses the same four armhole types as the Mid branch. ArmholeType
                    ' 3, or any unlisted value, again places no armscye princess line.
                    Case Else
                        Select Case udtstyle.ArmholeType
                            Case 1 'Set-In Armscye
                                strSymbolName = "ArmscyePrincess"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 2 'Casual Armscye
                                strSymbolName = "CasualArmscyePrincess"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 4 'Turtleneck/Sleeveless
                                strSymbolName = "SleevelessArmscyePrincess"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 0 'Jumper
                                strSymbolName = "JumperArmscyePrincess"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                        End Select
                End Select
            Case 12 'Neckline Fitted
                ' This follows the same length rule as the shoulder and armscye princess lines: 2
                ' and 3 take the Mid symbol.
                Select Case udtstyle.ULength
                    Case 2, 3
                        strSymbolName = "MidNecklinePrincess"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                    ' NecklinePrincess ignores style name, neckline and armhole type, so the
                    ' neckline-fitted line differs only by length.
                    Case Else
                        strSymbolName = "NecklinePrincess"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                End Select
            ' Case 12 is listed before Case 10, and Case 13 after Case 15. Select Case matches by
            ' value, so this order has no effect on which branch runs.
            Case 10 'Panel
                ' Example: ULength 4 gives PrincessPanel, PanelArmscyeDart and PrincessPanelShort.
                ' ULength 2 gives only the first two.
                strSymbolName = "PrincessPanel"
                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                strSymbolName = "PanelArmscyeDart"
                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                ' PrincessPanel and PanelArmscyeDart are placed for every length. ULength 4 adds
                ' the short panel on top of them.
                If udtStyle.ULength = 4 Then
                    strSymbolName = "PrincessPanelShort"
                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                End If
            Case 14 'Asymmetric
                ' ArmholeType 4 uses the sleeveless asymmetric symbol. Every other type, including
                ' unknown values, uses the plain one.
                Select Case udtstyle.ArmholeType
                    Case 4 'Sleeveless
                        strSymbolName = "SleevelessAsymmetric"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                    Case Else
                        strSymbolName = "Asymmetric"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                End Select
            ' FDarts 15 reads no other style field, so Intersecting is the whole output of this
            ' method for it.
            Case 15
                strSymbolName = "Intersecting"
                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
            ' A fitted panel draws a panel line chosen like the armscye princess lines, first by
            ' length and then by armhole type. It adds a shoulder princess line, and lengths 0 and
            ' 4 may add dart or pleat pairs after it.
            Case 13 'Fitted Panel
                Select Case udtstyle.ULength
                    Case 2, 3
                        ' An ArmholeType with no case places no panel symbol, but the Mid shoulder
                        ' princess line after this Select is always placed for lengths 2 and 3.
                        Select Case udtstyle.ArmholeType
                            ' Example: ULength 2 with ArmholeType 0 places MidJumperPrincessPanel
                            ' and then MidShoulderPrincess. With ArmholeType 3 only
                            ' MidShoulderPrincess is placed.
                            Case 1 'Set-In Armscye
                                strSymbolName = "MidPrincessPanel"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 2 'Casual Armscye
                                strSymbolName = "MidCasualPrincessPanel"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 4 'Turtleneck/Sleeveless
                                strSymbolName = "MidSleevelessPrincessPanel"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 0 'Jumper
                                strSymbolName = "MidJumperPrincessPanel"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                        End Select
                        strSymbolName = "MidShoulderPrincess"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                    ' Unlike FDarts 8, the full-length ShoulderPrincess here has no "D1103-C"
                    ' exclusion and no Sundress neckline split. Every style name gets it.
                    Case Else
                        Select Case udtstyle.ArmholeType
                            Case 1 'Set-In Armscye
                                strSymbolName = "PrincessPanel"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 2 'Casual Armscye
                                strSymbolName = "CasualPrincessPanel"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 4 'Turtleneck/Sleeveless
                                strSymbolName = "SleevelessPrincessPanel"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 0 'Jumper
                                strSymbolName = "JumperPrincessPanel"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                        End Select
                        strSymbolName = "ShoulderPrincess"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                End Select

                ' After the panel and shoulder line, lengths 0 and 4 add dart or pleat pairs, but
                ' only for NumFTorsoDarts 3 or 4. The second pass places the pairs for counts 2 to
                ' 4 again for FDarts 13, so counts 3 and 4 appear in both passes.
                Select Case udtstyle.ULength
                    Case 0, 4
                        ' Inside the 0-or-4 case, this test singles out 4, the only length that
                        ' gets the short princess and short panel lines.
                        If udtstyle.ULength = 4 Then
                            strSymbolName = "PrincessShort"
                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            strSymbolName = "PrincessPanelShort"
                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                        End If
                        ' Example: ULength 4, NumFTorsoDarts 4, no pleats. This gives
                        ' PrincessShort, PrincessPanelShort, UpperWaistDart4 and WaistDart4 here.
                        ' The second pass places PrincessShort, UpperWaistDart4 and WaistDart4
                        ' again.
                        If Not udtStyle.FWaistPleats Then
                            Select Case udtstyle.NumFTorsoDarts
                                Case 3
                                    strSymbolName = "UpperWaistDart3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "UpperWaistDart4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select
                        Else
                            Select Case udtstyle.NumFTorsoDarts
                                Case 3
                                    strSymbolName = "UpperWaistPleats3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "UpperWaistPleats4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select
                        End If
                End Select
        End Select

        ' This second pass runs after the first no matter what the first placed, so its symbols
        ' are added to those already drawn. Some combinations place the same name in both passes.
        ' For example, FDarts 3 with ULength 0 or 4 and NumFTorsoDarts 2 places UpperWaistDart2
        ' and WaistDart2 in each pass, and FDarts 13 with ULength 4 places PrincessShort in both.
        ' When changing a symbol for one of these styles, keep both passes in step. FDarts 10, 14
        ' and 15 have no case here, so they get only their first-pass symbols. FDarts 0 and 11
        ' have no case in the first pass, so they get only what this pass places.
        Select Case udtstyle.FDarts
            Case 0 'None
                ' With no front dart style, waist symbols are added only for ULength 3 and 4.
                ' Lengths 0, 1 and 2 get nothing from this method.
                Select Case udtstyle.ULength
                    ' Here ULength 3 shares the pair rule with 4. In the case for FDarts 1 to 7,
                    ' length 3 goes by StyleName and length 0 joins 4 instead.
                    Case 3, 4
                        If Not udtStyle.FWaistPleats Then
                            Select Case udtstyle.NumFTorsoDarts
                                Case 1
                                    strSymbolName = "UpperWaistDart1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 2
                                    strSymbolName = "UpperWaistDart2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 3
                                    strSymbolName = "UpperWaistDart3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "UpperWaistDart4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select

                        Else
                            ' Only NumFTorsoDarts sets the count for FDarts 0. NumFWaistDarts,
                            ' StyleName and HemlineSweep are not read anywhere in this case.
                            Select Case udtstyle.NumFTorsoDarts
                                Case 1
                                    strSymbolName = "UpperWaistPleats1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 2
                                    strSymbolName = "UpperWaistPleats2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 3
                                    strSymbolName = "UpperWaistPleats3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "UpperWaistPleats4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select
                        End If
                    Case Else
                        'Do nothing
                End Select
            ' FDarts 11 has no first-pass case, so every symbol for it comes from here. Lengths 0,
            ' 4 and unknown values place nothing.
            Case 11 'Torso with waistline
                Select Case udtstyle.ULength
                    Case 1
                        ' At ULength 1 and 2, only "S1102-C" and the listed names get waist
                        ' symbols. HemlineSweep is not checked here, unlike for FDarts 1 to 9, 12
                        ' and 13, so a flared hem still gets waist darts or pleats with FDarts 11.
                        Select Case udtStyle.StyleName
                            ' "S1102-C" takes a single WaistDart1, ignoring NumFWaistDarts and
                            ' FWaistPleats. "D1100-C" is paired with it in the case for FDarts 1
                            ' to 7 but is not listed here, so it gets no waist symbol for FDarts
                            ' 11.
                            Case "S1102-C"
                                strSymbolName = "WaistDart1"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            ' "Gored" is not in this list, unlike in the torso-dart first pass. A
                            ' Gored style with FDarts 11 at ULength 1 therefore gets no waist
                            ' symbol at all.
                            Case "Classic", "Inset Hem", "Yoked"
                                If Not udtStyle.FWaistPleats Then
                                    Select Case udtstyle.NumFWaistDarts
                                        Case 1
                                            strSymbolName = "WaistDart1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 2
                                            strSymbolName = "WaistDart2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 3
                                            strSymbolName = "WaistDart3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 4
                                            strSymbolName = "WaistDart4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    End Select

                                Else
                                    Select Case udtstyle.NumFWaistDarts
                                        Case 1
                                            strSymbolName = "WaistPleats1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 2
                                            strSymbolName = "WaistPleats2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 3
                                            strSymbolName = "WaistPleats3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 4
                                            strSymbolName = "WaistPleats4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    End Select
                                End If
                            Case Else
                        End Select
                    ' ULength 2 repeats the ULength 1 rules by style name exactly. Unlike FDarts 1
                    ' to 7, FDarts 11 gets no MidriffWaistDarts at this length.
                    Case 2
                        Select Case udtStyle.StyleName
                            Case "S1102-C"
                                strSymbolName = "WaistDart1"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case "Classic", "Inset Hem", "Yoked"
                                If Not udtStyle.FWaistPleats Then
                                    Select Case udtstyle.NumFWaistDarts
                                        Case 1
                                            strSymbolName = "WaistDart1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 2
                                            strSymbolName = "WaistDart2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 3
                                            strSymbolName = "WaistDart3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 4
                                            strSymbolName = "WaistDart4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    End Select

                                Else
                                    Select Case udtstyle.NumFWaistDarts
                                        Case 1
                                            strSymbolName = "WaistPleats1"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 2
                                            strSymbolName = "WaistPleats2"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 3
                                            strSymbolName = "WaistPleats3"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        Case 4
                                            strSymbolName = "WaistPleats4"
                                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    End Select
                                End If
                            Case Else
                        End Select
                    ' At ULength 3, upper-waist symbols are placed only when the relevant count is
                    ' 1. "Pleated" keys on NumFTorsoDarts, while "Gored" and "Classic" key on
                    ' NumFWaistDarts.
                    Case 3
                        Select Case udtStyle.StyleName
                            ' Example: "Pleated" with NumFTorsoDarts 1 places UpperWaistDart1 and
                            ' EmpireWaistPleats1. With NumFTorsoDarts 2 it places nothing, and
                            ' FWaistPleats is not read.
                            Case "Pleated"
                                Select Case udtstyle.NumFTorsoDarts
                                    Case 1
                                        strSymbolName = "UpperWaistDart1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        strSymbolName = "EmpireWaistPleats1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)

                                End Select
                            ' "Gored" gets only the upper dart, with no waist dart or pleat, and
                            ' only when NumFWaistDarts is 1.
                            Case "Gored"
                                Select Case udtstyle.NumFWaistDarts
                                    Case 1
                                        strSymbolName = "UpperWaistDart1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                End Select
                            Case "Classic"
                                ' This branch is reached only when NumFWaistDarts is 1. The inner
                                ' selects below can therefore place only WaistDart1 or
                                ' WaistPleats1, and their cases 2 to 4 are never taken here.
                                Select Case udtstyle.NumFWaistDarts
                                    ' For FDarts 1 to 9, 12 and 13, "Classic" at ULength 3 gets
                                    ' only UpperWaistDart1. Here FDarts 11 follows it with
                                    ' WaistDart1, or WaistPleats1 when FWaistPleats is set.
                                    Case 1
                                        strSymbolName = "UpperWaistDart1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        If Not udtStyle.FWaistPleats Then
                                            Select Case udtstyle.NumFWaistDarts
                                                Case 1
                                                    strSymbolName = "WaistDart1"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 2
                                                    strSymbolName = "WaistDart2"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 3
                                                    strSymbolName = "WaistDart3"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 4
                                                    strSymbolName = "WaistDart4"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            End Select

                                        Else
                                            Select Case udtstyle.NumFWaistDarts
                                                Case 1
                                                    strSymbolName = "WaistPleats1"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 2
                                                    strSymbolName = "WaistPleats2"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 3
                                                    strSymbolName = "WaistPleats3"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                                Case 4
                                                    strSymbolName = "WaistPleats4"
                                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            End Select
                                        End If

                                End Select
                            Case Else
                        End Select

                End Select

            ' Lengths 1 and 2 add waist symbols by style. Lengths 0 and 4 add paired upper-waist
            ' and waist symbols keyed on NumFTorsoDarts. Length 3 depends on StyleName, and other
            ' lengths place nothing.
            Case 1, 2, 3, 4, 5, 6, 7 'Side, French, Torso, Shoulder, Armscye ,
                'Neckline, Center or Yoke
                Select Case udtstyle.ULength
                    ' Example: FDarts 4, ULength 1, NumFTorsoDarts 3, no pleats, StyleName
                    ' "Yoked", HemlineSweep 1 and NumFWaistDarts 2. The first pass gives
                    ' ShoulderDart. This pass then places UpperWaistDart3, UpperWaistDart1 and
                    ' WaistDart2, in that order.
                    Case 1
                        If Not udtStyle.FWaistPleats Then
                            Select Case udtstyle.NumFTorsoDarts
                                Case 1
                                    strSymbolName = "UpperWaistDart1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 2
                                    strSymbolName = "UpperWaistDart2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 3
                                    strSymbolName = "UpperWaistDart3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "UpperWaistDart4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select

                        Else
                            ' Upper-waist pleats here depend only on NumFTorsoDarts. The waist
                            ' pleats further down depend on NumFWaistDarts, so the two pleat
                            ' counts can differ for one style.
                            Select Case udtstyle.NumFTorsoDarts
                                Case 1
                                    strSymbolName = "UpperWaistPleats1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)

                                Case 2
                                    strSymbolName = "UpperWaistPleats2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 3
                                    strSymbolName = "UpperWaistPleats3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "UpperWaistPleats4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select
                        End If

                        ' This is placed for every ULength 1 style in this case, after and in
                        ' addition to the count-based symbol above. With NumFTorsoDarts 1 and no
                        ' pleats, UpperWaistDart1 is placed twice. With pleats chosen, an
                        ' upper-waist dart still joins the upper-waist pleats.
                        strSymbolName = "UpperWaistDart1"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)

                        ' Only "S1102-C" and "D1100-C" skip the HemlineSweep test, and they always
                        ' get WaistDart1 whatever NumFWaistDarts or FWaistPleats holds.
                        Select Case udtStyle.StyleName
                            Case "S1102-C", "D1100-C"
                                strSymbolName = "WaistDart1"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case "Classic", "Inset Hem", "Yoked"
                                ' A HemlineSweep of 2 (flared) suppresses the waist darts and
                                ' pleats for these styles. The upper-waist symbols placed above
                                ' are unaffected.
                                If Not udtstyle.HemlineSweep = 2 Then
                                    If Not udtStyle.FWaistPleats Then
                                        Select Case udtstyle.NumFWaistDarts
                                            Case 1
                                                strSymbolName = "WaistDart1"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 2
                                                strSymbolName = "WaistDart2"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 3
                                                strSymbolName = "WaistDart3"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 4
                                                strSymbolName = "WaistDart4"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        End Select
                                    Else
                                        Select Case udtstyle.NumFWaistDarts
                                            Case 1
                                                strSymbolName = "WaistPleats1"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 2
                                                strSymbolName = "WaistPleats2"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 3
                                                strSymbolName = "WaistPleats3"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 4
                                                strSymbolName = "WaistPleats4"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        End Select
                                    End If
                                End If
                            Case Else
                        End Select


                    Case 2
                        ' ULength 2 always gets the midriff waist darts, whatever StyleName holds.
                        ' The per-style waist symbols below are added to them.
                        strSymbolName = "MidriffWaistDarts"
                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                        ' At this length "D1100-C" is not listed, so it gets only
                        ' MidriffWaistDarts. "S1102-C" still adds WaistDart1.
                        Select Case udtStyle.StyleName
                            Case "S1102-C"
                                strSymbolName = "WaistDart1"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case "Classic", "Inset Hem", "Yoked"
                                ' Example: "Classic" at ULength 2 with HemlineSweep 2 places only
                                ' MidriffWaistDarts. With HemlineSweep 1, NumFWaistDarts 3 and
                                ' pleats set, it also places WaistPleats3.
                                If Not udtstyle.HemlineSweep = 2 Then
                                    If Not udtStyle.FWaistPleats Then
                                        Select Case udtstyle.NumFWaistDarts
                                            Case 1
                                                strSymbolName = "WaistDart1"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 2
                                                strSymbolName = "WaistDart2"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 3
                                                strSymbolName = "WaistDart3"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 4
                                                strSymbolName = "WaistDart4"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        End Select

                                    Else
                                        Select Case udtstyle.NumFWaistDarts
                                            Case 1
                                                strSymbolName = "WaistPleats1"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 2
                                                strSymbolName = "WaistPleats2"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 3
                                                strSymbolName = "WaistPleats3"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 4
                                                strSymbolName = "WaistPleats4"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        End Select
                                    End If
                                End If
                            Case Else
                        End Select
                    Case 3
                        'Bottom of chest is the waistline
                        Select Case udtStyle.StyleName
                            ' "Pleated" needs NumFTorsoDarts 1 and pairs the upper dart with
                            ' empire-waist pleats. "Classic" and "Gored" need NumFWaistDarts 1 and
                            ' get only the upper dart. Other style names get nothing at this
                            ' length.
                            Case "Pleated"
                                Select Case udtstyle.NumFTorsoDarts
                                    Case 1
                                        strSymbolName = "UpperWaistDart1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        strSymbolName = "EmpireWaistPleats1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                End Select
                            ' FWaistPleats and HemlineSweep are not read at ULength 3 in this
                            ' case. The pleat setting cannot change which upper symbol is drawn.
                            Case "Classic", "Gored"
                                Select Case udtstyle.NumFWaistDarts
                                    Case 1
                                        strSymbolName = "UpperWaistDart1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                End Select
                        End Select
                    Case 0, 4
                        ' Lengths 0 and 4 pair each upper-waist symbol with the waist symbol for
                        ' the same count, 1 to 4.
                        If Not udtStyle.FWaistPleats Then
                            ' For FDarts 3 with sleeve styles other than 22 and 23, these pairs
                            ' repeat the first-pass pairs. For FDarts 1, 2 and 4 to 7 they are the
                            ' only waist symbols at lengths 0 and 4.
                            Select Case udtstyle.NumFTorsoDarts
                                Case 1
                                    strSymbolName = "UpperWaistDart1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)

                                Case 2
                                    strSymbolName = "UpperWaistDart2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 3
                                    strSymbolName = "UpperWaistDart3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "UpperWaistDart4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select

                        Else

                            Select Case udtstyle.NumFTorsoDarts
                                Case 1
                                    strSymbolName = "UpperWaistPleats1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats1"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 2
                                    strSymbolName = "UpperWaistPleats2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 3
                                    strSymbolName = "UpperWaistPleats3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "UpperWaistPleats4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select
                        End If

                End Select
            Case 8, 9, 12, 13 'Fitted Torso, Shoulder, Armscye or neckline
                ' Fitted styles at ULength 1 get extra upper-waist symbols only for NumFTorsoDarts
                ' 2 to 4. A count of 1 adds nothing here.
                If udtstyle.ULength = 1 Then
                    ' FDarts 8, 9 and 12 place no waist symbols in the first pass, so at ULength 1
                    ' these are their only upper-waist symbols. The first-pass pairs of FDarts 13
                    ' apply only at lengths 0 and 4.
                    If Not udtStyle.FWaistPleats Then
                        Select Case udtstyle.NumFTorsoDarts
                            Case 2
                                strSymbolName = "UpperWaistDart2"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 3
                                strSymbolName = "UpperWaistDart3"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 4
                                strSymbolName = "UpperWaistDart4"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                        End Select

                    Else

                        Select Case udtstyle.NumFTorsoDarts
                            Case 2
                                strSymbolName = "UpperWaistPleats2"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 3
                                strSymbolName = "UpperWaistPleats3"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case 4
                                strSymbolName = "UpperWaistPleats4"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                        End Select
                    End If
                End If
                ' The waist-symbol rules for lengths 1 and 2 here match those for FDarts 1 to 7,
                ' including skipping them when HemlineSweep is 2.
                Select Case udtstyle.ULength
                    ' Some differences from FDarts 1 to 7 remain. This case does not list
                    ' "D1100-C", places no MidriffWaistDarts at length 2, and adds no
                    ' unconditional UpperWaistDart1 at length 1.
                    Case 1, 2
                        Select Case udtStyle.StyleName
                            Case "S1102-C"
                                strSymbolName = "WaistDart1"
                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            Case "Classic", "Inset Hem", "Yoked"
                                ' Example: FDarts 9, "Inset Hem", ULength 2, ArmholeType 1,
                                ' HemlineSweep 1, NumFWaistDarts 4, no pleats. The first pass
                                ' places MidArmscyePrincess, and this step adds WaistDart4.
                                If Not udtstyle.HemlineSweep = 2 Then
                                    If Not udtStyle.FWaistPleats Then
                                        Select Case udtstyle.NumFWaistDarts
                                            Case 1
                                                strSymbolName = "WaistDart1"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 2
                                                strSymbolName = "WaistDart2"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 3
                                                strSymbolName = "WaistDart3"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 4
                                                strSymbolName = "WaistDart4"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        End Select

                                    Else
                                        Select Case udtstyle.NumFWaistDarts
                                            Case 1
                                                strSymbolName = "WaistPleats1"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 2
                                                strSymbolName = "WaistPleats2"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 3
                                                strSymbolName = "WaistPleats3"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                            Case 4
                                                strSymbolName = "WaistPleats4"
                                                Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        End Select
                                    End If
                                End If
                            Case Else
                        End Select
                    ' These style-name rules match the FDarts 1 to 7 branch at length 3 line for
                    ' line. The two branches agree only while they are edited together.
                    Case 3
                        'Bottom of chest is the waistline

                        Select Case udtStyle.StyleName
                            Case "Pleated"
                                Select Case udtstyle.NumFTorsoDarts
                                    Case 1
                                        strSymbolName = "UpperWaistDart1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                        strSymbolName = "EmpireWaistPleats1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                End Select
                            Case "Classic", "Gored"
                                Select Case udtstyle.NumFWaistDarts
                                    Case 1
                                        strSymbolName = "UpperWaistDart1"
                                        Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                End Select
                        End Select
                    Case 0, 4
                        ' Within lengths 0 and 4, only 4 adds the short princess line. The pairs
                        ' below start at a count of 2, so NumFTorsoDarts 1 places no pair for the
                        ' fitted styles.
                        If udtstyle.ULength = 4 Then
                            strSymbolName = "PrincessShort"
                            Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                        End If
                        ' Example: FDarts 13, ULength 0, NumFTorsoDarts 2, no pleats. The first
                        ' pass places only its panel and ShoulderPrincess lines, since its pairs
                        ' start at 3. This pass adds UpperWaistDart2 and WaistDart2.
                        If Not udtStyle.FWaistPleats Then
                            Select Case udtstyle.NumFTorsoDarts
                                Case 2
                                    strSymbolName = "UpperWaistDart2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 3
                                    strSymbolName = "UpperWaistDart3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "UpperWaistDart4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistDart4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select
                        Else
                            Select Case udtstyle.NumFTorsoDarts
                                Case 2
                                    strSymbolName = "UpperWaistPleats2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats2"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 3
                                    strSymbolName = "UpperWaistPleats3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats3"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                Case 4
                                    strSymbolName = "UpperWaistPleats4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                                    strSymbolName = "WaistPleats4"
                                    Call PlaceDrawingSymbolBP(strSymbolName, ptPlacementBP)
                            End Select
                        End If
                End Select
        End Select
    End Sub
#End Region

End Module
