' Drafts the leg openings, crotch curves and center front or center back edges of leotard,
' swimsuit and panty pattern pieces. It does so on the active CAD drawing, picking the curve shape
' from udtStyle.LeotardLegStyle (1 bell, 2 french, 3 shaped, 4 dropped, 5 cropped) and the half
' from giFBodySide or giBBodySide (0 right, 1 left). Every drafting sub first rebuilds Crotch,
' dHipDepth and the waist and hip quarters from udtMeas and udtSetting, then emits arcs and lines
' through AddArcBP and AddLineBP and stores leg-edge lengths in gdFLegLength and gdBLegLength. The
' Panel subs stop the body above the crotch, and the back Panel subs finish by calling
' CrotchPanel, which reads FInseamPt, Crotch, BCrotchLength and both leg lengths left by the front
' and back subs, so the front sub must run first. The Princess subs split each piece along a seam
' dropped from the dart point and switch CAD layers between the side panel and the center panel.
Option Strict Off
Option Explicit On
Imports CADEngineCameo.NET
Friend Module modLeotardLegStyles
    ''' <summary>
    ''' Status output slot handed to every FindArcInt call in the princess subs; its value is
    ''' written there and not read again in this module.
    ''' </summary>
    Dim lReturnVal As Long
    ''' <summary>
    ''' FindArcInt writes two candidate points into Int1 and Int2; only Int1 is used, as the point
    ''' where the princess seam meets a leg or crotch curve, and in two back cases Int1 is set by
    ''' hand instead.
    ''' </summary>
    Dim Int1 As modStructures.Point2d, Int2 As modStructures.Point2d
    ''' <summary>
    ''' Module-level, so values survive between subs: for garment type 13 the back subs assign only
    ''' BWaist and BHip, leaving FHip, and so FCrotchExt in leg style 5, at whatever the preceding
    ''' front sub stored.
    ''' </summary>
    Dim Inseam As modStructures.Point2d, FInseamPt As modStructures.Point2d, BInseamPt As modStructures.Point2d, Ss As modStructures.Point2d, FHip As Double
    Dim BHip As Double, FCrotchExt As Double, BCrotchExt As Double, CrotchInt As modStructures.Point2d
    Dim MidHip As modStructures.Point2d, MidCrotch As modStructures.Point2d
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are scratch points rewritten before almost every AddArcBP call;
    ''' FCrotchPt and BCrotchPt hold the front and back crotch points used by the center front and
    ''' center back edges.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d, dpP2 As modStructures.Point2d, FCrotchPt As modStructures.Point2d, BCrotchPt As modStructures.Point2d
    ''' <summary>
    ''' LegLength and TempLegLength first hold a whole side-curve measure used to place points along
    ''' it, then are reused to hold partial leg-edge lengths that are summed into gdFLegLength or
    ''' gdBLegLength.
    ''' </summary>
    Dim LegLength As Double, P0 As modStructures.Point2d, P1 As modStructures.Point2d, P3 As modStructures.Point2d, TempLegLength As Double, BCrotchLength As Double
    ''' <summary>
    ''' Mirror of BInseamPt across the center back line x = -gdBodyWidth, used when the left back
    ''' half is drafted.
    ''' </summary>
    Dim LBInseamPt As modStructures.Point2d
    ''' <summary>
    ''' Crotch and dHipDepth are recomputed by every drafting sub with the same formula; CrotchPanel
    ''' reads Crotch without computing it, so it relies on the sub that called it.
    ''' </summary>
    Dim FWaist As Double, BWaist As Double, FInseam As Double, BInseam As Double, dHipDepth As Double, Crotch As Double


#Region "Front Legs"

    ''' <summary>
    ''' Drafts a front body piece whose crotch stops short of the crotch line, leaving room for the
    ''' separate crotch panel. Center front is x = 0, the right half extends to negative X and the
    ''' left half mirrors it to positive X. The waist is near y = 0 and the crotch line is y =
    ''' -Crotch. FInseamPt, set here, is later read by CrotchPanel, so this sub must run before the
    ''' back Panel sub that calls it.
    ''' </summary>
    Friend Sub FrontPanelLegCut(ByVal FSideWaist As modStructures.Point2d, ByVal CfWaistPt As modStructures.Point2d)
        Dim dFCrotchExt As Double, dBCrotchExt As Double
        ' These globals are set before GetExtensions; leg style 5 below also uses gdFCrotch as the
        ' fraction of FHip, and the back subs read gdFCrotch and gdBCrotch without assigning them.
        gdFCrotch = 1 / 4
        gdBCrotch = 1 / 2
        Call GetExtensions(dFCrotchExt, dBCrotchExt)

        ' Garment type 13 takes waist and hip from GetWaist and GetHip only for the Body Shaper
        ' style; other type 13 styles use a quarter of the circumference scaled by the panty
        ' stretch setting.
        If giGarmentType = 13 Then
            If udtStyle.StyleName = "Body Shaper" Then
                Call GetWaist(FWaist, BWaist)
                Call GetHip(FHip, BHip)
            Else
                ' Worked example: WaistCir 28 and PantyStretchReduction 0.9 give 28 / 4 * 0.9 =
                ' 6.3; only the front quarter is assigned on this path, so BWaist keeps its
                ' previous value.
                FWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction
                FHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
            End If
        Else
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
        End If
        ' Worked example: CrotchLength 26 and FourWayStretchReduction 0.9 give (13 - 1.25) * 0.9 =
        ' 10.575, the drop from the waist to the crotch line.
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.FourWayStretchReduction
        ' With Crotch 10.575, dHipDepth = 5.2875 - 1 = 4.2875; every side and leg curve below is
        ' placed relative to this hip depth.
        dHipDepth = (Crotch / 2) - 1
        FInseam = udtSetting.CrotchWidth / 2
        ' FCrotchPt sits on center front 2.5 above the crotch line, and FInseamPt sits 2.25 above
        ' it and one unit beyond half the crotch width: CrotchWidth 3 gives X = -(1.5 + 1) = -2.5.
        FCrotchPt.X = 0
        FCrotchPt.Y = -(Crotch - 2.5)
        FInseamPt.X = -((udtSetting.CrotchWidth / 2) + 1)
        FInseamPt.Y = -(Crotch - 2.25)
        ' Each style first draws the side seam from FSideWaist down to the hip area, then the leg
        ' opening from there to FInseamPt; only the right-side branches store gdFLegLength, and
        ' the left side keeps the previous value.
        Select Case udtStyle.LeotardLegStyle
            Case 1 'bell
                Select Case giFBodySide
                    Case 0 'right
                        ' Bell: the side seam runs from FSideWaist to the hip point (-FHip,
                        ' -(dHipDepth - 1/8)), with a guide point 3/8 higher at the same X.
                        dpP1.X = -FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call AddArcBP(FSideWaist, dpP1, dpP2)

                        ' The leg arc starts at the same hip point, with a guide point 1/4 toward
                        ' center at the same height, and ends at FInseamPt; gdFLegLength records
                        ' just this arc.
                        dpP0.X = -FHip
                        dpP0.Y = -(dHipDepth - 1 / 8)
                        dpP1.X = -(FHip - 1 / 4)
                        dpP1.Y = dpP0.Y
                        Call AddArcBP(dpP0, dpP1, FInseamPt)
                        gdFLegLength = LENGTHOFARC(dpP0, dpP1, FInseamPt)
                    Case 1 'left
                        ' Left bell mirrors the right across x = 0: every X changes sign,
                        ' including FInseamPt through dpP2.X = -FInseamPt.X.
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call AddArcBP(FSideWaist, dpP1, dpP2)

                        dpP0.X = FHip
                        dpP0.Y = -(dHipDepth - 1 / 8)
                        dpP1.X = FHip - 1 / 4
                        dpP1.Y = dpP0.Y
                        dpP2.X = -FInseamPt.X
                        dpP2.Y = FInseamPt.Y
                        Call AddArcBP(dpP0, dpP1, dpP2)
                End Select
            Case 2 'french
                Select Case giFBodySide
                    Case 0 'right
                        ' French: the full side curve from the waist corner (-FWaist, 0) to the
                        ' hip point is measured, then P0 is placed halfway along it and P1 a
                        ' quarter unit before P0, so the leg opening starts higher than in the
                        ' bell style.
                        dpP0.X = -FWaist
                        dpP0.Y = 0
                        dpP1.X = -FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                        ' The side seam is drawn only down to P0, using P1 as its guide point, so
                        ' the part of the measured curve below P0 is not drawn.
                        Call AddArcBP(FSideWaist, P1, P0)

                        ' The leg arc leaves P0 with a guide point 1/4 toward center at the same
                        ' height and ends at FInseamPt.
                        dpP1.X = P0.X + 1 / 4
                        dpP1.Y = P0.Y
                        Call AddArcBP(P0, dpP1, FInseamPt)
                        gdFLegLength = LENGTHOFARC(P0, dpP1, FInseamPt)
                    Case 1 'left
                        dpP0.X = FWaist
                        dpP0.Y = 0
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        ' On the left half toward center means smaller X, so the guide point
                        ' subtracts 1/4 instead of adding it.
                        dpP1.X = P0.X - 1 / 4
                        dpP1.Y = P0.Y
                        dpP2.X = -FInseamPt.X
                        dpP2.Y = FInseamPt.Y
                        Call AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 3 'shaped
                Select Case giFBodySide
                    Case 0 'right
                        ' Shaped: like french, but the curve is measured from FSideWaist itself
                        ' and P0 is placed a quarter of the way along instead of halfway, so the
                        ' leg opening starts higher still.
                        dpP1.X = -FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                        Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = P0.X + 1 / 4
                        dpP1.Y = P0.Y
                        Call AddArcBP(P0, dpP1, FInseamPt)
                        gdFLegLength = LENGTHOFARC(P0, dpP1, FInseamPt)
                    Case 1 'left
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                        Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = P0.X - 1 / 4
                        dpP1.Y = P0.Y
                        dpP2.X = -FInseamPt.X
                        dpP2.Y = FInseamPt.Y
                        Call AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 4 'dropped
                Select Case giFBodySide
                    Case 0 'right
                        ' Dropped: dpP0 is assigned but not used; P0 and P1 are placed from the
                        ' hip point along the line toward the guide point.
                        dpP0.X = -FWaist
                        dpP0.Y = 0
                        dpP1.X = -FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        ' Locate gets distance -(gdCrotchDepth - HipDepth) for P0 and a value 1/4
                        ' less negative for P1; for example gdCrotchDepth 10 and HipDepth 7 give
                        ' -3 and -2.75.
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = P0.X + 1 / 4
                        dpP1.Y = P0.Y
                        Call AddArcBP(P0, dpP1, FInseamPt)
                        gdFLegLength = LENGTHOFARC(P0, dpP1, FInseamPt)
                    Case 1 'left
                        dpP0.X = FWaist
                        dpP0.Y = 0
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = P0.X - 1 / 4
                        dpP1.Y = P0.Y
                        dpP2.X = -FInseamPt.X
                        dpP2.Y = FInseamPt.Y
                        Call AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 5 'for Cropped Pants, Culottes, etc.
                ' Cropped style: FCrotchExt = FHip / 4 - 1/2, so FHip 9 gives 1.75; the double
                ' negation makes Inseam.X equal FCrotchExt - 1.5, here 0.25, and Inseam lies 3
                ' below the crotch line.
                FCrotchExt = (FHip * gdFCrotch) - (1 / 2)
                Inseam.X = -(-(FCrotchExt - 3 / 2))
                Inseam.Y = -(Crotch + 3)
                ' Ss is the bottom of the side seam, half a unit in from the hip line at crotch
                ' level, for example (-8.5, -Crotch) when FHip is 9.
                Ss.X = -(FHip - 1 / 2)
                Ss.Y = -Crotch
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 1 / 4)
                dpP2.X = -FHip
                dpP2.Y = -dHipDepth
                ' The outline is built from four pieces: the side arc to the hip, a straight line
                ' down to Ss, a straight inseam from Inseam up to the crotch extension point
                ' (FCrotchExt, -Crotch), and the hem arc from Ss to Inseam, whose length becomes
                ' gdFLegLength.
                Call AddArcBP(FSideWaist, dpP1, dpP2)
                dpP0.X = -FHip
                dpP0.Y = -dHipDepth
                dpP1.X = Ss.X
                dpP1.Y = Ss.Y
                Call AddLineBP(dpP0, dpP1)
                dpP1.X = FCrotchExt
                dpP1.Y = -Crotch
                Call AddLineBP(Inseam, dpP1)
                dpP1.X = Ss.X + 1 / 4
                dpP1.Y = Ss.Y
                Call AddArcBP(Ss, dpP1, Inseam)
                gdFLegLength = LENGTHOFARC(Ss, dpP1, Inseam)

                ' FindInt receives a vertical pair on center front, (0, 0) to (0, -(Crotch +
                ' FCrotchExt)), and a horizontal pair on the crotch line at the extension point,
                ' and writes the result to CrotchInt.
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = -(Crotch + FCrotchExt)
                dpP2.X = FCrotchExt
                dpP2.Y = -Crotch
                P0.X = FCrotchExt - 1 / 4
                P0.Y = -Crotch
                Call FindInt(dpP0, dpP1, dpP2, P0, CrotchInt)

                ' MidHip comes from LocateMid of the lower center-front point and CrotchInt, then
                ' is raised 3 units; the crotch curve below runs from that raised MidHip to the
                ' extension point.
                Call LocateMid(dpP1, CrotchInt, MidHip)
                Call LocateMid(dpP2, CrotchInt, MidCrotch)
                MidHip.Y = MidHip.Y + 3

                dpP0.X = FCrotchExt
                dpP0.Y = -Crotch
                dpP1.X = MidHip.X
                dpP1.Y = MidHip.Y - 1 / 4
                Call AddArcBP(MidHip, dpP1, dpP0)
        End Select

        ' Leg style 5 joins center front to MidHip instead of to FCrotchPt; for type 11 One
        ' Shoulder and Ballerina nothing is drawn, and Cut Out starts 2 units below the waist
        ' point.
        If udtStyle.LeotardLegStyle = 5 Then
            If giGarmentType = 11 Then
                Select Case udtStyle.StyleName
                    Case "One Shoulder", "Ballerina" 'no addition required
                    Case "Cut Out"
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfWaistPt.Y - 2

                        Call AddLineBP(dpP0, MidHip)
                    Case Else
                        Call AddLineBP(CfWaistPt, MidHip)
                End Select
            Else
                Call AddLineBP(CfWaistPt, MidHip)
            End If
        Else
            ' All other leg styles draw the center front edge and the front crotch curve from
            ' FCrotchPt to FInseamPt, with the variant chosen by garment type and then by style
            ' name or closure.
            Select Case giGarmentType
                Case 13
                    ' The center front passed to DrawCF is extended by SeamAll above the waist
                    ' point and by SeamAll below FCrotchPt, so it spans the seam allowance at both
                    ' ends.
                    dpP0.X = CfWaistPt.X
                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                    dpP1.X = FCrotchPt.X
                    dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                    Call DrawCF(dpP0, dpP1)

                    ' The crotch curve's guide point sits 1/4 to the right of FCrotchPt at the
                    ' same height; CrotchPanel later draws its front edge from matching points, so
                    ' the two seams share a shape.
                    dpP1.X = FCrotchPt.X - 1 / 4
                    dpP1.Y = FCrotchPt.Y
                    Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                Case 11
                    Select Case udtStyleText.Silhouette
                        Case "Maillot"
                            Select Case udtStyle.StyleName
                                Case "One Shoulder", "Ballerina"
                                    Select Case udtStyle.ULength
                                        Case 1, 3
                                            dpP0.X = CfWaistPt.X
                                            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                            dpP1.X = FCrotchPt.X
                                            dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                                            Call DrawCF(dpP0, dpP1)

                                            dpP1.X = -1 / 4
                                            dpP1.Y = -(Crotch - 2.5)
                                            Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                                        Case Else
                                            ' Maillot One Shoulder or Ballerina with ULength other
                                            ' than 1 or 3 gets no center front line; one arc runs
                                            ' from the right FInseamPt through FCrotchPt to its
                                            ' mirror on the left, spanning both halves.
                                            dpP2.X = -FInseamPt.X
                                            dpP2.Y = FInseamPt.Y
                                            Call AddArcBP(FInseamPt, FCrotchPt, dpP2)
                                    End Select
                                Case "Plunge"
                                    ' Plunge uses a plain line from the waist point to FCrotchPt
                                    ' with no seam allowance extension, instead of DrawCF.
                                    Call AddLineBP(CfWaistPt, FCrotchPt)

                                    dpP1.X = -1 / 4
                                    dpP1.Y = -(Crotch - 2.5)
                                    Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                                Case "Cut Out"
                                    dpP0.X = CfWaistPt.X
                                    ' Cut Out starts the center front 2 units below the waist
                                    ' point, then extends it by SeamAll.
                                    dpP0.Y = CfWaistPt.Y - 2 + udtSetting.SeamAll
                                    dpP1.X = FCrotchPt.X
                                    dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                                    Call DrawCF(dpP0, dpP1)

                                    dpP1.X = -1 / 4
                                    dpP1.Y = -(Crotch - 2.5)
                                    Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                                Case Else
                                    dpP0.X = CfWaistPt.X
                                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = FCrotchPt.X
                                    dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                                    Call DrawCF(dpP0, dpP1)

                                    dpP1.X = -1 / 4
                                    dpP1.Y = -(Crotch - 2.5)
                                    Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                            End Select
                        Case Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                            ' X is written as 0 instead of FCrotchPt.X; both are 0 because
                            ' FCrotchPt.X is set to 0 above.
                            dpP1.X = 0
                            dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                            Call DrawCF(dpP0, dpP1)

                            dpP1.X = -1 / 4
                            dpP1.Y = -(Crotch - 2.5)
                            Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                    End Select
                Case Else
                    ' For garment types other than 11 and 13 the choice follows the leotard style
                    ' text, udtStyle.ULength and udtStyle.UClosure.
                    Select Case udtStyleText.LeotardStyle
                        Case "One Shoulder", "Ballerina"
                            If udtStyle.ULength = 1 Or udtStyle.ULength = 3 Then
                                Select Case udtStyle.UClosure
                                    Case 3
                                        Call AddLineBP(CfWaistPt, FCrotchPt)
                                    Case 1
                                        ' UClosure 1 adds a vertical line at x = dFCrotchExt from
                                        ' the waist down to FCrotchPt height, then a horizontal
                                        ' line at that height out to -FInseam, and draws center
                                        ' front without seam extension.
                                        dpP0.X = dFCrotchExt
                                        dpP0.Y = 0
                                        dpP1.X = dFCrotchExt
                                        dpP1.Y = FCrotchPt.Y
                                        Call AddLineBP(dpP0, dpP1)

                                        dpP0.X = dFCrotchExt
                                        dpP0.Y = FCrotchPt.Y
                                        dpP1.X = -FInseam
                                        dpP1.Y = FCrotchPt.Y
                                        Call AddLineBP(dpP0, dpP1)

                                        Call DrawCF(CfWaistPt, FCrotchPt)
                                    Case Else
                                        dpP0.X = CfWaistPt.X
                                        dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = 0
                                        dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                                        Call DrawCF(dpP0, dpP1)
                                End Select
                                dpP1.X = -1 / 4
                                dpP1.Y = -(Crotch - 2.5)
                                Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                            Else
                                ' ULength other than 1 or 3 replaces the center front and crotch
                                ' curve with one arc from FInseamPt through FCrotchPt to the
                                ' mirrored inseam point.
                                dpP2.X = -FInseamPt.X
                                dpP2.Y = FInseamPt.Y
                                Call AddArcBP(FInseamPt, FCrotchPt, dpP2)
                            End If
                        Case Else
                            ' The closure values give three layouts: 3 is a plain line to
                            ' FCrotchPt, 1 adds the extension lines, and any other value draws a
                            ' seam-extended DrawCF; all three then draw the crotch curve.
                            Select Case udtStyle.UClosure
                                Case 3
                                    Call AddLineBP(CfWaistPt, FCrotchPt)

                                    dpP1.X = -1 / 4
                                    dpP1.Y = -(Crotch - 2.5)
                                    Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                                Case 1
                                    dpP0.X = dFCrotchExt
                                    dpP0.Y = 0
                                    dpP1.X = dFCrotchExt
                                    dpP1.Y = FCrotchPt.Y
                                    Call AddLineBP(dpP0, dpP1)

                                    dpP0.X = dFCrotchExt
                                    dpP0.Y = FCrotchPt.Y
                                    dpP1.X = -FInseam
                                    dpP1.Y = FCrotchPt.Y
                                    Call AddLineBP(dpP0, dpP1)

                                    dpP1.X = -1 / 4
                                    dpP1.Y = -(Crotch - 2.5)
                                    Call AddArcBP(FCrotchPt, dpP1, FInseamPt)

                                    Call DrawCF(CfWaistPt, FCrotchPt)
                                Case Else
                                    dpP0.X = CfWaistPt.X
                                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = FCrotchPt.X
                                    dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                                    Call DrawCF(dpP0, dpP1)

                                    dpP1.X = -1 / 4
                                    dpP1.Y = -(Crotch - 2.5)
                                    Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                            End Select
                    End Select
            End Select
        End If
    End Sub

#End Region

#Region "Back Legs"

    ''' <summary>
    ''' Drafts the back body piece for the crotch-panel layout and, for the right back half, ends by
    ''' drawing the crotch panel itself. Center back is x = -gdBodyWidth, the right half's side lies
    ''' at -(gdBodyWidth - BHip) and the left half mirrors it to -(gdBodyWidth + BHip). BCrotchPt
    ''' starts 4 units above the crotch line on center back. BCrotchLength, measured here along the
    ''' back crotch curve, is what CrotchPanel uses to size the panel's back edge.
    ''' </summary>
    Friend Sub BackPanelLegCut(ByVal BSideWaist As modStructures.Point2d, ByVal CbWaistPt As modStructures.Point2d)
        If giGarmentType = 13 Then
            If udtStyle.StyleName = "Body Shaper" Then
                Call GetWaist(FWaist, BWaist)
                Call GetHip(FHip, BHip)
            Else
                BWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction
                BHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
            End If
        Else
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
        End If
        ' Crotch must equal the front sub's value, because CrotchPanel combines this Crotch with
        ' the FInseamPt that the front sub placed.
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = (Crotch / 2) - 1
        BInseam = udtSetting.CrotchWidth / 2
        ' With Crotch 10.575 and gdBodyWidth 20, BCrotchPt is (-20, -6.575).
        BCrotchPt.X = -gdBodyWidth
        BCrotchPt.Y = -(Crotch - 4)
        Select Case udtStyle.LeotardLegStyle
            Case 1 'bell
                Select Case giBBodySide
                    Case 0 'right
                        ' Bell right: the side seam runs from BSideWaist to the back hip point
                        ' BHip in from center back, with a guide point 3/8 higher.
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call AddArcBP(BSideWaist, dpP1, dpP2)

                        ' A reference curve is set up from the inseam top (dpP2, 1/4 above the
                        ' crotch line) through dpP1 toward dpP0, a point 2.75 in from the side and
                        ' 2.75 below the hip depth; BInseamPt is taken 5 units along it from the
                        ' inseam end.
                        dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                        dpP0.Y = -(dHipDepth + 2.75)
                        dpP1.X = -(gdBodyWidth - BInseam - 1 / 4)
                        dpP1.Y = -(Crotch - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch - 1 / 4)
                        Call LocatePtArc(dpP2, dpP1, dpP0, 5, BInseamPt)

                        ' dpP1 is both an input and the output here: it is overwritten with the
                        ' point 5.25 along the reference curve, then lowered by 1/20, and serves
                        ' as the guide point of the leg arc.
                        Call LocatePtArc(dpP2, dpP1, dpP0, 5.25, dpP1)
                        dpP1.Y = dpP1.Y - 1 / 20

                        dpP0.X = -(gdBodyWidth - BHip)
                        dpP0.Y = -(dHipDepth - 1 / 8)
                        ' The back leg opening is one arc from the hip point to BInseamPt;
                        ' gdBLegLength records it.
                        Call AddArcBP(dpP0, dpP1, BInseamPt)
                        gdBLegLength = LENGTHOFARC(dpP0, dpP1, BInseamPt)
                    Case 1 'left
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = dpP1.X
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call AddArcBP(BSideWaist, dpP1, dpP2)

                        dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                        dpP0.Y = -(dHipDepth + 2.75)
                        dpP1.X = -(gdBodyWidth - BInseam - 1 / 4)
                        dpP1.Y = -(Crotch - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch - 1 / 4)
                        Call LocatePtArc(dpP2, dpP1, dpP0, 5, BInseamPt)
                        ' LBInseamPt mirrors BInseamPt about center back: gdBodyWidth 20 and
                        ' BInseamPt.X -18 give -(20 + (20 - 18)) = -22, which is as far beyond -20
                        ' as -18 is inside it.
                        LBInseamPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BInseamPt.X)))
                        LBInseamPt.Y = BInseamPt.Y

                        ' The left leg arc runs from LBInseamPt, with a guide point 1/4 further
                        ' out and 1/10 higher, up to the mirrored hip point; no leg length is
                        ' stored for the left half.
                        dpP1.X = LBInseamPt.X - 1 / 4
                        dpP1.Y = LBInseamPt.Y + 1 / 10

                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call AddArcBP(LBInseamPt, dpP1, dpP2)
                End Select
            Case 2 'french
                Select Case giBBodySide
                    Case 0 'right
                        ' French back mirrors the front method: P0 sits halfway along the back
                        ' side curve and P1 a quarter unit before it, and the side seam stops at
                        ' P0.
                        dpP0.X = -(gdBodyWidth - (BWaist))
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -Crotch
                        ' LocateMid overwrites P1 from the inseam corner and P0; the new P1 is the
                        ' far end of the guide curve along which BInseamPt is placed 4.5 units
                        ' from the inseam corner.
                        Call LocateMid(dpP0, P0, P1)

                        dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -Crotch
                        Call LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)
                        ' The leg opening then runs from P0 with the new P1 as guide point to
                        ' BInseamPt, and its length is stored in gdBLegLength.
                        Call AddArcBP(P0, P1, BInseamPt)
                        gdBLegLength = LENGTHOFARC(P0, P1, BInseamPt)
                    Case 1 'left
                        ' The left half first computes BInseamPt at the right-side position,
                        ' because the left center back crotch arc further down joins LBInseamPt
                        ' through BCrotchPt to BInseamPt across both halves.
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -Crotch
                        Call LocateMid(dpP0, P0, P1)

                        dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -Crotch
                        Call LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)

                        dpP0.X = -(gdBodyWidth + (BWaist))
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        ' With the side curve redone on the left, the same construction is
                        ' mirrored to the left of center back, giving LBInseamPt.
                        dpP0.X = -(gdBodyWidth + BInseam)
                        dpP0.Y = -Crotch
                        Call LocateMid(dpP0, P0, P1)

                        dpP1.X = -(gdBodyWidth + (BInseam + 1 / 8))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -Crotch
                        Call LocatePtArc(dpP2, dpP1, P1, 4.5, LBInseamPt)

                        Call AddArcBP(LBInseamPt, P1, P0)
                End Select
            Case 3 'shaped
                Select Case giBBodySide
                    Case 0 'right
                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        ' Shaped back measures the curve from BSideWaist and places P0 a quarter
                        ' of the way along; the rest follows the french back construction.
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -Crotch
                        Call LocateMid(dpP0, P0, P1)

                        dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -Crotch
                        Call LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)
                        Call AddArcBP(P0, P1, BInseamPt)
                        gdBLegLength = LENGTHOFARC(P0, P1, BInseamPt)
                    Case 1 'left
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -Crotch
                        Call LocateMid(dpP0, P0, P1)

                        dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -Crotch
                        Call LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)

                        dpP0.X = -(gdBodyWidth + BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth + BInseam)
                        dpP0.Y = -Crotch
                        Call LocateMid(dpP0, P0, P1)

                        dpP1.X = -(gdBodyWidth + (BInseam + 1 / 8))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -Crotch
                        Call LocatePtArc(dpP2, dpP1, P1, 4.5, LBInseamPt)
                        Call AddArcBP(LBInseamPt, P1, P0)
                End Select
            Case 4 'dropped
                Select Case giBBodySide
                    Case 0 'right
                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        ' Dropped back places P0 and P1 along the hip line with Locate, as the
                        ' front dropped style does.
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -Crotch
                        ' LocateMid writes BInseamPt directly from the inseam corner and P0, so
                        ' BInseamPt lies between them.
                        Call LocateMid(dpP0, P0, BInseamPt)

                        ' The leg arc runs from BInseamPt to P0 with a guide point 1/4 left of and
                        ' 1/4 below P0.
                        dpP1.X = P0.X - 1 / 4
                        dpP1.Y = P0.Y - 1 / 4
                        Call AddArcBP(BInseamPt, dpP1, P0)
                        gdBLegLength = LENGTHOFARC(BInseamPt, dpP1, P0)
                    Case 1 'left
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -Crotch
                        Call LocateMid(dpP0, P0, BInseamPt)

                        dpP0.X = -(gdBodyWidth + BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth + BInseam)
                        dpP0.Y = -Crotch
                        Call LocateMid(dpP0, P0, LBInseamPt)

                        dpP1.X = P0.X + 1 / 4
                        dpP1.Y = P0.Y - 1 / 4
                        Call AddArcBP(LBInseamPt, dpP1, P0)
                End Select
            Case 5
                ' Cropped back: BCrotchExt is half of BHip; with BHip 10 and gdBodyWidth 20,
                ' Inseam.X = -(20 + 3.5) = -23.5, Ss.X = -(20 - 10 + 0.5) = -10.5, and BCrotchPt
                ' moves out to (-25, -Crotch).
                FCrotchExt = (FHip * gdFCrotch) - (1 / 2)
                BCrotchExt = (BHip * gdBCrotch)

                Inseam.X = -(gdBodyWidth + (BCrotchExt - 3 / 2))
                Inseam.Y = -(Crotch + 3)
                Ss.X = -(gdBodyWidth - BHip + 1 / 2)
                Ss.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 4)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -dHipDepth
                ' The side arc, the straight side line to Ss, the inseam line from the moved
                ' BCrotchPt to Inseam, and the hem arc from Inseam to Ss are drawn in turn; the
                ' hem arc sets gdBLegLength.
                Call AddArcBP(BSideWaist, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -dHipDepth
                Call AddLineBP(dpP0, Ss)
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = -Crotch
                Call AddLineBP(BCrotchPt, Inseam)
                dpP1.X = Ss.X - 1 / 2
                dpP1.Y = Ss.Y
                Call AddArcBP(Inseam, dpP1, Ss)
                gdBLegLength = LENGTHOFARC(Inseam, dpP1, Ss)

                ' FindInt receives a horizontal pair through BCrotchPt and a vertical pair on
                ' center back at hip depth, and writes the result to CrotchInt.
                dpP1.X = BCrotchPt.X + 1 / 4
                dpP1.Y = BCrotchPt.Y
                dpP2.X = -gdBodyWidth
                dpP2.Y = -dHipDepth
                P0.X = -gdBodyWidth
                P0.Y = -(dHipDepth - 1 / 4)
                Call FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)

                Call LocateMid(BCrotchPt, CrotchInt, MidCrotch)
                Call LocateMid(dpP2, CrotchInt, MidHip)

                ' MidCrotch is pushed outward by a third of the gap between BCrotchPt and
                ' CrotchInt: if CrotchInt.X were -20 and BCrotchPt.X -25, X would change by -5/3,
                ' about -1.67.
                MidCrotch.X = MidCrotch.X + ((BCrotchPt.X - CrotchInt.X) / 3)
                P1.X = MidCrotch.X + 1 / 4
                P1.Y = MidCrotch.Y
                ' The back crotch curve runs from MidCrotch to MidHip, and a line joins BCrotchPt
                ' to MidCrotch; BCrotchLength is not updated in this style, so CrotchPanel uses
                ' the previous value.
                Call AddArcBP(MidCrotch, P1, MidHip)
                Call AddLineBP(BCrotchPt, MidCrotch)
        End Select

        ' Leg style 5 joins center back straight to MidHip; all other styles draw the center back
        ' edge and the crotch curve to BInseamPt, choosing by garment type.
        If udtStyle.LeotardLegStyle = 5 Then
            Call AddLineBP(CbWaistPt, MidHip)
        Else
            Select Case giGarmentType
                Case 13
                    ' Body Shaper uses a plain center back line; other type 13 styles extend it by
                    ' SeamAll at both ends through DrawCB.
                    If udtStyle.StyleName = "Body Shaper" Then
                        Call AddLineBP(CbWaistPt, BCrotchPt)

                        ' The guide point is 1/4 from center back at BCrotchPt's height; the
                        ' measured crotch curve is kept in BCrotchLength for CrotchPanel.
                        dpP1.X = -(gdBodyWidth - 1 / 4)
                        dpP1.Y = -(Crotch - 4)
                        Call AddArcBP(BCrotchPt, dpP1, BInseamPt)
                        BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)
                    Else
                        dpP0.X = CbWaistPt.X
                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                        dpP1.X = BCrotchPt.X
                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                        Call DrawCB(dpP0, dpP1)

                        dpP1.X = -(gdBodyWidth - 1 / 4)
                        dpP1.Y = -(Crotch - 4)
                        Call AddArcBP(BCrotchPt, dpP1, BInseamPt)
                        BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)
                    End If
                Case 11
                    Select Case udtStyle.StyleName
                        Case "One Shoulder", "Ballerina"
                            Select Case udtStyleText.Silhouette
                                Case "Maillot"
                                    ' For the Maillot silhouette, ULength 1 or 3 gets a
                                    ' seam-extended center back and the crotch curve; any other
                                    ' ULength skips center back.
                                    Select Case udtStyle.ULength
                                        Case 1, 3
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                            dpP1.X = BCrotchPt.X
                                            dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                            Call DrawCB(dpP0, dpP1)

                                            dpP1.X = BCrotchPt.X + 1 / 4
                                            dpP1.Y = BCrotchPt.Y
                                            Call AddArcBP(BCrotchPt, dpP1, BInseamPt)
                                            BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)
                                        Case Else
                                            ' The left half draws one arc from LBInseamPt through
                                            ' BCrotchPt to BInseamPt; BCrotchLength is still
                                            ' measured on the right-side curve even though that
                                            ' curve is not drawn alone.
                                            If giBBodySide = 1 Then Call AddArcBP(LBInseamPt, BCrotchPt, BInseamPt)

                                            dpP1.X = BCrotchPt.X + 1 / 4
                                            dpP1.Y = BCrotchPt.Y
                                            BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)
                                    End Select
                                Case "Bikini", "Tankini"
                                    dpP0.X = CbWaistPt.X
                                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = BCrotchPt.X
                                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                    Call DrawCB(dpP0, dpP1)

                                    dpP1.X = BCrotchPt.X + 1 / 4
                                    dpP1.Y = BCrotchPt.Y
                                    Call AddArcBP(BCrotchPt, dpP1, BInseamPt)
                                    BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)
                            End Select
                        Case Else
                            ' With a center back indent, BCrotchPt is moved by Locate from the
                            ' crotch line point 4 units toward CbWaistPt, and a plain line
                            ' replaces DrawCB; the crotch arc below then starts from the moved
                            ' point.
                            If gdCbIndent > 0 Then
                                dpP1.X = -gdBodyWidth
                                dpP1.Y = -Crotch
                                Call Locate(dpP1, CbWaistPt, 4, BCrotchPt)
                                Call AddLineBP(CbWaistPt, BCrotchPt)
                            Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                Call DrawCB(dpP0, dpP1)
                            End If

                            dpP1.X = BCrotchPt.X + 1 / 4
                            dpP1.Y = BCrotchPt.Y
                            Call AddArcBP(BCrotchPt, dpP1, BInseamPt)
                            BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)
                    End Select
                Case Else
                    Select Case giBBodySide
                        Case 0 'right
                            Select Case udtStyleText.LeotardStyle
                                Case "One Shoulder", "Ballerina"
                                    ' ULength 1 or 3 gets a seam-extended center back; the arc is
                                    ' skipped for ULength 0, yet BCrotchLength is measured in
                                    ' every case, so CrotchPanel still receives a length.
                                    If udtStyle.ULength = 1 Or udtStyle.ULength = 3 Then
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = BCrotchPt.X
                                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                        Call DrawCB(dpP0, dpP1)
                                    Else
                                        If udtStyle.ULength = 3 Then Call DrawCB(CbWaistPt, BCrotchPt)
                                    End If

                                    dpP1.X = -(gdBodyWidth - 1 / 4)
                                    dpP1.Y = -(Crotch - 4)
                                    If udtStyle.ULength <> 0 Then Call AddArcBP(BCrotchPt, dpP1, BInseamPt)
                                    BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)
                                Case Else
                                    If gdCbIndent > 0 Then
                                        dpP1.X = -gdBodyWidth
                                        dpP1.Y = -Crotch
                                        Call Locate(dpP1, CbWaistPt, 4, BCrotchPt)
                                        Call AddLineBP(CbWaistPt, BCrotchPt)
                                    Else
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = BCrotchPt.X
                                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                        Call DrawCB(dpP0, dpP1)
                                    End If

                                    dpP1.X = BCrotchPt.X + 1 / 4
                                    dpP1.Y = BCrotchPt.Y
                                    Call AddArcBP(BCrotchPt, dpP1, BInseamPt)
                                    BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)
                            End Select
                        Case 1 'left
                            ' Left back half: the arc joins the mirrored inseam point through
                            ' BCrotchPt to BInseamPt, and BCrotchLength is measured from the
                            ' right-side points.
                            If giBBodySide = 1 Then Call AddArcBP(LBInseamPt, BCrotchPt, BInseamPt)

                            dpP1.X = BCrotchPt.X + 1 / 4
                            dpP1.Y = BCrotchPt.Y
                            BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)
                    End Select
            End Select
        End If

        ' CrotchPanel runs last, and only for the right back half when the leg style text is not
        ' Little Boy, because it needs BCrotchLength from above and overwrites BInseamPt and the
        ' scratch points.
        If (giBBodySide = 0 And udtStyleText.LeotardLegStyle <> "Little Boy") Then Call CrotchPanel()
    End Sub

    ''' <summary>
    ''' Drafts the front of a princess-seamed piece as two panels: a side panel and a center panel
    ''' split along a vertical seam at the front dart point. FindArcInt finds where that seam meets
    ''' the leg curve (Int1). The leg curve is drawn in two parts on different layers, and
    ''' gdFLegLength is their sum. Only the right-half coordinates are used. dFAllow moves each
    ''' panel's seam edge away from the dart point by half the dart width.
    ''' </summary>
    Friend Sub FrontPanelPrincessLegCut(ByVal FSideWaist As modStructures.Point2d, ByVal CfWaistPt As modStructures.Point2d)
        Dim NPtB As modStructures.Point2d, NPtF As modStructures.Point2d
        Dim dFAllow As Double
        If giGarmentType = 13 Then
            FWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction
            FHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
        Else
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
        End If
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = (Crotch / 2) - 1
        FInseam = udtSetting.CrotchWidth / 2
        FCrotchPt.X = 0
        FCrotchPt.Y = -(Crotch - 2.5)
        ' The inseam point here is half a unit beyond half the crotch width, not the full unit
        ' used by FrontPanelLegCut: CrotchWidth 3 gives -2.0 instead of -2.5.
        FInseamPt.X = -((udtSetting.CrotchWidth / 2) + 1 / 2)
        FInseamPt.Y = -(Crotch - 2.25)
        Call GetFrontDartPoint(NPtB, NPtF)

        ' Only the X of each dart point is kept; the Y values are forced to the waist levels so
        ' both seam lines start at the waist edge of their panel.
        NPtB.Y = CfWaistPt.Y
        NPtF.Y = FSideWaist.Y

        ' Component flag 5 puts the side panel on layer 133 with no seam offset; otherwise it goes
        ' on layer 102 and dFAllow is half of GetFrontDartWidth, so a dart width of 1 gives 0.5.
        If giComponentFlag = 5 Then 'need "Y"
            gActiveCAD.SetLayer(-1, 133)
            gActiveCAD.SetColor(-1, colYSFront)
            dFAllow = 0
        Else
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            dFAllow = GetFrontDartWidth(FWaist, FHip) / 2
        End If
        Select Case udtStyle.LeotardLegStyle
            Case 1 'bell
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 1 / 8)
                Call AddArcBP(FSideWaist, dpP1, dpP2)

                dpP0.X = -FHip
                dpP0.Y = -(dHipDepth - 1 / 8)
                dpP1.X = -(FHip - 1 / 4)
                dpP1.Y = dpP0.Y

                ' The probe line drops straight down from the dart point to one unit below
                ' FCrotchPt, long enough to cross the leg curve.
                P0.X = NPtF.X
                P0.Y = FCrotchPt.Y - 1
                ' The curve passed to FindArcInt is the bell leg curve of FrontPanelLegCut (hip
                ' point, 1/4-inward guide, FInseamPt), so Int1 is where the princess seam cuts
                ' that leg opening.
                Call FindArcInt(NPtF, P0, dpP0, dpP1, FInseamPt, Int1, Int2, lReturnVal)

                dpP0.X = -FHip
                dpP0.Y = -(dHipDepth - 1 / 8)
                Call Locate(dpP0, Int1, 1 / 4, dpP1)
                dpP1.X = -(FHip - 1 / 4)
                dpP1.Y = dpP0.Y
                ' The side panel gets the leg curve from the hip point to Int1, and LegLength
                ' keeps that part's measure for the total below.
                Call AddArcBP(dpP0, dpP1, Int1)
                LegLength = LENGTHOFARC(dpP0, dpP1, Int1)

                ' The side panel's seam edge starts dFAllow toward the side from the dart X and
                ' runs down to Int1.
                dpP0.X = NPtF.X - dFAllow
                dpP0.Y = NPtF.Y
                Call AddLineBP(dpP0, Int1)

                ' The layer and color switch here, so the following lines belong to the center
                ' panel: 131 for component flag 5, otherwise 100.
                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 131)
                    gActiveCAD.SetColor(-1, colYFront)
                Else
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                End If
                ' The center panel's seam edge starts dFAllow toward center from the dart X, so
                ' the two seam edges are 2 * dFAllow apart at the waist and meet at Int1.
                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                dpP0.X = -FHip
                dpP0.Y = -(dHipDepth - 1 / 8)
                dpP1.X = -(FHip - 1 / 4)
                dpP1.Y = dpP0.Y
                ' The guide point is taken 1/4 along the original curve from FInseamPt, so the
                ' center part starts the way the full curve did; gdFLegLength adds this part to
                ' the side part.
                Call LocatePtArc(FInseamPt, dpP1, dpP0, 1 / 4, dpP1)
                Call AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength
            Case 2 'french
                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 1 / 8)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                ' French princess: P3 is halfway along the side curve from (-FWaist, 0); the leg
                ' curve from P3 is probed for the seam intersection.
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P3)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                Call AddArcBP(FSideWaist, P1, P3)

                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                P0.X = NPtF.X
                P0.Y = FCrotchPt.Y - 1

                Call FindArcInt(NPtF, P0, P3, dpP1, FInseamPt, Int1, Int2, lReturnVal)
                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                ' The side panel's leg part runs from P3 to Int1 with a guide 1/4 toward center;
                ' the center part below reuses the same guide to place its own guide point.
                Call AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)

                dpP0.X = NPtF.X - dFAllow
                dpP0.Y = NPtF.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 131)
                    gActiveCAD.SetColor(-1, colYFront)
                Else
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                End If
                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                Call LocatePtArc(FInseamPt, dpP1, P3, 1 / 4, dpP1)
                Call AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
            Case 3 'shaped
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 1 / 8)
                LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                ' Shaped princess measures from FSideWaist and takes P3 a quarter of the way
                ' along; the split then follows the french construction.
                Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P3)
                Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                Call AddArcBP(FSideWaist, P1, P3)

                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                P0.X = NPtF.X
                P0.Y = FCrotchPt.Y - 1

                Call FindArcInt(NPtF, P0, P3, dpP1, FInseamPt, Int1, Int2, lReturnVal)
                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                Call AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)

                dpP0.X = NPtF.X - dFAllow
                dpP0.Y = NPtF.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 131)
                    gActiveCAD.SetColor(-1, colYFront)
                Else
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                End If
                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                Call LocatePtArc(FInseamPt, dpP1, P3, 1 / 4, dpP1)
                Call AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
            Case 4 'dropped
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 1 / 8)
                ' Dropped princess places P3 and P1 on the hip line with Locate, using the same
                ' distances as the dropped style of FrontPanelLegCut.
                Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P3)
                Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                Call AddArcBP(FSideWaist, P1, P3)

                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                P0.X = NPtF.X
                P0.Y = FCrotchPt.Y - 1

                Call FindArcInt(NPtF, P0, P3, dpP1, FInseamPt, Int1, Int2, lReturnVal)
                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                Call AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)

                dpP0.X = NPtF.X - dFAllow
                dpP0.Y = NPtF.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 131)
                    gActiveCAD.SetColor(-1, colYFront)
                Else
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                End If
                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                Call LocatePtArc(FInseamPt, dpP1, P3, 1 / 4, dpP1)
                Call AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
        End Select

        ' The center panel layer is set again, so the center front edge below is drawn on it
        ' whatever the style branch left active.
        If giComponentFlag = 5 Then 'need "Y"
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
        Else
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
        End If

        ' No case above computes MidHip, so leg style 5 uses the MidHip left by the last sub that
        ' handled that style.
        If udtStyle.LeotardLegStyle = 5 Then
            If giGarmentType = 11 Then
                Select Case udtStyle.StyleName
                    Case "One Shoulder" 'no addition required
                    Case "Cut Out"
                        dpP0.X = 0
                        dpP0.Y = -2

                        Call AddLineBP(dpP0, MidHip)
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = 0

                        Call AddLineBP(dpP0, MidHip)
                End Select
            Else
                dpP0.X = 0
                dpP0.Y = 0

                Call AddLineBP(dpP0, MidHip)
            End If
        Else
            Select Case giGarmentType
                Case 11
                    Select Case udtStyle.StyleName
                        Case "One Shoulder"
                            ' One Shoulder draws center front and the crotch curve only for
                            ' ULength 1 or 3 or the Bikini and Tankini silhouettes; otherwise
                            ' nothing is added.
                            If udtStyle.ULength = 1 Or udtStyle.ULength = 3 Or udtStyleText.Silhouette = "Bikini" Or udtStyleText.Silhouette = "Tankini" Then
                                dpP0.X = CfWaistPt.X
                                dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = FCrotchPt.X
                                dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                                Call DrawCF(dpP0, dpP1)

                                dpP1.X = FCrotchPt.X - 1 / 4
                                dpP1.Y = FCrotchPt.Y
                                Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                            End If
                        Case "Plunge"
                            Call AddLineBP(CfWaistPt, FCrotchPt)
                        Case "Cut Out"
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y - 2

                            Call AddLineBP(dpP0, FCrotchPt)
                        Case Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                            dpP1.X = FCrotchPt.X
                            dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                            Call DrawCF(dpP0, dpP1)

                            dpP1.X = FCrotchPt.X - 1 / 4
                            dpP1.Y = FCrotchPt.Y
                            Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                    End Select
                Case Else
                    ' Only closures 3 (plain line to FCrotchPt) and 0 (seam-extended center front
                    ' plus crotch curve) draw anything; other values leave center front open.
                    Select Case udtStyle.UClosure
                        Case 3
                            Call AddLineBP(CfWaistPt, FCrotchPt)
                        Case 0
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                            dpP1.X = FCrotchPt.X
                            dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                            Call DrawCF(dpP0, dpP1)

                            dpP1.X = FCrotchPt.X - 1 / 4
                            dpP1.Y = FCrotchPt.Y
                            Call AddArcBP(FCrotchPt, dpP1, FInseamPt)
                    End Select
            End Select
        End If
    End Sub

#End Region

#Region "Back Legs"

    ''' <summary>
    ''' Drafts the back of a princess-seamed piece as a side panel and a center panel divided at the
    ''' back dart point, then draws center back and, for the right back half, the crotch panel. In
    ''' the bell and dropped styles the seam is intersected with the crotch curve from BCrotchPt. In
    ''' the french and shaped styles Int1 is placed directly at the inseam height. BCrotchLength is
    ''' measured once after the style cases for CrotchPanel.
    ''' </summary>
    Friend Sub BackPanelPrincessLegCut(ByVal BSideWaist As modStructures.Point2d, ByVal CbWaistPt As modStructures.Point2d)
        Dim NPtB As modStructures.Point2d, NPtSide As modStructures.Point2d
        Dim dFAllow As Double

        If giGarmentType = 13 Then
            BWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction
            BHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
        Else
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
        End If
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = (Crotch / 2) - 1
        BInseam = udtSetting.CrotchWidth / 2
        BCrotchPt.X = -gdBodyWidth
        BCrotchPt.Y = -(Crotch - 4)

        ' The indent shift of BCrotchPt happens before the style cases because the bell and
        ' dropped cases intersect the seam with the crotch curve that starts at BCrotchPt.
        If gdCbIndent > 0 Then
            dpP1.X = -gdBodyWidth
            dpP1.Y = -Crotch
            Call Locate(dpP1, CbWaistPt, 4, BCrotchPt)
        End If

        ' Only the X of the back dart point is kept; its Y is set to the center back waist level.
        Call GetBackDartPoint(NPtB, NPtSide)
        NPtB.Y = CbWaistPt.Y

        ' The side panel goes on layer 134 with no offset for component flag 5, otherwise on layer
        ' 105 with dFAllow set to half the back dart width.
        If giComponentFlag = 5 Then 'need "Y"
            gActiveCAD.SetLayer(-1, 134)
            gActiveCAD.SetColor(-1, colYSBack)
            dFAllow = 0
        Else
            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)
            dFAllow = GetBackDartWidth(BWaist, BHip) / 2
        End If
        Select Case udtStyle.LeotardLegStyle
            Case 1 'bell
                ' The bell side seam's guide point is 1/4 short of hip depth here, compared with
                ' 1/2 in BackPanelLegCut.
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 4)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 1 / 8)
                Call AddArcBP(BSideWaist, dpP1, dpP2)

                dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                dpP0.Y = -(dHipDepth + 2.75)
                dpP1.X = -(gdBodyWidth - BInseam - 1 / 4)
                dpP1.Y = -(Crotch - 1 / 2)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch - 1 / 4)
                ' BInseamPt and the leg guide come from the same reference curve as in
                ' BackPanelLegCut, 5 and 5.25 units from the inseam top, but the guide is not
                ' lowered here.
                Call LocatePtArc(dpP2, dpP1, dpP0, 5, BInseamPt)
                Call LocatePtArc(dpP2, dpP1, dpP0, 5.25, dpP1)

                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -(dHipDepth - 1 / 8)
                Call AddArcBP(dpP0, dpP1, BInseamPt)
                gdBLegLength = LENGTHOFARC(dpP0, dpP1, BInseamPt)

                dpP1.X = BCrotchPt.X + 1 / 4
                dpP1.Y = BCrotchPt.Y
                ' The probe runs 20 units straight down from the back dart point and is
                ' intersected with the crotch curve from BCrotchPt to BInseamPt.
                P1.X = NPtB.X
                P1.Y = NPtB.Y - 20
                Call FindArcInt(NPtB, P1, BCrotchPt, dpP1, BInseamPt, Int1, Int2, lReturnVal)

                dpP1.X = BCrotchPt.X + 1 / 4
                dpP1.Y = BCrotchPt.Y
                ' The guide point is taken 1/4 along the crotch curve from BInseamPt, and the side
                ' panel gets the crotch piece from Int1 to BInseamPt.
                Call LocatePtArc(BInseamPt, dpP1, BCrotchPt, 1 / 4, dpP1)
                Call AddArcBP(Int1, dpP1, BInseamPt)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 132)
                    gActiveCAD.SetColor(-1, colYBack)
                Else
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                End If
                dpP1.X = BCrotchPt.X + 1 / 4
                dpP1.Y = BCrotchPt.Y
                ' On the center panel layer the crotch curve runs from BCrotchPt to Int1, and the
                ' center panel's seam edge uses NPtB.X - dFAllow.
                Call AddArcBP(BCrotchPt, dpP1, Int1)

                dpP0.X = NPtB.X - dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 134)
                    gActiveCAD.SetColor(-1, colYSBack)
                Else
                    gActiveCAD.SetLayer(-1, 105)
                    gActiveCAD.SetColor(-1, colUSBack)
                End If
                ' Back on the side panel layer, its seam edge uses NPtB.X + dFAllow; the offsets
                ' are the reverse of the front, where the side panel uses minus.
                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
            Case 2 'french
                dpP0.X = -(gdBodyWidth - (BWaist))
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 1 / 8)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                Call AddArcBP(BSideWaist, P1, P0)

                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                Call LocateMid(dpP0, P0, P1)

                dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                dpP1.Y = -(Crotch - 1 / 4)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                Call LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)

                ' French back does not intersect: Int1 is placed at the dart X and BInseamPt's
                ' height, and the leg guide point sits 1/2 right of BInseamPt, or at its X for
                ' garment type 13, and 1/4 higher.
                Int1.X = NPtB.X
                Int1.Y = BInseamPt.Y
                If giGarmentType = 13 Then
                    dpP1.X = BInseamPt.X
                Else
                    dpP1.X = BInseamPt.X + 1 / 2
                End If
                dpP1.Y = BInseamPt.Y + 1 / 4
                Call AddArcBP(P0, dpP1, Int1)
                gdBLegLength = LENGTHOFARC(P0, dpP1, Int1)

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 132)
                    gActiveCAD.SetColor(-1, colYBack)
                Else
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                End If
                dpP1.X = BCrotchPt.X + 1 / 4
                dpP1.Y = BCrotchPt.Y
                ' The center panel's crotch curve ends at Int1 rather than BInseamPt, so the
                ' center panel covers center back to the seam.
                Call AddArcBP(BCrotchPt, dpP1, Int1)

                dpP0.X = NPtB.X - dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
            Case 3 'shaped
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 1 / 8)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 4, P0)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                Call AddArcBP(BSideWaist, P1, P0)

                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                Call LocateMid(dpP0, P0, P1)

                dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                dpP1.Y = -(Crotch - 1 / 4)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                Call LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)

                ' Shaped back moves BInseamPt onto the seam X, so BInseamPt and Int1 coincide, and
                ' the BCrotchLength measured after the style cases ends at this point.
                BInseamPt.X = NPtB.X
                Int1.X = NPtB.X
                Int1.Y = BInseamPt.Y
                If giGarmentType = 13 Then
                    dpP1.X = BInseamPt.X + 1 / 4
                Else
                    dpP1.X = BInseamPt.X + 1 / 2
                End If
                dpP1.Y = BInseamPt.Y + 1 / 4
                Call AddArcBP(P0, dpP1, Int1)
                gdBLegLength = LENGTHOFARC(P0, dpP1, Int1)

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 132)
                    gActiveCAD.SetColor(-1, colYBack)
                Else
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                End If
                dpP1.X = BCrotchPt.X + 1 / 4
                dpP1.Y = BCrotchPt.Y
                Call AddArcBP(BCrotchPt, dpP1, Int1)

                dpP0.X = NPtB.X - dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
            Case 4 'dropped
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 1 / 8)
                Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                Call AddArcBP(BSideWaist, P1, P0)

                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                ' Dropped back writes BInseamPt from the inseam corner and P0 through LocateMid,
                ' then probes the crotch curve from BCrotchPt to BInseamPt 20 units below the dart
                ' point.
                Call LocateMid(dpP0, P0, BInseamPt)
                dpP1.X = BCrotchPt.X + 1 / 4
                dpP1.Y = -(Crotch - 4)

                P1.X = NPtB.X
                P1.Y = NPtB.Y - 20
                Call FindArcInt(NPtB, P1, BCrotchPt, dpP1, BInseamPt, Int1, Int2, lReturnVal)

                ' P3 is the point 1/4 along the crotch curve from BInseamPt and guides the side
                ' panel's crotch piece from Int1 to BInseamPt.
                Call LocatePtArc(BInseamPt, dpP1, BCrotchPt, 1 / 4, P3)

                dpP1.X = P0.X - 1 / 4
                dpP1.Y = P0.Y - 1 / 4
                Call AddArcBP(BInseamPt, dpP1, P0)
                Call AddArcBP(Int1, P3, BInseamPt)

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 132)
                    gActiveCAD.SetColor(-1, colYBack)
                Else
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                End If
                dpP1.X = BCrotchPt.X + 1 / 4
                dpP1.Y = BCrotchPt.Y
                Call AddArcBP(BCrotchPt, dpP1, Int1)

                dpP0.X = NPtB.X - dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
        End Select

        If giComponentFlag = 5 Then 'need "Y"
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)
        Else
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
        End If
        ' BCrotchLength is measured here for every leg style with the 1/4 guide point at
        ' BCrotchPt's height, using whatever BInseamPt the chosen case left.
        dpP1.X = BCrotchPt.X + 1 / 4
        dpP1.Y = BCrotchPt.Y
        BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)

        ' Center back depends on garment type: type 13 is seam-extended at both ends, type 10 is a
        ' plain line when indented or else extended only below the crotch point, and type 11
        ' depends on style name, silhouette and ULength.
        Select Case giGarmentType
            Case 13
                dpP0.X = CbWaistPt.X
                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                dpP1.X = BCrotchPt.X
                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                Call DrawCB(dpP0, dpP1)
            Case 10
                If gdCbIndent > 0 Then
                    Call AddLineBP(CbWaistPt, BCrotchPt)
                Else
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                    Call DrawCB(CbWaistPt, dpP1)
                End If
            Case 11
                Select Case udtStyle.StyleName
                    Case "One Shoulder", "Ballerina"
                        Select Case udtStyleText.Silhouette
                            Case "Maillot"
                                If udtStyle.ULength = 1 Or udtStyle.ULength = 3 Then
                                    dpP0.X = CbWaistPt.X
                                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = BCrotchPt.X
                                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                    Call DrawCB(dpP0, dpP1)
                                End If
                            Case "Bikini", "Tankini"
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                Call DrawCB(dpP0, dpP1)
                        End Select
                    Case Else
                        Select Case udtStyleText.Silhouette
                            Case "Maillot"
                                Select Case udtStyle.ULength
                                    Case 1, 3
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = BCrotchPt.X
                                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                        Call DrawCB(dpP0, dpP1)
                                    Case Else
                                        Call AddLineBP(CbWaistPt, BCrotchPt)
                                End Select
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                Call DrawCB(dpP0, dpP1)
                        End Select
                End Select
        End Select

        ' As in BackPanelLegCut, the crotch panel is drawn only for the right back half when the
        ' leg style text is not Little Boy.
        If (giBBodySide = 0 And udtStyleText.LeotardLegStyle <> "Little Boy") Then Call CrotchPanel()
    End Sub

#End Region

#Region "Crotch Panel"

    ''' <summary>
    ''' Draws the separate crotch panel on layer 107 as a half piece folded along x = 0, from 2.5
    ''' above the crotch line down to 4 below it. Its front edge copies the front body's crotch
    ''' curve shape, and its back edge is sized from BCrotchLength. It adds the panel's own leg
    ''' edges to gdFLegLength and gdBLegLength. It reads Crotch, FInseamPt and BCrotchLength, so a
    ''' front Panel sub and a back Panel sub must already have run.
    ''' </summary>
    Friend Sub CrotchPanel()
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        dpP0.X = 0
        ' The fold line spans -(Crotch - 2.5) to -(Crotch + 4), extended by SeamAll at both ends:
        ' Crotch 10.575 gives -8.075 to -14.575 before the allowance, a panel 6.5 tall.
        dpP0.Y = -(Crotch - 2.5) + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -(Crotch + 4) - udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        dpP0.X = -1 / 8
        dpP0.Y = -(Crotch + 3)
        ' The fold label is placed 1/8 left of the fold, one unit above the panel's bottom edge.
        Call DrawFoldlineText(dpP0)

        ' The front edge uses the same start and guide points as FrontPanelLegCut's crotch curve
        ' to FInseamPt, so the panel seam matches the body's front crotch seam.
        dpP0.X = 0
        dpP0.Y = -(Crotch - 2.5)
        dpP1.X = -1 / 4
        dpP1.Y = -(Crotch - 2.5)
        Call AddArcBP(dpP0, dpP1, FInseamPt)

        ' The panel's front leg edge runs from (-CrotchWidth / 2, -Crotch) up to FInseamPt, and
        ' its measure is added to the front body's gdFLegLength to give the total front leg
        ' opening.
        dpP0.X = -(udtSetting.CrotchWidth / 2)
        dpP0.Y = -Crotch
        dpP1.X = -(udtSetting.CrotchWidth / 2)
        dpP1.Y = -Crotch + 1 / 4
        Call AddArcBP(dpP0, dpP1, FInseamPt)
        gdFLegLength = gdFLegLength + LENGTHOFARC(dpP0, dpP1, FInseamPt)

        dpP0.X = 0
        dpP0.Y = -(Crotch + 4)
        dpP1.X = -1 / 4
        dpP1.Y = -(Crotch + 4)
        ' BInseamPt starts at a provisional point, then is replaced by the point BCrotchLength
        ' along the arc from the panel's bottom center, so the panel's back edge is as long as the
        ' back body's crotch seam.
        BInseamPt.X = -((udtSetting.CrotchWidth / 2) + 2.5)
        BInseamPt.Y = -(Crotch + 3 + 5 / 8)
        Call LocatePtArc(dpP0, dpP1, BInseamPt, BCrotchLength, BInseamPt)
        Call AddArcBP(dpP0, dpP1, BInseamPt)

        dpP0.X = -(udtSetting.CrotchWidth / 2)
        dpP0.Y = -Crotch
        dpP1.X = -(udtSetting.CrotchWidth / 2) - 1 / 8
        dpP1.Y = -(Crotch + 1 / 4)
        ' The back leg edge runs from the crotch-width point down to the new BInseamPt, and its
        ' measure is added to gdBLegLength.
        Call AddArcBP(dpP0, dpP1, BInseamPt)
        gdBLegLength = gdBLegLength + LENGTHOFARC(dpP0, dpP1, BInseamPt)

        dpP0.X = -3 / 2
        dpP0.Y = -(Crotch + 1)
        ' gsPieceName is assigned before DrawText draws the label on layer 107.
        gsPieceName = "Crotch Panel"
        Call DrawText(dpP0, 107)

        ' Seam allowance is added to the panel only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then Call AddSeams(107, colUCBack, True)

        ' One Shoulder and Ballerina styles, by style name or leotard style text, get a larger
        ' separation offset (18, 15) than the default (8, 8) when the panel is moved apart.
        If udtStyle.StyleName = "One Shoulder" Or udtStyle.StyleName = "Ballerina" Or udtStyleText.LeotardStyle = "One Shoulder" Or udtStyleText.LeotardStyle = "Ballerina" Then
            dpP0.X = 18
            dpP0.Y = 15
        Else
            dpP0.X = 8
            dpP0.Y = 8
        End If
        Call SeparatePieces(107, dpP0)
    End Sub

#End Region

#Region "FrontLegCut"


    ''' <summary>
    ''' Drafts a front body piece that runs down to the crotch line itself, with no separate crotch
    ''' panel. Each leg opening ends at the inseam corner (-FInseam, -Crotch) or its mirror. The sub
    ''' closes with a horizontal crotch line from center front to that corner.
    ''' </summary>
    Friend Sub FrontLegCut(ByVal FSideWaist As modStructures.Point2d, ByVal CfWaistPt As modStructures.Point2d)
        Dim dFCrotchExt As Double, dBCrotchExt As Double
        gdFCrotch = 1 / 4
        gdBCrotch = 1 / 2
        Call GetExtensions(dFCrotchExt, dBCrotchExt)

        If giGarmentType = 13 Then
            FWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction
            FHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
        Else
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
        End If
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = (Crotch / 2) - 1
        FInseam = udtSetting.CrotchWidth / 2

        Select Case udtStyle.LeotardLegStyle
            Case 1 'bell
                Select Case giFBodySide
                    Case 0 'right
                        dpP1.X = -FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call AddArcBP(FSideWaist, dpP1, dpP2)

                        dpP0.X = -FHip
                        dpP0.Y = -(dHipDepth - 1 / 8)
                        dpP1.X = -(FHip - 1 / 4)
                        dpP1.Y = dpP0.Y
                        ' Bell right ends the leg arc at the inseam corner on the crotch line, not
                        ' at a raised inseam point.
                        dpP2.X = -FInseam
                        dpP2.Y = -Crotch
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Case 1 'left
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call AddArcBP(FSideWaist, dpP1, dpP2)

                        dpP0.X = FHip
                        dpP0.Y = -(dHipDepth - 1 / 8)
                        ' Left bell uses a guide point straight above the mirrored inseam corner,
                        ' 1/4 up, so the curve arrives vertically.
                        dpP1.X = FInseam
                        dpP1.Y = -Crotch + 1 / 4
                        dpP2.X = FInseam
                        dpP2.Y = -Crotch
                        Call AddArcBP(dpP0, dpP1, dpP2)
                End Select
            Case 2 'french
                Select Case giFBodySide
                    Case 0 'right
                        dpP0.X = -FWaist
                        dpP0.Y = 0
                        dpP1.X = -FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        ' French ends with a guide point 1/4 directly above the inseam corner, so
                        ' the opening meets the crotch line at a right angle.
                        dpP1.X = -FInseam
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -FInseam
                        dpP2.Y = -Crotch
                        Call AddArcBP(P0, dpP1, dpP2)
                        gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
                    Case 1 'left
                        dpP0.X = FWaist
                        dpP0.Y = 0
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                        Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = FInseam
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = FInseam
                        dpP2.Y = -Crotch
                        Call AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 3 'shaped
                Select Case giFBodySide
                    Case 0 'right
                        dpP1.X = -FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                        Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = -FInseam
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -FInseam
                        dpP2.Y = -Crotch
                        Call AddArcBP(P0, dpP1, dpP2)
                        gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
                    Case 1 'left
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                        Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = FInseam
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = FInseam
                        dpP2.Y = -Crotch
                        Call AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 4 'dropped
                Select Case giFBodySide
                    Case 0 'right
                        dpP0.X = -FWaist
                        dpP0.Y = 0
                        dpP1.X = -FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        ' Dropped follows the french ending; the first dpP1 assignment is replaced
                        ' at once by the point above the inseam corner.
                        dpP1.X = P0.X + 1 / 4
                        dpP1.Y = P0.Y - 1 / 20
                        dpP1.X = -FInseam
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -FInseam
                        dpP2.Y = -Crotch
                        Call AddArcBP(P0, dpP1, dpP2)
                        gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
                    Case 1 'left
                        dpP0.X = FWaist
                        dpP0.Y = 0
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                        Call AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = P0.X + 1 / 4
                        dpP1.Y = P0.Y - 1 / 20
                        dpP1.X = FInseam
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = FInseam
                        dpP2.Y = -Crotch
                        Call AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 5
                ' Cropped style repeats FrontPanelLegCut's construction and leaves MidHip for the
                ' center front line below.
                FCrotchExt = (FHip * gdFCrotch) - (1 / 2)
                Inseam.X = -(-(FCrotchExt - 3 / 2))
                Inseam.Y = -(Crotch + 3)
                Ss.X = -(FHip - 1 / 2)
                Ss.Y = -Crotch
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 1 / 4)
                dpP2.X = -FHip
                dpP2.Y = -dHipDepth
                Call AddArcBP(FSideWaist, dpP1, dpP2)
                dpP0.X = -FHip
                dpP0.Y = -dHipDepth
                dpP1.X = Ss.X
                dpP1.Y = Ss.Y
                Call AddLineBP(dpP0, dpP1)
                dpP1.X = FCrotchExt
                dpP1.Y = -Crotch
                Call AddLineBP(Inseam, dpP1)
                dpP1.X = Ss.X + 1 / 4
                dpP1.Y = Ss.Y
                Call AddArcBP(Ss, dpP1, Inseam)
                gdFLegLength = LENGTHOFARC(Ss, dpP1, Inseam)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = -(Crotch + FCrotchExt)
                dpP2.X = FCrotchExt
                dpP2.Y = -Crotch
                P0.X = FCrotchExt - 1 / 4
                P0.Y = -Crotch
                Call FindInt(dpP0, dpP1, dpP2, P0, CrotchInt)

                Call LocateMid(dpP1, CrotchInt, MidHip)
                Call LocateMid(dpP2, CrotchInt, MidCrotch)
                MidHip.Y = MidHip.Y + 3

                dpP0.X = FCrotchExt
                dpP0.Y = -Crotch
                dpP1.X = MidHip.X
                dpP1.Y = MidHip.Y - 1 / 4
                Call AddArcBP(MidHip, dpP1, dpP0)
        End Select

        If udtStyle.LeotardLegStyle = 5 Then
            If giGarmentType = 11 Then
                Select Case udtStyle.StyleName
                    Case "One Shoulder", "Ballerina" 'no addition required
                    Case "Cut Out"
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfWaistPt.Y - 2

                        Call AddLineBP(dpP0, MidHip)
                    Case Else
                        Call AddLineBP(CfWaistPt, MidHip)
                End Select
            Else
                Call AddLineBP(CfWaistPt, MidHip)
            End If
        Else
            Select Case giGarmentType
                Case 13
                    ' Type 13 center front runs at x = 0 from SeamAll above the waist to SeamAll
                    ' below the crotch line.
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                    dpP1.X = 0
                    dpP1.Y = -(Crotch + udtSetting.SeamAll)
                    Call DrawCF(dpP0, dpP1)
                Case 11
                    Select Case udtStyleText.Silhouette
                        Case "Maillot"
                            Select Case udtStyle.StyleName
                                Case "One Shoulder", "Ballerina"
                                    ' For Maillot One Shoulder or Ballerina, only ULength 1 or 3
                                    ' draws center front; other lengths leave it open.
                                    Select Case udtStyle.ULength
                                        Case 1, 3
                                            dpP0.X = CfWaistPt.X
                                            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                            dpP1.X = 0
                                            dpP1.Y = -(Crotch + udtSetting.SeamAll)
                                            Call DrawCF(dpP0, dpP1)
                                    End Select
                                Case "Plunge"
                                    dpP1.X = 0
                                    dpP1.Y = -Crotch
                                    Call AddLineBP(CfWaistPt, dpP1)
                                Case "Cut Out"
                                    dpP0.X = CfWaistPt.X
                                    dpP0.Y = CfWaistPt.Y - 2

                                    dpP1.X = 0
                                    dpP1.Y = -Crotch
                                    Call AddLineBP(dpP0, dpP1)
                                Case Else
                                    dpP0.X = CfWaistPt.X
                                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = 0
                                    dpP1.Y = -(Crotch + udtSetting.SeamAll)
                                    Call DrawCF(dpP0, dpP1)
                            End Select
                        Case Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                            dpP1.X = 0
                            dpP1.Y = -(Crotch + udtSetting.SeamAll)
                            Call DrawCF(dpP0, dpP1)

                    End Select
                Case Else
                    Select Case udtStyleText.LeotardStyle
                        Case "One Shoulder", "Ballerina"
                            If udtStyle.ULength = 1 Or udtStyle.ULength = 3 Then
                                Select Case udtStyle.UClosure
                                    Case 3
                                        dpP1.X = 0
                                        dpP1.Y = -Crotch
                                        Call AddLineBP(CfWaistPt, dpP1)
                                    Case 1
                                        ' Closure 1 draws the vertical extension at x =
                                        ' dFCrotchExt down to the crotch line, then a horizontal
                                        ' line to -FInseam, and center front without seam
                                        ' extension.
                                        dpP0.X = dFCrotchExt
                                        dpP0.Y = 0
                                        dpP1.X = dFCrotchExt
                                        dpP1.Y = -Crotch
                                        Call AddLineBP(dpP0, dpP1)

                                        dpP0.X = dFCrotchExt
                                        dpP0.Y = -Crotch
                                        dpP1.X = -FInseam
                                        dpP1.Y = -Crotch
                                        Call AddLineBP(dpP0, dpP1)

                                        dpP1.X = 0
                                        dpP1.Y = -Crotch
                                        Call DrawCF(CfWaistPt, dpP1)
                                    Case Else
                                        dpP0.X = CfWaistPt.X
                                        dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = 0
                                        dpP1.Y = -(Crotch + udtSetting.SeamAll)
                                        Call DrawCF(dpP0, dpP1)
                                End Select
                            End If
                        Case Else
                            Select Case udtStyle.UClosure
                                Case 3
                                    dpP1.X = 0
                                    dpP1.Y = -Crotch
                                    Call AddLineBP(CfWaistPt, dpP1)

                                Case 1
                                    dpP0.X = dFCrotchExt
                                    dpP0.Y = 0
                                    dpP1.X = dFCrotchExt
                                    dpP1.Y = -Crotch
                                    Call AddLineBP(dpP0, dpP1)

                                    dpP0.X = dFCrotchExt
                                    dpP0.Y = -Crotch
                                    dpP1.X = -FInseam
                                    dpP1.Y = -Crotch
                                    Call AddLineBP(dpP0, dpP1)

                                    dpP1.X = 0
                                    dpP1.Y = -Crotch
                                    Call DrawCF(CfWaistPt, dpP1)
                                Case Else
                                    dpP0.X = CfWaistPt.X
                                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = 0
                                    dpP1.Y = -(Crotch + udtSetting.SeamAll)
                                    Call DrawCF(dpP0, dpP1)
                            End Select
                    End Select
            End Select
        End If
        ' The crotch edge is a horizontal line from center front to the inseam corner, on the side
        ' given by giFBodySide; other values draw nothing.
        Select Case giFBodySide
            Case 0 'right
                dpP0.X = 0
                dpP0.Y = -Crotch
                dpP1.X = -FInseam
                dpP1.Y = -Crotch
                Call AddLineBP(dpP0, dpP1)
            Case 1
                dpP0.X = 0
                dpP0.Y = -Crotch
                dpP1.X = FInseam
                dpP1.Y = -Crotch
                Call AddLineBP(dpP0, dpP1)
        End Select
    End Sub

#End Region

#Region "BackLegCut"

    ''' <summary>
    ''' Drafts a back body piece that reaches the crotch line with no separate crotch panel.
    ''' BCrotchPt and BInseamPt both sit on the crotch line. The leg curves end at the inseam corner
    ''' or its left mirror. Each garment-type branch closes the crotch edge with a straight line.
    ''' </summary>
    Friend Sub BackLegCut(ByVal BSideWaist As modStructures.Point2d, ByVal CbWaistPt As modStructures.Point2d)
        If giGarmentType = 13 Then
            BWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction
            BHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
        Else
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
        End If
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = (Crotch / 2) - 1
        BInseam = udtSetting.CrotchWidth / 2

        ' With gdBodyWidth 20, CrotchWidth 3 and Crotch 10.575, BCrotchPt is (-20, -10.575) and
        ' BInseamPt is (-18.5, -10.575).
        BCrotchPt.X = -gdBodyWidth
        BCrotchPt.Y = -Crotch

        BInseamPt.X = -(gdBodyWidth - BInseam)
        BInseamPt.Y = -Crotch

        Select Case udtStyle.LeotardLegStyle
            Case 1 'bell
                Select Case giBBodySide
                    Case 0 'right
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call AddArcBP(BSideWaist, dpP1, dpP2)

                        ' Bell right is drawn in three parts: the hip point to a point 2.75 in and
                        ' 2.75 below hip depth, then an arc to 1/4 above the inseam corner, then a
                        ' vertical line down to the corner.
                        dpP0.X = -(gdBodyWidth - BHip)
                        dpP0.Y = -(dHipDepth - 1 / 8)
                        dpP1.X = -(gdBodyWidth - (BHip - 1.75))
                        dpP1.Y = -(dHipDepth + 2.25)
                        dpP2.X = -(gdBodyWidth - (BHip - 2.75))
                        dpP2.Y = -(dHipDepth + 2.75)
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

                        dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                        dpP0.Y = -(dHipDepth + 2.75)
                        dpP1.X = -(gdBodyWidth - BInseam - 1 / 4)
                        dpP1.Y = -(Crotch - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch - 1 / 4)
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -Crotch
                        dpP1.X = -(gdBodyWidth - BInseam)
                        dpP1.Y = -(Crotch - 1 / 4)
                        Call AddLineBP(dpP0, dpP1)
                        ' The final vertical segment runs from -Crotch to -(Crotch - 1/4), so its
                        ' length is exactly 1/4, which is why 1/4 is added to the two arc
                        ' measures.
                        gdBLegLength = LegLength + TempLegLength + (1 / 4)
                    Case 1 'left
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = dpP1.X
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call AddArcBP(BSideWaist, dpP1, dpP2)

                        ' Left bell mirrors the right, but its first guide point is 2 in from the
                        ' side instead of 1.75; no leg length is stored for the left half.
                        dpP0.X = -(gdBodyWidth + BHip)
                        dpP0.Y = -(dHipDepth - 1 / 8)
                        dpP1.X = -(gdBodyWidth + (BHip - 2))
                        dpP1.Y = -(dHipDepth + 2.25)
                        dpP2.X = -(gdBodyWidth + (BHip - 2.75))
                        dpP2.Y = -(dHipDepth + 2.75)
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

                        dpP0.X = -(gdBodyWidth + (BHip - 2.75))
                        dpP0.Y = -(dHipDepth + 2.75)
                        dpP1.X = -(gdBodyWidth + BInseam + 1 / 4)
                        dpP1.Y = -(Crotch - 1 / 2)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -(Crotch - 1 / 4)
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

                        dpP0.X = -(gdBodyWidth + BInseam)
                        dpP0.Y = -Crotch
                        dpP1.X = -(gdBodyWidth + BInseam)
                        dpP1.Y = -(Crotch - 1 / 4)
                        Call AddLineBP(dpP0, dpP1)
                End Select
            Case 2 'french
                Select Case giBBodySide
                    Case 0 'right
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        ' French back measures from BSideWaist, stops the side seam halfway, and
                        ' runs the leg arc to the inseam corner with a guide 1/4 above it, 1/8
                        ' further in.
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 2, P0)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -Crotch
                        Call AddArcBP(P0, dpP1, dpP2)
                        gdBLegLength = LENGTHOFARC(P0, dpP1, dpP2)
                    Case 1 'left
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 2, P0)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP1.X = -(gdBodyWidth + (BInseam + 1 / 8))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -Crotch
                        Call AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 3 'shaped
                Select Case giBBodySide
                    Case 0 'right
                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        ' Shaped back takes P0 a quarter of the way along the side curve from
                        ' BSideWaist; dpP0 is assigned but the measure uses BSideWaist.
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -Crotch
                        Call AddArcBP(P0, dpP1, dpP2)
                        gdBLegLength = LENGTHOFARC(P0, dpP1, dpP2)
                    Case 1 'left
                        dpP0.X = -(gdBodyWidth + (BWaist))
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        Call LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP1.X = -(gdBodyWidth + (BInseam + 1 / 8))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -Crotch
                        Call AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 4 'dropped
                Select Case giBBodySide
                    Case 0 'right
                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -Crotch
                        ' LocateMid replaces P1 with a point between the inseam corner and P0, and
                        ' the leg opening becomes two arcs meeting at it; their measures add up to
                        ' gdBLegLength.
                        Call LocateMid(dpP0, P0, P1)

                        dpP1.X = P0.X - 1 / 4
                        dpP1.Y = P0.Y - 1 / 4
                        Call AddArcBP(P1, dpP1, P0)
                        TempLegLength = LENGTHOFARC(P1, dpP1, P0)

                        dpP1.X = -(gdBodyWidth - (BInseam + 1 / 4))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -Crotch
                        Call AddArcBP(P1, dpP1, dpP2)
                        LegLength = LENGTHOFARC(P1, dpP1, dpP2)

                        gdBLegLength = LegLength + TempLegLength
                    Case 1 'left
                        dpP0.X = -(gdBodyWidth + BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 1 / 2)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 1 / 8)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                        Call AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth + BInseam)
                        dpP0.Y = -Crotch
                        Call LocateMid(dpP0, P0, P1)

                        dpP1.X = P0.X + 1 / 4
                        dpP1.Y = P0.Y - 1 / 4
                        Call AddArcBP(P1, dpP1, P0)

                        dpP1.X = -(gdBodyWidth + (BInseam + 1 / 4))
                        dpP1.Y = -(Crotch - 1 / 4)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -Crotch
                        Call AddArcBP(P1, dpP1, dpP2)
                End Select
            Case 5
                ' Cropped back repeats the BackPanelLegCut construction, including moving
                ' BCrotchPt out to -(gdBodyWidth + BCrotchExt).
                FCrotchExt = (FHip * gdFCrotch) - (1 / 2)
                BCrotchExt = (BHip * gdBCrotch)

                Inseam.X = -(gdBodyWidth + (BCrotchExt - 3 / 2))
                Inseam.Y = -(Crotch + 3)
                Ss.X = -(gdBodyWidth - BHip + 1 / 2)
                Ss.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 4)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -dHipDepth
                Call AddArcBP(BSideWaist, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -dHipDepth
                Call AddLineBP(dpP0, Ss)
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = -Crotch
                Call AddLineBP(BCrotchPt, Inseam)
                dpP1.X = Ss.X - 1 / 2
                dpP1.Y = Ss.Y
                Call AddArcBP(Inseam, dpP1, Ss)
                gdBLegLength = LENGTHOFARC(Inseam, dpP1, Ss)

                dpP1.X = BCrotchPt.X + 1 / 4
                dpP1.Y = BCrotchPt.Y
                dpP2.X = -gdBodyWidth
                dpP2.Y = -dHipDepth
                P0.X = -gdBodyWidth
                P0.Y = -(dHipDepth - 1 / 4)
                Call FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)

                Call LocateMid(BCrotchPt, CrotchInt, MidCrotch)
                Call LocateMid(dpP2, CrotchInt, MidHip)

                MidCrotch.X = MidCrotch.X + ((BCrotchPt.X - CrotchInt.X) / 3)
                P1.X = MidCrotch.X + 1 / 4
                P1.Y = MidCrotch.Y
                Call AddArcBP(MidCrotch, P1, MidHip)
                Call AddLineBP(BCrotchPt, MidCrotch)
        End Select

        If udtStyle.LeotardLegStyle = 5 Then
            Call AddLineBP(CbWaistPt, MidHip)
        Else
            Select Case giGarmentType
                Case 13
                    ' Body Shaper uses a plain center back line; every type 13 variant then closes
                    ' the crotch edge with the BCrotchPt to BInseamPt line.
                    If udtStyle.StyleName = "Body Shaper" Then
                        Call AddLineBP(CbWaistPt, BCrotchPt)
                    Else
                        dpP0.X = CbWaistPt.X
                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                        dpP1.X = BCrotchPt.X
                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                        Call DrawCB(dpP0, dpP1)
                    End If
                    Call AddLineBP(BCrotchPt, BInseamPt)
                Case 11
                    Select Case udtStyle.StyleName
                        Case "One Shoulder", "Ballerina"
                            Select Case udtStyleText.Silhouette
                                Case "Maillot"
                                    Select Case udtStyle.ULength
                                        Case 1, 3
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                            dpP1.X = BCrotchPt.X
                                            dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                            Call DrawCB(dpP0, dpP1)
                                        Case Else
                                            ' Maillot One Shoulder or Ballerina with other ULength
                                            ' values draws no center back, only a crotch-line
                                            ' segment from center back to the left inseam X; the
                                            ' right segment is added after the Select.
                                            dpP0.X = -gdBodyWidth
                                            dpP0.Y = -Crotch
                                            dpP1.X = -(gdBodyWidth + BInseam)
                                            dpP1.Y = -Crotch
                                            Call AddLineBP(dpP0, dpP1)
                                    End Select
                                Case "Bikini", "Tankini"
                                    dpP0.X = CbWaistPt.X
                                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = BCrotchPt.X
                                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                    Call DrawCB(dpP0, dpP1)
                            End Select
                            Call AddLineBP(BCrotchPt, BInseamPt)
                        Case Else
                            If gdCbIndent > 0 Then
                                Call AddLineBP(CbWaistPt, BCrotchPt)
                            Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                Call DrawCB(dpP0, dpP1)
                            End If
                            Call AddLineBP(BCrotchPt, BInseamPt)
                    End Select
                Case Else
                    Select Case giBBodySide
                        Case 0 'right
                            Select Case udtStyleText.LeotardStyle
                                Case "One Shoulder", "Ballerina"
                                    If udtStyle.ULength = 1 Then
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = BCrotchPt.X
                                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                        Call DrawCB(dpP0, dpP1)
                                    Else
                                        If udtStyle.ULength = 3 Then Call AddLineBP(CbWaistPt, BCrotchPt)
                                    End If
                                Case Else
                                    If gdCbIndent > 0 Then
                                        Call AddLineBP(CbWaistPt, BCrotchPt)
                                    Else
                                        ' With no indent, the Fitting Leotard style uses a plain
                                        ' line instead of the seam-extended DrawCB.
                                        If udtStyle.StyleName = "Fitting Leotard" Then
                                            Call AddLineBP(CbWaistPt, BCrotchPt)
                                        Else
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                            dpP1.X = BCrotchPt.X
                                            dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                            Call DrawCB(dpP0, dpP1)
                                        End If
                                    End If
                            End Select
                            Call AddLineBP(BCrotchPt, BInseamPt)
                        Case 1 'left
                            ' The left back half closes the crotch edge from BCrotchPt to the left
                            ' inseam X, -(gdBodyWidth + BInseam).
                            dpP1.X = -(gdBodyWidth + BInseam)
                            dpP1.Y = -Crotch
                            Call AddLineBP(BCrotchPt, dpP1)
                    End Select
            End Select
        End If
    End Sub

#End Region

#Region "Princess Leg Panel"

    ''' <summary>
    ''' Drafts the front of a princess-seamed piece that reaches the crotch line, with no separate
    ''' crotch panel. It splits the piece along a vertical seam at the front dart point. The leg
    ''' curve ends at (-FInseam, -Crotch) and is divided at its intersection with the seam. Its two
    ''' parts go to the side panel and center panel layers, and gdFLegLength is their sum.
    ''' </summary>
    Friend Sub FrontPrincessLegCut(ByVal FSideWaist As modStructures.Point2d, ByVal CfWaistPt As modStructures.Point2d)
        Dim NPtB As modStructures.Point2d, NPtF As modStructures.Point2d
        Dim dFAllow As Double
        If giGarmentType = 13 Then
            FWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction
            FHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
        Else
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
        End If
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = (Crotch / 2) - 1
        FInseam = udtSetting.CrotchWidth / 2
        Call GetFrontDartPoint(NPtB, NPtF)

        NPtB.Y = CfWaistPt.Y
        NPtF.Y = FSideWaist.Y

        If giComponentFlag = 5 Then 'need "Y"
            gActiveCAD.SetLayer(-1, 133)
            gActiveCAD.SetColor(-1, colYSFront)
            dFAllow = 0
        Else
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            dFAllow = GetFrontDartWidth(FWaist, FHip) / 2
        End If
        Select Case udtStyle.LeotardLegStyle
            Case 1 'bell
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 1 / 8)
                Call AddArcBP(FSideWaist, dpP1, dpP2)

                dpP0.X = -FHip
                dpP0.Y = -(dHipDepth - 1 / 8)
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 1 / 4
                dpP2.X = -FInseam
                dpP2.Y = -Crotch

                ' The probe drops from the dart point to one unit below the crotch line, and the
                ' probed curve is the bell leg curve ending at the inseam corner.
                P0.X = NPtF.X
                P0.Y = -(Crotch + 1)
                Call FindArcInt(NPtF, P0, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP0.X = -FHip
                dpP0.Y = -(dHipDepth - 1 / 8)
                ' Locate gives a point 1/4 from the hip point toward Int1, then it is raised 1/10
                ' to serve as the side panel leg arc's guide point.
                Call Locate(dpP0, Int1, 1 / 4, dpP1)
                dpP1.Y = dpP1.Y + 1 / 10
                Call AddArcBP(dpP0, dpP1, Int1)
                LegLength = LENGTHOFARC(dpP0, dpP1, Int1)

                dpP0.X = NPtF.X - dFAllow
                dpP0.Y = NPtF.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 131)
                    gActiveCAD.SetColor(-1, colYFront)
                Else
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                End If
                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                dpP0.X = -FInseam
                dpP0.Y = -Crotch
                ' The center panel's leg part starts at the inseam corner with a guide 1/20 in and
                ' 1/4 up, and ends at Int1.
                dpP1.X = -FInseam + 1 / 20
                dpP1.Y = -(Crotch - 1 / 4)
                Call AddArcBP(dpP0, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, Int1) + LegLength
            Case 2 'french
                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 1 / 8)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P3)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                Call AddArcBP(FSideWaist, P1, P3)

                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 1 / 4
                dpP2.X = -FInseam
                dpP2.Y = -Crotch

                P0.X = NPtF.X
                P0.Y = -(Crotch + 1)
                ' French princess probes the curve from P3 to the inseam corner; its guide point
                ' is 1/4 straight above the corner.
                Call FindArcInt(NPtF, P0, P3, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                Call AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)

                dpP0.X = NPtF.X - dFAllow
                dpP0.Y = NPtF.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 131)
                    gActiveCAD.SetColor(-1, colYFront)
                Else
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                End If
                dpP0.X = -FInseam
                dpP0.Y = -Crotch
                dpP1.X = -FInseam
                dpP1.Y = -(Crotch - 1 / 4)
                Call AddArcBP(dpP0, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, Int1) + LegLength

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
            Case 3 'shaped
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 1 / 8)
                LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P3)
                Call LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                Call AddArcBP(FSideWaist, P1, P3)

                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y - 1 / 20
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                P0.X = NPtF.X
                P0.Y = -(Crotch + 1)

                ' Shaped princess probes with a guide point 1/20 lower than the one then used to
                ' draw the side panel part from P3 to Int1.
                Call FindArcInt(NPtF, P0, P3, dpP1, dpP2, Int1, Int2, lReturnVal)
                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y
                Call AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)

                dpP0.X = NPtF.X - dFAllow
                dpP0.Y = NPtF.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 131)
                    gActiveCAD.SetColor(-1, colYFront)
                Else
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                End If
                dpP0.X = -FInseam
                dpP0.Y = -Crotch
                dpP1.X = -FInseam
                dpP1.Y = -(Crotch - 1 / 4)
                Call AddArcBP(dpP0, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, Int1) + LegLength

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
            Case 4 'dropped
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 1 / 8)
                Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P3)
                Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                Call AddArcBP(FSideWaist, P1, P3)

                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 1 / 4
                dpP2.X = -FInseam
                dpP2.Y = -Crotch

                P0.X = NPtF.X
                P0.Y = -(Crotch + 1)
                ' Dropped princess probes the arc from P3 to the inseam corner and draws the side
                ' part with a guide 1/4 in and 1/10 up from P3.
                Call FindArcInt(NPtF, P0, P3, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP1.X = P3.X + 1 / 4
                dpP1.Y = P3.Y + 1 / 10
                Call AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)

                dpP0.X = NPtF.X - dFAllow
                dpP0.Y = NPtF.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 131)
                    gActiveCAD.SetColor(-1, colYFront)
                Else
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                End If
                dpP0.X = -FInseam
                dpP0.Y = -Crotch
                dpP1.X = -(FInseam - 1 / 10)
                dpP1.Y = -(Crotch - 1 / 4)
                Call AddArcBP(dpP0, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, Int1) + LegLength

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
        End Select

        If giComponentFlag = 5 Then 'need "Y"
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
        Else
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
        End If

        ' No style case here sets MidHip, so leg style 5 draws to the MidHip left by the last sub
        ' that computed it.
        If udtStyle.LeotardLegStyle = 5 Then
            If giGarmentType = 11 Then
                Select Case udtStyle.StyleName
                    Case "One Shoulder" 'no addition required
                    Case "Cut Out"
                        dpP0.X = 0
                        dpP0.Y = -2

                        Call AddLineBP(dpP0, MidHip)
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = 0

                        Call AddLineBP(dpP0, MidHip)
                End Select
            Else
                dpP0.X = 0
                dpP0.Y = 0

                Call AddLineBP(dpP0, MidHip)
            End If
        Else
            Select Case giGarmentType
                Case 11
                    Select Case udtStyle.StyleName
                        Case "One Shoulder"
                            If udtStyle.ULength = 1 Or udtStyle.ULength = 3 Or udtStyleText.Silhouette = "Bikini" Or udtStyleText.Silhouette = "Tankini" Then
                                dpP0.X = 0
                                dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = 0
                                dpP1.Y = -(Crotch + udtSetting.SeamAll)
                                Call DrawCF(dpP0, dpP1)
                            End If
                        Case "Plunge"
                            dpP1.X = 0
                            dpP1.Y = -Crotch
                            Call AddLineBP(CfWaistPt, dpP1)
                        Case "Cut Out"
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y - 2

                            dpP1.X = 0
                            dpP1.Y = -Crotch
                            Call AddLineBP(dpP0, dpP1)
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                            dpP1.X = 0
                            dpP1.Y = -(Crotch + udtSetting.SeamAll)
                            Call DrawCF(dpP0, dpP1)
                    End Select
                Case Else
                    Select Case udtStyle.UClosure
                        Case 3
                            dpP1.X = 0
                            dpP1.Y = -Crotch
                            Call AddLineBP(CfWaistPt, dpP1)
                        Case 0
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                            dpP1.X = 0
                            dpP1.Y = -(Crotch + udtSetting.SeamAll)
                            Call DrawCF(dpP0, dpP1)
                    End Select
            End Select
        End If
        ' The crotch edge is always drawn on the right half, from center front to -FInseam, after
        ' the center front edge.
        dpP0.X = 0
        dpP0.Y = -Crotch
        dpP1.X = -FInseam
        dpP1.Y = -Crotch
        Call AddLineBP(dpP0, dpP1)
    End Sub

#End Region

#Region "Back Legs"

    ''' <summary>
    ''' Drafts the back of a princess-seamed piece that reaches the crotch line. It divides the back
    ''' at the back dart point and intersects a vertical probe from that point with the leg curve to
    ''' find Int1. The leg edge is split at Int1 between the side panel and center panel layers, and
    ''' gdBLegLength is the sum of the drawn parts. Garment types 13, 10 and 11 close the crotch
    ''' edge with a straight line.
    ''' </summary>
    Friend Sub BackPrincessLegCut(ByVal BSideWaist As modStructures.Point2d, ByVal CbWaistPt As modStructures.Point2d)
        Dim NPtB As modStructures.Point2d
        Dim dFAllow As Double

        If giGarmentType = 13 Then
            BWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction
            BHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
        Else
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
        End If
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = (Crotch / 2) - 1
        BInseam = udtSetting.CrotchWidth / 2
        BCrotchPt.X = -gdBodyWidth
        BCrotchPt.Y = -Crotch
        BInseamPt.X = -(gdBodyWidth - BInseam)
        BInseamPt.Y = -Crotch
        ' Both output arguments of GetBackDartPoint are the same variable; only NPtB's X is used,
        ' with Y set to the center back waist level.
        Call GetBackDartPoint(NPtB, NPtB)
        NPtB.Y = CbWaistPt.Y

        ' The side panel layer and offset follow the same rule as BackPanelPrincessLegCut: 134
        ' with no offset for component flag 5, else 105 with half the back dart width.
        If giComponentFlag = 5 Then 'need "Y"
            gActiveCAD.SetLayer(-1, 134)
            gActiveCAD.SetColor(-1, colYSBack)
            dFAllow = 0
        Else
            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)
            dFAllow = GetBackDartWidth(BWaist, BHip) / 2
        End If

        Select Case udtStyle.LeotardLegStyle
            Case 1 'bell
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 4)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 1 / 8)
                Call AddArcBP(BSideWaist, dpP1, dpP2)

                dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                dpP0.Y = -(dHipDepth + 2.75)
                dpP1.X = -(gdBodyWidth - BInseam - 1 / 4)
                dpP1.Y = -(Crotch - 1 / 2)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch - 1 / 4)

                ' The probe runs 15 units down from the dart point and is intersected with the
                ' bell reference curve from 2.75 inside the hip to the inseam top.
                P1.X = NPtB.X
                P1.Y = NPtB.Y - 15
                Call FindArcInt(NPtB, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -(dHipDepth - 1 / 8)
                dpP1.X = -(gdBodyWidth - (BHip - 1.75))
                dpP1.Y = -(dHipDepth + 2)
                ' The side panel gets the arc from the hip point to Int1, with a guide 1.75 in and
                ' 2 below hip depth, and TempLegLength keeps its measure.
                Call AddArcBP(dpP0, dpP1, Int1)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 132)
                    gActiveCAD.SetColor(-1, colYBack)
                Else
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                End If
                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BInseam - 1 / 4)
                dpP1.Y = -(Crotch - 1 / 2)
                ' The center panel's leg part rises from the inseam corner with a guide at the
                ' inseam top's reference point and ends at Int1; gdBLegLength adds the two parts.
                Call AddArcBP(dpP0, dpP1, Int1)
                LegLength = LENGTHOFARC(dpP0, dpP1, Int1)

                dpP0.X = NPtB.X - dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 134)
                    gActiveCAD.SetColor(-1, colYSBack)
                Else
                    gActiveCAD.SetLayer(-1, 105)
                    gActiveCAD.SetColor(-1, colUSBack)
                End If
                gdBLegLength = TempLegLength + LegLength

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
            Case 2 'french
                dpP0.X = -(gdBodyWidth - (BWaist))
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 1 / 8)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
                Call AddArcBP(BSideWaist, P1, P0)

                dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                dpP1.Y = -(Crotch - 1 / 4)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch

                ' French probes 10 units down from the dart point against the curve from P0 to the
                ' inseam corner.
                P1.X = NPtB.X
                P1.Y = NPtB.Y - 10
                Call FindArcInt(NPtB, P1, P0, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP1.X = P0.X - 1 / 4
                dpP1.Y = P0.Y - 1 / 4
                Call AddArcBP(P0, dpP1, Int1)
                LegLength = LENGTHOFARC(P0, dpP1, Int1)

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 132)
                    gActiveCAD.SetColor(-1, colYBack)
                Else
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                End If
                dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                dpP1.Y = -(Crotch - 1 / 4)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                ' The center panel part is drawn from the inseam corner to Int1 so both panel
                ' parts meet at the seam.
                Call AddArcBP(dpP2, dpP1, Int1)
                TempLegLength = LENGTHOFARC(dpP2, dpP1, Int1)

                dpP0.X = NPtB.X - dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                gdBLegLength = TempLegLength + LegLength
            Case 3 'shaped
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 1 / 8)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 4, P0)
                Call LocatePtArc(dpP0, dpP1, dpP2, LegLength / 4 - 1 / 4, P1)
                Call AddArcBP(BSideWaist, P1, P0)

                dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                dpP1.Y = -(Crotch - 1 / 4)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch

                P1.X = NPtB.X
                P1.Y = NPtB.Y - 10
                ' Shaped uses the french intersection and split, with P0 a quarter of the way
                ' along the side curve.
                Call FindArcInt(NPtB, P1, P0, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP1.X = P0.X - 1 / 4
                dpP1.Y = P0.Y - 1 / 4
                Call AddArcBP(P0, dpP1, Int1)
                LegLength = LENGTHOFARC(P0, dpP1, Int1)

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 132)
                    gActiveCAD.SetColor(-1, colYBack)
                Else
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                End If
                dpP1.X = -(gdBodyWidth - (BInseam + 1 / 8))
                dpP1.Y = -(Crotch - 1 / 4)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                Call AddArcBP(dpP2, dpP1, Int1)
                TempLegLength = LENGTHOFARC(dpP2, dpP1, Int1)

                dpP0.X = NPtB.X - dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                gdBLegLength = TempLegLength + LegLength
            Case 4 'dropped
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 1 / 8)
                Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Call Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 1 / 4), P1)
                Call AddArcBP(BSideWaist, P1, P0)

                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                ' LocateMid replaces P1 with a point between the inseam corner and P0, and the
                ' 20-unit probe is intersected with the arc from that P1 to the inseam corner.
                Call LocateMid(dpP0, P0, P1)

                dpP1.X = -(gdBodyWidth - (BInseam + 1 / 4))
                dpP1.Y = -(Crotch - 1 / 4)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch

                P3.X = NPtB.X
                P3.Y = NPtB.Y - 20
                Call FindArcInt(NPtB, P3, P1, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP0.X = NPtB.X + dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)

                dpP1.X = P0.X - 1 / 4
                dpP1.Y = P0.Y - 1 / 4
                ' The side panel gets two arcs, P1 to P0 and P1 to Int1; the center panel gets the
                ' inseam-corner arc to Int1, and gdBLegLength is the sum of all three.
                Call AddArcBP(P1, dpP1, P0)
                LegLength = LENGTHOFARC(P1, dpP1, P0)

                dpP0.X = P1.X - 1 / 4
                dpP0.Y = P1.Y
                Call AddArcBP(P1, dpP0, Int1)
                TempLegLength = LENGTHOFARC(P1, dpP0, Int1)

                If giComponentFlag = 5 Then 'need "Y"
                    gActiveCAD.SetLayer(-1, 132)
                    gActiveCAD.SetColor(-1, colYBack)
                Else
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                End If
                dpP1.X = -(gdBodyWidth - (BInseam + 1 / 4))
                dpP1.Y = -(Crotch - 1 / 4)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                Call AddArcBP(dpP2, dpP1, Int1)
                gdBLegLength = LENGTHOFARC(dpP2, dpP1, Int1) + TempLegLength + LegLength

                dpP0.X = NPtB.X - dFAllow
                dpP0.Y = NPtB.Y
                Call AddLineBP(dpP0, Int1)
        End Select

        If giComponentFlag = 5 Then 'need "Y"
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)
        Else
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
        End If

        ' Center back and the crotch edge are drawn on the center panel layer; garment types other
        ' than 13, 10 and 11 get neither line.
        Select Case giGarmentType
            Case 13
                ' Type 13 joins center back straight to BCrotchPt with no seam allowance
                ' extension.
                Call AddLineBP(CbWaistPt, BCrotchPt)
                Call AddLineBP(BCrotchPt, BInseamPt)
            Case 10
                If gdCbIndent > 0 Then
                    Call AddLineBP(CbWaistPt, BCrotchPt)
                Else
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                    Call DrawCB(CbWaistPt, dpP1)
                End If
                Call AddLineBP(BCrotchPt, BInseamPt)
            Case 11
                Select Case udtStyle.StyleName
                    Case "One Shoulder", "Ballerina"
                        Select Case udtStyleText.Silhouette
                            Case "Maillot"
                                If udtStyle.ULength = 1 Or udtStyle.ULength = 3 Then
                                    dpP0.X = CbWaistPt.X
                                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = BCrotchPt.X
                                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                    Call DrawCB(dpP0, dpP1)
                                End If
                            Case "Bikini", "Tankini"
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                Call DrawCB(dpP0, dpP1)
                        End Select
                    Case Else
                        Select Case udtStyleText.Silhouette
                            Case "Maillot"
                                Select Case udtStyle.ULength
                                    Case 1, 3
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = BCrotchPt.X
                                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                        Call DrawCB(dpP0, dpP1)
                                    Case Else
                                        Call AddLineBP(CbWaistPt, BCrotchPt)
                                End Select
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                Call DrawCB(dpP0, dpP1)
                        End Select
                End Select
                ' Every type 11 variant closes with the straight crotch line from BCrotchPt to
                ' BInseamPt.
                Call AddLineBP(BCrotchPt, BInseamPt)
        End Select

    End Sub

#End Region

End Module
