' Drafts sleeve pattern pieces into the active CAD drawing from shared module state: armhole
' lengths, style settings and body measurements. The two fitted styles take a cap height from the
' average capline. Each then gets each bicep half-width as the other leg of a right triangle whose
' hypotenuse is the capline, and places cap points Cap1 to Cap5 by stepping along lines between
' the underarm and the crown. After drawing, they write cap lengths, cap ease and offsets back to
' module globals. The half circle style instead draws two concentric half circles sized from the
' combined armhole. Every routine sends exceptions to GeneralError with its own name.
Partial Module modSleeves
#Region "Sleeve Styles"

    ''' <summary>
    ''' Draws a back piece on layer 119 and a front piece on layer 120. The pieces meet along a
    ''' shared dart running from the wrist to the back cap. The back piece is then moved apart from
    ''' the front.
    ''' </summary>
    Friend Sub DartedSplitSleeve()
        Dim SleeveCuff As Double
        Dim BackWristPt As New Point2d
        Dim FrontWristPt As New Point2d

        Try
            gbShirtSleeve = False
            ' FCapline, BCapline and CapHeight must be filled here before Cap and the bicep widths
            ' are derived from them.
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)

            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            ' For example, caplines of 10, a ratio of 0.6 and zero SleeveCapHeight give Cap = 6,
            ' so BBicep = sqrt(100 - 36) = 8. A capline shorter than Cap leaves no real root.
            BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            ' The elbow stays 1/8 under the measured bicep when the drafted bicep is wider,
            ' otherwise 1/4 under the drafted bicep.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' In these coordinates the underarm line sits at y = SleeveLength, the wrist at y = 0
            ' and the crown at SlvLength. The back lies at negative X and the front at positive X.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            ' Cap1 lies BBicep/8 along the line from a point 1/8 in from the back underarm toward
            ' the crown, 1/8 of the bicep left of centre.
            Call Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            ' Cap2 is where the line from mid back bicep to the elbow crosses the line from the
            ' crown to the Cap1 base. It is then moved by -0.25 along the line to PtA.
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Call Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap5)

            ' A cuffed style sizes the wrist from the cuff length, otherwise from the hem
            ' circumference.
            Select Case CBool(udtStyle.SleeveCuff)
                Case True
                    SleeveCuff = udtSetting.SleeveCuffLength
                Case False
                    SleeveCuff = udtSetting.SleeveHemCir
            End Select
            Dim SleeveDiff As Double = SleeveCuff / 8

            ' With a cuff of 10, SleeveDiff is 1.25 and Wrist is 5 + 1.25 = 6.25.
            Wrist = (SleeveCuff / 2) + SleeveDiff

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)


            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = BUArmPt.Y
            Call AddArcBP(BUArmPt, dpP1, Cap1)
            ' BCap1 is the lower back cap arc, from the underarm to Cap1.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            ' Every use of Cap2 below adds the same 0.23 to X, so the cap line, both dart lines
            ' and the leg all meet at one point.
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            Call AddLineBP(Cap1, dpP0)
            BCap2 = LINELENGTH(Cap1, dpP0)

            ' Armhole type 3 skips all ease and balance markings in this sleeve.
            If udtStyle.ArmholeType <> 3 Then
                Call Locate(Cap1, Cap3, 1.5, dpEasePt)
                Call EaseCircleMarking(dpEasePt)
            End If
            'add back sleeve elbow to cuff
            BWristPt.X = BElbowPt.X - 0.5
            ' The back wrist end is reset to 0.5 beyond the back elbow X, replacing the -Wrist
            ' value set above, and stays at y = 0.
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            Call AddArcBP(BUArmPt, BElbowPt, BWristPt)
            ' The back wrist edge runs a quarter of the cuff inward, and the front wrist edge runs
            ' three quarters inward from FWristPt. With a cuff of 10 that is 2.5 and 7.5.
            BackWristPt.X = BWristPt.X + SleeveCuff / 4
            BackWristPt.Y = BWristPt.Y

            Call AddLineBP(BWristPt, BackWristPt)
            FrontWristPt.X = FWristPt.X - SleeveCuff * 0.75
            FrontWristPt.Y = FWristPt.Y
            ' The dart apex is the midpoint of the two inner wrist ends, raised to elbow height.
            ' Both pieces draw their dart side to it.
            DartPoint = LocateMid1(BackWristPt, FrontWristPt)
            DartPoint.Y = BElbowPt.Y
            Call AddLineBP(BackWristPt, DartPoint)

            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            Call AddLineBP(DartPoint, dpP1)

            dpP2.X = BWristPt.X + 1.5
            dpP2.Y = BElbowPt.Y + 1
            dpP1.X = BWristPt.X + 1.5
            dpP1.Y = UArmLength - 1
            Call DrawGrainline(dpP2, dpP1)

            ' The front piece and the rest of the cap are drawn on layer 120.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            Call AddArcBP(FUarmPt, FElbowPt, FWristPt)
            Call AddLineBP(FWristPt, FrontWristPt)
            gdFinWrist = SleeveCuff
            Call AddLineBP(FrontWristPt, DartPoint)

            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            Call AddLineBP(DartPoint, dpP1)

            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            Call AddLineBP(dpP0, Cap3)
            ' The leg from the shifted Cap2 to Cap3 is measured so it can count toward the back
            ' cap length.
            LegLength = LINELENGTH(dpP0, Cap3)

            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = -0.25 : dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap3)
            ' The back cap total is the lower arc plus the Cap1 line plus the leg and top arc.
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength
            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = 0.25 : dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            Call AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FBicep - 0.25 : dpP1.Y = UArmLength
            Call AddArcBP(Cap4, dpP1, FUarmPt)
            ' The front cap is measured in three parts from the crown down: the top arc, the
            ' Cap4–Cap5 line and the lower arc to the underarm.
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            gdFCapLength = FCap1 + FCap2 + FCap3
            If udtStyle.ArmholeType <> 3 Then
                Call EaseCircleMarking(Cap4)
                ' The marker sits gdFArmBot - FCap3 along Cap4–Cap5, which is what remains of
                ' gdFArmBot after the lower arc.
                Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                Call FilledRectangleMarking(dpP1)
            End If

            If udtStyle.ArmholeType <> 3 Then
                dpP0.X = Cap2.X + 0.23
                dpP0.Y = Cap2.Y
                Call Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)

                Call FilledCircleMarking(P0)
            End If

            ' Units 0 rounds each ease to 2 places. Units 1 scales each ease by dUnits, but takes
            ' CapDiff from the unscaled values.
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = System.Math.Round((gdFCapLength - gdFArmLength), 2)
                    gdBCapDiff = System.Math.Round((gdBCapLength - gdBArmLength), 2)
                    ' CapDiff is half the front-minus-back ease. With front ease 0.6 and back 0.2,
                    ' it is 0.2, and the crown notch and grainline move to x = -0.2. gdCapDiff
                    ' then becomes the total ease of 0.8.
                    CapDiff = System.Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = ((gdFCapLength - gdFArmLength) * udtGlobal.dUnits)
                    gdBCapDiff = ((gdBCapLength - gdBArmLength) * udtGlobal.dUnits)
                    CapDiff = System.Math.Round((((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2), 3)
                    gdCapDiff = System.Math.Round((gdCapDiff + gdBCapDiff), 2)
            End Select
            gdSleeveSloperYOffset = SlvLength
            ' The bicep width is the straight distance between the two underarm points.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = -CapDiff
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2

            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25

            Call DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve Front"
            Call DrawText(dpP0, 120)

            dpP0.X = Cap1.X
            dpP0.Y = Cap2.Y - 5
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve Back"
            Call DrawText(dpP0, 119)
            ' Seam allowances are added to each layer separately, with the colour that layer was
            ' drawn in.
            If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(120, colUSleeve, True)
            dpP0.X = -3
            dpP0.Y = 0
            ' This moves layer 119, the back piece, by the given offset so it clears the front.
            Call SeparatePieces(119, dpP0)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a one-piece cap that ends at the Cap4 level, with a curved hem instead of an underarm
    ''' seam.
    ''' </summary>
    Friend Sub ShortCapSleeve()


        Try
            gbShirtSleeve = False
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            ' Any armhole type other than 1, 2 or 3 leaves CapHeight at whatever value it held
            ' before.
            Select Case udtStyle.ArmholeType
                Case 1
                    CapHeight = 0.6 - gdCapIncrement
                Case 2
                    CapHeight = 0.4 - gdCapIncrement
                Case 3
                    CapHeight = 0.2 - gdCapIncrement
            End Select
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))

            Bicep = BBicep + FBicep

            ' The bicep widths above use the full cap. Only the drawn cap is lowered by 0.5. With
            ' Cap 6 and caplines of 10, each half is still 8 wide, but the crown sits at 5.5 above
            ' the underarm.
            Cap -= 0.5
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = Bicep / 2

            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap1)


            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)


            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Call Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            ' The front hem end is Cap4 itself, so the piece stops partway down the cap.
            FWristPt.X = Cap4.X
            FWristPt.Y = Cap4.Y
            MidHem.X = 0
            MidHem.Y = FWristPt.Y + 0.5

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            dpP0.X = 0
            dpP0.Y = FWristPt.Y
            ' The back hem end is where the Cap3–Cap1 line meets the level of the front hem end.
            Call FindInt(Cap3, Cap1, FWristPt, dpP0, BWristPt)
            Call AddLineBP(BWristPt, Cap3)
            BCap2 = LINELENGTH(BWristPt, Cap3)

            dpP1.X = BUArmPt.X + 0.25 : dpP1.Y = UArmLength
            ' The lower back arc is measured but never drawn. It only positions the balance
            ' marker.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)


            Call FilledCircleMarking(P0)

            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = -0.25 : dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            ' The back cap length here counts only the drawn parts, the Cap3 line and the top arc.
            gdBCapLength = BCap2 + BCap3

            dpP0.X = 0 : dpP0.Y = SlvLength
            dpP1.X = 0.25 : dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            Call AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            gdFCapLength = FCap1 + FCap2

            dpP1.X = FBicep - 0.25 : dpP1.Y = UArmLength
            ' The lower front arc is also measured only to place the marker.
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)


            Call FilledRectangleMarking(dpP1)
            ' The hem arcs between the two hem ends through a centre point 0.5 above them.
            Call AddArcBP(BWristPt, MidHem, FWristPt)

            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = System.Math.Round((gdFCapLength - gdFArmLength), 2)
                    gdBCapDiff = System.Math.Round((gdBCapLength - gdBArmLength), 2)
                    CapDiff = System.Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = ((gdFCapLength - gdFArmLength) * udtGlobal.dUnits)
                    gdBCapDiff = ((gdBCapLength - gdBArmLength) * udtGlobal.dUnits)
                    CapDiff = System.Math.Round((((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2), 3)
                    gdCapDiff = System.Math.Round((gdCapDiff + gdBCapDiff), 2)
            End Select
            ' For armhole type 3 the notch and grainline stay at x = 0 whatever the ease
            ' difference.
            If udtStyle.ArmholeType = 3 Then
                CapDiff = 0
            End If
            gdSleeveSloperYOffset = SlvLength
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength - 1
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2

            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25

            Call DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 1
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            Call DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub


#End Region
#Region "Half Circle Sleeve"
    ''' <summary>
    ''' Draws a flat half-ring sleeve on layer 119, made of concentric half circles centred at (0,
    ''' iRadius) and joined by straight side lines.
    ''' </summary>
    Friend Sub HalfCircleSleeve()

        Dim iRadius As Integer


        Dim dFarm As Double

        Try
            gbShirtSleeve = False
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' dFarm becomes the combined armhole divided by pi. The inner half circle of that
            ' radius is then exactly as long as the armhole. For example, an armhole of 18 gives
            ' dFarm of about 5.73.
            dFarm = (gdFArmLength + gdBArmLength) / (2 * Math.PI)
            dFarm = dFarm * 2
            ' CInt rounds the sleeve length to a whole number. That number is both the band width
            ' and the centre height.
            iRadius = CInt(udtSetting.SleeveLength)
            dpP0.X = -dFarm : dpP0.Y = iRadius
            dpP1.X = 0 : dpP1.Y = iRadius - dFarm
            dpP2.X = dFarm : dpP2.Y = iRadius
            ' The inner arc dips dFarm below the centre, forming the armhole edge.
            Call AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = -dFarm : dpP0.Y = iRadius
            ' Each side line runs outward by iRadius from the inner arc end to the outer arc end.
            dpP1.X = -(dFarm + iRadius) : dpP1.Y = iRadius
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = dFarm : dpP0.Y = iRadius
            dpP1.X = dFarm + iRadius : dpP1.Y = iRadius
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(dFarm + iRadius) : dpP0.Y = iRadius
            dpP1.X = 0 : dpP1.Y = -dFarm
            dpP2.X = iRadius + dFarm : dpP2.Y = iRadius
            ' The outer arc passes through (0, -dFarm), which is dFarm + iRadius from the centre,
            ' so it stays concentric with the inner arc.
            Call AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = 5 : dpP0.Y = iRadius - 10

            gsPieceName = "Half Circle Sleeve"
            Call DrawStyleText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

#End Region

End Module
