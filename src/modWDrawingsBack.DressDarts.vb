' Chooses which dart, princess-seam and waist-pleat symbols go on the back pattern of a dress and
' hands each chosen name to PlaceBackDrawingSymbolBP. It reads the shared style record udtStyle
' and the garment type giGarmentType but never changes them, so both must be filled in before this
' routine runs. Two Select Case passes on udtStyle.BDarts run one after the other. The first
' places the main back dart or princess symbol, and the second adds the upper-waist and waistline
' darts or pleats that go with it. One call can therefore place several symbols, or none when the
' fields match no branch.
Partial Module modWDrawingsBack

    '
    ' GetDressBackDartsDrawing - This routine determines the correct drawing symbol to place on the back
    ' pattern in a dress.  All of the drawings are in the back of the Drawings.eps file.
    Friend Sub GetDressBackDartsDrawing()

        ' Passed to every placement call below; this routine never assigns it, so each call
        ' receives the same value.
        Dim Position As modStructures.Point2d
        ' Holds the symbol name for the next placement. It is set again before each call, so no
        ' name carries over from one branch to the next.
        Dim DrawName As String
        ' First pass: the main back shaping symbol, chosen by the back dart type. BDarts 0, 9 and
        ' any value outside 0 to 8 match no case here, so for those values only the second pass
        ' further down can place anything.
        Select Case udtStyle.BDarts
            Case 1 ' shoulder
                ' Shoulder darts are left off for the Raglan and One Shoulder styles, for collar
                ' styles 19 and 20, and for front necklines 22 and 23. Every one of the six tests
                ' must come out true for the symbol to go on; any single match leaves BDarts 1
                ' with nothing from this pass.
                If Not udtStyle.StyleName = "Raglan" And Not udtStyle.CollarStyle = 19 And Not udtStyle.CollarStyle = 20 And Not udtStyle.StyleName = "One Shoulder" _
                    And Not udtStyle.FNeckline = 23 And Not udtStyle.FNeckline = 22 Then
                    DrawName = "BShoulderDarts"
                    PlaceBackDrawingSymbolBP(DrawName, Position)
                End If
            Case 2 ' neck
                ' Neck darts depend on no other field, so BDarts 2 always places this one symbol
                ' in the first pass.
                DrawName = "BNeckDarts"
                PlaceBackDrawingSymbolBP(DrawName, Position)

            Case 3 ' armscye
                ' Only armhole types 1 and 4 have an armscye dart symbol. Any other armhole type,
                ' including 0 and 2, places nothing for BDarts 3 in this pass.
                Select Case udtStyle.ArmholeType
                    Case 1
                        DrawName = "BArmscyeDarts"
                        'copies the back dress darts symbol from the Drawings file to the drawing file and then places it on the draw form
                        PlaceBackDrawingSymbolBP(DrawName, Position)
                    ' Armhole type 4 takes its own sleeveless symbol instead of BArmscyeDarts; the
                    ' two are never placed together.
                    Case 4
                        DrawName = "SleevelessArmscyeDart"
                        'copies the back dress darts symbol from the Drawings file to the drawing file and then places it on the draw form
                        PlaceBackDrawingSymbolBP(DrawName, Position)
                End Select
            Case 4  ' back center
                ' Center back darts, like neck darts, are placed for BDarts 4 without checking any
                ' other field.
                DrawName = "BCenterDarts"
                PlaceBackDrawingSymbolBP(DrawName, Position)
            Case 5 ' middle princess
                ' ULength 2 or 3 selects the Mid- variants of the princess symbols, and every
                ' other length, including 0, 1 and 4, falls to Case Else. BDarts 6, 7 and 8 below
                ' split on length the same way, so a new length value has to be placed in the
                ' right group in all four cases.
                Select Case udtStyle.ULength
                    Case 2, 3
                        Select Case udtStyle.StyleName
                            ' Sundress and Halter share one square-shoulder princess symbol; every
                            ' other style name gets MidShoulderPrincess.
                            Case "Sundress", "Halter"
                                DrawName = "MidSunSqShldPrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case Else
                                DrawName = "MidShoulderPrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                        End Select
                    Case Else
                        ' Outside lengths 2 and 3 the same style split applies, but with the names
                        ' that lack the Mid prefix.
                        Select Case udtStyle.StyleName
                            Case "Sundress", "Halter"
                                DrawName = "SunSqShoulderPrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case Else
                                ' At lengths other than 2 and 3 the D1103-W style gets no shoulder
                                ' princess symbol. At lengths 2 and 3 it still gets
                                ' MidShoulderPrincess from the Case Else arm above, because that
                                ' arm has no such test.
                                If Not udtStyle.StyleName = "D1103-W" Then
                                    DrawName = "ShoulderPrincess"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                End If
                        End Select
                End Select
            Case 6 ' side princess
                ' The side princess symbol is chosen by length and then by armhole type. Types 0,
                ' 1, 2 and 4 each have a symbol, and type 3 or any other value places nothing for
                ' BDarts 6.
                Select Case udtStyle.ULength
                    Case 2, 3
                        Select Case udtStyle.ArmholeType
                            Case 1
                                ' Each Mid- name in this arm has a matching name without the
                                ' prefix in the Case Else arm below. Adding an armhole type
                                ' therefore means adding a symbol to both arms. Example: ULength 3
                                ' with ArmholeType 2 gives MidCasualArmscyePrincess, while ULength
                                ' 4 with the same type gives CasualArmscyePrincess.
                                DrawName = "MidArmscyePrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 2
                                DrawName = "MidCasualArmscyePrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 4
                                DrawName = "MidSleevelessArmPrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 0
                                DrawName = "MidJumperArmscyePrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                        End Select
                    Case Else
                        Select Case udtStyle.ArmholeType
                            Case 1
                                DrawName = "ArmscyePrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 2
                                DrawName = "CasualArmscyePrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 4
                                DrawName = "SleevelessArmscyePrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            ' Armhole type 0 is listed last, but Select Case takes the arm whose
                            ' value matches, so the order of these distinct values does not change
                            ' the result.
                            Case 0
                                DrawName = "JumperArmscyePrincess"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                        End Select
                End Select
            Case 7 ' back neck princess
                ' The back neckline princess depends only on length: the Mid variant for 2 and 3,
                ' and the plain symbol for every other length. Armhole type and style are not
                ' read.
                Select Case udtStyle.ULength
                    Case 2, 3
                        DrawName = "MidBNecklinePrincess"
                        PlaceBackDrawingSymbolBP(DrawName, Position)
                    Case Else
                        DrawName = "BNecklinePrincess"
                        PlaceBackDrawingSymbolBP(DrawName, Position)
                End Select
            Case 8 ' Princess panel
                ' The princess panel places at least one symbol per length group: a panel symbol
                ' chosen by armhole type, then the shoulder princess line for that length group.
                Select Case udtStyle.ULength
                    Case 2, 3
                        Select Case udtStyle.ArmholeType
                            Case 1
                                DrawName = "MidPrincessPanel"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 2
                                DrawName = "MidCasualPrincessPanel"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 4
                                DrawName = "MidSleevelessPrincessPanel"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 0
                                DrawName = "MidJumperPrincessPanel"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                        End Select
                        ' Placed after the inner Select ends, so the shoulder princess goes on
                        ' even when the armhole type matched no panel symbol. Example: ULength 2
                        ' with ArmholeType 3 places only MidShoulderPrincess.
                        DrawName = "MidShoulderPrincess"
                        PlaceBackDrawingSymbolBP(DrawName, Position)
                    Case Else
                        Select Case udtStyle.ArmholeType
                            Case 1
                                DrawName = "PrincessPanel"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 2
                                DrawName = "CasualPrincessPanel"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 4
                                DrawName = "SleevelessPrincessPanel"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case 0
                                DrawName = "JumperPrincessPanel"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                        End Select
                        ' As in the Mid arm, ShoulderPrincess follows the panel for every armhole
                        ' type. Example: ULength 1 with ArmholeType 1 places PrincessPanel and
                        ' then ShoulderPrincess.
                        DrawName = "ShoulderPrincess"
                        PlaceBackDrawingSymbolBP(DrawName, Position)
                End Select
                ' The short-length extras apply only when the garment type is 3 (dress) and
                ' ULength is 4. Lengths 2 and 3 took the Mid arm above, so these two symbols only
                ' ever follow the non-Mid panel and shoulder symbols. Example: a dress with
                ' ULength 4 and ArmholeType 2 places CasualPrincessPanel, ShoulderPrincess,
                ' PrincessShort and PrincessPanelShort, in that order, before the second pass
                ' starts.
                Select Case giGarmentType
                    Case 3  ' dress
                        Select Case udtStyle.ULength
                            Case 4
                                DrawName = "PrincessShort"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                DrawName = "PrincessPanelShort"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                        End Select
                End Select
        End Select
        ' Second pass: the waistline shaping that goes with the back dart type. It runs after the
        ' first pass for every BDarts value, so the symbols it places are added to the ones
        ' already placed rather than replacing them. Values outside 0 to 9 match no case and add
        ' nothing.
        Select Case udtStyle.BDarts
            Case 0
                ' With no back dart type, waist shaping is drawn only for lengths 3 and 4. The
                ' first pass places nothing for BDarts 0, so lengths 0, 1 and 2 end with no back
                ' symbol from this routine at all.
                Select Case udtStyle.ULength
                    Case 3, 4
                        If Not udtStyle.BWaistPleats Then
                            'draws the darts into the back waistline
                            Select Case udtStyle.NumBTorsoDarts
                                Case 1
                                    DrawName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                    DrawName = "WaistDart1"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                Case 2
                                    DrawName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                    DrawName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                Case 3
                                    DrawName = "UpperWaistDart3"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                    DrawName = "WaistDart3"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                Case 4
                                    DrawName = "UpperWaistDart4"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                    DrawName = "WaistDart4"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                Case Else
                            End Select
                        Else
                            'draws the pleats into the back waistline
                            If udtStyle.BWaistPleats = True Then
                                ' Mirrors the dart arms using the Pleats names. Example:
                                ' NumBTorsoDarts 3 places UpperWaistPleats3 and then WaistPleats3.
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        DrawName = "UpperWaistPleats1"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                        DrawName = "WaistPleats1"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                    Case 2
                                        DrawName = "UpperWaistPleats2"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                        DrawName = "WaistPleats2"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                    Case 3
                                        DrawName = "UpperWaistPleats3"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                        DrawName = "WaistPleats3"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                    Case 4
                                        DrawName = "UpperWaistPleats4"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                        DrawName = "WaistPleats4"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                    Case Else
                                End Select
                            End If
                        End If
                End Select
            ' BDarts 9 is grouped here with the plain dart types even though the first pass placed
            ' nothing for it, so for 9 the second pass supplies every symbol.
            Case 1, 2, 3, 4, 9
                ' For these back dart types, the waist shaping depends on the front dart type.
                ' FDarts 11 (front waist darts) and 10 (princess panel) have their own rules, and
                ' every other front dart type falls to Case Else.
                Select Case udtStyle.FDarts
                    Case 11 'if front darts are waist darts
                        ' Only lengths 1, 2 and 3 are handled for front waist darts. At length 0
                        ' or 4 this arm adds nothing to the first-pass symbol.
                        Select Case udtStyle.ULength
                            Case 1  ' cutoff 15
                                ' S1102-W always takes a single WaistDart1 and reads neither the
                                ' count nor the pleat flag. Classic, Inset Hem and Yoked use the
                                ' count, and any other style name places nothing at this length.
                                Select Case udtStyle.StyleName
                                    Case "S1102-W"
                                        DrawName = "WaistDart1"
                                        'copies the back dress darts symbol from the Drawings file to the drawing file 
                                        'and then places it on the draw form
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                    Case "Classic", "Inset Hem", "Yoked"
                                        ' Here the front pleat flag FWaistPleats, not
                                        ' BWaistPleats, decides between back darts and back
                                        ' pleats, and the count comes from NumBWaistDarts rather
                                        ' than NumBTorsoDarts. Example: FWaistPleats False with
                                        ' NumBWaistDarts 2 places WaistDart2 only; no upper-waist
                                        ' symbol goes on at this length.
                                        If Not udtStyle.FWaistPleats Then
                                            Select Case udtStyle.NumBWaistDarts
                                                Case 1
                                                    DrawName = "WaistDart1"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                                Case 2
                                                    DrawName = "WaistDart2"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                                Case 3
                                                    DrawName = "WaistDart3"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                                Case 4
                                                    DrawName = "WaistDart4"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                            End Select
                                            'draws the pleats into the back waistline
                                        Else
                                            If udtStyle.FWaistPleats Then
                                                ' Each count from 1 to 4 maps to the pleat symbol
                                                ' with the same number. A count of 0 or above 4
                                                ' places nothing, the same as in the dart arm.
                                                Select Case udtStyle.NumBWaistDarts
                                                    Case 1
                                                        DrawName = "WaistPleats1"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 2
                                                        DrawName = "WaistPleats2"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 3
                                                        DrawName = "WaistPleats3"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 4
                                                        DrawName = "WaistPleats4"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case Else
                                                End Select
                                            End If
                                        End If
                                End Select
                            ' Length 2 repeats the length 1 rules symbol for symbol. The two
                            ' blocks give the same output for the same fields, and keeping it that
                            ' way means editing both.
                            Case 2  ' Cutoff 20
                                Select Case udtStyle.StyleName
                                    Case "S1102-W"
                                        DrawName = "WaistDart1"
                                        'copies the back dress darts symbol from the Drawings file to the drawing file 
                                        'and then places it on the draw form
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                    Case "Classic", "Inset Hem", "Yoked"
                                        'darts are in waistline
                                        If Not udtStyle.FWaistPleats Then
                                            ' Same FWaistPleats and NumBWaistDarts rule as at
                                            ' length 1. Example: FWaistPleats True with a count of
                                            ' 3 places WaistPleats3.
                                            Select Case udtStyle.NumBWaistDarts
                                                Case 1
                                                    DrawName = "WaistDart1"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                                Case 2
                                                    DrawName = "WaistDart2"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                                Case 3
                                                    DrawName = "WaistDart3"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                                Case 4
                                                    DrawName = "WaistDart4"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                            End Select
                                            'draws the pleats into the back waistline
                                        Else
                                            If udtStyle.FWaistPleats Then
                                                Select Case udtStyle.NumBWaistDarts
                                                    Case 1
                                                        DrawName = "WaistPleats1"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 2
                                                        DrawName = "WaistPleats2"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 3
                                                        DrawName = "WaistPleats3"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 4
                                                        DrawName = "WaistPleats4"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case Else
                                                End Select
                                            End If
                                        End If
                                End Select
                            ' At length 3 only Pleated, Gored and Classic place anything, and each
                            ' one needs its count to be exactly 1. Inset Hem, Yoked and S1102-W
                            ' place nothing here, unlike at lengths 1 and 2.
                            Case 3
                                Select Case udtStyle.StyleName

                                    Case "Pleated"

                                        ' Pleated reads NumBTorsoDarts, while Gored and Classic
                                        ' below read NumBWaistDarts. With a count of 1 it places
                                        ' the upper-waist dart followed by the empire-waist pleat;
                                        ' any other count places nothing.
                                        Select Case udtStyle.NumBTorsoDarts

                                            Case 1

                                                DrawName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                DrawName = "EmpireWaistPleats1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                        End Select

                                    Case "Gored"

                                        ' Gored places only the upper-waist dart at this length,
                                        ' with no waistline dart or pleat.
                                        Select Case udtStyle.NumBWaistDarts

                                            Case 1

                                                DrawName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                        End Select

                                    Case "Classic"

                                        Select Case udtStyle.NumBWaistDarts

                                            Case 1

                                                ' Classic places this upper-waist dart first and
                                                ' then one waistline dart or pleat chosen below.
                                                DrawName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                ' This inner choice sits inside the NumBWaistDarts =
                                                ' 1 arm, so NumBWaistDarts is 1 whenever it runs.
                                                ' The result is WaistDart1 or WaistPleats1,
                                                ' depending on FWaistPleats.
                                                If Not udtStyle.FWaistPleats Then

                                                    Select Case udtStyle.NumBWaistDarts

                                                        Case 1

                                                            DrawName = "WaistDart1"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)

                                                        Case 2

                                                            DrawName = "WaistDart2"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)

                                                        Case 3

                                                            DrawName = "WaistDart3"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)

                                                        Case 4

                                                            DrawName = "WaistDart4"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)

                                                    End Select

                                                Else

                                                    If udtStyle.FWaistPleats Then

                                                        Select Case udtStyle.NumBWaistDarts

                                                            Case 1

                                                                DrawName = "WaistPleats1"
                                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                            Case 2

                                                                DrawName = "WaistPleats2"
                                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                            Case 3

                                                                DrawName = "WaistPleats3"
                                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                            Case 4

                                                                DrawName = "WaistPleats4"
                                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                        End Select

                                                    End If

                                                End If

                                        End Select
                                End Select
                        End Select
                    ' With a front princess panel, the back gets PrincessPanel at every length,
                    ' plus PrincessPanelShort at length 4. These are added to the first-pass
                    ' symbol for this BDarts value, if there was one. Unlike BDarts 8 in the first
                    ' pass, giGarmentType is not checked here.
                    Case 10
                        'Princess panel
                        DrawName = "PrincessPanel"
                        PlaceBackDrawingSymbolBP(DrawName, Position)

                        If udtStyle.ULength = 4 Then
                            DrawName = "PrincessPanelShort"
                            PlaceBackDrawingSymbolBP(DrawName, Position)
                        End If
                    Case Else   ' back thigh and back knee darts

                        ' Every other front dart type: the back waist shaping is chosen by length,
                        ' with lengths 0 and 4 sharing one rule. A length outside 0 to 4 places
                        ' nothing in this arm.
                        Select Case udtStyle.ULength
                            Case 1  ' above the natural
                                'Now place the back symbols
                                'darts are in the back upper waistline
                                'draws the darts into the back waistline
                                If Not udtStyle.BWaistPleats Then
                                    ' At length 1 the block places only the upper-waist symbol for
                                    ' the torso count, as a dart or a pleat according to
                                    ' BWaistPleats. Counts outside 1 to 4 place nothing.
                                    Select Case udtStyle.NumBTorsoDarts
                                        Case 1
                                            DrawName = "UpperWaistDart1"
                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                        Case 2
                                            DrawName = "UpperWaistDart2"
                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                        Case 3
                                            DrawName = "UpperWaistDart3"
                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                        Case 4
                                            DrawName = "UpperWaistDart4"
                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                    End Select
                                    'draws the pleats into the back waistline
                                Else
                                    If udtStyle.BWaistPleats Then
                                        Select Case udtStyle.NumBTorsoDarts
                                            Case 1
                                                DrawName = "UpperWaistPleats1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                            Case 2
                                                DrawName = "UpperWaistPleats2"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                            Case 3
                                                DrawName = "UpperWaistPleats3"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                            Case 4
                                                DrawName = "UpperWaistPleats4"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                        End Select
                                    End If
                                End If

                                ' Placed for every style and every torso count at length 1, after
                                ' the block above. Example: BWaistPleats False with NumBTorsoDarts
                                ' 2 places UpperWaistDart2 and then UpperWaistDart1.
                                DrawName = "UpperWaistDart1"
                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                Select Case udtStyle.StyleName
                                    ' S1102-W and D1100-W take one WaistDart1 and read neither the
                                    ' counts nor the pleat flags.
                                    Case "S1102-W", "D1100-W"
                                        DrawName = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                    Case "Classic", "Inset Hem", "Yoked"
                                        'Place back waistdarts

                                        If udtStyle.HemlineSweep <> 2 Then

                                            ' The Classic, Inset Hem and Yoked waist darts or
                                            ' pleats are skipped entirely when HemlineSweep is 2.
                                            ' For any other sweep value, BWaistPleats and
                                            ' NumBWaistDarts choose the symbol; for example,
                                            ' pleats with a count of 4 give WaistPleats4.
                                            If Not udtStyle.BWaistPleats Then
                                                Select Case udtStyle.NumBWaistDarts
                                                    Case 1
                                                        DrawName = "WaistDart1"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 2
                                                        DrawName = "WaistDart2"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 3
                                                        DrawName = "WaistDart3"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 4
                                                        DrawName = "WaistDart4"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                End Select
                                            Else
                                                If udtStyle.BWaistPleats Then
                                                    Select Case udtStyle.NumBWaistDarts
                                                        Case 1
                                                            DrawName = "WaistPleats1"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                                        Case 2
                                                            DrawName = "WaistPleats2"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                                        Case 3
                                                            DrawName = "WaistPleats3"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                                        Case 4
                                                            DrawName = "WaistPleats4"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    End Select
                                                End If
                                            End If
                                        End If
                                End Select
                            Case 2  ' on the natural
                                ' At length 2 the midriff waist darts go on first for every style.
                                ' The style's waistline darts or pleats then follow under the same
                                ' rules as length 1, except that D1100-W gets no WaistDart1 at
                                ' this length.
                                DrawName = "MidriffWaistDarts"
                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                Select Case udtStyle.StyleName
                                    Case "S1102-W"
                                        DrawName = "WaistDart1"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                    Case "Classic", "Inset Hem", "Yoked"
                                        'Place back waistdarts

                                        If udtStyle.HemlineSweep <> 2 Then

                                            ' Same HemlineSweep, BWaistPleats and NumBWaistDarts
                                            ' rules as at length 1. Example: sweep 1, no pleats
                                            ' and a count of 3 place MidriffWaistDarts and then
                                            ' WaistDart3.
                                            If Not udtStyle.BWaistPleats Then
                                                Select Case udtStyle.NumBWaistDarts
                                                    Case 1
                                                        DrawName = "WaistDart1"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 2
                                                        DrawName = "WaistDart2"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 3
                                                        DrawName = "WaistDart3"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    Case 4
                                                        DrawName = "WaistDart4"
                                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                                End Select
                                            Else
                                                If udtStyle.BWaistPleats Then
                                                    Select Case udtStyle.NumBWaistDarts
                                                        Case 1
                                                            DrawName = "WaistPleats1"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                                        Case 2
                                                            DrawName = "WaistPleats2"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                                        Case 3
                                                            DrawName = "WaistPleats3"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                                        Case 4
                                                            DrawName = "WaistPleats4"
                                                            PlaceBackDrawingSymbolBP(DrawName, Position)
                                                    End Select
                                                End If
                                            End If
                                        End If
                                End Select
                            Case 3  ' below the natural
                                ' Pleated and Gored follow the same length 3 rules as under front
                                ' waist darts. Classic, grouped here with Gored, gets only
                                ' UpperWaistDart1, without the waistline dart or pleat that the
                                ' front-waist-dart arm adds.
                                Select Case udtStyle.StyleName
                                    Case "Pleated"
                                        Select Case udtStyle.NumBTorsoDarts
                                            Case 1
                                                DrawName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                DrawName = "EmpireWaistPleats1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                        End Select

                                    Case "Classic", "Gored"
                                        Select Case udtStyle.NumBWaistDarts
                                            Case 1
                                                DrawName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                        End Select
                                End Select

                            Case 0, 4  ' knee and ankle length
                                ' At knee and ankle lengths, each torso count from 1 to 4 places
                                ' an upper-waist symbol and a waistline symbol with the same
                                ' number, as darts or as pleats according to BWaistPleats. A count
                                ' of 0 or above 4 places nothing.
                                If Not udtStyle.BWaistPleats Then
                                    ' Darts into the back waistline
                                    Select Case udtStyle.NumBTorsoDarts

                                        Case 1

                                            ' The test leaves out the princess dart types 5 to 8.
                                            ' This arm is only reached for BDarts 1, 2, 3, 4 and
                                            ' 9, so count 1 places both symbols here just like the
                                            ' other counts.
                                            If Not udtStyle.BDarts = 5 _
                                                And Not udtStyle.BDarts = 6 _
                                                And Not udtStyle.BDarts = 7 _
                                                And Not udtStyle.BDarts = 8 Then

                                                DrawName = "UpperWaistDart1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                DrawName = "WaistDart1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                            End If

                                        Case 2

                                            ' Example: NumBTorsoDarts 2 with BWaistPleats False
                                            ' places UpperWaistDart2 and then WaistDart2.
                                            DrawName = "UpperWaistDart2"
                                            PlaceBackDrawingSymbolBP(DrawName, Position)

                                            DrawName = "WaistDart2"
                                            PlaceBackDrawingSymbolBP(DrawName, Position)

                                        Case 3

                                            DrawName = "UpperWaistDart3"
                                            PlaceBackDrawingSymbolBP(DrawName, Position)

                                            DrawName = "WaistDart3"
                                            PlaceBackDrawingSymbolBP(DrawName, Position)

                                        Case 4

                                            DrawName = "UpperWaistDart4"
                                            PlaceBackDrawingSymbolBP(DrawName, Position)

                                            DrawName = "WaistDart4"
                                            PlaceBackDrawingSymbolBP(DrawName, Position)

                                    End Select
                                Else
                                    'Pleats into the back waistline
                                    If udtStyle.BWaistPleats = True Then

                                        Select Case udtStyle.NumBTorsoDarts
                                            Case 1
                                                ' Same exclusion of BDarts 5 to 8 as in the dart arm
                                                ' above, applied before the count-1 pleat pair.
                                                If Not udtStyle.BDarts = 5 _
                                                    And Not udtStyle.BDarts = 6 _
                                                    And Not udtStyle.BDarts = 7 _
                                                    And Not udtStyle.BDarts = 8 Then

                                                    DrawName = "UpperWaistPleats1"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)

                                                    DrawName = "WaistPleats1"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)

                                                End If
                                            Case 2
                                                ' Example: NumBTorsoDarts 2 with BWaistPleats True
                                                ' places UpperWaistPleats2 and then WaistPleats2.
                                                DrawName = "UpperWaistPleats2"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                DrawName = "WaistPleats2"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                            Case 3
                                                DrawName = "UpperWaistPleats3"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                DrawName = "WaistPleats3"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                            Case 4
                                                DrawName = "UpperWaistPleats4"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                                DrawName = "WaistPleats4"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)

                                        End Select
                                    End If
                                End If
                        End Select
                End Select
            ' Princess back dart types: the first pass has already placed the princess symbols,
            ' and this arm adds only the waist shaping.
            Case 5, 6, 7, 8
                ' At length 1, an extra upper-waist symbol goes on only for torso counts 2 to 4,
                ' as a dart or pleat according to BWaistPleats. Count 1 places nothing in this
                ' block.
                If udtStyle.ULength = 1 Then
                    If Not udtStyle.BWaistPleats Then

                        Select Case udtStyle.NumBTorsoDarts

                            Case 2

                                DrawName = "UpperWaistDart2"
                                PlaceBackDrawingSymbolBP(DrawName, Position)

                            Case 3

                                DrawName = "UpperWaistDart3"
                                PlaceBackDrawingSymbolBP(DrawName, Position)

                            Case 4

                                DrawName = "UpperWaistDart4"
                                PlaceBackDrawingSymbolBP(DrawName, Position)

                        End Select

                        'draws the pleats into the back waistline
                    Else

                        If udtStyle.BWaistPleats = True Then

                            ' The pleat arm mirrors the dart arm. Example: NumBTorsoDarts 4 places
                            ' UpperWaistPleats4.
                            Select Case udtStyle.NumBTorsoDarts

                                Case 2

                                    DrawName = "UpperWaistPleats2"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)

                                Case 3

                                    DrawName = "UpperWaistPleats3"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)

                                Case 4

                                    DrawName = "UpperWaistPleats4"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)

                            End Select
                        End If
                    End If
                End If
                ' The waistline symbols are then chosen by length. Length 1 gets both the block
                ' above and the style rules below, while length 2 gets only the style rules.
                Select Case udtStyle.ULength
                    Case 1, 2   ' above the natural/on the natural
                        Select Case udtStyle.StyleName
                            ' S1102-W takes a single WaistDart1 at lengths 1 and 2, whatever the
                            ' counts, pleat flags or sweep.
                            Case "S1102-W"
                                DrawName = "WaistDart1"
                                PlaceBackDrawingSymbolBP(DrawName, Position)
                            Case "Classic", "Inset Hem", "Yoked"

                                ' As in the other arms, a HemlineSweep of 2 suppresses the
                                ' Classic, Inset Hem and Yoked waist darts and pleats. For other
                                ' sweep values, BWaistPleats and NumBWaistDarts choose the symbol.
                                If udtStyle.HemlineSweep <> 2 Then

                                    'draws the darts into the back waistline
                                    If Not udtStyle.BWaistPleats Then
                                        Select Case udtStyle.NumBWaistDarts
                                            Case 1
                                                DrawName = "WaistDart1"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                            Case 2
                                                DrawName = "WaistDart2"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                            Case 3
                                                DrawName = "WaistDart3"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                            Case 4
                                                DrawName = "WaistDart4"
                                                PlaceBackDrawingSymbolBP(DrawName, Position)
                                        End Select
                                        'draws the pleats into the back waistline
                                    Else
                                        If udtStyle.BWaistPleats Then
                                            Select Case udtStyle.NumBWaistDarts
                                                Case 1
                                                    DrawName = "WaistPleats1"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                                Case 2
                                                    DrawName = "WaistPleats2"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                                Case 3
                                                    DrawName = "WaistPleats3"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                                Case 4
                                                    DrawName = "WaistPleats4"
                                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                            End Select
                                        End If
                                    End If
                                End If
                        End Select
                    Case 3  ' below the natural
                        ' Length 3 follows the same pattern as in the other back dart groups. Each
                        ' of Pleated, Gored and Classic needs its count to be 1, Classic gets only
                        ' UpperWaistDart1, and any other style places nothing.
                        Select Case udtStyle.StyleName
                            Case "Pleated"
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 1
                                        DrawName = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                        DrawName = "EmpireWaistPleats1"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                End Select
                            Case "Gored"
                                Select Case udtStyle.NumBWaistDarts
                                    Case 1
                                        DrawName = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                End Select
                            Case "Classic"
                                Select Case udtStyle.NumBWaistDarts
                                    Case 1
                                        DrawName = "UpperWaistDart1"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                End Select
                        End Select
                    Case 0, 4 ' ankle length
                        ' Only length 4 adds PrincessShort here, and it does so without checking
                        ' giGarmentType.
                        If udtStyle.ULength = 4 Then
                            DrawName = "PrincessShort"
                            PlaceBackDrawingSymbolBP(DrawName, Position)
                        End If
                        'Now place the back symbols
                        'darts are in the front waistline
                        'draws the darts into the back waistline
                        If Not udtStyle.FWaistPleats Then
                            ' At lengths 0 and 4, the front pleat flag FWaistPleats, not
                            ' BWaistPleats, decides between darts and pleats. Only torso counts 2
                            ' to 4 place a pair of upper-waist and waistline symbols; count 1
                            ' places nothing in this block.
                            Select Case udtStyle.NumBTorsoDarts
                                Case 2
                                    DrawName = "UpperWaistDart2"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                    DrawName = "WaistDart2"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                Case 3
                                    DrawName = "UpperWaistDart3"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                    DrawName = "WaistDart3"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                Case 4
                                    DrawName = "UpperWaistDart4"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                                    DrawName = "WaistDart4"
                                    PlaceBackDrawingSymbolBP(DrawName, Position)
                            End Select
                            'draws the pleats into the back waistline
                        Else
                            If udtStyle.FWaistPleats Then
                                ' Example: FWaistPleats True with NumBTorsoDarts 3 places
                                ' UpperWaistPleats3 and then WaistPleats3, after PrincessShort
                                ' when the length is 4.
                                Select Case udtStyle.NumBTorsoDarts
                                    Case 2
                                        DrawName = "UpperWaistPleats2"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                        DrawName = "WaistPleats2"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                    Case 3
                                        DrawName = "UpperWaistPleats3"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                        DrawName = "WaistPleats3"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                    Case 4
                                        DrawName = "UpperWaistPleats4"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                        DrawName = "WaistPleats4"
                                        PlaceBackDrawingSymbolBP(DrawName, Position)
                                End Select
                            End If
                        End If
                End Select
        End Select
    End Sub
End Module
