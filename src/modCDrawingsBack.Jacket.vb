' Builds the back CAD drawing for jacket styles. It clears the back drawing canvas, then places a
' series of named symbols through PlaceBackDrawingSymbolBP, all anchored at the same point dpP0.
' The global style record udtStyle, its text companion udtStyleText and the length code iLength
' together decide which symbols are placed. Placement runs in a fixed order: armhole, then
' peplum-jacket bodice and peplum pieces, side pleats, darts, skirt flare or side and hem shapes,
' kick pleat, neckline and open-back extensions, hemline treatment and sleeve. Each block assigns
' the shared SymbolName variable immediately before passing it, so a name never carries over from
' one placement to the next.
#Region " Imports "

Option Explicit On
Imports cyneRia.modFunctionCalls
Imports DevExpress.XtraBars.Docking2010.Views.WindowsUI

#End Region

Partial Module modCDrawingsBack

    'To ensure that the original unmoved pieces are not placed on the CAD Drawings
    'the fixed point of reference is the Front Shoulder Tip point located at the Front Armhole line


    Public Sub GetCJacketBackDrawing()

        'Main Jacket - Page 1
        'Purpose: Place Bodice Blocks and Darts on Back CAD Drawing

        gsDrawBackCAD.Visible = False
        ' Clearing first means each call rebuilds the drawing from empty, so running it again for
        ' a changed style does not stack duplicate symbols. The canvas stays hidden until every
        ' piece below has been placed.
        gsDrawBackCAD.ClearDrawing()

        'Maintain palcement of Jacket blocks in relation to bodice blocks for all sleeve types
        'Check to ensure that the Armhole Style was changed on the Bodice Follows Design
        If udtStyle.SleeveStyle = StyleSleeveType.stStrapless Then
        ElseIf udtStyle.StyleName = "Jeans" Then
        ElseIf udtStyle.SleeveStyle = StyleSleeveType.stWesternCuirs Or udtStyle.SleeveStyle = StyleSleeveType.stDutchBoy Then
            'Set Classic Armhole  
            SymbolName = "Classic"
            ' Strapless sleeves and the Jeans style land in the empty branches above, so they get
            ' no armhole symbol at all. These two sleeve styles always get Classic, whatever
            ' ArmholeType holds.
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        Else
            ' ArmholeType 1 to 5 map to Classic, Casual, Casual, Sleeveless and StraightArm, so 2
            ' and 3 give the same back armhole. Any other value places no armhole symbol.
            Select Case udtStyle.ArmholeType
                Case Is = 1
                    SymbolName = "Classic"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 2
                    SymbolName = "Casual"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 3
                    SymbolName = "Casual"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 4
                    SymbolName = "Sleeveless"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 5
                    SymbolName = "StraightArm"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' Only the peplum jacket J1100-C places bodice and peplum pieces in this block. J1101-C
        ' matches but does nothing here, and every other style name falls through untouched.
        Select Case udtStyle.StyleName

            ' The bodice pieces depend on BeltedBack and FDarts. The jewel box pleat is added
            ' independently of both, and the peplum is then chosen by PeplumStyle.
            Case Is = "J1100-C"                                                 'Peplum Jacket

                'For Cummerbund style check for Belted Back Flag in DB
                If udtStyle.BeltedBack Then
                    ' FDarts value 11 selects the blouson front, which gets EmpireBlouson plus
                    ' Waistline and no midriff. Any other FDarts value gets the empire waist
                    ' pieces and a midriff that depends on the midriff text.
                    If udtStyle.FDarts = 11 Then

                        SymbolName = "EmpireBlouson"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "Waistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Else

                        SymbolName = "EmpireWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "Waistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ' The midriff is matched on the exact text in udtStyleText.MidriffStyle. A
                        ' value other than the three listed, including an empty one, adds no
                        ' midriff symbol, but the empire waist pieces above stay in place.
                        Select Case udtStyleText.MidriffStyle

                            Case Is = "Gathered"
                                SymbolName = "MidriffGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = "Pleated"
                                SymbolName = "MidriffPleats"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = "Cummerbund"
                                SymbolName = "MidriffCummerbund"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                Else
                    ' Without a belted back there is no empire or midriff piece. A blouson front
                    ' gets only Blouson, and any other front gets Waistline plus FittedUpperSide.
                    If udtStyle.FDarts = 11 Then                                'Jacket Blouson front

                        SymbolName = "Blouson"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Else

                        SymbolName = "Waistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End If
                End If

                'Jewel Box Pleat Flag
                If udtStyle.CbBoxPleat Then

                    ' The jewel box pleat is laid on top of whichever bodice pieces were placed
                    ' above, for both belted and unbelted backs.
                    SymbolName = "JewelBoxPleatWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End If

                'Select Peplum Type
                Select Case udtStyle.PeplumStyle

                    ' PeplumStyle 1 to 9 each choose a peplum; any other value places none. Here
                    ' the straight peplum sets FittedLowerSide first, and the length pieces then
                    ' build up. iLength 3 places StraightKnee, StraightLong and StraightLongHem,
                    ' iLength 2 places StraightKnee and StraightKneeHem, and iLength 1 places only
                    ' StraightShortHem. If iLength is outside 1 to 3, only FittedLowerSide is
                    ' placed.
                    Case Is = 1                                                 'Straight Peplum

                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        'Select Peplum length
                        Select Case iLength

                            Case Is = 3                                             'Long
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "StraightLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)


                            Case Is = 2                                             'Knee

                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "StraightKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 1                                             'Short
                                SymbolName = "StraightShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The gathered peplum places no FittedLowerSide and uses a single symbol for
                    ' each length.
                    Case Is = 2                                                 'Gathered Peplum

                        'Select Peplum length
                        Select Case iLength

                            Case Is = 3                                             'Long
                                SymbolName = "StraightGatheredLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 2                                             'Knee
                                SymbolName = "StraightGatheredKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 1                                             'Short
                                SymbolName = "GatheredSkirtShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The circle peplum follows the same pattern of one symbol per length, with no
                    ' lower side piece.
                    Case Is = 3                                                 'Circle Skirt 

                        'Select Peplum length
                        Select Case iLength

                            Case Is = 3                                             'Long
                                SymbolName = "CircleSkirtLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 2                                             'Knee
                                SymbolName = "CircleSkirtKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 1                                             'Short
                                SymbolName = "CircleSkirtShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The graduated peplum also uses one symbol per length and places nothing when
                    ' iLength is outside 1 to 3.
                    Case Is = 4                                                 'Graduated skirt

                        'Select Peplum length
                        Select Case iLength

                            Case Is = 3                                             'Long
                                SymbolName = "GraduatedPeplumLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 2                                             'Knee
                                SymbolName = "GraduatedPeplumKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 1                                             'Short
                                SymbolName = "GraduatedPeplumShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The split peplum ignores iLength and always uses the same back symbol.
                    Case Is = 5                                                 'Split Peplum

                        SymbolName = "SplitPeplumBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' FittedLowerSide is placed inside each length case rather than before the
                    ' Select. If iLength is outside 1 to 3, the knife pleat peplum therefore
                    ' leaves out the lower side as well, unlike the straight and wrap peplums.
                    Case Is = 6                                                 'Knife Pleats

                        'Select Peplum length
                        Select Case iLength

                            Case Is = 3                                             'Long

                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "KnifePleatsLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 2                                             'Knee

                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "KnifePleatsKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 1                                             'Short

                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "KnifePleatsPeplum"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The wrap peplum repeats the straight peplum sequence exactly, including the
                    ' stacked knee and long pieces.
                    Case Is = 7                                                 'Wrap peplum

                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        'Select Peplum length
                        Select Case iLength

                            Case Is = 3                                             'Long
                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "StraightLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "StraightLongHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)


                            Case Is = 2                                             'Knee

                                SymbolName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "StraightKneeHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 1                                             'Short
                                SymbolName = "StraightShortHem"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' The handkerchief peplum does not depend on iLength and always places the
                    ' lower side plus its own piece.
                    Case Is = 8                                                 'Handkerchief peplum                    

                        'Set Fitted Lower Side
                        SymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "HandkerchiefPeplum"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' The waistband style places only PeplumWaistband, with no FittedLowerSide.
                    Case Is = 9                                                 'Weskit Style watband 

                        'Set Lower Side
                        SymbolName = "PeplumWaistband"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            ' J1101-C places no pieces in this block. Its darts, side shape and hem are added
            ' further down.
            Case Is = "J1101-C"

        End Select

        'Side Pleat Flag and Darts check for Pleat type DB

        'Another issue is the interaction between the Princess seam and selection of any pleat type 
        'The Princess seam has priority over the Pleat design for example when the base back panel is separated into 
        'Side Back and Centre Back and then placing the Pleat again would be redundant
        'Chnaged from Boolean to Value number in Database

        If udtStyle.SideBoxPleat Then                                                                                'Side Pleat

            'Select Peplum length
            Select Case iLength

                ' Side pleats are not limited to the peplum jacket; any style with SideBoxPleat
                ' set gets them. For each length, BDarts 5 to 8 (princess seams) add a princess
                ' pleat piece, and BDarts 8 also adds a panel piece. For example, iLength 2 with
                ' BDarts 8 gives SidePleatKnee, SidePleatPrincessKnee and SidePleatPanelKnee,
                ' while BDarts 6 gives only the first two.
                Case Is = 3                                                                                          'Long
                    SymbolName = "SidePleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyle.BDarts                                                                      'Princess Seam

                        Case Is = 5, 6, 7, 8
                            SymbolName = "SidePleatPrincessLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    Select Case udtStyle.BDarts

                        Case Is = 8
                            SymbolName = "SidePleatPanelLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case Is = 2                                                                                          'Knee

                    SymbolName = "SidePleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyle.BDarts                                                                      'Princess Seam

                        Case Is = 5, 6, 7, 8
                            SymbolName = "SidePleatPrincessKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    Select Case udtStyle.BDarts

                        Case Is = 8
                            SymbolName = "SidePleatPanelKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case Is = 1                                                                                          'Short
                    SymbolName = "SidePleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyle.BDarts                                                                      'Princess Seam

                        Case Is = 5, 6, 7, 8
                            SymbolName = "SidePleatPrincessShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    Select Case udtStyle.BDarts

                        Case Is = 8
                            SymbolName = "SidePleatPanelShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
        End If                                                                                                       'Placed before the End of the Design options

        'Check for Dart selection
        'Update for Single Back Armhole Slash

        Select Case udtStyle.StyleName
            ' The peplum jacket has its own dart routine, and the six other names listed share
            ' GetBackDartsDrawing. Any other style name, for example Bolero, places no back darts
            ' here.
            Case Is = "J1100-C"
                GetPeplumBackDartsDrawing()

            Case Is = "J1101-C"                                                                                      'Main Jacket Lapel Style
                GetBackDartsDrawing()

            Case Is = "Weskit"
                GetBackDartsDrawing()

            Case Is = "Yoked Swing"
                GetBackDartsDrawing()

            Case Is = "Dolman"
                GetBackDartsDrawing()

            Case Is = "Raglan"
                GetBackDartsDrawing()

            Case Is = "Kimono"
                GetBackDartsDrawing()

        End Select

        'Str8 or Flared skirt
        If udtStyle.StyleName <> "J1100-C" Then                                                                      'Added condition due to Seam option interaction for Peplum Jacket

            ' This block is skipped for the peplum jacket. For other styles, FDarts 11 adds a
            ' flared side and matching hem for the chosen length. iLength 1 gives
            ' StraightSideFlaredShort with FlaredShortHem, and a length outside 1 to 3 adds
            ' neither.
            Select Case udtStyle.FDarts
                Case Is = 11
                    Select Case iLength
                        Case Is = 1
                            SymbolName = "StraightSideFlaredShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "FlaredShortHem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Is = 2
                            SymbolName = "StraightSideFlaredKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "FlaredKneeHem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Is = 3
                            SymbolName = "StraightSideFlaredLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "FlaredLongHem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case Else

                    ' When FDarts is not 11, only J1101-C gets a side shape and hem shape; other
                    ' styles get neither from this block.
                    Select Case udtStyle.StyleName
                        Case Is = "J1101-C"                                                                                      'Main Jacket Lapel Style

                            GetSideShapeBackDrawing()

                            ' The hem shape is left out when the hemline treatment text is Godets.
                            ' The numeric HemlineTreatment is still checked separately near the
                            ' end of the routine.
                            If udtStyleText.HemlineTreatment <> "Godets" Then
                                GetHemShapeBackDrawing()
                            End If

                    End Select

            End Select
        End If
        
        
        ' The kick pleat is placed for any style with BKickPleat set, with one symbol per length.
        ' It is placed again alongside the neckline pieces below for Bolero, Shrug and Hoodie.
        If udtStyle.BKickPleat Then
            Select Case iLength
                Case Is = 3
                    SymbolName = "KickPleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 2
                    SymbolName = "KickPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 1
                    SymbolName = "KickPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select

        End If

        Select Case udtStyle.StyleName

            ' For these three styles, BKickPleat also switches to the jumpsuit neckline with open
            ' extensions. Otherwise the regular neckline is used, and the open extensions are
            ' added only when CbBackStyle is 2. The extensions build up with length, so iLength 3
            ' places OpenExtension, OpenSheathExtension and OpenLongExtension. Other style names
            ' get no neckline call in this routine.
            Case "Bolero", "Shrug", "Hoodie"

                If udtStyle.BKickPleat Then
                    GetJumpsuitNecklineBackDrawing()

                    Select Case iLength
                        Case Is = 1
                            SymbolName = "OpenExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Is = 2

                            SymbolName = "OpenExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "OpenSheathExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Is = 3
                            SymbolName = "OpenExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "OpenSheathExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "OpenLongExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Else
                    GetNecklineBackDrawing()

                    ' CbBackStyle 2 adds the open back jewel piece before the extensions. Any
                    ' other value leaves only the regular neckline.
                    If udtStyle.CbBackStyle = 2 Then

                        SymbolName = "FOpenBJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Select Case iLength
                            Case Is = 1
                                SymbolName = "OpenExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 2

                                SymbolName = "OpenExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "OpenSheathExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 3
                                SymbolName = "OpenExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "OpenSheathExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "OpenLongExtension"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If

        End Select

        'Main Jacket Hemline Treatments - Scalloped Waist Jacket Design in Main Jacket 
        If udtStyle.HemlineTreatment > StyleHemline.htNone Then

            ' Any HemlineTreatment value above htNone triggers the treatment routine. This relies
            ' on htNone sorting below every real treatment in StyleHemline.
            GetHemlineTreatmentBackDrawing()

        End If

        'Place Back Sleeve Drawing
        If udtStyle.SleeveStyle > StyleSleeveType.stNone Then
            ' A sleeve is drawn only when SleeveStyle is above stNone in the StyleSleeveType
            ' ordering. The same value also decided the armhole choice at the top.
            GetSleeveBackDrawing()
        End If

        ' Deselecting clears any selection left from placement before the canvas is shown. The
        ' zoom runs after the canvas is visible so that it fits everything placed above.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

End Module
