Partial Module modSleeves

    'FLANGE
    Friend Sub FlangeSleeve()

        ' Drafts the flange sleeve. Back and front cap halves are pushed 4 apart, and the gap is
        ' filled by flange rectangles above the center of the cap.
        Try
            'SLEEVES
            gbShirtSleeve = False
            'initialize cap lines
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            'setup cap height
            CapHeight = 0.7 - gdCapIncrement
            ' For example, with arm lengths of 8 front and 9 back, ease 0.5 and gdCapIncrement 0:
            ' cap lines are 8.65 and 9.65, Cap is 9.15 * 0.7 + 0.5 = 6.905, BBicep is about 6.74
            ' and FBicep about 5.21.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapEase

            'setup back bicep extension
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))

            'setup front bicep extension
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))

            'add front and back together to get bicep line
            Bicep = BBicep + FBicep

            'setup elbow
            If Bicep > udtMeas.Bicep + 0 Then
                ' The elbow is never wider than the measured bicep less 1/8, nor wider than the
                ' drafted bicep less 1/4.
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = Elbow / 2
            BElbow = Elbow / 2

            'setup sleeve length
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            ' This equals SleeveLength + ShoulderHeight, which is the underarm height above the
            ' wrist line at y 0.
            UArmLength = SlvLength - Cap

            'setup center bicep
            CenterBicep = -(BBicep - (Bicep / 2))

            'setup shoulder to elbow
            ShldElbow = UArmLength / 2 + 1

            'setup wrist
            Wrist = udtSetting.SleeveHemCir / 4

            'BACK CAP CONTROL POINTS
            'cap control point 1
            'curve 1
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength

            'curve 1
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength

            'setup cap control point1 
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            ' Cap1, Cap2, P0 and BUArmPt are all moved 4 to the back, and the front points 4 to
            ' the front. The offset must stay equal everywhere or the flange lines and side seams
            ' will not meet.
            Cap1.X = Cap1.X - 4

            'setup cap control point2
            'control points for intersection
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength

            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow

            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength

            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength

            'cap control point 2 
            FindInt(PtA, PtB, PtC, PtD, Cap2)

            'move cap point 2 by -1/4
            Locate(Cap2, PtA, -0.25, Cap2)

            'move cap point2 
            Cap2.X = Cap2.X - 4

            'setup cap control point3
            'curve3
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength

            'curve3
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength

            'setup cap control point3
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            'FRONT CAP CONTROL POINTS
            'setup cap control point 4
            'control points for intersection 
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength

            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength

            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)


            'move cap control point4
            Cap4.X = Cap4.X + 4

            'setup cap control point 5
            'evenly space on line
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength

            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength

            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            'store values for back upper sleeve point
            BUArmPt.X = -BBicep - 4
            BUArmPt.Y = UArmLength

            'store values for front upper sleeve point
            FUarmPt.X = FBicep + 4
            FUarmPt.Y = UArmLength

            'setup final wrist

            BWristPt.X = BUArmPt.X
            BWristPt.Y = 0

            FWristPt.X = FUarmPt.X
            FWristPt.Y = 0

            gActiveCAD.SetLayer(-1, CInt(DXFLayers.Sleeve))
            gActiveCAD.SetColor(-1, colSleeve)

            'setup arc from cap control point1 to bottomline
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            'add arc
            AddArcBP(BUArmPt, dpP1, Cap1)

            'Length of arc
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            P0.X = Cap3.X - 4
            P0.Y = Cap3.Y

            'add line to back of sleeve
            AddLineBP(Cap1, P0)
            BCap2 = LINELENGTH(Cap1, P0)


            'add ease circle marking
            Locate(Cap1, P0, gdBArmBot - BCap1, dpP0)
            FilledCircleMarking(dpP0)


            'BOTTOM ARC LINE
            'cap arc
            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = -0.25
            dpP1.Y = SlvLength

            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

            gdBCapLength = BCap1 + BCap2 + BCap3

            'back vertical line
            dpP0.X = Cap3.X
            ' The flange rectangle is as tall as the back cap arc length, rising above both Cap3
            ' and P0.
            dpP0.Y = Cap3.Y + BCap3

            AddLineBP(Cap3, dpP0)

            dpP1.X = P0.X
            dpP1.Y = P0.Y + BCap3
            AddLineBP(P0, dpP1)

            AddLineBP(dpP0, dpP1)

            'back bottom line
            'back vertical line
            dpP0.X = P0.X
            dpP0.Y = BWristPt.Y

            DrawMarkings(P0, dpP0)


            'front bottom markings
            dpP0.X = Cap3.X
            dpP0.Y = FWristPt.Y

            DrawMarkings(Cap3, dpP0)

            '********************** FRONT *******************************************

            'front cap arc
            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = 0.25
            dpP1.Y = SlvLength

            'front cap1 arc
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            P1.X = Cap5.X + 4
            P1.Y = Cap5.Y

            'add line to front of sleeve
            AddLineBP(Cap4, P1)
            FCap2 = LINELENGTH(Cap4, P1)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y

            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            gdFCapLength = FCap1 + FCap2 + FCap3

            'front vertical line
            dpP0.X = Cap5.X
            dpP0.Y = Cap5.Y + FCap1

            AddLineBP(Cap5, dpP0)

            dpP1.X = P1.X
            dpP1.Y = P1.Y + FCap1
            AddLineBP(P1, dpP1)

            AddLineBP(dpP0, dpP1)

            'front bottom line
            'front vertical line
            dpP0.X = P1.X
            dpP0.Y = BWristPt.Y

            DrawMarkings(P1, dpP0)


            'front bottom markings
            dpP0.X = Cap5.X
            dpP0.Y = FWristPt.Y

            DrawMarkings(Cap5, dpP0)

            'markings for the front bicep
            'add ease rectangle marking

            Locate(Cap4, P1, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)


            '*************************************************************
            'connect vertical lines
            'this created problem with adding the seam allowance

            'back
            AddLineBP(BUArmPt, BWristPt)

            'front
            AddLineBP(FUarmPt, FWristPt)

            '***** CUFF STYLE *****
            If udtStyle.SleeveCuff = 0 Then
                ' Cuff 0 gets a hemline, plus a hem only when seam allowance is on. Cuff 7 gets a
                ' rolled cuff. Any other cuff value only closes the wrist.
                DrawHemline(BWristPt, FWristPt)

                'add sleeve hem
                If udtSetting.SeamAll > 0 Then
                    AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                End If
            ElseIf udtStyle.SleeveCuff = 7 Then
                DrawHemline(BWristPt, FWristPt)
                StraightLegRolledCuff(BUArmPt, BWristPt, FWristPt)
            Else
                AddLineBP(BWristPt, FWristPt)
            End If

            '***** end of new cuff processing *****

            'record removed side to adjust
            gdFinWrist = LINELENGTH(BWristPt, FWristPt)

            'record cap difference
            gdCapDiff = 0
            CapDiff = 0

            'setup sleeve yoffset for the sloper to read
            gdSleeveSloperYOffset = SlvLength

            'draw grainline (large seams need to be avoided)
            dpP0.X = 0
            dpP0.Y = SlvLength - 2

            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1

            DrawGrainline(dpP0, dpP1)

            'add notches
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength

            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)


            'add patten name
            dpP0.X = -1
            dpP0.Y = SlvLength - 3

            'update picece name
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, DXFLayers.Sleeve)

            'add seams all
            If udtSetting.SeamAll > 0 Then
                AddSeams(DXFLayers.Sleeve, colSleeve, True)
            End If


        Catch ex As Exception
            ' The error is reported and swallowed. Pieces already drawn and globals already set
            ' stay as they are.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Drafts the gathered or pleated sleeve as a rectangle from the origin, with length along X,
    ''' width along Y and a fold at half the width.
    ''' </summary>
    Friend Sub DrapedSleeve()
        Try
            'SLEEVES
            gActiveCAD.SetLayer(-1, CInt(DXFLayers.Sleeve))
            gActiveCAD.SetColor(-1, colSleeve)

            gbShirtSleeve = False

            'initialize cap lines
            FCapline = gdFArmLength
            BCapline = gdBArmLength

            'setup cap height
            CapHeight = 0.7
            Cap = ((BCapline + FCapline) / 2) * CapHeight

            'setup back bicep extension
            'ALSO BACK UPPER ARM POINT
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))

            'setup front bicep extension
            'ALSO FRONT UPPER ARM POINT
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))

            'add front and back together to get bicep line
            Bicep = BBicep + FBicep
            ' The /2 and *2 cancel, so the width is gdFArmBot * SleeveGathers. For example, 4 *
            ' 1.5 gives 6. The length is the bicep plus 3.
            Dim dWidth As Double = gdFArmBot / 2 * udtSetting.SleeveGathers * 2
            Dim dLength As Double = FBicep + BBicep + 3


            'lets draw a rectangle
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = dWidth
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = dLength
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)
            dpP0.X = dLength
            dpP0.Y = 0
            dpP1.X = dLength
            dpP1.Y = dWidth
            AddLineBP(dpP0, dpP1)
            dpP0.X = dLength
            dpP0.Y = dWidth
            dpP1.X = 0
            dpP1.Y = dWidth
            AddLineBP(dpP0, dpP1)

            'draw markings

            'setup sleeve length
            gdSleeveSloperYOffset = SlvLength

            dpP0.X = 0
            dpP0.Y = dWidth / 2
            dpP1.X = dLength
            dpP1.Y = dWidth / 2
            DrawMarkings(dpP0, dpP1)

            dpP0.X = 2
            dpP0.Y = dWidth - 1
            'update picece name
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, DXFLayers.Sleeve)


            dpP0.X = 2
            ' Each label steps down from the one above it: dWidth - 1, then dWidth - 2, then
            ' dWidth - 2.25.
            dpP0.Y = dpP0.Y - 1
            'update picece name
            gsPieceName = "Gather or pleat into lower bodice"
            DrawTextToAngle(dpP0, 0)

            dpP0.X = 2
            dpP0.Y = dpP0.Y - 0.25
            'update picece name
            gsPieceName = "armhole to desired armhole depth"
            DrawTextToAngle(dpP0, 0)


            dpP0.X = 2
            dpP0.Y = (dWidth / 2) + 0.25
            'update picece name
            gsPieceName = "Foldline"
            DrawTextToAngle(dpP0, 0)

            'draw seams
            If udtSetting.SeamAll > 0 Then
                AddSeams(DXFLayers.Sleeve, colSleeve, True)
            End If


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
    'SLIT
    Friend Sub SlitSleeve()
        ' Drafts the two-piece slit sleeve. The back goes on the Sleeve layer and the front on the
        ' USleeve layer, with the seam between them running down the center to the wrist midpoint.
        Try
            'SLEEVES
            'use standard code

            'redim sleeve in function GetSleeveCapLine

            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            ' A cap of 4 or less marks a shirt sleeve. The flange and draped drafts always clear
            ' this flag.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If

            'setup back bicep extension
            'ALSO BACK UPPER ARM POINT
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))

            'setup front bicep extension
            'ALSO FRONT UPPER ARM POINT
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))

            'add front and back together to get bicep line
            Bicep = BBicep + FBicep


            'setup elbow
            If Bicep > udtMeas.Bicep + 0 Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            ' The slit sleeve takes its elbow width from the setting. Elbow is still used for the
            ' intersection line that sets Cap2.
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            'setup sleeve length
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength

            'setup center bicep
            CenterBicep = -(BBicep - (Bicep / 2))

            'setup shoulder to elbow
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            'setup wrist
            If Bicep > udtSetting.SleeveHemCir Then
                'changed to manage sleeveand more common
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                'set it to bicep
                Wrist = Bicep / 2
            End If


            'BACK CAP CONTROL POINTS
            'cap control point 1
            'curve 1
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength

            'curve 1
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength

            'setup cap control point1 
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            'setup cap control point2
            'control points for intersection
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength

            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow

            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength

            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength

            'cap control point 2 
            FindInt(PtA, PtB, PtC, PtD, Cap2)

            'move cap point 2 by -1/4
            Locate(Cap2, PtA, -0.25, Cap2)

            'setup cap control point3
            'curve3
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength

            'curve3
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength

            'setup cap control point3
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)


            'FRONT CAP CONTROL POINTS
            'setup cap control point 4
            'control points for intersection 
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength

            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength

            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            'setup cap control point 5
            'evenly space on line
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength

            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength

            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            'store values for back upper sleeve point
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            'setup back geom
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            BWristPt.X = -Wrist
            ' UArmLength equals SleeveLength here, so this is always 0 and the wrist line lies on
            ' the X axis.
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            'store values for front upper sleeve point
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            'setup front geom
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            FWristPt.X = Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            gActiveCAD.SetLayer(-1, CInt(DXFLayers.Sleeve))
            gActiveCAD.SetColor(-1, colSleeve)

            'setup arc from cap control point1 to bottomline
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = BUArmPt.Y
            'add arc
            AddArcBP(BUArmPt, dpP1, Cap1)
            'Length of arc
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)


            'setup arc from cap control point3 to bottomline
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y

            AddLineBP(Cap1, dpP0)
            BCap2 = LINELENGTH(Cap1, dpP0)

            'if not straight sleeve, organize code
            If udtStyle.ArmholeType <> 3 Then
                'add ease circle marking
                Locate(Cap1, Cap3, 1.5, dpEasePt)

                'add circlular ease marking
                EaseCircleMarking(dpEasePt)

                ' P0 is used here only to place the marking. It is replaced by the wrist midpoint
                ' before the seam is drawn.
                Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)
                FilledCircleMarking(P0)
            End If

            'BOTTOM ARC LINE
            'first line

            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(dpP0, Cap3)
            LegLength = LINELENGTH(dpP0, Cap3)

            'cap arc
            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = -0.25
            dpP1.Y = SlvLength

            AddArcBP(dpP0, dpP1, Cap3)
            ' LegLength is added so the back cap length includes the line from the offset Cap2
            ' point to Cap3.
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength

            gdBCapLength = BCap1 + BCap2 + BCap3


            '****************************************
            'add bottom back line
            AddLineBP(BUArmPt, BWristPt)

            'use midpoint instead of front
            LocateMid(BWristPt, FWristPt, P0)

            'add bottompoint
            AddLineBP(BWristPt, P0)

            'hem later
            'add bottompoint
            Dim dRHem As Double = LINELENGTH(BWristPt, P0)

            'add front/back smoothing line
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = SlvLength
            AddLineBP(dpP0, dpP1)
            CircleMarking(dpP0)

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = -0.25
            dpP1.Y = SlvLength / 2
            dpP2.X = 0
            'rem -1/4 in seamwidth
            dpP2.Y = P0.Y + 2
            AddArcBP(dpP0, dpP1, dpP2)
            CircleMarking(dpP2)


            'add vertical line
            dpP0.X = 0
            dpP0.Y = P0.Y + 2    'Now start back 2 in from BWristPad
            AddLineBP(dpP0, P0)

            'setup u for split marking
            'calculate cuff height
            Locate(P0, dpP0, 3, P4)

            'add circlular cuff split marking
            If udtStyle.SleeveCuff > 0 Then
                CircleMarking(P4)
            End If

            'draw grainline (large seams need to be avoided)
            dpP0.X = -1
            dpP0.Y = BWristPt.Y + 1

            dpP1.X = -1
            dpP1.Y = SlvLength - 2

            DrawGrainline(dpP0, dpP1)

            'bottom line

            'add seams for upper sleeve
            'draw sleeve
            gActiveCAD.SetLayer(-1, CInt(DXFLayers.USleeve))
            gActiveCAD.SetColor(-1, colUSleeve)

            'setup arc from cap control point1 to bottomline
            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = 0.25
            dpP1.Y = SlvLength

            'front cap1 arc
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength

            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            gdFCapLength = FCap1 + FCap2 + FCap3

            'if not straight sleeve, organize code
            If udtStyle.ArmholeType <> 3 Then
                'add ease circle marking
                EaseCircleMarking(Cap4)

                Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                FilledRectangleMarking(dpP1)
            End If


            'connect vertical lines
            'this created problem with adding the seam allowance

            AddLineBP(FUarmPt, FWristPt)

            AddLineBP(P0, FWristPt)
            'hem later
            'add bottompoint
            Dim dFHem As Double = LINELENGTH(P0, FWristPt)

            ' The drawn hem width is written back into the setting, so later reads get it instead
            ' of the entered value. For example, with a bicep of 12 and an entered hem of 14,
            ' Wrist is 6 and SleeveHemCir becomes 12.
            udtSetting.SleeveHemCir = dFHem + dRHem

            'add front/back smoothing line
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = SlvLength
            AddLineBP(dpP0, dpP1)
            CircleMarking(dpP0)

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0.25
            dpP1.Y = SlvLength / 2
            dpP2.X = 0
            'rem -1/4 in seamwidth
            dpP2.Y = P0.Y + 2
            AddArcBP(dpP0, dpP1, dpP2)
            CircleMarking(dpP2)


            'add vertical line
            dpP0.X = 0
            dpP0.Y = P0.Y + 2    'Now start back 2 in from BWristPad
            AddLineBP(dpP0, P0)

            'setup u for split marking
            'calculate cuff height
            Locate(P0, dpP0, 3, P4)

            'add circlular cuff split marking
            If udtStyle.SleeveCuff > 0 Then
                CircleMarking(P4)
            End If

            ' There is no Case Else, so any other unit value leaves the cap difference globals
            ' unchanged.
            Select Case udtGlobal.iUnits
                Case Is = 0
                    'inchs
                    'get cap difference
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    ' CapDiff must be taken before gdCapDiff is replaced by the total. For
                    ' example, with a front excess of 0.6 and a back excess of 0.4, CapDiff is 0.1
                    ' and gdCapDiff becomes 1.0.
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff

                Case Is = 1
                    'metric
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits

                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)

            End Select

            'setup sleeve length
            gdSleeveSloperYOffset = SlvLength

            'calculate bicep width
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            'draw grainline (large seams need to be avoided)
            dpP0.X = 1
            dpP0.Y = BWristPt.Y + 1

            dpP1.X = 1
            dpP1.Y = SlvLength - 2

            DrawGrainline(dpP0, dpP1)

            'add patten name
            dpP0.X = -1
            dpP0.Y = SlvLength - 3

            'update picece name
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve Front"
            DrawText(dpP0, DXFLayers.USleeve)

            dpP0.X = Cap1.X
            dpP0.Y = Cap2.Y - 5
            'update picece name
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve Back"
            DrawText(dpP0, DXFLayers.Sleeve)
            'add seams all
            If udtSetting.SeamAll > 0 Then
                AddSeams(DXFLayers.Sleeve, colSleeve, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(DXFLayers.USleeve, colUSleeve, True)
            End If

            dpP0.X = -3
            dpP0.Y = 0

            SeparatePieces(DXFLayers.Sleeve, dpP0)

            ' BWristPt.Y is 0, so this is the full sleeve height.
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try
    End Sub


End Module
