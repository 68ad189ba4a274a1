Module modPantLengths

    ''' <summary>
    ''' These module-level pattern dimensions are shared across this module. Both Slack* routines
    ''' pass them to GetPantDimensions on each call, and the P1109-W branches then move FSideHip,
    ''' FSideWaist, BSideHip and BSideWaist along X. Later routines that read the fields directly
    ''' see whatever the latest length calculation left: the two hemline routines, the back
    ''' high-waist and back faced-waist routines, SideButtonClosure and
    ''' DrawBoyfriendPantsBackSSInseam.
    ''' </summary>
    Dim FMidCrotch As Point2d, BMidCrotch As Point2d
    Dim FMidHip As Point2d, BMidHip As Point2d
    Dim CfWaistPt As Point2d, CbWaistPt As Point2d
    Dim FSideWaist As Point2d, BSideWaist As Point2d
    Dim CrotchPt As Point2d, BCrotchPt As Point2d
    Dim DartPt1 As Point2d
    ''' <summary>
    ''' FHip and BHip are written only by GetHip in the P1109-W branches and by the Bodysuit
    ''' routines, as udtMeas.HipCir / 4. The module-level BHip is also read by the Overalls
    ''' allowance line in DrawPantsBackSSInseam.
    ''' </summary>
    Dim FHip As Double, BHip As Double, FWaist As Double
    ''' <summary>
    ''' Crotch is assigned only by the two Bodysuit length routines, as gdCrotchDepth plus
    ''' CrotchEase. Leg style 4 of SlackBackPantLength reads it, so that branch uses whatever value
    ''' the last Bodysuit call stored.
    ''' </summary>
    Dim BWaist As Double, SDart As Double, Crotch As Double
    ''' <summary>
    ''' DartAngle holds CalcAngle results, which are always doubled before being passed to LinePt.
    ''' dAngle holds INCHtoRAD results, which are used as the turn that swings a seam for flare.
    ''' </summary>
    Dim DartAngle As Double, dAngle As Double
    ''' <summary>
    ''' LegLength is the current distance from a knee point to Ss or Inseam. It is handed back to
    ''' LinePt as the length, so a flared corner keeps its distance from the knee point and only its
    ''' direction changes.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' These are the grain offsets, hem widths and crotch extensions for front and back. In leg
    ''' styles 1, 2, 3 and 5 the length routines set the hem corners FHem (or BHem) apart, centred
    ''' on FSideHip.X + FGrain for the front and on BSideHip.X - BGrain for the back.
    ''' </summary>
    Dim FGrain As Double, BGrain As Double, FHem As Double
    Dim BHem As Double, FCrotchExt As Double, BCrotchExt As Double

    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are throwaway points that are rebuilt right before the helper calls that
    ''' use them. Routines overwrite them freely, so callers should not rely on their contents after
    ''' calling into this module.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    ''' <summary>
    ''' P0 to P4 are also shared scratch, used for intermediate construction points such as seam
    ''' guide lines, allowance fold corners and cuff and stirrup corners. The hemline and chevron
    ''' routines declare locals with some of these names, and those locals hide the module fields
    ''' inside them.
    ''' </summary>
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d

    ''' <summary>
    ''' These are passed to GetPantDimensions together with SDart; nothing else in this module reads
    ''' them.
    ''' </summary>
    Dim FDart As Double, BDart As Double
    ''' <summary>
    ''' StirrupsFront and StirrupsBack set these to the midpoints of the hem and of the knee line.
    ''' The Bodysuit routines use their own local MidKnee instead.
    ''' </summary>
    Dim MidHem As Point2d, MidKnee As Point2d
    ''' <summary>
    ''' After GetPantDimensions, FSideHip and BSideHip anchor the side seam tops and the hem
    ''' centring. SideButtonClosure reads FSideHip.Y from here directly.
    ''' </summary>
    Dim FSideHip As Point2d, BSideHip As Point2d

    ''' <summary>
    ''' Finds the front hem corners and stores the front side seam length. Inseam is first located
    ''' along a line from the lower end of the front crotch curve. Ss is then taken where a
    ''' horizontal line through Inseam meets the side seam line, and in most styles both X values
    ''' are reset so the hem spans FHem. The incoming Ss and Inseam are never read; both are outputs
    ''' only. This routine must run before SlackBackPantLength, which reuses gdPantSsLength.
    ''' </summary>
    Friend Sub SlackFrontPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)
        'Front Pant Length
        'Calculate/Find the Seam Length of the Front Pants Leg
        'Calculate/Find the Inseam Length of the Front Pants Leg
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
        FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
        FWaist, BWaist, FGrain, BGrain, FHem, BHem, _
        FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        ' The leg style chooses how Ss and Inseam are found. A PantLegStyle outside 1–5 matches no
        ' case, which leaves Ss, Inseam and gdPantSsLength as they were.
        Select Case udtStyle.PantLegStyle
            Case 2
                ' dpP0 is the lower end of the front crotch curve, the same end point at which
                ' DrawPantsFrontSSInseam ends its crotch arc, so the inseam measured here starts
                ' where the drawn inseam starts.
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = CrotchPt.Y - FCrotchExt
                dpP1.X = FSideHip.X + FGrain + FHem / 2
                dpP1.Y = 0
                ' The straight inseam below the crotch curve gets PantsFinLength less FCrotchExt.
                ' For example, PantsFinLength 30 and FCrotchExt 3.5 place Inseam 26.5 along the
                ' line toward the inseam hem X at Y 0.
                Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)
                ' P2 is 20 units toward smaller X from Inseam at the same Y. Inseam–P2 is
                ' therefore a horizontal line at hem level, which FindInt uses to cut the side
                ' seam.
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                P0.X = FSideHip.X
                ' P0 is the top of the side seam: at FSideHip.X, with Y equal to the side waist Y
                ' less (HipDepth + 1) plus SsDrop. gdPantSsLength is measured from this point.
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                P1.X = FSideHip.X + FGrain - FHem / 2
                P1.Y = 0
                ' Ss gets its Y from the point where the hem-level line Inseam–P2 meets the side
                ' seam line P0–P1. Its X is replaced two lines later, so only that Y survives.
                FindInt(Inseam, P2, P0, P1, Ss)
                ' Resetting both X values makes the hem exactly FHem wide, centred on FSideHip.X +
                ' FGrain. For example, FSideHip.X -10, FGrain 6 and FHem 9 give Inseam.X 0.5 and
                ' Ss.X -8.5.
                Inseam.X = FSideHip.X + FGrain + FHem / 2
                Ss.X = FSideHip.X + FGrain - FHem / 2
                'Added to put side hip at actual waist (2/8/2010)
                If udtStyle.StyleName = "P1109-W" Then
                    GetHip(FHip, BHip)
                    ' For this style the side hip moves outward by half of FHip: FSideHip.X -10
                    ' with FHip 10 becomes -15. The module fields themselves change, so later
                    ' readers of FSideHip or FSideWaist see the moved X. P0 keeps the X it had
                    ' before the shift, so the length below spans the move.
                    FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
                    FSideWaist.X = FSideHip.X
                    Ss.X = FSideHip.X
                End If
                ' gdPantSsLength is the straight distance from the side seam top P0 to Ss.
                ' SlackBackPantLength uses it to give the back side seam the same length.
                gdPantSsLength = LINELENGTH(P0, Ss)
            Case 5, 1, 3
                ' PantLenOption 1–3 repeats the hip-to-hem construction of leg style 2 without the
                ' P1109-W shift. Any other option, including 0, measures from the knee instead.
                Select Case udtStyle.PantLenOption
                    Case 1, 2, 3
                        dpP0.X = FCrotchExt - 0.75
                        dpP0.Y = CrotchPt.Y - FCrotchExt
                        dpP1.X = FSideHip.X + FGrain + FHem / 2
                        dpP1.Y = 0
                        Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)
                        P2.X = Inseam.X - 20
                        P2.Y = Inseam.Y
                        P0.X = FSideHip.X
                        P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                        P1.X = FSideHip.X + FGrain - FHem / 2
                        P1.Y = 0
                        FindInt(Inseam, P2, P0, P1, Ss)
                        Inseam.X = FSideHip.X + FGrain + FHem / 2
                        Ss.X = FSideHip.X + FGrain - FHem / 2
                        gdPantSsLength = LINELENGTH(P0, Ss)
                    Case Else
                        dpP0.X = FCrotchExt - 0.75
                        dpP0.Y = CrotchPt.Y - FCrotchExt
                        dpP1.X = FSideHip.X + FGrain + FHem / 2
                        dpP1.Y = 0
                        Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)
                        ' In this branch P0 is a knee-level point: the X of the side hem corner
                        ' plus KneeCir, with Y equal to the side waist Y less KneeDepth plus
                        ' SsDrop. gdPantSsLength therefore holds only the knee-to-hem length here.
                        P0.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                        P0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        P1.X = FSideHip.X + FGrain - FHem / 2
                        P1.Y = 0
                        P2.X = Inseam.X - 20
                        P2.Y = Inseam.Y
                        FindInt(Inseam, P2, P0, P1, Ss)
                        Inseam.X = FSideHip.X + FGrain + FHem / 2
                        Ss.X = FSideHip.X + FGrain - FHem / 2
                        gdPantSsLength = LINELENGTH(P0, Ss)
                End Select
            Case 4
                dpP1.X = FCrotchExt - 0.5
                dpP1.Y = CrotchPt.Y - FCrotchExt / 2
                dpP2.X = FCrotchExt - 0.75
                dpP2.Y = CrotchPt.Y - FCrotchExt
                ' Leg style 4 keeps the seams vertical. Its inseam allowance subtracts the crotch
                ' curve's own arc length, taken through CrotchPt, the mid point and the curve end,
                ' instead of FCrotchExt.
                Dim ArcLen As Double = LENGTHOFARC(CrotchPt, dpP1, dpP2)
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = CrotchPt.Y - FCrotchExt
                dpP1.X = FCrotchExt - 0.75
                dpP1.Y = 0
                ' dpP0 and dpP1 share an X, so Inseam lies on the vertical through the curve end,
                ' PantsFinLength minus the arc length along it.
                Locate(dpP0, dpP1, udtSetting.PantsFinLength - ArcLen, Inseam)
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                P0.X = FSideHip.X
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                ' Ss sits directly under FSideHip at Inseam's Y. Unlike the other styles, no FHem
                ' centring is applied, and P0 leaves out SsDrop.
                Ss.X = FSideHip.X
                Ss.Y = Inseam.Y
                If udtStyle.StyleName = "P1109-W" Then
                    GetHip(FHip, BHip)
                    FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
                    FSideWaist.X = FSideHip.X
                    Ss.X = FSideHip.X
                End If
                gdPantSsLength = LINELENGTH(P0, Ss)
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors SlackFrontPantLength for the back leg but works from the side seam. Ss is located
    ''' gdPantSsLength along the back side seam line, and Inseam is taken where a horizontal line
    ''' through Ss meets the back inseam line. In most styles the X values are then reset so the hem
    ''' spans BHem, centred on BSideHip.X - BGrain, with Ss on the larger-X side. It must run after
    ''' SlackFrontPantLength, or else gdPantSsLength still holds an older value.
    ''' </summary>
    Friend Sub SlackBackPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)
        ' GetPantDimensions is called again here, so the back leg starts from the same set of
        ' fields that the front used.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
        FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
        FWaist, BWaist, FGrain, BGrain, FHem, BHem, _
        FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Select Case udtStyle.PantLegStyle
            Case 2
                dpP0.X = BSideHip.X
                dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                ' dpP1 aims the side seam at the back hem's side-seam X at Y 0, so Locate walks
                ' from the back hip point toward the spot where Ss will later be snapped.
                dpP1.X = BSideHip.X - BGrain + BHem / 2
                dpP1.Y = 0
                ' Reusing the front's gdPantSsLength is what gives the back side seam the same
                ' length as the front one, so the two can be sewn together.
                Locate(dpP0, dpP1, gdPantSsLength, Ss)
                ' P2 is 20 units toward larger X from Ss at the same Y, which gives FindInt a
                ' horizontal line at hem level.
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                ' P0 is the top of the back inseam, at X -(gdBodyWidth + BCrotchExt) on the back
                ' crotch line. For example, gdBodyWidth 20 and BCrotchExt 4 give X -24.
                P0.X = -(gdBodyWidth + BCrotchExt)
                P0.Y = BCrotchPt.Y
                P1.X = BSideHip.X - BGrain - BHem / 2
                P1.Y = 0
                ' Inseam takes its Y from where the hem-level line meets P0–P1, and its X is reset
                ' next. For example, BSideHip.X -30, BGrain 6 and BHem 10 give Inseam.X -41 and
                ' Ss.X -31.
                FindInt(Ss, P2, P0, P1, Inseam)
                Inseam.X = BSideHip.X - BGrain - BHem / 2
                Ss.X = BSideHip.X - BGrain + BHem / 2
                'Added to put side hip at actual waist (2/8/2010)
                If udtStyle.StyleName = "P1109-W" Then
                    GetHip(FHip, BHip)
                    ' The back side hip moves toward zero by half of BHip: -30 with BHip 10
                    ' becomes -25. Ss follows it, while gdPantSsLength is not recomputed.
                    BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                    BSideWaist.X = BSideHip.X
                    Ss.X = BSideHip.X
                End If
            Case 1, 3, 5
                Select Case udtStyle.PantLenOption
                    Case 1, 2, 3
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                        dpP1.X = BSideHip.X - BGrain + BHem / 2
                        dpP1.Y = 0
                        Locate(dpP0, dpP1, gdPantSsLength, Ss)
                        P2.X = Ss.X + 20
                        P2.Y = Ss.Y
                        P0.X = -(gdBodyWidth + BCrotchExt)
                        P0.Y = BCrotchPt.Y
                        P1.X = BSideHip.X - BGrain - BHem / 2
                        P1.Y = 0
                        FindInt(Ss, P2, P0, P1, Inseam)
                        Inseam.X = BSideHip.X - BGrain - BHem / 2
                        Ss.X = BSideHip.X - BGrain + BHem / 2
                    Case Else
                        ' For other PantLenOption values the side seam starts at the back knee
                        ' point instead. Its X is the back side hem X less KneeCir, and its Y is
                        ' the side waist Y less KneeDepth plus SsDrop, matching the knee-based
                        ' front measurement.
                        dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = BSideHip.X - BGrain + BHem / 2
                        dpP1.Y = 0
                        Locate(dpP0, dpP1, gdPantSsLength, Ss)
                        P0.X = -(gdBodyWidth + BCrotchExt)
                        P0.Y = BCrotchPt.Y
                        P1.X = BSideHip.X - BGrain - BHem / 2
                        P1.Y = 0
                        P2.X = Ss.X + 20
                        P2.Y = Ss.Y
                        FindInt(Ss, P2, P0, P1, Inseam)
                        Inseam.X = BSideHip.X - BGrain - BHem / 2
                        Ss.X = BSideHip.X - BGrain + BHem / 2
                End Select

            Case 4
                ' In leg style 4 both back seams are vertical. Ss is gdPantSsLength straight down
                ' the line under BSideHip, measured from the hip level.
                dpP0.X = BSideHip.X
                dpP0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                dpP1.X = BSideHip.X
                dpP1.Y = 0
                Locate(dpP0, dpP1, gdPantSsLength, Ss)
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                P0.X = -(gdBodyWidth + BCrotchExt - 1)
                ' The back inseam guide starts at the side waist Y less Crotch. Crotch is written
                ' only by the Bodysuit routines in this module.
                P0.Y = FSideWaist.Y - Crotch
                P1.X = -(gdBodyWidth + BCrotchExt - 1)
                P1.Y = 0
                FindInt(Ss, P2, P0, P1, Inseam)
                ' Only Inseam.X is reset here. Ss keeps BSideHip.X from the vertical Locate, so in
                ' this style the hem width comes from the two guide positions rather than from
                ' BHem.
                Inseam.X = -(gdBodyWidth + BCrotchExt - 1)

                If udtStyle.StyleName = "P1109-W" Then
                    GetHip(FHip, BHip)
                    BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                    BSideWaist.X = BSideHip.X
                    Ss.X = BSideHip.X
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws the front hem finish chosen by PantsHemline: stirrups for option 1, and a plain line
    ''' across the hem for options 3, 4 and 6–11. Any other option draws hem allowance outlines, and
    ''' only when SeamAll is positive. FGrain and FHem come from the module fields set by the last
    ''' GetPantDimensions call; FSideHip, FSideWaist, FCrotchExt and CrotchPt come from the
    ''' arguments, which hide the fields of the same names.
    ''' </summary>
    Friend Sub DrawPantsFrontHemline(ByRef Ss As Point2d, ByVal FSideHip As Point2d, _
                                     ByVal FSideWaist As Point2d, ByRef Inseam As Point2d, _
                                     ByVal FCrotchExt As Double, ByVal CrotchPt As Point2d)
        ' These locals hide the module P4, so the allowance corners built here do not disturb it.
        Dim P4 As Point2d, P5 As Point2d

        Select Case udtStyle.PantsHemline
            Case 1
                ' The stirrup knee points sit KneeCir inside each hem corner X, at knee level.
                ' StirrupsFront receives the inseam-side point dpP1 before the side-seam point
                ' dpP0.
                dpP0.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - (udtSetting.KneeDepth) + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + FHem / 2 - udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - (udtSetting.KneeDepth) + udtSetting.SsDrop
                StirrupsFront(Ss, Inseam, dpP1, dpP0)
            Case 3, 4, 6, 7, 8, 9, 10, 11
                AddLineBP(Ss, Inseam)
            Case Else
                'Front Hemline
                If udtSetting.SeamAll > 0 Then
                    ' dpP0 is the side hem corner moved out by SeamAll, and dpP1 is the matching
                    ' top of the side seam at the hip Y less (1 + HipShape). P0 therefore lies
                    ' HemWidth along the allowance line toward the hip.
                    dpP0.X = (Ss.X - udtSetting.SeamAll)
                    dpP0.Y = Ss.Y
                    dpP1.X = FSideHip.X - udtSetting.SeamAll
                    dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    Locate(dpP0, dpP1, udtSetting.HemWidth, P0)

                    ' dpP1 becomes a horizontal reference point HemWidth toward smaller X on the
                    ' hem line. CalcAngle measures the seam against it, and LinePt receives twice
                    ' that angle, which sets the fold corner P4 at HemWidth from the hem corner.
                    dpP1.X = dpP0.X - udtSetting.HemWidth
                    dpP1.Y = Ss.Y
                    ' When the allowance line is vertical (equal X), the angle step is skipped and
                    ' P4 is placed HemWidth straight off the corner in Y.
                    If (P0.X - dpP0.X) <> 0 Then
                        DartAngle = CalcAngle(dpP0, P0, dpP1)
                        LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, P4)
                    Else
                        P4.X = dpP0.X
                        P4.Y = dpP0.Y - udtSetting.HemWidth
                    End If

                    ' For Chepcaw_Pants, the style P1111-W gets no side hem seam line. Every other
                    ' garment and style draws the line from the corner to P4.
                    Select Case giGarmentType
                        Case eGarmentType.Chepcaw_Pants
                            If Not udtStyle.StyleName = "P1111-W" Then
                                dpP0.X = Ss.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                DrawHemlineSeam(dpP0, P4)
                            End If
                        Case Else
                            dpP0.X = Ss.X - udtSetting.SeamAll
                            dpP0.Y = Ss.Y
                            DrawHemlineSeam(dpP0, P4)
                    End Select

                    'Front Side Seam
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll
                    dpP1.Y = CrotchPt.Y - FCrotchExt
                    Locate(dpP0, dpP1, udtSetting.HemWidth, P0)

                    dpP1.X = dpP0.X - udtSetting.HemWidth
                    dpP1.Y = Ss.Y
                    If (P0.X - dpP0.X) <> 0 Then
                        DartAngle = CalcAngle(dpP0, P0, dpP1)
                        LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, P5)
                    Else
                        P5.X = dpP0.X
                        P5.Y = dpP0.Y - udtSetting.HemWidth
                    End If

                    ' P5 is placed 1 unit beyond the inseam X, at P4's Y, so the fold line P4–P5
                    ' drawn next runs horizontally across the leg.
                    P5.X = Inseam.X + 1
                    P5.Y = P4.Y

                    DrawHemlineSeam(P4, P5)

                    ' Joining the inseam corner, moved out by SeamAll, to P5 closes the allowance
                    ' outline on the inseam side.
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    DrawHemlineSeam(dpP0, P5)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart of DrawPantsFrontHemline, with the same option split. Seam allowances go
    ''' toward larger X at the side seam and toward smaller X at the inseam, because the back side
    ''' seam lies on the larger-X side. The stirrup knee points use the module fields BGrain and
    ''' BHem. Ss and Inseam are passed ByVal, so nothing is returned to the caller.
    ''' </summary>
    Friend Sub DrawPantsBackHemline(ByVal Ss As Point2d, ByVal Inseam As Point2d, _
                                    ByVal BSideHip As Point2d, ByVal BSideWaist As Point2d)
        Select Case udtStyle.PantsHemline
            Case 1
                ' On the back the knee points lie KneeCir outside each hem corner X, where the
                ' front puts them inside. StirrupsBack gets the inseam-side point dpP0 first.
                dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                dpP0.Y = BSideWaist.Y - (udtSetting.KneeDepth) + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                dpP1.Y = BSideWaist.Y - (udtSetting.KneeDepth) + udtSetting.SsDrop
                StirrupsBack(Ss, Inseam, dpP0, dpP1)
            Case 3, 4, 6, 7, 8, 9, 10, 11
                AddLineBP(Ss, Inseam)
            Case Else
                'Back Hemline
                If udtSetting.SeamAll > 0 Then
                    Dim P4 As Point2d
                    ' This is the same fold construction as on the front, but the side hem corner
                    ' moves by +SeamAll.
                    dpP0.X = Ss.X + udtSetting.SeamAll
                    dpP0.Y = Ss.Y
                    dpP1.X = BSideHip.X + udtSetting.SeamAll
                    dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Locate(dpP0, dpP1, udtSetting.HemWidth, P0)

                    dpP1.X = dpP0.X - udtSetting.HemWidth
                    dpP1.Y = Ss.Y
                    If (P0.X - dpP0.X) <> 0 Then
                        DartAngle = CalcAngle(dpP0, P0, dpP1)
                        LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, P4)
                    Else
                        P4.X = dpP0.X
                        P4.Y = dpP0.Y - udtSetting.HemWidth
                    End If

                    Dim P5 As Point2d
                    Select Case giGarmentType
                        Case eGarmentType.Chepcaw_Pants
                            If Not udtStyle.StyleName = "P1111-W" Then
                                dpP0.X = Ss.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                DrawHemlineSeam(dpP0, P4)
                            End If
                        Case Else
                            dpP0.X = Ss.X + udtSetting.SeamAll
                            dpP0.Y = Ss.Y
                            DrawHemlineSeam(dpP0, P4)
                    End Select
                    'Back Side Seam
                    P5.X = Inseam.X - 1
                    ' P5 sits 1 unit beyond the back inseam, toward smaller X, at P4's Y. The
                    ' inseam allowance corner is joined to P5, and then the fold line P4–P5 is
                    ' drawn.
                    P5.Y = P4.Y
                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    DrawHemlineSeam(dpP0, P5)
                    DrawHemlineSeam(P4, P5)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws the front side seam, crotch curve and inseam from the hip down to the hem corners,
    ''' then the hem, and records the hem width in gdFHemline. Long legs take a shape chosen by
    ''' PantLegStyle; short legs get a straight side seam and a single arc from the crotch to
    ''' Inseam. The flared styles 3 and 5 move Ss and Inseam, and since both are ByRef the caller
    ''' gets the flared corners back. The parameters hide the module fields with the same names.
    ''' </summary>
    Friend Sub DrawPantsFrontSSInseam(ByVal FSideHip As Point2d, ByVal FSideWaist As Point2d, ByVal FCrotchExt As Double, ByVal CrotchPt As Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)
        '10.3
        Dim FWaist As Double

        ' FWaist here is a knee-level Y: the side waist Y less KneeDepth plus SsDrop, with
        ' FYokeDepth added for a yoke waist. For example, waist Y 0, KneeDepth 23 and SsDrop 0.5
        ' give -22.5, or -20.5 with a yoke depth of 2. This local hides the module FWaist.
        If udtStyle.LWaist = eWaistFinish.Yoke Then
            FWaist = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.FYokeDepth
        Else
            FWaist = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        End If

        ' Long-leg test: with KneeDepth 23 and gdCrotchDepth 10 the limit is 13. A finished length
        ' of 30 takes the leg-style branch and a length of 10 takes the short branch; a length of
        ' exactly 13 counts as short.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    Select Case giGarmentType
                        Case eGarmentType.Chepcaw_Pants
                            ' Within Chepcaw_Pants, P1111-W draws no side seam here, and P1109-W
                            ' runs the seam from FSideHip itself. Other styles start 1 + HipShape
                            ' lower in Y than the hip point, as every other garment does.
                            Select Case udtStyle.StyleName
                                Case "P1111-W"
                                Case "P1109-W"
                                    AddLineBP(FSideHip, Ss)
                                Case Else
                                    dpP0.X = FSideHip.X
                                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select


                    ' With PantsHemline 3, a filled marking is placed GodetHeight from Ss along
                    ' the line toward dpP0.
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    ' The front crotch curve is an arc from CrotchPt through (FCrotchExt - 0.5,
                    ' half of FCrotchExt down from the crotch line) to (FCrotchExt - 0.75,
                    ' FCrotchExt down). The second point is the curve end that
                    ' SlackFrontPantLength measured from, so the straight inseam continues from
                    ' it.
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = CrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = CrotchPt.Y - FCrotchExt
                    AddArcBP(CrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = CrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                ' Leg style 1 bends both seams at the knee. The side seam runs from the hip to a
                ' knee point KneeCir outward from the side hem X and then to Ss. The crotch arc
                ' ends at the inseam knee point, through a point 0.25 higher in Y, and a straight
                ' line continues from there to Inseam.
                Case 1
                    ' For the style P1111-W the two side seam lines are skipped, but the inseam
                    ' and crotch are still drawn.
                    If Not udtStyle.StyleName = "P1111-W" Then
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                        dpP1.Y = FWaist
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                        dpP0.Y = FWaist
                        AddLineBP(dpP0, Ss)
                    End If
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FWaist + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FWaist
                    AddArcBP(CrotchPt, dpP1, dpP2)
                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = FWaist
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                Case 3
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FWaist
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FWaist
                    ' Flare: half of PantFlare is turned into dAngle for this seam. LinePt then
                    ' re-places Ss at the same LegLength from the knee point, turned by -dAngle.
                    ' The inseam below uses +dAngle, so the two seams swing by their halves in
                    ' opposite senses.
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(dpP0, Ss)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FWaist + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FWaist
                    AddArcBP(CrotchPt, dpP1, dpP2)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FWaist
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, dpP1)
                ' In the long branch, leg style 4 draws the same side seam and crotch curve as
                ' style 2; the two styles differ only in the hem handling further down.
                Case 4
                    Select Case giGarmentType
                        Case eGarmentType.Chepcaw_Pants
                            Select Case udtStyle.StyleName
                                Case "P1111-W"
                                Case "P1109-W"
                                    AddLineBP(FSideHip, Ss)
                                Case Else
                                    dpP0.X = FSideHip.X
                                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select


                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = CrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = CrotchPt.Y - FCrotchExt
                    AddArcBP(CrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = CrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                ' Leg style 5 flares like style 3, but it draws the knee-to-hem parts as arcs that
                ' pass through a point 0.25 higher in Y than each new hem corner, instead of as
                ' straight lines.
                Case 5
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FWaist
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FWaist
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FWaist
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    AddArcBP(dpP0, dpP1, Ss)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FWaist + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FWaist
                    AddArcBP(CrotchPt, dpP1, dpP2)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FWaist
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)

                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = FWaist
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    AddArcBP(dpP0, dpP1, Inseam)
            End Select
        Else
            ' Short legs: the side seam runs straight from the hip top to Ss, and one arc from
            ' (FCrotchExt, CrotchPt.Y) through a point 0.25 above Inseam to Inseam takes the place
            ' of both the crotch curve and the inseam.
            Select Case giGarmentType
                Case eGarmentType.Chepcaw_Pants
                    Select Case udtStyle.StyleName
                        Case "P1111-W"
                        Case "P1109-W"
                            AddLineBP(FSideHip, Ss)
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                Case Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
            End Select

            dpP0.X = FCrotchExt
            dpP0.Y = CrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(dpP0, dpP1, Inseam)
        End If


        ' For PantsHemline 3, a pleat centre rises GodetHeight from the hem midpoint P0. Pleat
        ' lines run from points SeamAll to either side of P0 up to the same top, which also gets a
        ' filled marking.
        If udtStyle.PantsHemline = 3 Then
            LocateMid(Ss, Inseam, P0)
            dpP1.X = P0.X
            dpP1.Y = P0.Y + udtSetting.GodetHeight
            DrawPleatCenter(dpP1, P0)

            dpP0.X = P0.X + udtSetting.SeamAll
            dpP0.Y = P0.Y
            DrawPleatCenter(dpP0, dpP1)

            dpP0.X = P0.X - udtSetting.SeamAll
            dpP0.Y = P0.Y
            DrawPleatCenter(dpP0, dpP1)

            FilledCircleMarking(dpP1)
        End If

        ' Leg styles 1, 2 and 5 draw DrawHemline for option 0 (a plain line for the style P1101-W)
        ' and a plain line for options 3 and 4. Any other option draws no hem line, but gdFHemline
        ' still records the Ss–Inseam distance.
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                Select Case udtStyle.PantsHemline
                    Case 0
                        Select Case udtStyle.StyleName
                            Case "P1101-W"
                                AddLineBP(Ss, Inseam) '10.7
                            Case Else
                                DrawHemline(Ss, Inseam)
                        End Select
                    Case 3, 4
                        AddLineBP(Ss, Inseam)
                End Select
                gdFHemline = LINELENGTH(Ss, Inseam)
            Case 3

                ' Leg style 3 closes the hem with an arc through a point 1 unit toward Ss and 0.25
                ' lower in Y, and it leaves gdFHemline unchanged.
                dpP1.X = Inseam.X - 1
                dpP1.Y = Inseam.Y - 0.25
                AddArcBP(Ss, dpP1, Inseam)
            Case 4
                ' Leg style 4 draws a plain line for options 2–4 and 6–11. Otherwise it calls
                ' DrawHemline and, when SeamAll is positive, draws an allowance box: HemWidth
                ' verticals at each corner moved out by SeamAll, plus a line joining their ends.
                ' The side vertical is skipped for the Chepcaw_Pants style P1111-W.
                Select Case udtStyle.PantsHemline
                    Case 2, 3, 4, 6, 7, 8, 9, 10, 11
                        AddLineBP(Ss, Inseam)
                    Case Else
                        DrawHemline(Ss, Inseam)
                        If udtSetting.SeamAll > 0 Then
                            Select Case giGarmentType
                                Case eGarmentType.Chepcaw_Pants
                                    Select Case udtStyle.StyleName
                                        Case "P1111-W"
                                        Case Else
                                            dpP0.X = Ss.X - udtSetting.SeamAll
                                            dpP0.Y = Ss.Y
                                            dpP1.X = Ss.X - udtSetting.SeamAll
                                            dpP1.Y = Ss.Y - udtSetting.HemWidth
                                            DrawHemlineSeam(dpP0, dpP1)
                                    End Select
                                Case Else
                                    dpP0.X = Ss.X - udtSetting.SeamAll
                                    dpP0.Y = Ss.Y
                                    dpP1.X = Ss.X - udtSetting.SeamAll
                                    dpP1.Y = Ss.Y - udtSetting.HemWidth
                                    DrawHemlineSeam(dpP0, dpP1)
                            End Select

                            dpP0.X = Inseam.X + udtSetting.SeamAll
                            dpP0.Y = Inseam.Y
                            dpP1.X = Inseam.X + udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = Inseam.X + udtSetting.SeamAll
                            dpP0.Y = Inseam.Y - udtSetting.HemWidth
                            dpP1.X = Ss.X - udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
                gdFHemline = LINELENGTH(Ss, Inseam)
        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart of DrawPantsFrontSSInseam, mirrored so that knee points and allowances fall
    ''' on the opposite X sides. Ss and Inseam are ByRef and come back flared for styles 3 and 5.
    ''' The routine ends by setting gdRuffleLength to gdFHemline + gdBHemline, so the front routine
    ''' has to run first for the total to include the current front hem.
    ''' </summary>
    Friend Sub DrawPantsBackSSInseam(ByVal BSideHip As Point2d, ByVal BSideWaist As Point2d, ByVal BCrotchExt As Double, ByVal BCrotchPt As Point2d, ByVal BGrain As Double, ByVal BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Dim BWaist As Double

        ' This is the same knee-level Y as the front's FWaist, taken from BSideWaist.Y; the yoke
        ' case still adds FYokeDepth.
        If udtStyle.LWaist = eWaistFinish.Yoke Then
            BWaist = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.FYokeDepth
        Else
            BWaist = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        End If

        'Back Pants Leg
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    Select Case giGarmentType
                        Case eGarmentType.Chepcaw_Pants
                            Select Case udtStyle.StyleName
                                Case "P1109-W"
                                    ' P1109-W starts the back side seam at BSideHip itself,
                                    ' P1111-W draws no side seam, and all other cases start 1 +
                                    ' HipShape lower in Y.
                                    AddLineBP(BSideHip, Ss)
                                Case "P1111-W"
                                Case Else
                                    dpP0.X = BSideHip.X
                                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select


                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    ' In leg style 2 the back inseam is a single straight line from Inseam to
                    ' BCrotchPt, with no separate crotch curve.
                    AddLineBP(Inseam, BCrotchPt)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, BCrotchPt, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    ' Overall garments with a Halter support and a positive SeamAll get an extra
                    ' line beside the side seam. P0 and P1 are SeamAll in from each end of the
                    ' seam, LinePt turns each by gdRAngle with opposite signs over a length of
                    ' SeamAll, and the two results are joined.
                    If giGarmentType = eGarmentType.Overall Then
                        If udtStyle.UStyle = eSupportType.Halter Then
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = BSideHip.X
                                dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                Locate(dpP0, Ss, udtSetting.SeamAll, P0)

                                Locate(Ss, dpP0, udtSetting.SeamAll, P1)

                                LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                                LinePt(Ss, P1, udtSetting.SeamAll, -gdRAngle, P1)
                                AddLineBP(P0, P1)
                            End If
                        End If
                    End If
                Case 1
                    If Not udtStyle.StyleName = "P1111-W" Then
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        ' The back knee points lie KneeCir beyond each back hem corner X. The
                        ' crotch arc runs from the inseam knee point, through a point 0.25 higher
                        ' in Y, to BCrotchPt, which is the reverse order of the front.
                        dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                        dpP1.Y = BWaist
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                        dpP0.Y = BWaist
                        AddLineBP(dpP0, Ss)
                    End If
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BWaist
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BWaist + 0.25
                    AddArcBP(dpP0, dpP1, BCrotchPt)

                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BWaist
                    AddLineBP(Inseam, dpP1)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP1, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                Case 3
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BWaist
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = BWaist
                    ' The back flare mirrors the front's signs: Ss turns by +dAngle and Inseam by
                    ' -dAngle, and INCHtoRAD receives the knee point first.
                    dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Ss)
                    LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    AddLineBP(dpP0, Ss)

                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BWaist + 0.25
                    dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP2.Y = BWaist
                    AddArcBP(BCrotchPt, dpP1, dpP2)

                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BWaist
                    dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Inseam)
                    LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    AddLineBP(dpP0, Inseam)
                Case 4
                    Select Case giGarmentType
                        Case eGarmentType.Chepcaw_Pants
                            Select Case udtStyle.StyleName
                                Case "P1109-W"
                                    AddLineBP(BSideHip, Ss)
                                Case "P1111-W"
                                Case Else
                                    dpP0.X = BSideHip.X
                                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select


                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    ' In leg style 4 the lower back inseam is vertical at X -(gdBodyWidth +
                    ' BCrotchExt - 1). An arc runs from BCrotchPt to knee level on that X, then a
                    ' straight line continues to Inseam.
                    dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP1.Y = BWaist + 0.25
                    dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP2.Y = BWaist
                    AddArcBP(BCrotchPt, dpP1, dpP2)
                    AddLineBP(Inseam, dpP2)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP2, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    ' Garment type 5 with the style name Overalls and a positive SeamAll gets a
                    ' line from hip level at X -(gdBodyWidth - BHip - SeamAll) to Ss moved SeamAll
                    ' toward larger X. BHip is the module field here.
                    If giGarmentType = 5 Then
                        If udtStyle.StyleName = "Overalls" Then
                            If udtSetting.SeamAll > 0 Then
                                P0.X = -(gdBodyWidth - BHip - udtSetting.SeamAll)
                                P0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                P1.X = Ss.X + udtSetting.SeamAll
                                P1.Y = Ss.Y
                                AddLineBP(P0, P1)

                            End If
                        End If
                    End If
                Case 5
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BWaist
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = BWaist
                    dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Ss)
                    LinePt(dpP0, Ss, LegLength, dAngle, Ss)

                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = BWaist
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    AddArcBP(dpP0, dpP1, Ss)

                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BWaist + 0.25
                    dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP2.Y = BWaist
                    AddArcBP(BCrotchPt, dpP1, dpP2)

                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BWaist
                    dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Inseam)
                    LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)

                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BWaist
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    AddArcBP(dpP0, dpP1, Inseam)

            End Select
        Else
            ' Short back legs: one arc from Inseam, through a point 0.25 above it, to BCrotchPt
            ' takes the place of both the crotch curve and the inseam.
            Select Case giGarmentType
                Case eGarmentType.Chepcaw_Pants
                    Select Case udtStyle.StyleName
                        Case "P1109-W"
                            AddLineBP(BSideHip, Ss)
                        Case "P1111-W"
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                Case Else
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
            End Select

            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(Inseam, dpP1, BCrotchPt)
        End If

        If udtStyle.PantsHemline = 3 Then
            LocateMid(Ss, Inseam, P0)
            dpP1.X = P0.X
            dpP1.Y = P0.Y + udtSetting.GodetHeight
            DrawPleatCenter(dpP1, P0)

            dpP0.X = P0.X + udtSetting.SeamAll
            dpP0.Y = P0.Y
            DrawPleatCenter(dpP0, dpP1)

            dpP0.X = P0.X - udtSetting.SeamAll
            dpP0.Y = P0.Y
            DrawPleatCenter(dpP0, dpP1)

            FilledCircleMarking(dpP1)
        End If

        ' The hem handling matches the front routine with the allowance verticals mirrored. Leg
        ' style 3 again leaves gdBHemline unchanged.
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                Select Case udtStyle.PantsHemline
                    Case 0
                        Select Case udtStyle.StyleName
                            Case "P1101-W"
                                AddLineBP(Ss, Inseam)
                            Case Else
                                DrawHemline(Ss, Inseam)
                        End Select
                    Case 3, 4
                        AddLineBP(Ss, Inseam)
                End Select
                gdBHemline = LINELENGTH(Ss, Inseam)
            Case 3
                dpP1.X = Inseam.X + 1
                dpP1.Y = Inseam.Y - 0.25
                AddArcBP(Ss, dpP1, Inseam)
            Case 4
                Select Case udtStyle.PantsHemline
                    Case 2, 3, 4, 6, 7, 8, 9, 10, 11
                        AddLineBP(Ss, Inseam)
                    Case Else
                        DrawHemline(Ss, Inseam)
                        If udtSetting.SeamAll > 0 Then
                            Select Case giGarmentType
                                ' For Chepcaw_Pants the side-seam allowance vertical is skipped
                                ' when LStyle is eSleeveType.Frontline. The inseam vertical and
                                ' the joining line are drawn whenever SeamAll is positive.
                                Case eGarmentType.Chepcaw_Pants
                                    If Not udtStyle.LStyle = eSleeveType.Frontline Then 'added code on May 23rd 2018 removing the back sleeve in the cheapcow, sleeve  for front line style
                                        dpP0.X = Ss.X + udtSetting.SeamAll
                                        dpP0.Y = Ss.Y
                                        dpP1.X = Ss.X + udtSetting.SeamAll
                                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                Case Else
                                    dpP0.X = Ss.X + udtSetting.SeamAll
                                    dpP0.Y = Ss.Y
                                    dpP1.X = Ss.X + udtSetting.SeamAll
                                    dpP1.Y = Ss.Y - udtSetting.HemWidth
                                    DrawHemlineSeam(dpP0, dpP1)
                            End Select


                            dpP0.X = Inseam.X - udtSetting.SeamAll
                            dpP0.Y = Inseam.Y
                            dpP1.X = Inseam.X - udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = Inseam.X - udtSetting.SeamAll
                            dpP0.Y = Inseam.Y - udtSetting.HemWidth
                            dpP1.X = Ss.X + udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
                gdBHemline = LINELENGTH(Ss, Inseam)
        End Select

        ' The ruffle length is the sum of both hem widths. A leg style 3 on either side leaves the
        ' older value in that side's term.
        gdRuffleLength = gdFHemline + gdBHemline

    End Sub

    ''' <summary>
    ''' Pleated variant of DrawPantsFrontSSInseam. The side seam starts from FSideHipNew, while the
    ''' knee and hem construction still uses FSideHip, FGrain and FHem. Ss and Inseam are ByVal, so
    ''' the style 3 flare changes only local copies and the caller keeps the unflared corners. There
    ''' is no yoke adjustment, and the knee Y is computed inline as FSideWaist.Y - KneeDepth +
    ''' SsDrop.
    ''' </summary>
    Friend Sub DrawPleatedPantsFrontSSInseam(ByVal FSideHip As Point2d, ByVal FSideHipNew As Point2d, ByVal FSideWaist As Point2d, ByVal FCrotchExt As Double, ByVal CrotchPt As Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByVal Ss As Point2d, ByVal Inseam As Point2d)
        'PLEATED

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    ' The side seam starts at the pleated hip point FSideHipNew, lowered by 1 +
                    ' HipShape, while the knee point below still comes from the original FSideHip.
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)


                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = CrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = CrotchPt.Y - FCrotchExt
                    AddArcBP(CrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = CrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                Case 1
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, Ss)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(CrotchPt, dpP1, dpP2)

                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                Case 3
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(dpP0, Ss)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(CrotchPt, dpP1, dpP2)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, dpP1)
                Case 4

                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)


                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = CrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = CrotchPt.Y - FCrotchExt
                    AddArcBP(CrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = CrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                Case 5
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    AddArcBP(dpP0, dpP1, Ss)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(CrotchPt, dpP1, dpP2)

                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    AddArcBP(dpP0, dpP1, Inseam)
            End Select
        Else
            ' In the short branch the side seam top is only 1 lower in Y than FSideHipNew;
            ' HipShape is not applied here, unlike in the long branch.
            dpP0.X = FSideHipNew.X
            dpP0.Y = FSideHipNew.Y - 1
            AddLineBP(dpP0, Ss)


            dpP0.X = FCrotchExt
            dpP0.Y = CrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(dpP0, dpP1, Inseam)
        End If

        If udtStyle.PantsHemline = 3 Then
            LocateMid(Ss, Inseam, P0)
            dpP1.X = P0.X
            dpP1.Y = P0.Y + udtSetting.GodetHeight
            DrawPleatCenter(dpP1, P0)

            dpP0.X = P0.X + udtSetting.SeamAll
            dpP0.Y = P0.Y
            DrawPleatCenter(dpP0, dpP1)

            dpP0.X = P0.X - udtSetting.SeamAll
            dpP0.Y = P0.Y
            DrawPleatCenter(dpP0, dpP1)

            FilledCircleMarking(dpP1)
        End If

        Select Case udtStyle.PantLegStyle
            ' These are the same hem rules as the plain front routine, but option 0 always calls
            ' DrawHemline, with no exception by style name.
            Case 1, 2, 5
                Select Case udtStyle.PantsHemline
                    Case 0
                        DrawHemline(Ss, Inseam)
                    Case 3, 4
                        AddLineBP(Ss, Inseam)
                End Select
                gdFHemline = LINELENGTH(Ss, Inseam)
            Case 3
                dpP1.X = Inseam.X - 1
                dpP1.Y = Inseam.Y - 0.25
                AddArcBP(Ss, dpP1, Inseam)

            Case 4
                ' Only PantsHemline 2 gets a plain line. Every other option gets DrawHemline and,
                ' when SeamAll is positive, the allowance box, without the Chepcaw_Pants exception
                ' used in the plain front routine.
                If udtStyle.PantsHemline = 2 Then
                    AddLineBP(Ss, Inseam)
                Else
                    DrawHemline(Ss, Inseam)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = Ss.X - udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = Ss.X - udtSetting.SeamAll
                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - udtSetting.HemWidth
                        dpP1.X = Ss.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If

                gdFHemline = LINELENGTH(Ss, Inseam)
        End Select
    End Sub

    ''' <summary>
    ''' Draws a front stirrup from the hem corners. An arc runs from P0 (1.125 in from Inseam along
    ''' the hem) through P2 (0.625 from the hem midpoint toward the knee midpoint) to P1 (1.125 in
    ''' from Ss). Each corner then gets a strap of three lines: corner to P3, P3 to P4, and P4 to
    ''' the arc end on that side. It overwrites the module MidHem, MidKnee and P0–P4.
    ''' </summary>
    Friend Sub StirrupsFront(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal FKneeInseam As Point2d, ByVal FKneeSs As Point2d)

        LocateMid(Inseam, Ss, MidHem)
        LocateMid(FKneeInseam, FKneeSs, MidKnee)

        Locate(Inseam, Ss, 1.125, P0)
        Locate(Ss, Inseam, 1.125, P1)
        Locate(MidHem, MidKnee, 0.625, P2)
        AddArcBP(P0, P2, P1)

        ' P3 comes from Locate on the corner-to-knee line with distance -2. P4 starts 1 from P3
        ' back toward the corner and is then turned at P3 by gdRAngle. The other corner below uses
        ' the opposite sign.
        Locate(Inseam, FKneeInseam, -2, P3)
        Locate(P3, Inseam, 1, P4)
        LinePt(P3, P4, 1, gdRAngle, P4)
        AddLineBP(Inseam, P3)
        AddLineBP(P3, P4)
        AddLineBP(P4, P0)

        Locate(Ss, FKneeSs, -2, P3)
        Locate(P3, Ss, 1, P4)
        LinePt(P3, P4, 1, -gdRAngle, P4)
        AddLineBP(Ss, P3)
        AddLineBP(P3, P4)
        AddLineBP(P4, P1)
    End Sub

    ''' <summary>
    ''' Same stirrup construction as StirrupsFront, with the gdRAngle signs swapped on both straps
    ''' to match the mirrored back leg.
    ''' </summary>
    Friend Sub StirrupsBack(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal BKneeInseam As Point2d, ByVal BKneeSs As Point2d)

        LocateMid(Inseam, Ss, MidHem)
        LocateMid(BKneeInseam, BKneeSs, MidKnee)

        Locate(Inseam, Ss, 1.125, P0)
        Locate(Ss, Inseam, 1.125, P1)
        Locate(MidHem, MidKnee, 0.625, P2)
        AddArcBP(P0, P2, P1)

        Locate(Inseam, BKneeInseam, -2, P3)
        Locate(P3, Inseam, 1, P4)
        LinePt(P3, P4, 1, -gdRAngle, P4)
        AddLineBP(Inseam, P3)
        AddLineBP(P3, P4)
        AddLineBP(P4, P0)

        Locate(Ss, BKneeSs, -2, P3)
        Locate(P3, Ss, 1, P4)
        LinePt(P3, P4, 1, gdRAngle, P4)
        AddLineBP(Ss, P3)
        AddLineBP(P3, P4)
        AddLineBP(P4, P1)
    End Sub

    ''' <summary>
    ''' Draws a rolled cuff at both ends of a hem line. Each side gets a fold edge CuffWidth long,
    ''' turned off the side line, followed by offset lines one and two CuffWidths further along Y.
    ''' The cross lines are drawn with DrawHemline or as plain lines depending on whether the style
    ''' is named Hiking. CuffWidth is PantCuffWidth for Chepcaw_Pants and SleeveCuffWidth otherwise.
    ''' </summary>
    Friend Sub RolledCuff(ByVal LeftTop As Point2d, ByVal LeftBot As Point2d, _
                          ByVal RightTop As Point2d, ByVal RightBot As Point2d)
        Dim CuffWidth As Double
        If giGarmentType = eGarmentType.Chepcaw_Pants Then
            CuffWidth = udtSetting.PantCuffWidth
        Else
            CuffWidth = udtSetting.SleeveCuffWidth
        End If

        'Left Rolled Cuff
        '11.7
        Locate(LeftBot, LeftTop, CuffWidth, P0)
        dpP1.X = dpP0.X - CuffWidth
        dpP1.Y = LeftBot.Y
        ' CalcAngle measures the side line against a horizontal reference, and LinePt turns by
        ' twice that angle, so P1 ends CuffWidth from LeftBot at the doubled angle.
        DartAngle = CalcAngle(LeftBot, P0, dpP1)
        LinePt(LeftBot, P0, CuffWidth, DartAngle * 2, P1)
        AddLineBP(LeftBot, P1)

        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        AddLineBP(dpP0, P1)

        ' The Hiking style leaves out the diagonal second-step line on each side and the outermost
        ' cross line, and it draws the middle cross line plain.
        If Not udtStyle.StyleName = "Hiking" Then
            dpP0.X = LeftBot.X
            dpP0.Y = P1.Y - CuffWidth
            dpP1.X = P1.X
            dpP1.Y = P1.Y - CuffWidth * 2
            AddLineBP(dpP0, dpP1)
        End If


        'Right Rolled Cuff
        Locate(RightBot, RightTop, CuffWidth, P0)
        dpP1.X = dpP0.X - CuffWidth
        dpP1.Y = RightBot.Y
        DartAngle = CalcAngle(RightBot, P0, dpP1)
        LinePt(RightBot, P0, CuffWidth, DartAngle * 2, P2)
        ' P2 takes P1's Y so the right and left turned corners are level, which keeps every cross
        ' line between them horizontal.
        P2.Y = P1.Y 'Adjust for Open End contruction
        AddLineBP(RightBot, P2)

        dpP0.X = RightBot.X
        dpP0.Y = P2.Y - CuffWidth
        AddLineBP(dpP0, P2)
        ' The first fold line joins the two turned corners, P1 and P2.
        DrawHemline(P1, P2)

        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        dpP1.X = RightBot.X
        dpP1.Y = P2.Y - CuffWidth
        If udtStyle.StyleName = "Hiking" Then
            AddLineBP(dpP0, dpP1)
        Else
            DrawHemline(dpP0, dpP1)
        End If

        If Not udtStyle.StyleName = "Hiking" Then
            dpP0.X = RightBot.X
            dpP0.Y = P2.Y - CuffWidth
            dpP1.X = P2.X
            dpP1.Y = P2.Y - CuffWidth * 2
            AddLineBP(dpP0, dpP1)

            dpP0.X = P1.X
            dpP0.Y = P1.Y - CuffWidth * 2
            dpP1.X = P2.X
            dpP1.Y = P2.Y - CuffWidth * 2
            AddLineBP(dpP0, dpP1)
        End If

        ' The routine finishes with the original hem line from LeftBot to RightBot.
        DrawHemline(LeftBot, RightBot)
    End Sub

    ''' <summary>
    ''' Draws the same left fold, offset line and diagonal as RolledCuff, and the right fold and
    ''' offset line, but no cross lines and no hem lines. The right corner P2 keeps its own Y. The
    ''' arguments are ByRef but are not changed.
    ''' </summary>
    Friend Sub ZipperOverlap(ByRef LeftTop As Point2d, ByRef LeftBot As Point2d, _
                   ByRef RightTop As Point2d, ByRef RightBot As Point2d)
        '09-24-06
        Dim CuffWidth As Double
        If giGarmentType = eGarmentType.Chepcaw_Pants Then
            CuffWidth = udtSetting.PantCuffWidth
        Else
            CuffWidth = udtSetting.SleeveCuffWidth
        End If

        'Left Rolled Cuff
        '11.7
        Locate(LeftBot, LeftTop, CuffWidth, P0)
        dpP1.X = dpP0.X - CuffWidth
        dpP1.Y = LeftBot.Y
        DartAngle = CalcAngle(LeftBot, P0, dpP1)
        LinePt(LeftBot, P0, CuffWidth, DartAngle * 2, P1)
        AddLineBP(LeftBot, P1)

        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        AddLineBP(dpP0, P1)


        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        dpP1.X = P1.X
        dpP1.Y = P1.Y - CuffWidth * 2
        AddLineBP(dpP0, dpP1)

        'Right Rolled Cuff
        Locate(RightBot, RightTop, CuffWidth, P0)
        dpP1.X = dpP0.X - CuffWidth
        dpP1.Y = RightBot.Y
        DartAngle = CalcAngle(RightBot, P0, dpP1)
        LinePt(RightBot, P0, CuffWidth, DartAngle * 2, P2)
        AddLineBP(RightBot, P2)

        dpP0.X = RightBot.X
        dpP0.Y = P2.Y - CuffWidth
        AddLineBP(dpP0, P2)
    End Sub

    ''' <summary>
    ''' Rolled cuff for straight sides. Instead of folding by an angle, the turned corners P1 and P2
    ''' sit 1/8 outside each bottom corner in X and CuffWidth away in Y. For example, LeftBot (0, 0)
    ''' with CuffWidth 2 gives P1 (-0.125, -2). The zigzag lines then reach Y -4 and -6, and hem
    ''' lines cross at P1–P2, at the -4 level and at LeftBot–RightBot, with a plain line at -6.
    ''' </summary>
    Friend Sub StraightLegRolledCuff(ByRef LeftTop As Point2d, ByRef LeftBot As Point2d, _
                                     ByRef RightBot As Point2d)
        Dim CuffWidth As Double
        If giGarmentType = eGarmentType.Chepcaw_Pants Then
            CuffWidth = udtSetting.PantCuffWidth
        Else
            CuffWidth = udtSetting.SleeveCuffWidth
        End If

        'Left Rolled Cuff
        Locate(LeftBot, LeftTop, CuffWidth, P0)

        P1.X = LeftBot.X - 1 / 8
        P1.Y = LeftBot.Y - CuffWidth
        AddLineBP(LeftBot, P1)

        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        AddLineBP(dpP0, P1)

        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        dpP1.X = P1.X
        dpP1.Y = P1.Y - CuffWidth * 2
        AddLineBP(dpP0, dpP1)

        'Right Rolled Cuff
        P2.X = RightBot.X + 1 / 8
        P2.Y = RightBot.Y - CuffWidth
        AddLineBP(RightBot, P2)

        dpP0.X = RightBot.X
        dpP0.Y = P2.Y - CuffWidth
        AddLineBP(dpP0, P2)

        dpP0.X = RightBot.X
        dpP0.Y = P2.Y - CuffWidth
        dpP1.X = P2.X
        dpP1.Y = P2.Y - CuffWidth * 2
        AddLineBP(dpP0, dpP1)

        DrawHemline(P1, P2)

        'Sleeve Hemline
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        dpP1.X = RightBot.X
        dpP1.Y = P2.Y - CuffWidth
        DrawHemline(dpP0, dpP1)
        dpP0.X = P1.X
        dpP0.Y = P1.Y - CuffWidth * 2
        dpP1.X = P2.X
        dpP1.Y = P2.Y - CuffWidth * 2
        AddLineBP(dpP0, dpP1)

        DrawHemline(LeftBot, RightBot)
    End Sub

    ''' <summary>
    ''' Draws the front high-waist band. Points DartLength along the side edge (FSideWaist toward
    ''' LeftBot) and the centre edge (CfWaistPt toward RightBot) are each turned by twice
    ''' CalcAngle's angle, giving P1 and P2, which are joined. The first dart's legs then run from
    ''' RDart1 and LDart1 to DartPt1, and a centre line runs from LFDartLength off CfWaistPt.Y to
    ''' DartPt1.
    ''' </summary>
    Friend Sub DrawPantsFrontHighWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, _
                                       ByVal CfWaistPt As Point2d, _
                                       ByVal RightBot As Point2d, ByVal FSideWaist As Point2d, _
                                       ByVal LeftBot As Point2d)

        'Dart Length = 2.50
        Dim DartLength As Double = 2.5

        Locate(FSideWaist, LeftBot, DartLength, P0)
        dpP1.X = dpP0.X - DartLength
        dpP1.Y = FSideWaist.Y
        DartAngle = CalcAngle(FSideWaist, P0, dpP1)
        LinePt(FSideWaist, P0, DartLength, DartAngle * 2, P1)
        AddLineBP(FSideWaist, P1)

        Locate(CfWaistPt, RightBot, DartLength, P0)
        dpP1.X = dpP0.X - DartLength
        dpP1.Y = CfWaistPt.Y
        DartAngle = CalcAngle(CfWaistPt, P0, dpP1)
        LinePt(CfWaistPt, P0, DartLength, DartAngle * 2, P2)
        AddLineBP(CfWaistPt, P2)
        AddLineBP(P1, P2)
        LocateMid(RDart1, LDart1, P0)


        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        dpP1.X = P0.X
        dpP1.Y = CfWaistPt.Y + udtSetting.LFDartLength
        ' DartPt1 is the FindInt result for the band line P1–P2 and the vertical through the dart
        ' midpoint P0. It is stored in the module field, so it is the shared end of both dart
        ' legs.
        FindInt(P1, P2, P0, dpP0, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)

        dpP0.X = DartPt1.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        DrawDartLeg(dpP0, DartPt1)
    End Sub

    ''' <summary>
    ''' Back version of DrawPantsFrontHighWaist, with LeftTop and RightTop as the band's corners.
    ''' The dart centre line starts LBDartLength from the module CbWaistPt, so it depends on the
    ''' last GetPantDimensions call rather than on an argument.
    ''' </summary>
    Friend Sub DrawPantsBackHighWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, _
                                      ByVal RightTop As Point2d, ByVal RightBot As Point2d, _
                                      ByVal LeftTop As Point2d, ByVal LeftBot As Point2d)
        Dim DartLength As Double = 2.5

        Locate(LeftTop, LeftBot, DartLength, P0)
        dpP1.X = dpP0.X - DartLength
        dpP1.Y = LeftTop.Y
        DartAngle = CalcAngle(LeftTop, P0, dpP1)
        LinePt(LeftTop, P0, DartLength, DartAngle * 2, P1)
        AddLineBP(LeftTop, P1)

        Locate(RightTop, RightBot, DartLength, P0)
        dpP1.X = dpP0.X - DartLength
        dpP1.Y = RightTop.Y
        DartAngle = CalcAngle(RightTop, P0, dpP1)
        LinePt(RightTop, P0, DartLength, DartAngle * 2, P2)
        AddLineBP(RightTop, P2)
        AddLineBP(P1, P2)
        LocateMid(RDart1, LDart1, P0)


        dpP0.X = P0.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y + udtSetting.LBDartLength
        FindInt(P1, P2, P0, dpP0, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)

        dpP0.X = DartPt1.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        DrawDartLeg(dpP0, DartPt1)
    End Sub

    ''' <summary>
    ''' Draws the front leg seams for the listed style names on separate CAD layers: side seam work
    ''' on layer 109 with colLSFront, inseam and crotch on 108 with colLFront, and the extra panel
    ''' hem on 110 with colLSSFront. For Ruched, P1102-W and 12 Gore it first builds a second hem
    ''' pair, FHemB and FCenterHemB. Each SetLayer/SetColor pair comes before the lines meant for
    ''' it, because the drawing calls take no layer argument.
    ''' </summary>
    Friend Sub DrawPrincessPantsFrontSSInseam(ByVal FCenterHem As Point2d, ByVal FPanelHem As Point2d, ByRef FSideHip As Point2d, ByRef FSideWaist As Point2d, ByRef FCrotchExt As Double, ByRef CrotchPt As Point2d, ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)
        Dim FHemB As Point2d, FCenterHemB As Point2d
        Select Case udtStyle.StyleName
            Case "Ruched", "P1102-W"
                FHemB.X = FCenterHem.X
                ' FHemB lies FinLength lower in Y than FCenterHem, since 2 * FinLength - FinLength
                ' is just FinLength; a FinLength of 20 puts it 20 lower.
                FHemB.Y = FCenterHem.Y - (2 * udtSetting.FinLength - udtSetting.FinLength)
                FCenterHemB.X = FPanelHem.X
                FCenterHemB.Y = FHemB.Y
            Case "12 Gore"
                FHemB.X = FCenterHem.X
                FHemB.Y = FCenterHem.Y
                FCenterHemB.X = FPanelHem.X
                FCenterHemB.Y = FHemB.Y
            Case Else
        End Select

        ' Ruching sets FHemB the same way whatever the style name, which overrides the 12 Gore
        ' value when both apply.
        If udtStyle.Ruching Then
            FHemB.X = FCenterHem.X
            FHemB.Y = FCenterHem.Y - (2 * udtSetting.FinLength - udtSetting.FinLength)
        End If

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = CrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = CrotchPt.Y - FCrotchExt
                    AddArcBP(CrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = CrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                Case 1
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, Ss)

                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    ' Unlike the plain front routine, the crotch arc here starts at (FCrotchExt,
                    ' CrotchPt.Y) instead of at CrotchPt itself.
                    dpP0.X = FCrotchExt
                    dpP0.Y = CrotchPt.Y
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(dpP0, dpP1, dpP2)

                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, Inseam)
                Case 3
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(dpP0, Ss)

                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP0.X = FCrotchExt
                    dpP0.Y = CrotchPt.Y
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(dpP0, dpP1, dpP2)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, dpP1)
                Case 4
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP0.X = FCrotchExt
                    dpP0.Y = CrotchPt.Y
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = CrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = CrotchPt.Y - FCrotchExt
                    AddArcBP(dpP0, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = CrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                Case 5
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    AddArcBP(dpP0, dpP1, Ss)

                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(CrotchPt, dpP1, dpP2)

                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    AddArcBP(dpP0, dpP1, Inseam)
            End Select
        Else
            ' Short legs draw a straight line from (FCrotchExt, CrotchPt.Y) to Inseam here, not an
            ' arc.
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(dpP0, Ss)
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            dpP0.X = FCrotchExt
            dpP0.Y = CrotchPt.Y
            AddLineBP(dpP0, Inseam)
        End If

        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                Select Case udtStyle.StyleName
                    ' These styles draw three hem pieces: the extra panel hem FCenterHemB–FHemB on
                    ' layer 110 (with connecting lines for Ruched and P1102-W), Ss–FPanelHem on
                    ' 109, and Inseam–FCenterHem on 108.
                    Case "12 Gore", "Ruched", "P1102-W"
                        gActiveCAD.SetLayer(-1, 110)
                        gActiveCAD.SetColor(-1, colLSSFront)
                        If udtStyle.StyleName = "Ruched" Or udtStyle.StyleName = "P1102-W" Then
                            AddLineBP(FPanelHem, FCenterHemB)
                            AddLineBP(FCenterHem, FHemB)
                        End If
                        DrawHemline(FCenterHemB, FHemB)

                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)
                        DrawHemline(Ss, FPanelHem)

                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                        DrawHemline(Inseam, FCenterHem)
                    Case Else
                        Select Case giGarmentType
                            Case eGarmentType.Overall
                                ' Overall garments of eLength.Regular get plain lines instead of
                                ' DrawHemline for both halves of the hem.
                                Select Case udtStyle.ULength
                                    Case eLength.Regular
                                        gActiveCAD.SetLayer(-1, 109)
                                        gActiveCAD.SetColor(-1, colLSFront)
                                        AddLineBP(Ss, FCenterHem)
                                        gActiveCAD.SetLayer(-1, 108)
                                        gActiveCAD.SetColor(-1, colLFront)
                                        AddLineBP(Inseam, FCenterHem)
                                    Case Else
                                        gActiveCAD.SetLayer(-1, 109)
                                        gActiveCAD.SetColor(-1, colLSFront)
                                        DrawHemline(Ss, FCenterHem)

                                        gActiveCAD.SetLayer(-1, 108)
                                        gActiveCAD.SetColor(-1, colLFront)
                                        DrawHemline(Inseam, FCenterHem)
                                End Select
                            Case Else
                                gActiveCAD.SetLayer(-1, 109)
                                gActiveCAD.SetColor(-1, colLSFront)
                                DrawHemline(Ss, FCenterHem)

                                gActiveCAD.SetLayer(-1, 108)
                                gActiveCAD.SetColor(-1, colLFront)
                                DrawHemline(Inseam, FCenterHem)
                        End Select
                End Select
            Case 4
                Select Case udtStyle.StyleName
                    Case "12 Gore", "Ruched", "P1102-W"
                        'Front Skirt
                        gActiveCAD.SetLayer(-1, 110)
                        gActiveCAD.SetColor(-1, colLSSFront)

                        ' eHemlineOption.NoHemLine gives plain lines with no allowance box; any
                        ' other option draws the hem plus a box when SeamAll is positive.
                        If udtStyle.PantsHemline = eHemlineOption.NoHemLine Then
                            AddLineBP(FHemB, FCenterHemB)
                        Else
                            If udtStyle.StyleName = "Ruched" Or udtStyle.StyleName = "P1102-W" Then
                                AddLineBP(FPanelHem, FCenterHemB)
                                AddLineBP(FCenterHem, FHemB)
                            End If

                            DrawHemline(FHemB, FCenterHemB)
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = FHemB.X + udtSetting.SeamAll
                                dpP0.Y = FHemB.Y
                                dpP1.X = FHemB.X + udtSetting.SeamAll
                                dpP1.Y = FHemB.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = FCenterHemB.X - udtSetting.SeamAll
                                dpP0.Y = FCenterHemB.Y
                                dpP1.X = FCenterHemB.X - udtSetting.SeamAll
                                dpP1.Y = FCenterHemB.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = FHemB.X + udtSetting.SeamAll
                                dpP0.Y = FCenterHemB.Y - udtSetting.HemWidth
                                dpP1.X = FCenterHemB.X - udtSetting.SeamAll
                                dpP1.Y = FCenterHemB.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)
                            End If
                        End If
                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)

                        If udtStyle.PantsHemline = eHemlineOption.NoHemLine Then
                            AddLineBP(Ss, FPanelHem)
                        Else
                            '10.4
                            DrawHemline(Ss, FPanelHem)
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = FPanelHem.X + udtSetting.SeamAll
                                dpP0.Y = FPanelHem.Y
                                dpP1.X = FPanelHem.X + udtSetting.SeamAll
                                dpP1.Y = FPanelHem.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = Ss.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = Ss.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = FPanelHem.X + udtSetting.SeamAll
                                dpP0.Y = FPanelHem.Y - udtSetting.HemWidth
                                dpP1.X = Ss.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)
                            End If
                        End If

                        'Back Skirt
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                        ' The inseam half of the hem starts at FCenterHem.X but at Inseam's Y, so
                        ' it stays level even if FCenterHem.Y differs.
                        dpP0.X = FCenterHem.X
                        dpP0.Y = Inseam.Y
                        If udtStyle.PantsHemline = eHemlineOption.NoHemLine Then
                            AddLineBP(dpP0, Inseam)
                        Else
                            DrawHemline(dpP0, Inseam)
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = Inseam.X + udtSetting.SeamAll
                                dpP0.Y = Inseam.Y
                                dpP1.X = Inseam.X + udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = FCenterHem.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = FCenterHem.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = Inseam.X + udtSetting.SeamAll
                                dpP0.Y = Inseam.Y - udtSetting.HemWidth
                                dpP1.X = FCenterHem.X - udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)
                            End If
                        End If

                        ' Among the princess hem branches, gdFHemline is set only in leg style 4.
                        gdFHemline = LINELENGTH(Ss, Inseam)
                    Case Else
                        'Front Skirt
                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)

                        ' The side half of the hem ends at FCenterHem.X but at Ss's Y.
                        dpP0.X = FCenterHem.X
                        dpP0.Y = Ss.Y
                        If udtStyle.PantsHemline = eHemlineOption.NoHemLine Then
                            AddLineBP(Ss, dpP0)
                        Else
                            Select Case giGarmentType
                                Case eGarmentType.Overall
                                    Select Case udtStyle.ULength
                                        Case eLength.Regular
                                            AddLineBP(Ss, dpP0)
                                        Case Else
                                            DrawHemline(Ss, dpP0)
                                    End Select
                                Case Else
                                    DrawHemline(Ss, dpP0)
                            End Select
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = FCenterHem.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = FCenterHem.X + udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = Ss.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = Ss.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = FCenterHem.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y - udtSetting.HemWidth
                                dpP1.X = Ss.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)
                            End If
                        End If

                        'Back Skirt
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                        dpP0.X = FCenterHem.X
                        dpP0.Y = Inseam.Y
                        If udtStyle.PantsHemline = eHemlineOption.NoHemLine Then
                            AddLineBP(dpP0, Inseam)
                        Else
                            Select Case giGarmentType
                                Case eGarmentType.Overall
                                    Select Case udtStyle.ULength
                                        Case eLength.Regular
                                            AddLineBP(dpP0, Inseam)
                                        Case Else
                                            DrawHemline(dpP0, Inseam)
                                    End Select
                                Case Else
                                    DrawHemline(dpP0, Inseam)
                            End Select

                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = Inseam.X + udtSetting.SeamAll
                                dpP0.Y = Inseam.Y
                                dpP1.X = Inseam.X + udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = FCenterHem.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = FCenterHem.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = Inseam.X + udtSetting.SeamAll
                                dpP0.Y = Inseam.Y - udtSetting.HemWidth
                                dpP1.X = FCenterHem.X - udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)
                            End If
                        End If

                        gdFHemline = LINELENGTH(Ss, Inseam)
                End Select
            Case 3
                ' Leg style 3 uses plain lines only, with no hem allowance.
                Select Case udtStyle.StyleName
                    Case "12 Gore", "Ruched", "P1102-W"
                        gActiveCAD.SetLayer(-1, 110)
                        gActiveCAD.SetColor(-1, colLSSFront)
                        If udtStyle.StyleName = "Ruched" Or udtStyle.StyleName = "P1102-W" Then
                            AddLineBP(FPanelHem, FCenterHemB)
                            AddLineBP(FCenterHem, FHemB)
                        End If
                        AddLineBP(FCenterHemB, FHemB)

                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)
                        AddLineBP(Ss, FPanelHem)

                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                        AddLineBP(Inseam, FCenterHem)
                    Case Else
                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)
                        AddLineBP(Ss, FCenterHem)

                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                        AddLineBP(Inseam, FCenterHem)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart of the front princess routine. It uses layer 113 with colLSBack for the
    ''' side seam, 112 with colLBack for the inseam and crotch, and 114 with colLSSBack for the
    ''' extra panel. No Ruching override is applied here. In leg style 2 and for short legs, the
    ''' back inseam is a single straight line from Inseam to BCrotchPt.
    ''' </summary>
    Friend Sub DrawPrincessPantsBackSSInseam(ByVal BCenterHem As Point2d, ByVal BPanelHem As Point2d, ByRef BSideHip As Point2d, ByRef BSideWaist As Point2d, ByRef BCrotchExt As Double, ByRef BCrotchPt As Point2d, ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)
        Dim BHemB As Point2d, BCenterHemB As Point2d
        Select Case udtStyle.StyleName
            Case "Ruched", "P1102-W"
                BHemB.X = BCenterHem.X
                ' As on the front, BHemB ends up FinLength lower in Y than BCenterHem.
                BHemB.Y = BCenterHem.Y - (2 * udtSetting.FinLength - udtSetting.FinLength)
                BCenterHemB.X = BPanelHem.X
                BCenterHemB.Y = BHemB.Y
            Case "12 Gore"
                BHemB.X = BCenterHem.X
                BHemB.Y = BCenterHem.Y
                BCenterHemB.X = BPanelHem.X
                BCenterHemB.Y = BHemB.Y
            Case Else
        End Select

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)


                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    AddLineBP(Inseam, BCrotchPt)
                Case 1
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, Ss)

                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    AddArcBP(dpP0, dpP1, BCrotchPt)

                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(Inseam, dpP1)
                Case 3
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Ss)
                    LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    AddLineBP(dpP0, Ss)

                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(BCrotchPt, dpP1, dpP2)

                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Inseam)
                    LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    AddLineBP(dpP0, Inseam)
                Case 4
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)

                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(BCrotchPt, dpP1, dpP2)
                    AddLineBP(Inseam, dpP2)

                Case 5
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    AddArcBP(dpP0, dpP1, Ss)

                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    AddArcBP(dpP0, dpP1, BCrotchPt)

                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    AddArcBP(dpP0, dpP1, Inseam)
            End Select
        Else
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(dpP0, Ss)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            AddLineBP(Inseam, BCrotchPt)
        End If

        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                Select Case udtStyle.StyleName
                    Case "12 Gore", "Ruched", "P1102-W"
                        gActiveCAD.SetLayer(-1, 114)
                        gActiveCAD.SetColor(-1, colLSSBack)

                        If udtStyle.StyleName = "Ruched" Or udtStyle.StyleName = "P1102-W" Then
                            AddLineBP(BPanelHem, BCenterHemB)
                            AddLineBP(BCenterHem, BHemB)
                        End If
                        DrawHemline(BCenterHemB, BHemB)

                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                        DrawHemline(Ss, BPanelHem)

                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                        DrawHemline(BCenterHem, Inseam)
                    Case Else
                        Select Case giGarmentType
                            Case eGarmentType.Overall
                                Select Case udtStyle.ULength
                                    Case eLength.Regular
                                        gActiveCAD.SetLayer(-1, 113)
                                        gActiveCAD.SetColor(-1, colLSBack)
                                        AddLineBP(Ss, BCenterHem)
                                        gActiveCAD.SetLayer(-1, 112)
                                        gActiveCAD.SetColor(-1, colLBack)
                                        AddLineBP(BCenterHem, Inseam)
                                    Case Else
                                        gActiveCAD.SetLayer(-1, 113)
                                        gActiveCAD.SetColor(-1, colLSBack)
                                        DrawHemline(Ss, BCenterHem)
                                        gActiveCAD.SetLayer(-1, 112)
                                        gActiveCAD.SetColor(-1, colLBack)
                                        DrawHemline(BCenterHem, Inseam)
                                End Select
                            Case Else
                                gActiveCAD.SetLayer(-1, 113)
                                gActiveCAD.SetColor(-1, colLSBack)
                                DrawHemline(Ss, BCenterHem)

                                gActiveCAD.SetLayer(-1, 112)
                                gActiveCAD.SetColor(-1, colLBack)
                                DrawHemline(BCenterHem, Inseam)
                        End Select
                End Select
            Case 4
                Select Case udtStyle.StyleName
                    Case "12 Gore", "Ruched", "P1102-W"
                        'Back Skirt
                        gActiveCAD.SetLayer(-1, 114)
                        gActiveCAD.SetColor(-1, colLSSBack)
                        If udtStyle.StyleName = "Ruched" Or udtStyle.StyleName = "P1102-W" Then
                            AddLineBP(BPanelHem, BCenterHemB)
                            AddLineBP(BCenterHem, BHemB)
                        End If

                        If udtStyle.PantsHemline = eHemlineOption.NoHemLine Then
                            AddLineBP(BCenterHemB, BHemB)
                        Else
                            DrawHemline(BCenterHemB, BHemB)
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = BHemB.X - udtSetting.SeamAll
                                dpP0.Y = BCenterHemB.Y
                                dpP1.X = BHemB.X - udtSetting.SeamAll
                                dpP1.Y = BCenterHemB.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = BCenterHemB.X + udtSetting.SeamAll
                                dpP0.Y = BCenterHemB.Y
                                dpP1.X = BCenterHemB.X + udtSetting.SeamAll
                                dpP1.Y = BCenterHemB.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)


                                dpP0.X = BHemB.X - udtSetting.SeamAll
                                dpP0.Y = BHemB.Y - udtSetting.HemWidth
                                dpP1.X = BCenterHemB.X + udtSetting.SeamAll
                                dpP1.Y = BCenterHemB.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)
                            End If
                        End If

                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                        If udtStyle.PantsHemline = eHemlineOption.NoHemLine Then
                            AddLineBP(Ss, BPanelHem)
                        Else
                            DrawHemline(Ss, BPanelHem)
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = BPanelHem.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = BPanelHem.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = Ss.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = Ss.X + udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = BPanelHem.X - udtSetting.SeamAll
                                dpP0.Y = BPanelHem.Y - udtSetting.HemWidth
                                dpP1.X = Ss.X + udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)
                            End If
                        End If

                        'Back Skirt
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                        If udtStyle.PantsHemline = eHemlineOption.NoHemLine Then
                            AddLineBP(BCenterHem, Inseam)
                        Else
                            DrawHemline(BCenterHem, Inseam)
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = Inseam.X - udtSetting.SeamAll
                                dpP0.Y = Inseam.Y
                                dpP1.X = Inseam.X - udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = BCenterHem.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = BCenterHem.X + udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = Inseam.X - udtSetting.SeamAll
                                dpP0.Y = Inseam.Y - udtSetting.HemWidth
                                dpP1.X = BCenterHem.X + udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)
                            End If
                        End If

                        gdBHemline = LINELENGTH(Ss, Inseam)
                    Case Else
                        'Back Skirt
                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                        If udtStyle.PantsHemline = eHemlineOption.NoHemLine Then
                            AddLineBP(Ss, BCenterHem)
                        Else
                            dpP0.X = BCenterHem.X
                            ' Only this call's copy of BCenterHem moves to Ss's Y, because the
                            ' parameter is ByVal. The side and inseam hem lines after this point
                            ' therefore meet at a level point.
                            BCenterHem.Y = Ss.Y
                            Select Case giGarmentType
                                Case eGarmentType.Overall
                                    Select Case udtStyle.ULength
                                        Case eLength.Regular
                                            AddLineBP(Ss, BCenterHem)
                                        Case Else
                                            DrawHemline(Ss, BCenterHem)
                                    End Select
                                Case Else
                                    DrawHemline(Ss, BCenterHem)
                            End Select
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = BCenterHem.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = BCenterHem.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = Ss.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = Ss.X + udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)


                                dpP0.X = BCenterHem.X - udtSetting.SeamAll
                                dpP0.Y = Inseam.Y - udtSetting.HemWidth
                                dpP1.X = Ss.X + udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)
                            End If
                        End If

                        'Back Skirt
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                        If udtStyle.PantsHemline = eHemlineOption.NoHemLine Then
                            AddLineBP(BCenterHem, Inseam)
                        Else
                            Select Case giGarmentType
                                Case eGarmentType.Overall
                                    Select Case udtStyle.ULength
                                        Case eLength.Regular
                                            AddLineBP(BCenterHem, Inseam)
                                        Case Else
                                            DrawHemline(BCenterHem, Inseam)
                                    End Select
                                Case Else
                                    DrawHemline(BCenterHem, Inseam)
                            End Select

                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = Inseam.X - udtSetting.SeamAll
                                dpP0.Y = Inseam.Y
                                dpP1.X = Inseam.X - udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = BCenterHem.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = BCenterHem.X + udtSetting.SeamAll
                                dpP1.Y = Ss.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)

                                dpP0.X = Inseam.X - udtSetting.SeamAll
                                dpP0.Y = Inseam.Y - udtSetting.HemWidth
                                dpP1.X = BCenterHem.X + udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - udtSetting.HemWidth
                                DrawHemline(dpP0, dpP1)
                            End If
                        End If
                        gdBHemline = LINELENGTH(Ss, Inseam)
                End Select
            Case 3
                Select Case udtStyle.StyleName
                    Case "12 Gore", "Ruched", "P1102-W"
                        gActiveCAD.SetLayer(-1, 114)
                        gActiveCAD.SetColor(-1, colLSSBack)
                        If udtStyle.StyleName = "Ruched" Or udtStyle.StyleName = "P1102-W" Then
                            AddLineBP(BPanelHem, BCenterHemB)
                            AddLineBP(BCenterHem, BHemB)
                        End If
                        AddLineBP(BHemB, BCenterHemB)

                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                        AddLineBP(Ss, BPanelHem)

                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                        AddLineBP(Inseam, BCenterHem)
                    Case Else
                        ' The meeting point of the two hem halves takes BCenterHem.X at Ss's Y.
                        dpP0.X = BCenterHem.X
                        dpP0.Y = Ss.Y
                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                        AddLineBP(Ss, dpP0)

                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                        AddLineBP(Inseam, dpP0)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Draws the front hem allowance for a straight leg whose hem lies at Y = FinLength. A HemWidth
    ''' vertical is drawn at the side hip X less SeamAll, and a fold line runs from its lower end
    ''' across to X 0. Layer 108 with colLFront is set first.
    ''' </summary>
    Friend Sub DrawPantStraightFrontHemline(ByVal FSideHip As Point2d, ByVal FinLength As Double)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        Dim dPrX As Double = FSideHip.X

        'Front Hemline & Side Seam
        dpP0.X = FSideHip.X - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = dPrX - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = dPrX - udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = 0
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Back version of the straight-leg allowance. The side vertical sits SeamAll toward larger X
    ''' from BSideHip.X, and the fold line runs to X -gdBodyWidth. This routine sets no layer or
    ''' color itself.
    ''' </summary>
    Friend Sub DrawPantStraightBackHemline(ByVal BSideHip As Point2d, ByVal FinLength As Double)

        Dim dBrX As Double = BSideHip.X

        'Back Hemline and Side Seams
        dpP0.X = BSideHip.X + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = dBrX + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = dBrX + udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Marks a side button closure on the front. A point BPt along the arc from FSideWaist through
    ''' two points at X -(gdBodyWidth - BHip) is turned by gdRAngle to give P0. Markings then follow
    ''' an arc at that X less BPt, the line from P0 to FSideWaist, and a vertical at the same X down
    ''' to (Sideseam - SkirtHipDepth) - 2.
    ''' </summary>
    Friend Sub SideButtonClosure(ByRef FSideWaist As Point2d, ByRef BHip As Double, _
                                 ByRef Sideseam As Double, ByRef SkirtHipDepth As Double)
        'The side button closure requires: 
        'Slant Length from the side of Front Pullover at .5[Hip by 1.5"], 
        'Seamline at the _of the Waist Silhouette
        'Button Point at 1/2[the Button Width]+ center of button placement
        Dim BPt As Double
        Dim BCenter As Double
        ' The two tests cover every width, so BCenter is always set. ButtonWidth 0.5 gives BCenter
        ' 1/4 and BPt 0.5; ButtonWidth 1 gives BCenter 1/2 and BPt 1.
        If udtSetting.ButtonWidth < 3 / 4 Then BCenter = 1 / 4
        If udtSetting.ButtonWidth >= 3 / 4 Then BCenter = 1 / 2
        BPt = udtSetting.ButtonWidth / 2 + BCenter

        ' FSideHip is not a parameter here; its Y comes from the module field filled by the last
        ' GetPantDimensions call.
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FSideHip.Y + 0.25
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = FSideHip.Y
        LocatePtArc(FSideWaist, dpP1, dpP2, BPt, P0)

        LinePt(FSideWaist, P0, BPt, gdRAngle, P0)

        dpP1.X = -(gdBodyWidth - BHip - BPt)
        dpP1.Y = FSideHip.Y + 0.25
        dpP2.X = -(gdBodyWidth - BHip - BPt)
        dpP2.Y = FSideHip.Y
        DrawArcMarkings(P0, dpP1, dpP2)
        DrawMarkings(P0, FSideWaist)

        dpP0.X = -(gdBodyWidth - BHip - BPt)
        dpP0.Y = FSideHip.Y
        dpP1.X = -(gdBodyWidth - BHip - BPt)
        dpP1.Y = (Sideseam - SkirtHipDepth) - 2
        DrawMarkings(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' When SeamAll is positive, draws hem allowance outlines for the two front panels split at
    ''' DartPt1: the inseam panel on layer 108 and the side panel on layer 109. Each panel gets a
    ''' HemWidth drop at the DartPt1 edge, moved SeamAll away from the dart, a fold corner found by
    ''' doubling CalcAngle's angle at the seam corner, and lines joining them. The DartPt1 parameter
    ''' hides the module field.
    ''' </summary>
    Friend Sub DrawPrincessPantsFrontHemline(ByVal DartPt1 As Point2d, ByVal Ss As Point2d, ByVal FSideHip As Point2d, ByVal Inseam As Point2d, ByVal FCrotchExt As Double, ByVal CrotchPt As Point2d)
        '10-28-05 v8
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        If udtSetting.SeamAll > 0 Then
            P1.X = DartPt1.X - udtSetting.SeamAll
            P1.Y = Ss.Y - udtSetting.HemWidth
            dpP0.X = DartPt1.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, P1)

            ' The inseam fold corner is turned from the allowance line toward the lower end of the
            ' crotch curve (FCrotchExt - 0.75 plus SeamAll), so the fold follows the inseam's
            ' slope.
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll
            dpP1.Y = CrotchPt.Y - FCrotchExt
            Locate(dpP0, dpP1, udtSetting.HemWidth, P0)

            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y
            DartAngle = CalcAngle(dpP0, P0, dpP1)
            LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, P2)
            DrawHemlineSeam(P1, P2)

            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, P2)
        End If

        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = Ss.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = FSideHip.X - udtSetting.SeamAll
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            Locate(dpP0, dpP1, udtSetting.HemWidth, P0)

            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y
            DartAngle = CalcAngle(dpP0, P0, dpP1)
            LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, P1)
            dpP0.X = Ss.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, P1)

            P2.X = DartPt1.X + udtSetting.SeamAll
            P2.Y = Ss.Y - udtSetting.HemWidth
            DrawHemlineSeam(P1, P2)

            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, P2)
        End If
    End Sub

    ''' <summary>
    ''' Back version of the panel hem allowances: the inseam panel on layer 112 and the side panel
    ''' on layer 113. On the inseam panel the fold line stops 1 unit beyond the inseam instead of
    ''' using an angled corner; on the side panel the corner is turned from the back side seam.
    ''' </summary>
    Friend Sub DrawPrincessPantsBackHemline(ByVal DartPt1 As Point2d, ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal BSideHip As Point2d)
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Dim POr As Point2d, POr1 As Point2d
        If udtSetting.SeamAll > 0 Then
            POr.X = DartPt1.X + udtSetting.SeamAll
            POr.Y = Ss.Y - udtSetting.HemWidth
            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, POr)

            POr1.X = Inseam.X - 1
            POr1.Y = POr.Y
            dpP0.X = Inseam.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, POr1)

            DrawHemlineSeam(POr, POr1)
        End If

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = Ss.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = BSideHip.X + udtSetting.SeamAll
            dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
            Locate(dpP0, dpP1, udtSetting.HemWidth, P0)

            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y
            DartAngle = CalcAngle(dpP0, P0, dpP1)
            LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, POr)

            dpP0.X = Ss.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, POr)

            POr1.X = DartPt1.X - udtSetting.SeamAll
            POr1.Y = POr.Y
            dpP0.X = DartPt1.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, POr1)

            DrawHemlineSeam(POr, POr1)

        End If
    End Sub

    ''' <summary>
    ''' Draws a faced waist band ElasticWidth deep. The side and centre edges are each turned by
    ''' twice CalcAngle's angle to give P1 and P2, which are joined. The waist darts are then drawn
    ''' according to NumFWaistDarts. Dart 1 reaches the band line at DartPt1, while darts 2 and 3
    ''' end ElasticWidth off CfWaistPt.Y with a centre line from LFDartLength on the other side.
    ''' </summary>
    Friend Sub DrawPantsFrontFacedWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, _
                                            ByVal RDart2 As Point2d, ByVal LDart2 As Point2d, _
                                            ByVal RDart3 As Point2d, ByVal LDart3 As Point2d, _
                                            ByVal CfWaistPt As Point2d, _
                                            ByVal RightBot As Point2d, ByVal FSideWaist As Point2d, _
                                            ByVal LeftBot As Point2d)

        Dim ElasticWidth As Double
        ElasticWidth = udtSetting.ElasticWidth

        Locate(FSideWaist, LeftBot, ElasticWidth, P0)
        dpP1.X = dpP0.X - ElasticWidth
        dpP1.Y = FSideWaist.Y
        DartAngle = CalcAngle(FSideWaist, P0, dpP1)
        LinePt(FSideWaist, P0, ElasticWidth, DartAngle * 2, P1)
        AddLineBP(FSideWaist, P1)

        Locate(CfWaistPt, RightBot, ElasticWidth, P0)
        dpP1.X = dpP0.X - ElasticWidth
        dpP1.Y = CfWaistPt.Y
        DartAngle = CalcAngle(CfWaistPt, P0, dpP1)
        LinePt(CfWaistPt, P0, ElasticWidth, DartAngle * 2, P2)

        AddLineBP(CfWaistPt, P2)
        AddLineBP(P1, P2)

        ' With zero front darts nothing is drawn past the band; any positive count draws dart 1
        ' ending at DartPt1 on the band line.
        If udtStyle.NumFWaistDarts > 0 Then
            LocateMid(RDart1, LDart1, P0)

            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + udtSetting.LFDartLength

            FindInt(P1, P2, P0, dpP0, DartPt1)
            DrawDartLeg(RDart1, DartPt1)
            DrawDartLeg(LDart1, DartPt1)

            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            DrawDartLeg(dpP0, DartPt1)

        End If

        ' With two darts, dart 2's legs meet at its midpoint X, ElasticWidth off CfWaistPt.Y, and
        ' a centre line runs from LFDartLength on the other side to that point.
        If udtStyle.NumFWaistDarts = 2 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + ElasticWidth
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + ElasticWidth
            DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + ElasticWidth
            DrawDartLeg(dpP0, dpP1)
        End If

        ' With three darts, darts 2 and 3 both get legs, but the centre line is drawn only through
        ' dart 3's midpoint.
        If udtStyle.NumFWaistDarts = 3 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + ElasticWidth
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + ElasticWidth
            DrawDartLeg(LDart2, dpP0)

            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + ElasticWidth
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + ElasticWidth
            DrawDartLeg(LDart3, dpP0)

            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + ElasticWidth
            DrawDartLeg(dpP0, dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Back version of the faced waist band, using LeftTop and RightTop as its corners. Unlike the
    ''' front, dart 1 is drawn regardless of NumBWaistDarts, and the dart levels are measured from
    ''' the module CbWaistPt.
    ''' </summary>
    Friend Sub DrawPantsBackFacedWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, _
                                       ByVal RDart2 As Point2d, ByVal LDart2 As Point2d, _
                                       ByVal RDart3 As Point2d, ByVal LDart3 As Point2d, _
                                       ByVal RightTop As Point2d, ByVal RightBot As Point2d, _
                                       ByVal LeftTop As Point2d, ByVal LeftBot As Point2d)


        Dim ElasticWidth As Double
        ElasticWidth = udtSetting.ElasticWidth

        Locate(LeftTop, LeftBot, ElasticWidth, P0)
        dpP1.X = dpP0.X - ElasticWidth
        dpP1.Y = LeftTop.Y
        DartAngle = CalcAngle(LeftTop, P0, dpP1)
        LinePt(LeftTop, P0, ElasticWidth, DartAngle * 2, P1)
        AddLineBP(LeftTop, P1)

        Locate(RightTop, RightBot, ElasticWidth, P0)
        dpP1.X = dpP0.X - ElasticWidth
        dpP1.Y = RightTop.Y
        DartAngle = CalcAngle(RightTop, P0, dpP1)
        LinePt(RightTop, P0, ElasticWidth, DartAngle * 2, P2)
        AddLineBP(RightTop, P2)
        AddLineBP(P1, P2)


        LocateMid(RDart1, LDart1, P0)

        dpP0.X = P0.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y + udtSetting.LBDartLength

        FindInt(P1, P2, P0, dpP0, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)

        dpP0.X = DartPt1.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        DrawDartLeg(dpP0, DartPt1)

        If udtStyle.NumBWaistDarts = 2 Then

            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + ElasticWidth
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + ElasticWidth
            DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + ElasticWidth
            DrawDartLeg(dpP0, dpP1)
        End If

        If udtStyle.NumBWaistDarts = 3 Then

            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + ElasticWidth
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + ElasticWidth
            DrawDartLeg(LDart2, dpP0)

            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + ElasticWidth
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + ElasticWidth
            DrawDartLeg(LDart3, dpP0)

            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + ElasticWidth
            DrawDartLeg(dpP0, dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Lays out bodysuit front leg corners from measurements alone. FHip is a quarter of HipCir,
    ''' FCrotchExt is a third of FHip, and FGrain is the average of the two; for example HipCir 40
    ''' gives 10, 3.333 and 6.667. Long legs centre the hem on the knee midpoint; short legs find
    ''' Inseam PantsFinLength along an arc from the crotch. These values are stored in the module
    ''' fields, and Crotch is set here for later readers.
    ''' </summary>
    Friend Sub BodysuitFrontPantLength(ByVal Ss As Point2d, ByVal Inseam As Point2d)
        FHip = udtMeas.HipCir / 4
        FCrotchExt = FHip / 3
        FGrain = (FHip + FCrotchExt) / 2
        Crotch = gdCrotchDepth + udtSetting.CrotchEase
        FHem = udtSetting.PantHemCir / 2

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' The knee points at Y -KneeDepth straddle X -(FHip - FGrain), because the ±(FHem/2 +
            ' KneeCir) terms cancel in LocateMid. With the numbers above the midpoint X is -3.333.
            dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -udtSetting.KneeDepth
            Dim MidKnee As Point2d
            LocateMid(dpP0, dpP1, MidKnee)

            dpP0.X = MidKnee.X
            dpP0.Y = -35
            ' The line from MidKnee to (MidKnee.X, -35) is vertical, so P0 keeps MidKnee.X. It
            ' lies PantsFinLength less (KneeDepth - Crotch) along that line, and Inseam and Ss are
            ' then placed FHem/2 to either side of it.
            Locate(MidKnee, dpP0, udtSetting.PantsFinLength - (udtSetting.KneeDepth - Crotch), P0)
            Inseam.X = P0.X + FHem / 2
            Inseam.Y = P0.Y
            Ss.X = Inseam.X - FHem
            Ss.Y = Inseam.Y

            dpP0.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            ' gdPantSsLength is set only in the long branch, from the side knee point to Ss; the
            ' short branch leaves it unchanged.
            gdPantSsLength = LINELENGTH(dpP0, Ss)
        Else
            dpP0.X = FCrotchExt
            dpP0.Y = -Crotch
            dpP1.X = -(FHip - FGrain - FHem / 2)
            dpP1.Y = -udtSetting.KneeDepth + 0.25
            dpP2.X = -(FHip - FGrain - FHem / 2)
            dpP2.Y = -udtSetting.KneeDepth
            LocatePtArc(dpP0, dpP1, dpP2, udtSetting.PantsFinLength, Inseam)
            Ss.X = Inseam.X - FHem
            Ss.Y = Inseam.Y
        End If

    End Sub

    ''' <summary>
    ''' Back version of BodysuitFrontPantLength. BCrotchExt is a third of BHip plus 0.75. In BGrain,
    ''' gdBodyWidth cancels out, leaving (BHip/3 + BHip)/2; HipCir 40 gives BHip 10 and BGrain
    ''' 6.667. Ss is placed BHem toward larger X from Inseam. This routine does not read or write
    ''' gdPantSsLength.
    ''' </summary>
    Friend Sub BodysuitBackPantLength(ByVal Ss As Point2d, ByVal Inseam As Point2d)
        BHip = udtMeas.HipCir / 4
        BCrotchExt = BHip / 3 + 0.75
        BGrain = (gdBodyWidth + BHip / 3 - (gdBodyWidth - BHip)) / 2
        Crotch = gdCrotchDepth + udtSetting.CrotchEase
        BHem = udtSetting.PantHemCir / 2

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -udtSetting.KneeDepth
            Dim MidKnee As Point2d
            LocateMid(dpP0, dpP1, MidKnee)

            dpP0.X = MidKnee.X
            dpP0.Y = -35
            Locate(MidKnee, dpP0, udtSetting.PantsFinLength - (udtSetting.KneeDepth - Crotch), P0)
            Inseam.X = P0.X - BHem / 2
            Inseam.Y = P0.Y
            Ss.X = Inseam.X + BHem
            Ss.Y = Inseam.Y
        Else
            ' The short-leg arc starts at the back crotch tip, X -(gdBodyWidth + BCrotchExt), at Y
            ' -Crotch.
            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = -Crotch
            dpP1.X = -(gdBodyWidth - BHip + BGrain + BHem / 2)
            dpP1.Y = -udtSetting.KneeDepth + 0.25
            dpP2.X = -(gdBodyWidth - BHip + BGrain + BHem / 2)
            dpP2.Y = -udtSetting.KneeDepth
            LocatePtArc(dpP0, dpP1, dpP2, udtSetting.PantsFinLength, Inseam)
            Ss.X = Inseam.X + BHem
            Ss.Y = Inseam.Y
        End If

    End Sub

    ''' <summary>
    ''' Chevron front legs: knee points P4 (side) and P5 (inseam) are joined to a point P6, which
    ''' lies 4 lower in Y than their midpoint, forming a V. The V and the lower seams are drawn
    ''' again on layer 109 with colLSFront. The knee Y uses the same yoke rule as
    ''' DrawPantsFrontSSInseam. Ss and Inseam are ByVal, so the style 3 flare stays local.
    ''' </summary>
    Friend Sub DrawChevronPantsFrontSSInseam(ByVal FSideHip As Point2d, ByVal FSideWaist As Point2d, ByVal FCrotchExt As Double, ByVal CrotchPt As Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByVal Ss As Point2d, ByVal Inseam As Point2d)
        'CHEVRON
        Dim FWaist As Double

        If udtStyle.LWaist = eWaistFinish.Yoke Then
            FWaist = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.FYokeDepth
        Else
            FWaist = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        End If

        Dim P4 As Point2d
        ' P4 and P5 are the knee points KneeCir outside the two hem corner X positions, both at
        ' the knee-level FWaist.
        P4.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
        P4.Y = FWaist

        Dim P5 As Point2d
        P5.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
        P5.Y = FWaist
        Dim P6 As Point2d

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)

                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = CrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = CrotchPt.Y - FCrotchExt
                    AddArcBP(CrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = CrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                Case 1

                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, P4)

                    dpP1.X = P5.X
                    dpP1.Y = P5.Y + 0.25
                    AddArcBP(CrotchPt, dpP1, P5)

                    ' P6 is the tip of the V: the knee midpoint moved 4 lower in Y.
                    LocateMid(P4, P5, P6)
                    P6.Y = P6.Y - 4
                    AddLineBP(P4, P6)
                    AddLineBP(P5, P6)

                    ' After switching to layer 109, the V is drawn a second time along with the
                    ' seams below the knee, so those lines also appear on that layer.
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    AddLineBP(P4, P6)
                    AddLineBP(P5, P6)
                    AddLineBP(P4, Ss)
                    AddLineBP(P5, Inseam)
                Case 3
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, P4)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FWaist + 0.25
                    AddArcBP(CrotchPt, dpP1, P5)

                    LocateMid(P4, P5, P6)
                    P6.Y = P6.Y - 4
                    AddLineBP(P4, P6)
                    AddLineBP(P5, P6)

                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)

                    AddLineBP(P4, P6)
                    AddLineBP(P5, P6)

                    dAngle = INCHtoRAD(Ss, P4, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, P4)
                    LinePt(P4, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(P4, Ss)

                    dAngle = INCHtoRAD(Inseam, P5, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, P5)
                    LinePt(P5, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, P5)
                Case 4
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)

                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = CrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = CrotchPt.Y - FCrotchExt
                    AddArcBP(CrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = CrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                Case 5
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, P4)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FWaist + 0.25
                    AddArcBP(CrotchPt, dpP1, P5)

                    LocateMid(P4, P5, P6)
                    P6.Y = P6.Y - 4
                    AddLineBP(P4, P6)
                    AddLineBP(P5, P6)

                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)

                    AddLineBP(P4, P6)
                    AddLineBP(P5, P6)

                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    AddArcBP(P4, dpP1, Ss)

                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    AddArcBP(P5, dpP1, Inseam)
            End Select
        Else
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(dpP0, Ss)

            dpP0.X = FCrotchExt
            dpP0.Y = CrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(dpP0, dpP1, Inseam)
        End If

        ' Leg styles 1, 2 and 5 always call DrawHemline here, with no hemline-option test. Style 4
        ' adds the allowance box when SeamAll is positive, and style 3 arcs the hem without
        ' setting gdFHemline.
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                DrawHemline(Ss, Inseam)
                gdFHemline = LINELENGTH(Ss, Inseam)
            Case 3
                dpP1.X = Inseam.X - 1
                dpP1.Y = Inseam.Y - 0.25
                AddArcBP(Ss, dpP1, Inseam)

            Case 4
                DrawHemline(Ss, Inseam)
                gdFHemline = LINELENGTH(Ss, Inseam)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = Ss.X - udtSetting.SeamAll
                    dpP0.Y = Ss.Y
                    dpP1.X = Ss.X - udtSetting.SeamAll
                    dpP1.Y = Ss.Y - udtSetting.HemWidth
                    DrawHemline(dpP0, dpP1)

                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = Inseam.X + udtSetting.SeamAll
                    dpP1.Y = Inseam.Y - udtSetting.HemWidth
                    DrawHemline(dpP0, dpP1)

                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y - udtSetting.HemWidth
                    dpP1.X = Ss.X - udtSetting.SeamAll
                    dpP1.Y = Inseam.Y - udtSetting.HemWidth
                    DrawHemline(dpP0, dpP1)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Back version of the chevron legs. Locals P0 (side) and P1 (inseam) are the knee points and
    ''' hide the module fields, and the V tip is P6, 4 lower in Y than their midpoint. The V and the
    ''' lower seams are redrawn on layer 113 with colLSBack. The routine ends by setting
    ''' gdRuffleLength from both hem widths.
    ''' </summary>
    Friend Sub DrawChevronPantsBackSSInseam(ByVal BSideHip As Point2d, ByVal BSideWaist As Point2d, ByVal BCrotchExt As Double, ByVal BCrotchPt As Point2d, ByVal BGrain As Double, ByVal BHem As Double, ByVal Ss As Point2d, ByVal Inseam As Point2d)
        'CHEVRON
        Dim BWaist As Double

        If udtStyle.LWaist = eWaistFinish.Yoke Then
            BWaist = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.FYokeDepth
        Else
            BWaist = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        End If

        Dim P0 As Point2d
        P0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        P0.Y = BWaist
        Dim P1 As Point2d
        P1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        P1.Y = BWaist
        Dim P6 As Point2d

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)

                    AddLineBP(Inseam, BCrotchPt)

                Case 1
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, P0)

                    dpP1.X = P1.X
                    dpP1.Y = P1.Y + 0.25
                    AddArcBP(P1, dpP1, BCrotchPt)

                    LocateMid(P0, P1, P6)
                    P6.Y = P6.Y - 4
                    AddLineBP(P0, P6)
                    AddLineBP(P1, P6)

                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    AddLineBP(P0, P6)
                    AddLineBP(P1, P6)
                    AddLineBP(P0, Ss)
                    AddLineBP(Inseam, P1)

                Case 3

                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, P0)

                    dpP1.X = P1.X
                    dpP1.Y = P1.Y + 0.25
                    AddArcBP(BCrotchPt, dpP1, P1)

                    LocateMid(P0, P1, P6)
                    P6.Y = P6.Y - 4
                    AddLineBP(P0, P6)
                    AddLineBP(P1, P6)

                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)

                    AddLineBP(P0, P6)
                    AddLineBP(P1, P6)

                    dAngle = INCHtoRAD(P0, Ss, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(P0, Ss)
                    LinePt(P0, Ss, LegLength, dAngle, Ss)
                    AddLineBP(P0, Ss)

                    dAngle = INCHtoRAD(P1, Inseam, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(P1, Inseam)
                    LinePt(P1, Inseam, LegLength, -dAngle, Inseam)
                    AddLineBP(P1, Inseam)

                Case 4
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)

                    dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP1.Y = BWaist + 0.25
                    dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP2.Y = BWaist
                    AddArcBP(BCrotchPt, dpP1, dpP2)
                    AddLineBP(Inseam, dpP2)

                Case 5
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, P0)

                    dpP1.X = P1.X
                    dpP1.Y = P1.Y + 0.25
                    AddArcBP(P1, dpP1, BCrotchPt)

                    LocateMid(P0, P1, P6)
                    P6.Y = P6.Y - 4
                    AddLineBP(P0, P6)
                    AddLineBP(P1, P6)

                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)

                    AddLineBP(P0, P6)
                    AddLineBP(P1, P6)

                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    AddArcBP(P0, dpP1, Ss)

                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    AddArcBP(P1, dpP1, Inseam)

            End Select
        Else
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(dpP0, Ss)

            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(Inseam, dpP1, BCrotchPt)
        End If

        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                DrawHemline(Ss, Inseam)
                gdBHemline = LINELENGTH(Ss, Inseam)
            Case 3
                dpP1.X = Inseam.X + 1
                dpP1.Y = Inseam.Y - 0.25
                AddArcBP(Ss, dpP1, Inseam)
            Case 4
                DrawHemline(Ss, Inseam)
                gdBHemline = LINELENGTH(Ss, Inseam)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = Ss.X + udtSetting.SeamAll
                    dpP0.Y = Ss.Y
                    dpP1.X = Ss.X + udtSetting.SeamAll
                    dpP1.Y = Ss.Y - udtSetting.HemWidth
                    DrawHemline(dpP0, dpP1)

                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = Inseam.X - udtSetting.SeamAll
                    dpP1.Y = Inseam.Y - udtSetting.HemWidth
                    DrawHemline(dpP0, dpP1)

                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y - udtSetting.HemWidth
                    dpP1.X = Ss.X + udtSetting.SeamAll
                    dpP1.Y = Inseam.Y - udtSetting.HemWidth
                    DrawHemline(dpP0, dpP1)
                End If
        End Select
        ' As in DrawPantsBackSSInseam, the ruffle length adds the front hem width stored by the
        ' front chevron routine to the back hem width computed here.
        gdRuffleLength = gdFHemline + gdBHemline
    End Sub

    ''' <summary>
    ''' Draws boyfriend front seams. The side seam runs straight from FSideHip to Ss, unless LStyle
    ''' text is "No Ss Boyfriend". Short legs use one crotch-to-Inseam arc. Longer legs arc from
    ''' FCrotchPt to a point FHem toward larger X from Ss at knee level, then run straight to
    ''' Inseam. Gusset markings are added when PantGusset is set, and the hem is drawn only for
    ''' non-seated figures.
    ''' </summary>
    Friend Sub DrawBoyfriendPantsFrontSSInseam(ByVal FSideHip As Point2d, ByVal FSideWaist As Point2d, ByVal FCrotchExt As Double, ByVal FCrotchPt As Point2d, ByVal FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' This test uses "<" where the other routines use ">", so a finished length exactly equal
        ' to KneeDepth - gdCrotchDepth takes the knee branch here.
        If udtSetting.PantsFinLength < udtSetting.KneeDepth - gdCrotchDepth Then
            If Not udtStyleText.LStyle = "No Ss Boyfriend" Then
                AddLineBP(FSideHip, Ss)
            End If
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(dpP0, dpP1, Inseam)

            If udtStyle.PantGusset Then
                ' The filled marking sits gdGussetLength / 2 along the crotch arc, and an open
                ' circle marks FCrotchPt.
                LocatePtArc(dpP0, dpP1, Inseam, gdGussetLength / 2, P0)
                FilledCircleMarking(P0)
                CircleMarking(FCrotchPt)
            End If
        Else
            Dim FWaist As Double
            FWaist = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            If Not udtStyleText.LStyle = "No Ss Boyfriend" Then
                AddLineBP(FSideHip, Ss)
            End If

            Dim BCrotchPt As Point2d
            ' This local BCrotchPt is the inseam knee point, FHem toward larger X from Ss, so the
            ' lower inseam runs parallel to the side seam's hem span.
            BCrotchPt.X = Ss.X + FHem
            BCrotchPt.Y = FWaist
            dpP1.X = BCrotchPt.X
            dpP1.Y = FWaist + 0.25
            AddArcBP(FCrotchPt, dpP1, BCrotchPt)
            If udtStyle.PantGusset Then
                LocatePtArc(FCrotchPt, dpP1, BCrotchPt, gdGussetLength / 2, P0)
                FilledCircleMarking(P0)
                CircleMarking(FCrotchPt)
            End If
            AddLineBP(BCrotchPt, Inseam)
        End If
        ' For a seated figure the hem line and gdFHemline are both skipped.
        If Not udtMeas.SeatedFigure Then
            DrawHemline(Ss, Inseam)
            gdFHemline = LINELENGTH(Ss, Inseam)
        End If
    End Sub

    ''' <summary>
    ''' Back version of the boyfriend seams. The knee point is placed BHem toward smaller X from Ss,
    ''' and the arc runs from it to BCrotchPt.
    ''' </summary>
    Friend Sub DrawBoyfriendPantsBackSSInseam(ByVal BSideHip As Point2d, ByVal BCrotchPt As Point2d, ByVal BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        If udtSetting.PantsFinLength < udtSetting.KneeDepth - gdCrotchDepth Then
            If Not udtStyleText.LStyle = "No Ss Boyfriend" Then
                AddLineBP(BSideHip, Ss)
            End If

            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(Inseam, dpP1, BCrotchPt)
            If udtStyle.PantGusset Then
                LocatePtArc(BCrotchPt, dpP1, Inseam, gdGussetLength / 2, P0)
                FilledCircleMarking(P0)
                CircleMarking(BCrotchPt)
            End If
        Else
            Dim FWaist As Double
            ' FSideWaist is not a parameter here; the knee Y comes from the front side waist held
            ' in the module field.
            FWaist = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            If Not udtStyleText.LStyle = "No Ss Boyfriend" Then
                AddLineBP(BSideHip, Ss)
            End If

            Dim FCrotchPt As Point2d
            FCrotchPt.X = Ss.X - BHem
            FCrotchPt.Y = FWaist
            dpP1.X = FCrotchPt.X
            dpP1.Y = FWaist + 0.25
            AddArcBP(FCrotchPt, dpP1, BCrotchPt)
            If udtStyle.PantGusset Then
                LocatePtArc(BCrotchPt, dpP1, FCrotchPt, gdGussetLength / 2, P0)
                FilledCircleMarking(P0)
                CircleMarking(BCrotchPt)
            End If
            AddLineBP(Inseam, FCrotchPt)
        End If
        If Not udtMeas.SeatedFigure Then
            DrawHemline(Ss, Inseam)
            gdBHemline = LINELENGTH(Ss, Inseam)
        End If
    End Sub

    ''' <summary>
    ''' Finds boyfriend front corners. Inseam lies straight down from the lower end of the crotch
    ''' curve by PantsFinLength less the curve's arc length. Ss is directly under FSideHip at that
    ''' Y, and Inseam is then reset to Ss.X + FHem. gdPantSsLength is stored for
    ''' BoyfriendBackPantLength, so this routine must run first.
    ''' </summary>
    Friend Sub BoyfriendFrontPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d, ByVal FSideHip As Point2d, ByVal FHem As Double, ByVal FCrotchExt As Double, ByVal FCrotchPt As Point2d)
        'This might not be able to calculate exact Seam or Inseam length of Pants.

        'Inseam Length
        dpP1.X = FCrotchExt - 0.5
        dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
        dpP2.X = FCrotchExt - 0.75
        dpP2.Y = FCrotchPt.Y - FCrotchExt
        Dim ArcLen As Double = LENGTHOFARC(FCrotchPt, dpP1, dpP2)
        dpP0.X = FCrotchExt - 0.75
        dpP0.Y = FCrotchPt.Y - FCrotchExt
        dpP1.X = FCrotchExt - 0.75
        dpP1.Y = 0
        Locate(dpP0, dpP1, udtSetting.PantsFinLength - ArcLen, Inseam)

        'Seam Length
        Ss.X = FSideHip.X
        Ss.Y = Inseam.Y
        Inseam.X = Ss.X + FHem
        ' The stored side seam length is 1 less than the straight FSideHip-to-Ss distance.
        gdPantSsLength = LINELENGTH(FSideHip, Ss) - 1

    End Sub

    ''' <summary>
    ''' Finds boyfriend back corners. Ss is gdPantSsLength down the vertical under BSideHip,
    ''' starting from the side waist Y less (HipDepth + 1 - SsDrop), and Inseam is BHem toward
    ''' smaller X at the same Y. It depends on BoyfriendFrontPantLength having set gdPantSsLength.
    ''' </summary>
    Friend Sub BoyfriendBackPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d, _
                                       ByVal BSideHip As Point2d, ByVal BHem As Double, _
                                       ByVal BSideWaist As Point2d)
        'This might not be able to calculate exact Seam or Inseam length of Pants.
        'May need to check circle intersection: circle center (intersection of Hip Line with grainline, radius = GussetLength/2) intersection of Inseam, solve for 2 solution points.

        'Seam Length
        dpP0.X = BSideHip.X
        ' HipDepth + 1 - SsDrop is subtracted as a whole, so this start point also sits SsDrop
        ' higher in Y than the plain hip-plus-one level.
        dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1 - udtSetting.SsDrop)
        dpP1.X = BSideHip.X
        dpP1.Y = 0
        Locate(dpP0, dpP1, gdPantSsLength, Ss)

        'Inseam Length
        Ss.X = BSideHip.X
        Inseam.X = Ss.X - BHem
        Inseam.Y = Ss.Y
    End Sub
End Module
