' Builds the pleated sleeve pattern piece on layer 119. It derives cap height, back and front
' bicep half-widths, and elbow and underarm levels from the settings. It then places the cap
' construction points and draws the back cap, a pleat strip SleevePleatWidth wide at the cap top,
' and the front cap shifted right by that width. The arc and line lengths are summed into back and
' front cap lengths and compared with the bodice armhole globals to give the ease values.
' GetWristPts reads the same shared globals (BBicep, Bicep, BUArmPt, FUarmPt, Wrist, CenterBicep),
' so PleatedSleeve's values must already be in place when it runs.
Option Explicit On

Imports System.Math
Imports cyneRia.modStructures
Imports cyneRia.modGlobals
Imports cyneRia.modFunctionCalls
Imports cyneRia.modCalc
Imports cyneRia.modErrorCodes
Imports cyneRia.modMarkings
Imports cyneRia.modText
Imports cyneRia.frmParent
Imports cyneRia.modGrading
Imports cyneRia.modLayerConstants

Partial Module modSleeves
    'This module contains code for standard basic shapes for sleeve, including...
    're-written for MDI

    '***************Sleeve Points

    '***************Sleeve Cap Curve through 2 points

    '***************Sleeve Cap

    '*************************************************************************
    '*Name: PleatedSleeve
    '*Purpose: This is a general sub to draw the sleeve. This sub draws the side seem up
    '*Subs Called:
    '*Functions Called:
    '*Identifier Declarations:
    '*Calculations:
    '*Side Effects:
    '*See Also: NORTH.sleeve.txt
    '*************************************************************************
    'Called by Standard block and style CC sub for Standard Shirt Sleeve Type block and style CC sub for Pleated type block and style CC sub for Standard Shirt Sleeve Type block and style CC
    Friend Sub PleatedSleeve()
        ' Any exception below goes to GeneralError and skips the remaining drawing, but globals
        ' assigned before the failure keep their new values.
        Try
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' Cap height is the mean of the two caplines scaled by CapHeight, plus the setting's
            ' extra height. Cap ≤ 4 flags the sleeve as a shirt sleeve.
            Cap = (((BCapline) + FCapline) / 2.0) * CapHeight + udtSetting.SleeveCapHeight
            ''If cap height is less than or equal to 4 then render shirtsleeve
            If Cap <= 4.0 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            ' Each bicep half-width is the horizontal leg of a right triangle whose hypotenuse is
            ' the capline and whose height is Cap. If Cap exceeds a capline the Sqrt argument is
            ' negative and Math.Sqrt returns NaN, which carries into every point derived below.
            BBicep = Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            ' Elbow only feeds PtB below. It is based on the measured bicep when the drafted bicep
            ' is larger, otherwise on the drafted bicep less 0.25.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' Y levels used throughout: y = 0 is the wrist line, UArmLength is the underarm line,
            ' ShldElbow the elbow line and SlvLength the cap top.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' The x of the bicep midpoint, since the back underarm sits at -BBicep and the front
            ' at +FBicep. For example BBicep 7 and FBicep 6 give Bicep 13 and CenterBicep -0.5.
            CenterBicep = -(BBicep - (Bicep / 2))

            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = udtSetting.SleeveHemCir / 4

            'rv 3237
            gActiveCAD.SetLayer(-1, 119)
            ' Everything drawn below lands on this layer and colour until the seams are added.
            gActiveCAD.SetColor(-1, colSleeve)

            ''***************Sleeve Cap Curve through 2 points
            dpP0.X = -(BBicep - (BBicep / 8.0))
            ' The back cap segment runs from 1/8 of BBicep in from the back underarm up to the top
            ' at -Bicep/8. With BBicep 6 and Bicep 12 that is from x -5.25 to x -1.5.
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8.0)
            dpP1.Y = SlvLength
            Distance = BBicep / 8.0
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2.0))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4.0)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8.0)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8.0))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            ' Cap2 is the crossing of the underarm-to-elbow guide A–B with the back cap segment,
            ' then moved by -0.25 relative to PtA.
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8.0)
            ' Cap3 is taken from the same back segment traversed from the top end, using Bicep/8.
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8.0))
            dpP1.Y = UArmLength
            Distance = Bicep / 8.0
            Locate(dpP0, dpP1, Distance, Cap3)

            ' The front segment mirrors the back one but starts at 3/4 of FBicep. Cap4 and Cap5
            ' come from its two ends.
            dpP0.X = FBicep / 2.0 + (FBicep / 4.0)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8.0
            dpP1.Y = SlvLength
            Distance = FBicep / 4.0
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8.0
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2.0 + (FBicep / 4.0)
            dpP1.Y = UArmLength
            Distance = Bicep / 8.0
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            ' Every front point is shifted right by the pleat width so a strip from x 0 to x
            ' XOffset opens at the cap top. Cap4 and Cap5 are shifted too, after they are located
            ' on the unshifted front segment.
            XOffset = udtSetting.SleevePleatWidth

            FUarmPt.X = FBicep + XOffset
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow + XOffset
            FElbowPt.Y = ShldElbow

            Cap4.X = Cap4.X + XOffset
            Cap5.X = Cap5.X + XOffset

            Dim dpPleatTop As Point2d
            dpPleatTop.X = XOffset
            dpPleatTop.Y = SlvLength

            'Back
            dpP1.X = BUArmPt.X + 0.25
            ' The 0.25 inward point is passed with each arc's end points to AddArcBP and
            ' LENGTHOFARC. The same pattern is used for every arc below.
            dpP1.Y = BUArmPt.Y

            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)

            If udtStyle.ArmholeType <> 3 Then
                ' Notches are skipped for ArmholeType 3. The filled circle sits along Cap1→Cap3 at
                ' whatever remains of the bodice back armhole bottom after the underarm arc BCap1.
                ' For example gdBArmBot 3.0 and BCap1 2.2 place it 0.8 along that line.
                Locate(Cap1, Cap3, 1.5, dpEasePt)
                EaseCircleMarking(dpEasePt)
                Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                FilledCircleMarking(P0)
            End If

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength

            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

            ' The back cap length is the underarm arc, the straight middle and the top arc. It is
            ' later compared with gdBArmLength.
            gdBCapLength = BCap1 + BCap2 + BCap3
            'Front
            P0.X = XOffset
            P0.Y = SlvLength
            dpP1.X = XOffset
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            ' Three vertical pleat marks at x XOffset, 0 and XOffset/2 run from the cap top down
            ' to the wrist line at y = 0.
            DrawMarkings(P0, dpP1)

            P1.X = 0.0
            P1.Y = SlvLength
            dpP1.X = 0.0
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            DrawMarkings(P1, dpP1)
            AddLineBP(P0, P1) 'A separate line for pleat point.

            dpP0.X = udtSetting.SleevePleatWidth / 2.0
            dpP0.Y = SlvLength
            dpP1.X = udtSetting.SleevePleatWidth / 2.0
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            DrawMarkings(dpP0, dpP1)

            dpP1.X = XOffset + 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpPleatTop, dpP1, Cap5)
            ' The front cap starts at the pleat top, not at x 0. The pleat strip is therefore left
            ' out of gdFCapLength.
            FCap1 = LENGTHOFARC(dpPleatTop, dpP1, Cap5)

            dpP1.X = udtSetting.SleevePleatWidth / 2.0
            dpP1.Y = SlvLength
            ' This arc spans the pleat opening, between the two cap-top ends at x XOffset and x 0,
            ' using its midpoint at the top.
            AddArcBP(P0, dpP1, P1)

            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            gdFCapLength = FCap1 + FCap2 + FCap3
            If udtStyle.ArmholeType <> 3 Then
                EaseCircleMarking(Cap4)
                ' The front notch is measured from Cap4, the underarm end, by the front armhole
                ' bottom length minus the underarm arc FCap3. This mirrors the back notch.
                Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                FilledRectangleMarking(dpP1)
            End If

            DrawSleeveUnderarmSeam(SlvLength, XOffset)
            Select Case udtGlobal.iUnits
                Case 0 'Inch
                    ' Inches: front and back ease are each rounded to 2 places. CapDiff is half
                    ' their difference and gdCapDiff becomes their sum. For example ease of 0.50
                    ' front and 0.75 back gives CapDiff -0.125 and gdCapDiff 1.25. Other iUnits
                    ' values leave these globals unchanged.
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    ' The second unit system scales by dUnits before the same half-difference and
                    ' total, rounding only the final values.
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            'Store the Y offset to pin the bodice sleeve mark location.
            gdSleeveSloperYOffset = SlvLength

            'Store the bicep width so the text can be positioned.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            'Now create the text and insert in the drawing.
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            'DrawText Sub is same as existing.
            DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then
                ' Seam allowance is added to the layer-119 piece only when SeamAll is positive.
                AddSeams(119, colSleeve, True)
            End If

        Catch ex As Exception
            Dim sSubName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sSubName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the wrist half-width Wrist (and for some seam types CenterBicep) and fills the ByRef
    ''' wrist points from the shared globals. Seam types with no branch that sets the points leave
    ''' them as passed in.
    ''' </summary>
    Private Sub GetWristPts(XOffset As Double, ByRef BWristPt As Point2d, ByRef FWristPt As Point2d)
        'This sub calculates the sleeve wrist
        '*************************************************
        Select Case udtStyle.SleeveSeam
            ' For seam types 1 and 3, Wrist is a half-width capped by the bicep. When Bicep ≤
            ' SleeveHemCir, Wrist = Bicep/2, so the wrist spans the full bicep. Otherwise it comes
            ' from the cuff length for cuff types 2, 1, 4, 12, 13, 14, 19 and 17 (both placket
            ' branches give the same value) or from the hem circumference.
            Case 1, 3
                CenterBicep = -(BBicep - (Bicep / 2))

                If Bicep > udtSetting.SleeveHemCir Then
                    If udtStyle.SleeveCuff > 0 Then
                        Select Case udtStyle.SleeveCuff
                            Case 2
                                Wrist = udtSetting.SleeveCuffLength / 2
                            Case 1, 4, 12, 13, 14, 19
                                Select Case udtStyleText.SleevePlacket
                                    Case "Tailored", "Bias Bound"
                                        Wrist = udtSetting.SleeveCuffLength / 2
                                    Case Else
                                        Wrist = udtSetting.SleeveCuffLength / 2
                                End Select
                            Case 17
                                Wrist = udtSetting.SleeveCuffLength / 2
                            Case Else
                                Wrist = udtSetting.SleeveHemCir / 2
                        End Select
                    Else
                        Wrist = udtSetting.SleeveHemCir / 2
                    End If
                Else
                    Wrist = Bicep / 2
                End If
            Case 2
                ' Seam type 2 drops both wrist points straight down to the wrist line under the
                ' underarm points.
                BWristPt.X = BUArmPt.X
                BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                FWristPt.X = FUarmPt.X
                FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            Case 4, 5
                ' Here Wrist is a quarter of the hem, not a half. No point is set because the
                ' second Select handles only types 1 and 3.
                Wrist = udtSetting.SleeveHemCir / 4
            Case 6
                CenterBicep = -(BBicep - (Bicep / 2))

                If Bicep > udtSetting.SleeveHemCir Then
                    Wrist = udtSetting.SleeveHemCir / 2
                Else
                    Wrist = Bicep / 2
                End If
                ' Seam type 6 centres the wrist on the bicep midpoint. The front point gains
                ' XOffset to match the pleat-shifted front.
                BWristPt.X = CenterBicep - Wrist
                BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                FWristPt.X = CenterBicep + Wrist + XOffset
                FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
        End Select

        Select Case udtStyle.SleeveSeam
            Case 1, 3 'Sleeve Side Seam Shirt Sleeve Raked or Open Seam
                Select Case udtStyle.SleeveHemShape
                    Case 1, 7 'Little pleat - shirt sleeve when there is hem width. Adjust the front to adjust for pleat width 5/29/11 Bugzilla item 86.
                        If udtStyle.SleeveStyle = 11 Then
                            If udtStyle.SleevePleat = 2 Then
                                BWristPt.X = CenterBicep - Wrist
                                ' Only style 11 with SleevePleat 2 drops both points by an extra
                                ' pleat width below the wrist line.
                                BWristPt.Y = BUArmPt.Y - (udtSetting.SleeveLength + udtSetting.SleevePleatWidth)
                                FWristPt.X = CenterBicep + Wrist + XOffset
                                FWristPt.Y = BUArmPt.Y - (udtSetting.SleeveLength + udtSetting.SleevePleatWidth)
                            Else
                                BWristPt.X = CenterBicep - Wrist
                                BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                                FWristPt.X = CenterBicep + Wrist + XOffset
                                FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                            End If
                        Else
                            BWristPt.X = CenterBicep - Wrist
                            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                            FWristPt.X = CenterBicep + Wrist + XOffset
                            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        End If
                        ' Each point goes back through Locate with its underarm point and
                        ' SleeveLength, so the seam end comes from that call. The front Y is then
                        ' copied from the back so the hem sits level even when the seams slant
                        ' differently.
                        Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y
                    Case 2 'Straight - shirt sleeve when there is hem width
                        ' Straight hem is centred on x 0 rather than CenterBicep, with 0.25 added
                        ' each side.
                        BWristPt.X = -(Wrist + 0.25)
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = Wrist + 0.25 + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y
                    Case 3 'Tapered - shirt sleeve when there is hem width
                        ' Tapered flares 2 out from each underarm point and sets only X. Y keeps
                        ' whatever value the point already had before Locate.
                        BWristPt.X = BUArmPt.X - 2
                        FWristPt.X = FUarmPt.X + 2
                        Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y
                    Case 4 'Big pleat - shirt sleeve with a hem width - Jan 24,2011 changes for version 4.6.8
                        ' Big pleat widens each side by the pleat width plus 0.25 beyond Wrist.
                        BWristPt.X = -(Wrist + udtSetting.SleevePleatWidth + 0.25)
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = Wrist + udtSetting.SleevePleatWidth + 0.25 + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y
                    Case 5, 6 ' box pleat shirtsleeve with hem width. Adjust the front to adjust for pleat width 5/29/11 Bugzilla item 86.
                        BWristPt.X = CenterBicep - Wrist
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = CenterBicep + Wrist + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y
                    Case 8 'Flat - tailored - shirt sleeve when there is hem width
                        ' Flat recomputes Wrist from the hem and does not call Locate, so both
                        ' points sit exactly on the wrist line at CenterBicep ± Wrist, with
                        ' XOffset added on the front.
                        CenterBicep = -(BBicep - (Bicep / 2))
                        If Bicep > udtSetting.SleeveHemCir Then
                            Wrist = udtSetting.SleeveHemCir / 2
                        Else
                            Wrist = Bicep / 2
                        End If
                        BWristPt.X = CenterBicep - Wrist
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = CenterBicep + Wrist + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                End Select
        End Select
    End Sub

End Module
