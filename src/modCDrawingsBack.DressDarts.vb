' Chooses which back-dart and back-waist symbols to draw for the current dress style, and hands
' each one by name to PlaceBackDrawingSymbolBP at the shared point dpP0. Everything it reads comes
' from the module-level udtStyle record (BDarts, FDarts, ULength, ArmholeType, StyleName, dart
' counts and pleat flags) plus giGarmentType. It returns nothing; its only effect is the sequence
' of placement calls. The work runs in two passes: the first draws upper-back darts keyed on
' BDarts, and the second draws waist darts or pleats keyed on BDarts again and then on length,
' style and counts. Every placement assigns the shared SymbolName first, so the name passed is
' whatever was assigned just before the call.
Partial Module modCDrawingsBack

    ''' <summary>
    ''' Takes no arguments and returns nothing; its result is the ordered list of names sent to
    ''' PlaceBackDrawingSymbolBP. Values outside the cases listed in any Select fall through
    ''' silently. An unknown BDarts, ArmholeType, ULength, NumBTorsoDarts or NumBWaistDarts
    ''' therefore produces fewer symbols, not an error. The two passes run one after the other, and
    ''' the first pass's choice never blocks the second, so one call can place a princess seam and
    ''' waist darts together.
    ''' </summary>
    Private Sub GetDressBackDartsDrawing()
        ' BDarts 0 skips the whole first pass but still reaches the waist pass below, where its
        ' case can draw torso darts or pleats for ULength 3 or 4. BDarts 9 enters the Else but
        ' matches no case in the first Select. It therefore draws nothing here and gets only waist
        ' symbols from the second pass, together with BDarts 1 to 4.
        If udtStyle.BDarts = 0 Then
            'No Darts
            '^nothing to do, just leave the darts open.  added 5/18/04 
        Else
            ' Each case in this first pass draws the upper-back dart or seam for that BDarts
            ' value. Several cases place more than one symbol, and the order of the calls is the
            ' order in which the symbols are sent.
            Select Case udtStyle.BDarts
                Case 1  'shoulder
                    ' The shoulder-dart symbol is left out when any one of these conditions holds:
                    ' StyleName Raglan or One Shoulder, CollarStyle 19 or 20, or FNeckline 22 or
                    ' 23. VB's And evaluates every comparison, and each one here is a plain field
                    ' read. For example, a Classic style with CollarStyle 19 places nothing in
                    ' this pass but still reaches the waist pass.
                    If udtStyle.StyleName <> "Raglan" And udtStyle.CollarStyle <> 19 And udtStyle.CollarStyle <> 20 And udtStyle.StyleName <> "One Shoulder" And udtStyle.FNeckline <> 23 And udtStyle.FNeckline <> 22 Then
                        SymbolName = "BShoulderDarts"
                        ' SymbolName is module-level state shared by every placement in this
                        ' routine. It is assigned immediately before each call because the call
                        ' receives its current value. dpP0 is passed unchanged for every symbol in
                        ' both passes.
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

                ' Neck darts and centre-back darts (case 4) ignore style, length and armhole type,
                ' so selecting either always places exactly one symbol in this pass.
                Case 2  'neck
                    SymbolName = "BNeckDarts"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3  'armscye
                    ' Only ArmholeType 1 and 4 have armscye-dart symbols. Types 2 and 0, which the
                    ' princess cases below do map, place nothing for plain armscye darts.
                    Select Case udtStyle.ArmholeType
                        Case 1 'ARMSCYE
                            SymbolName = "BArmscyeDarts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4  'sleeveless
                            SymbolName = "SleevelessArmscyeDart"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' ArmholeType values other than 1 and 4 land here and draw no armscye
                        ' dart; the waist pass still runs afterwards.
                        Case Else

                    End Select

                Case 4  'center back
                    SymbolName = "BCenterDarts"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 5 'shoulder or shoulder 45 degree
                    ' ULength 2 and 3 select the Mid-prefixed shoulder-princess symbols, and every
                    ' other length, including 0, 1 and 4, falls to the plain versions. Within each
                    ' length group, Sundress and Halter get their own square-shoulder symbol and
                    ' every other style gets the ordinary one.
                    Select Case udtStyle.ULength
                        Case 2, 3
                            Select Case udtStyle.StyleName
                                Case "Sundress", "Halter"
                                    SymbolName = "MidSunSqShldPrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "MidShoulderPrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            Select Case udtStyle.StyleName
                                Case "Sundress", "Halter"
                                    SymbolName = "SunSqShoulderPrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    ' StyleName D1103-C is the one style for which this case draws
                                    ' no shoulder-princess symbol in the first pass. Its waist
                                    ' symbols still come from the second pass under the BDarts 5
                                    ' to 8 family.
                                    If udtStyle.StyleName <> "D1103-C" Then
                                        SymbolName = "ShoulderPrincess"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                            End Select
                    End Select
                Case 6 'Princess
                    ' Same length split as case 5: ULength 2 or 3 uses Mid-prefixed names.
                    ' ArmholeType then picks the seam symbol, with 1, 2, 4 and 0 each mapped. Any
                    ' other ArmholeType, such as 3, leaves the princess seam undrawn.
                    Select Case udtStyle.ULength
                        Case 2, 3
                            Select Case udtStyle.ArmholeType
                                Case 1 'ARMSCYE
                                    SymbolName = "MidArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2  'casual armscye
                                    SymbolName = "MidCasualArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'sleeveless
                                    SymbolName = "MidSleevelessArmPrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 0 'Jumper and Sunvitational. 
                                    SymbolName = "MidJumperArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else

                            Select Case udtStyle.ArmholeType
                                Case 1 'ARMSCYE
                                    SymbolName = "ArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2  'casual armscye
                                    SymbolName = "CasualArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'sleeveless
                                    SymbolName = "SleevelessArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 0 'Jumper and Sunvitational. 
                                    SymbolName = "JumperArmscyePrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                Case 7 'Neckline Princess
                    ' Neckline princess ignores armhole type and style and splits only on ULength.
                    ' ULength 2 or 3 gives MidBNecklinePrincess, and 0, 1 or 4 give
                    ' BNecklinePrincess.
                    Select Case udtStyle.ULength
                        Case 2, 3
                            SymbolName = "MidBNecklinePrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "BNecklinePrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case 8 ' 3/4 Princess Panel - added 3/4 Princess 10/24/08

                    ' The princess panel is drawn in two parts: a panel symbol chosen by
                    ' ArmholeType, then a shoulder-princess symbol placed whether or not the
                    ' armhole matched. For ULength 3 with ArmholeType 2 the sequence is
                    ' MidCasualPrincessPanel then MidShoulderPrincess. With ArmholeType 3 only
                    ' MidShoulderPrincess is placed.
                    Select Case udtStyle.ULength
                        Case 2, 3
                            Select Case udtStyle.ArmholeType
                                Case 1
                                    SymbolName = "MidPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "MidCasualPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "MidSleevelessPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 0
                                    SymbolName = "MidJumperPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            ' Placed after the armhole select and outside it, so every Mid-length
                            ' panel back gets this shoulder seam, including the D1103-C style that
                            ' case 5 leaves without one.
                            SymbolName = "MidShoulderPrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Else

                            ' Outside ULength 2 and 3 the panel uses the plain names and is
                            ' followed by ShoulderPrincess. For ULength 1 with ArmholeType 4 that
                            ' gives SleevelessPrincessPanel then ShoulderPrincess. For ULength 4
                            ' the garment-type check below may add two more symbols.
                            Select Case udtStyle.ArmholeType
                                Case 1
                                    SymbolName = "PrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "CasualPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SleevelessPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 0
                                    SymbolName = "JumperPrincessPanel"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            SymbolName = "ShoulderPrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    ' Only garment type 3 at ULength 4 gets the short princess and short panel
                    ' symbols here. The second pass also places PrincessShort for BDarts 8 at
                    ' ULength 4 without checking giGarmentType, so with garment type 3 that name
                    ' is sent twice in one call.
                    If giGarmentType = 3 Then
                        If udtStyle.ULength = 4 Then
                            SymbolName = "PrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PrincessPanelShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    End If

            End Select


        End If
        'Now look at the waist darts 
        Select Case udtStyle.BDarts
            ' The second pass groups BDarts into three families: 0 (no upper darts), 1 to 4
            ' together with 9 (simple darts), and 5 to 8 (princess-type seams). A BDarts value
            ' outside all three families gets no waist symbols at all.
            Case 0  'no darts
                ' With no upper-back darts, waist shaping is drawn only for ULength 3 or 4.
                ' ULength 0, 1 and 2 place nothing anywhere in the call when BDarts is 0.
                Select Case udtStyle.ULength
                    Case 3, 4 ' Mini and midi
                        ' BWaistPleats chooses between the dart and pleat symbol families, and
                        ' NumBTorsoDarts picks the numbered pair. Each count places an Upper
                        ' symbol, then the matching waist symbol, so NumBTorsoDarts 3 without
                        ' pleats places UpperWaistDart3 then WaistDart3. Counts outside 1 to 4
                        ' place nothing.
                        If udtStyle.BWaistPleats = False Then
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1 'one waist darts 
                                    SymbolName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2 'two waist darts
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 'three waist darts
                                    SymbolName = "UpperWaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 'four waist darts
                                    SymbolName = "UpperWaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ElseIf udtStyle.BWaistPleats = True Then
                            ' The pleat branch mirrors the dart branch name for name, with Pleats
                            ' in place of Dart. As above, counts outside 1 to 4 place nothing.
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    SymbolName = "UpperWaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats1"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "UpperWaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "UpperWaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "UpperWaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "WaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select
            Case 1, 2, 3, 4, 9 'waist darts
                ' Within the simple-dart family, the front setting FDarts decides the back waist
                ' treatment. Values 11 and 10 have their own branches, and every other FDarts
                ' value uses the general length-based branch further down.
                Select Case udtStyle.FDarts
                    ' Under FDarts 11, only ULength 1, 2 and 3 are handled; ULength 0 and 4 place
                    ' no waist symbol. Lengths 1 and 2 place no Upper symbols at all, only lower
                    ' waist darts or pleats.
                    Case 11 ' Midriff Length Darts 6/28/12 
                        Select Case udtStyle.ULength
                            Case 1 'Short
                                Select Case udtStyle.StyleName
                                    Case "S1102-C" 'added S1102 5/30/07
                                        SymbolName = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case "Classic", "Inset Hem", "Yoked" 'added S1102 5/30/07
                                        ' This branch switches on the front pleat flag
                                        ' FWaistPleats but counts with NumBWaistDarts, whereas the
                                        ' general branch below uses BWaistPleats. For a Yoked
                                        ' style with FWaistPleats set and NumBWaistDarts 2, it
                                        ' places WaistPleats2. A style outside the listed ones
                                        ' gets nothing at this length.
                                        If udtStyle.FWaistPleats = False Then
                                            Select Case udtStyle.NumBWaistDarts
                                                Case 1 'one back waist darts
                                                    SymbolName = "WaistDart1"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                Case 2 'two back waist darts
                                                    SymbolName = "WaistDart2"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                Case 3 'three back waist darts
                                                    SymbolName = "WaistDart3"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                Case 4 'four back waist darts
                                                    SymbolName = "WaistDart4"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        ElseIf udtStyle.FWaistPleats = True Then
                                            Select Case udtStyle.NumBWaistDarts
                                                Case 1 'one back waist darts
                                                    SymbolName = "WaistPleats1"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 2 'two back waist darts
                                                    SymbolName = "WaistPleats2"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 3 'three back waist darts
                                                    SymbolName = "WaistPleats3"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 4 'four back waist darts
                                                    SymbolName = "WaistPleats4"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select

                                        End If

                                End Select

                            ' Midi under FDarts 11 repeats the short rules exactly. S1102-C always
                            ' gets WaistDart1, the three listed styles pick dart or pleat symbols
                            ' by FWaistPleats and NumBWaistDarts, and any other style gets
                            ' nothing.
                            Case 2 'Midi
                                Select Case udtStyle.StyleName
                                    Case "S1102-C" 'added S1102 5/30/07
                                        SymbolName = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case "Classic", "Inset Hem", "Yoked" 'added S1102 5/30/07
                                        If udtStyle.FWaistPleats = False Then
                                            Select Case udtStyle.NumBWaistDarts
                                                Case 1 'one back waist darts
                                                    SymbolName = "WaistDart1"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                Case 2 'two back waist darts
                                                    SymbolName = "WaistDart2"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                Case 3 'three back waist darts
                                                    SymbolName = "WaistDart3"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                Case 4 'four back waist darts
                                                    SymbolName = "WaistDart4"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        ElseIf udtStyle.FWaistPleats = True Then
                                            Select Case udtStyle.NumBWaistDarts
                                                Case 1 'one back waist darts
                                                    SymbolName = "WaistPleats1"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 2 'two back waist darts
                                                    SymbolName = "WaistPleats2"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 3 'three back waist darts
                                                    SymbolName = "WaistPleats3"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case 4 'four back waist darts
                                                    SymbolName = "WaistPleats4"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        End If

                                End Select
                            Case 3 'Maxi
                                ' At ULength 3 only Pleated, Gored and Classic draw anything.
                                ' Pleated keys on NumBTorsoDarts, while Gored and Classic key on
                                ' NumBWaistDarts. In each case only a count of exactly 1 produces
                                ' symbols.
                                Select Case udtStyle.StyleName
                                    Case "Pleated"
                                        Select Case udtStyle.NumBTorsoDarts
                                            Case 1
                                                SymbolName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "EmpireWaistPleats1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case "Gored"
                                        Select Case udtStyle.NumBWaistDarts
                                            Case 1
                                                SymbolName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        End Select
                                    Case "Classic"
                                        Select Case udtStyle.NumBWaistDarts
                                            Case 1
                                                SymbolName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                ' This code is reached only when NumBWaistDarts is
                                                ' 1, so the inner select resolves to its first case.
                                                ' The sequence is UpperWaistDart1 then WaistDart1,
                                                ' or UpperWaistDart1 then WaistPleats1 when
                                                ' FWaistPleats is set.
                                                If udtStyle.FWaistPleats = False Then
                                                    Select Case udtStyle.NumBWaistDarts
                                                        Case 1 'one back waist darts
                                                            SymbolName = "WaistDart1"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 2 'two back waist darts
                                                            SymbolName = "WaistDart2"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 3 'three back waist darts
                                                            SymbolName = "WaistDart3"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 4 'four back waist darts
                                                            SymbolName = "WaistDart4"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    End Select
                                                ElseIf udtStyle.FWaistPleats = True Then
                                                    Select Case udtStyle.NumBWaistDarts
                                                        Case 1 'one back waist darts
                                                            SymbolName = "WaistPleats1"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 2 'two back waist darts
                                                            SymbolName = "WaistPleats2"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 3 'three back waist darts
                                                            SymbolName = "WaistPleats3"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        Case 4 'four back waist darts
                                                            SymbolName = "WaistPleats4"
                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    End Select
                                                End If
                                        End Select
                                End Select

                        End Select
                    ' FDarts 10 ignores style, counts and pleat flags. It always places
                    ' PrincessPanel and adds PrincessPanelShort when ULength is 4, with no
                    ' giGarmentType check like the one in the first pass.
                    Case 10 'Princess Darts 
                        SymbolName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        If udtStyle.ULength = 4 Then
                            SymbolName = "PrincessPanelShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If


                    Case Else 'length 1=mini, 2=midi, 3=maxi
                        ' The general branch is used whenever FDarts is neither 10 nor 11. It
                        ' handles ULength 1, 2, 3 and the pair 0 and 4; other lengths place
                        ' nothing.
                        Select Case udtStyle.ULength
                            Case 1 ' short
                                ' Short backs draw only Upper symbols from NumBTorsoDarts in this
                                ' select. The lower waist symbols come afterwards from
                                ' NumBWaistDarts, so the two counts act independently and may
                                ' differ.
                                If udtStyle.BWaistPleats = False Then
                                    Select Case udtStyle.NumBTorsoDarts
                                        Case 1 'one waist darts 
                                            SymbolName = "UpperWaistDart1"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 2 'two waist darts
                                            SymbolName = "UpperWaistDart2"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3 'three waist darts
                                            SymbolName = "UpperWaistDart3"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4 'four waist darts
                                            SymbolName = "UpperWaistDart4"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                ElseIf udtStyle.BWaistPleats = True Then
                                    Select Case udtStyle.NumBTorsoDarts
                                        Case 1
                                            SymbolName = "UpperWaistPleats1"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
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
                                End If

                                ' UpperWaistDart1 is placed for every ULength 1 back in this
                                ' branch, after whatever the torso-dart select produced. A Classic
                                ' style without pleats, NumBTorsoDarts 2, NumBWaistDarts 3 and
                                ' HemlineSweep 1 therefore yields UpperWaistDart2,
                                ' UpperWaistDart1, WaistDart3. With NumBTorsoDarts 1 the name
                                ' UpperWaistDart1 is sent twice.
                                SymbolName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' D1100-C is listed here alongside S1102-C, and both receive a
                                ' single WaistDart1 whatever the counts or pleat flags say. No
                                ' other length or branch lists D1100-C.
                                Select Case udtStyle.StyleName
                                    Case "S1102-C", "D1100-C" 'added S1102 5/30/07
                                        SymbolName = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    Case "Classic", "Inset Hem", "Yoked" 'added S1102 5/30/07
                                        ' HemlineSweep 2 suppresses the lower waist symbols for
                                        ' the three listed styles and leaves the Upper symbols
                                        ' already placed. Any other sweep value lets BWaistPleats
                                        ' and NumBWaistDarts choose the lower symbol.
                                        If udtStyle.HemlineSweep <> 2 Then

                                            If udtStyle.BWaistPleats = False Then
                                                Select Case udtStyle.NumBWaistDarts
                                                    Case 1 'one back waist darts
                                                        SymbolName = "WaistDart1"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2 'two back waist darts
                                                        SymbolName = "WaistDart2"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 3 'three back waist darts
                                                        SymbolName = "WaistDart3"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 4 'four back waist darts
                                                        SymbolName = "WaistDart4"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ElseIf udtStyle.BWaistPleats = True Then
                                                Select Case udtStyle.NumBWaistDarts
                                                    Case 1 'one back waist darts
                                                        SymbolName = "WaistPleats1"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'two back waist darts
                                                        SymbolName = "WaistPleats2"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3 'three back waist darts
                                                        SymbolName = "WaistPleats3"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4 'four back waist darts
                                                        SymbolName = "WaistPleats4"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            End If
                                        End If
                                End Select

                            Case 2 ' Midi
                                ' MidriffWaistDarts is placed for every ULength 2 back in this
                                ' branch before any style test, so a style that matches no case
                                ' below still gets it. D1100-C is not listed at this length and
                                ' receives only the midriff symbol.
                                SymbolName = "MidriffWaistDarts"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyle.StyleName
                                    Case "S1102-C" 'added S1102 5/30/07

                                        SymbolName = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)


                                    Case "Classic", "Inset Hem", "Yoked" 'added S1102 5/30/07
                                        If udtStyle.HemlineSweep <> 2 Then

                                            If udtStyle.BWaistPleats = False Then
                                                Select Case udtStyle.NumBWaistDarts
                                                    Case 1  'one back waist darts
                                                        SymbolName = "WaistDart1"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'two back waist darts
                                                        SymbolName = "WaistDart2"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3 'three back waist darts
                                                        SymbolName = "WaistDart3"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4 'four back waist darts
                                                        SymbolName = "WaistDart4"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            ElseIf udtStyle.BWaistPleats = True Then
                                                Select Case udtStyle.NumBWaistDarts
                                                    Case 1 'one back waist darts
                                                        SymbolName = "WaistPleats1"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 2 'two back waist darts
                                                        SymbolName = "WaistPleats2"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 3 'three back waist darts
                                                        SymbolName = "WaistPleats3"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    Case 4 'four back waist darts
                                                        SymbolName = "WaistPleats4"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            End If
                                        End If
                                End Select

                            Case 3 'Maxi
                                ' Maxi under the general branch matches the FDarts 11 maxi rules,
                                ' except that Classic draws only UpperWaistDart1 with no lower
                                ' dart or pleat.
                                Select Case udtStyle.StyleName
                                    Case "Pleated"
                                        Select Case udtStyle.NumBTorsoDarts
                                            Case 1
                                                SymbolName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "EmpireWaistPleats1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case "Classic", "Gored"
                                        Select Case udtStyle.NumBWaistDarts
                                            Case 1
                                                SymbolName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select

                                End Select

                            ' ULength 0 and 4 use the torso-dart count for both halves of each
                            ' pair, as the BDarts 0 case does. BWaistPleats selects dart or pleat
                            ' names, so NumBTorsoDarts 4 with pleats places UpperWaistPleats4 then
                            ' WaistPleats4, and a count outside 1 to 4 places nothing.
                            Case 0, 4 ' jumper dress
                                If udtStyle.BWaistPleats = False Then

                                    Select Case udtStyle.NumBTorsoDarts
                                        Case 1 '4/27/05
                                            If udtStyle.BDarts <> 5 And udtStyle.BDarts <> 6 And udtStyle.BDarts <> 7 And udtStyle.BDarts <> 8 Then
                                                SymbolName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "WaistDart1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End If
                                        Case 2 'two waist darts
                                            SymbolName = "UpperWaistDart2"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "WaistDart2"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3 'three waist darts
                                            SymbolName = "UpperWaistDart3"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "WaistDart3"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4 'four waist darts
                                            SymbolName = "UpperWaistDart4"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "WaistDart4"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                ElseIf udtStyle.BWaistPleats = True Then
                                    ' Pleated counterpart of the pairs above, keyed on the same
                                    ' NumBTorsoDarts value and guarded the same way for a count of
                                    ' 1.
                                    Select Case udtStyle.NumBTorsoDarts
                                        Case 1
                                            If udtStyle.BDarts <> 5 And udtStyle.BDarts <> 6 And udtStyle.BDarts <> 7 And udtStyle.BDarts <> 8 Then
                                                SymbolName = "UpperWaistPleats1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "WaistPleats1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End If
                                        Case 2
                                            SymbolName = "UpperWaistPleats2"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "WaistPleats2"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "UpperWaistPleats3"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "WaistPleats3"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4
                                            SymbolName = "UpperWaistPleats4"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "WaistPleats4"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                        End Select
                End Select

            ' The princess family handles the waist in two steps: an optional Upper symbol for
            ' ULength 1 only, then a length-based select for the lower symbols. Both steps run for
            ' every BDarts from 5 to 8, whatever seam the first pass drew.
            Case 5, 6, 7, 8 '5 shoulder 45, 6 princess, 7 neckline princess, 8 princess panel

                'Waist walker for princess has only one back waist dart
                If udtStyle.ULength = 1 Then
                    If udtStyle.BWaistPleats = False Then
                        ' Only NumBTorsoDarts 2 to 4 draw an Upper symbol. A count of 1, or any
                        ' other value, leaves this step empty.
                        Select Case udtStyle.NumBTorsoDarts
                            Case 2
                                SymbolName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "UpperWaistDart3"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "UpperWaistDart4"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                    ElseIf udtStyle.BWaistPleats = True Then

                        ' Pleated version of the same step, with the same 2-to-4 limit on
                        ' NumBTorsoDarts.
                        Select Case udtStyle.NumBTorsoDarts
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
                    End If
                End If
                ' Lengths 1 and 2 share the same style rules here. Unlike the simple-dart branch,
                ' ULength 2 gets no MidriffWaistDarts symbol, ULength 1 gets no extra
                ' UpperWaistDart1, and D1100-C gets nothing. HemlineSweep 2 again suppresses the
                ' lower symbols for the three listed styles.
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyle.StyleName
                            Case "S1102-C" 'added S1102 5/30/07

                                SymbolName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case "Classic", "Inset Hem", "Yoked" 'added S1102 5/30/07
                                If udtStyle.HemlineSweep <> 2 Then

                                    If udtStyle.BWaistPleats = False Then
                                        Select Case udtStyle.NumBWaistDarts
                                            Case 1 'one back waist darts
                                                SymbolName = "WaistDart1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2 'two back waist darts
                                                SymbolName = "WaistDart2"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3 'three back waist darts
                                                SymbolName = "WaistDart3"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4 'four back waist darts
                                                SymbolName = "WaistDart4"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    ElseIf udtStyle.BWaistPleats = True Then
                                        Select Case udtStyle.NumBWaistDarts
                                            Case 1 'one back waist darts
                                                SymbolName = "WaistPleats1"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2 'two back waist darts
                                                SymbolName = "WaistPleats2"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3 'three back waist darts
                                                SymbolName = "WaistPleats3"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 4 'four back waist darts
                                                SymbolName = "WaistPleats4"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    End If
                                End If
                        End Select


                    ' Maxi princess backs follow the same Pleated, Classic and Gored rules as the
                    ' general simple-dart maxi branch, and each draws only when its count is
                    ' exactly 1.
                    Case 3 'Maxi
                        Select Case udtStyle.StyleName
                            Case "Pleated"
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        SymbolName = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "EmpireWaistPleats1"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case "Classic", "Gored"
                                Select Case udtStyle.NumBWaistDarts
                                    Case 1
                                        SymbolName = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                End Select

                        End Select
                    Case 0, 4
                        ' Only ULength 4 adds PrincessShort, and ULength 0 goes straight to the
                        ' dart pairs. This check sits inside the 0-or-4 case, so the other lengths
                        ' never reach it.
                        If udtStyle.ULength = 4 Then
                            SymbolName = "PrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                        ' This step switches on the front flag FWaistPleats, not BWaistPleats, and
                        ' uses NumBTorsoDarts for both symbols of each pair. For ULength 0 with
                        ' FWaistPleats unset and NumBTorsoDarts 3, the result is UpperWaistDart3
                        ' then WaistDart3. A count of 1 places nothing.
                        If udtStyle.FWaistPleats = False Then
                            Select Case udtStyle.NumBTorsoDarts
                                Case 2
                                    SymbolName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "UpperWaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "WaistDart3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "UpperWaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "WaistDart4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                        ElseIf udtStyle.FWaistPleats = True Then

                            ' Pleated princess backs at ULength 0 or 4 mirror the dart pairs. With
                            ' FWaistPleats set and NumBTorsoDarts 2, the sequence is
                            ' UpperWaistPleats2 then WaistPleats2, preceded by PrincessShort when
                            ' ULength is 4.
                            Select Case udtStyle.NumBTorsoDarts
                                Case 2
                                    SymbolName = "UpperWaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "WaistPleats2"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "UpperWaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "WaistPleats3"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "UpperWaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "WaistPleats4"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                        End If
                End Select


        End Select

    End Sub
End Module
