''' <summary>
''' Draws the waist dart lines for empire-line skirts and jumpsuit pants on the active CAD drawing,
''' with one routine per garment piece. The skirt routines first fetch fin lengths and the dart tip
''' through GetSkirtFinLength and GetFrontDartPoint or GetBackDartPoint. They then compare a dart's
''' Y with either udtSetting.RaiseWaist or a second dart point to pick one of three line layouts,
''' and use a separate layout when udtStyleText.LStyle is "Pleated". The jumpsuit routines build
''' their dart points themselves from the empire dart X values and gdSideseam. All routines share
''' the module-level points, so values left by one routine are replaced by the next routine that
''' writes them.
''' </summary>
Module modEmpireWaistDarts

    ''' <summary>
    ''' Fin lengths and hem allowance are filled by GetSkirtFinLength at the start of each skirt
    ''' routine.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private HemAllowance As Double
    ''' <summary>
    ''' Scratch endpoints reused for several lines in a row; each coordinate is set just before the
    ''' draw call that uses it.
    ''' </summary>
    Private dpP0 As Point2d = Nothing
    Private dpP1 As Point2d = Nothing
    ''' <summary>
    ''' Waist-level dart points written by the jumpsuit routines; the princess routines take
    ''' parameters with these names, which hide these fields inside them.
    ''' </summary>
    Private WaistLeftDart As Point2d = Nothing
    Private WaistRightDart As Point2d = Nothing
    ''' <summary>
    ''' FLDartPoint and BLDartPoint are the points the dart legs and center lines run to; the skirt
    ''' routines get them from GetFrontDartPoint or GetBackDartPoint, and the jumpsuit routines
    ''' compute them directly. FUDartPoint and BUDartPoint are filled by the same calls.
    ''' </summary>
    Private FLDartPoint As Point2d = Nothing
    Private FUDartPoint As Point2d = Nothing
    Private BLDartPoint As Point2d = Nothing
    Private BUDartPoint As Point2d = Nothing
    ''' <summary>
    ''' Set by LocateMid from the two dart points; the pleated branches also use its Y as the start
    ''' of the pleat lines.
    ''' </summary>
    Private P0 As Point2d = Nothing

    Friend Sub EmpireSkirtFrontWaistDarts(ByVal LayerNum As Long, ByVal LayerColor As System.Drawing.Color)

        Dim dpRightWP As Point2d
        Dim dpLeftWP As Point2d
        Dim dpRightDart As Point2d
        Dim dpLeftDart As Point2d
        dpRightWP = New Point2d
        dpLeftWP = New Point2d
        dpRightDart = New Point2d
        dpLeftDart = New Point2d

        ' Reset at the start of each front dart pass.
        gbFDartHemInt = False

        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' FLDartPoint from GetFrontDartPoint is read in every branch below, so these calls must
        ' come before any drawing.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        dpRightDart.X = gdpEmpireFRDart.X
        dpRightDart.Y = gdpEmpireFRDart.Y

        dpLeftDart.X = gdpEmpireFLDart.X
        dpLeftDart.Y = gdpEmpireFLDart.Y

        ' The waist points share each dart's X but sit on Y = 0, so lines drawn to them are
        ' vertical.
        dpRightWP.X = dpRightDart.X
        dpRightWP.Y = 0.0#

        dpLeftWP.X = dpLeftDart.X
        dpLeftWP.Y = 0.0#

        ' Only the right dart's Y picks the case. Example: with RaiseWaist 1.5 and the dart at
        ' (10, 2), this branch draws verticals from Y 2 to Y 0; a dart at Y 1 takes the ElseIf
        ' branch, and one at exactly 1.5 takes the final Else.
        If dpRightDart.Y > udtSetting.RaiseWaist Then

            DrawDartLeg(dpRightDart, dpRightWP)
            DrawDartLeg(dpLeftDart, dpLeftWP)

            If udtStyleText.LStyle = "Pleated" Then

                LocateMid(dpRightDart, dpLeftDart, P0)

                ' Moving both waist points to P0.Y makes the pleat lines start at the center
                ' line's level instead of at Y = 0.
                dpRightWP.Y = P0.Y
                dpLeftWP.Y = P0.Y

                dpP1.X = dpRightWP.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpRightWP, dpP1)

                dpP1.X = dpLeftWP.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpLeftWP, dpP1)

                DrawDartCenter(P0, FLDartPoint)

            Else

                ' Without pleats, the two legs run from the Y = 0 waist points and meet at
                ' FLDartPoint, forming a V.
                DrawDartLeg(FLDartPoint, dpRightWP)
                DrawDartLeg(FLDartPoint, dpLeftWP)

                LocateMid(dpRightDart, dpLeftDart, P0)
                DrawDartCenter(P0, FLDartPoint)

            End If

        ElseIf dpRightDart.Y < udtSetting.RaiseWaist Then

            ' When the dart sits below RaiseWaist, no verticals to Y = 0 are drawn, and the
            ' non-pleated legs go straight from FLDartPoint to the dart points.
            If udtStyleText.LStyle = "Pleated" Then

                LocateMid(dpRightDart, dpLeftDart, P0)

                dpRightWP.Y = P0.Y
                dpLeftWP.Y = P0.Y

                dpP1.X = dpRightWP.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpRightWP, dpP1)

                dpP1.X = dpLeftWP.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpLeftWP, dpP1)

                DrawDartCenter(P0, FLDartPoint)

            Else

                DrawDartLeg(FLDartPoint, dpRightDart)
                DrawDartLeg(FLDartPoint, dpLeftDart)

                LocateMid(dpRightDart, dpLeftDart, P0)
                DrawDartCenter(P0, FLDartPoint)

            End If

        Else

            ' In the equal case, the left leg is drawn from the waist point to the dart, the
            ' reverse of the right leg's order.
            DrawDartLeg(dpRightDart, dpRightWP)
            DrawDartLeg(dpLeftWP, dpLeftDart)

            If udtStyleText.LStyle = "Pleated" Then

                ' Unlike the other pleated branches, this one does not move the waist points to
                ' P0.Y, so the pleat lines start at Y = 0.
                dpP1.X = dpRightWP.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpRightWP, dpP1)

                dpP1.X = dpLeftWP.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpLeftWP, dpP1)

                LocateMid(dpRightDart, dpLeftDart, P0)
                DrawDartCenter(P0, FLDartPoint)

            Else

                DrawDartLeg(FLDartPoint, dpRightWP)
                DrawDartLeg(FLDartPoint, dpLeftWP)

                LocateMid(dpRightDart, dpLeftDart, P0)
                DrawDartCenter(P0, FLDartPoint)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Back counterpart of the front routine; it reads the global empire back dart points directly
    ''' instead of copying them into locals.
    ''' </summary>
    Friend Sub EmpireSkirtBackWaistDarts(ByVal LayerNum As Long, ByVal LayerColor As System.Drawing.Color)

        Dim dpRightWP As Point2d
        Dim dpLeftWP As Point2d
        dpRightWP = New Point2d
        dpLeftWP = New Point2d

        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        gbBDartHemInt = False

        ' Back lengths are passed in both the front and back positions of GetSkirtFinLength.
        GetSkirtFinLength(BackFinLength, BackFinLength, SideBackFinLength, SideBackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        dpRightWP.X = gdpEmpireBRDart.X
        dpRightWP.Y = 0.0#

        dpLeftWP.X = gdpEmpireBLDart.X
        dpLeftWP.Y = 0.0#

        ' Here the left dart's Y selects the case, whereas the front routine tests the right dart.
        If gdpEmpireBLDart.Y > udtSetting.RaiseWaist Then

            DrawDartLeg(gdpEmpireBRDart, dpRightWP)
            DrawDartLeg(gdpEmpireBLDart, dpLeftWP)

            If udtStyleText.LStyle = "Pleated" Then

                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)

                dpRightWP.Y = P0.Y
                dpLeftWP.Y = P0.Y

                dpP1.X = dpRightWP.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpRightWP, dpP1)

                dpP1.X = dpLeftWP.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpLeftWP, dpP1)

                DrawDartCenter(P0, BLDartPoint)

            Else

                ' Only this branch uses DrawDartLegNew, with the extra arguments 1, 1.
                DrawDartLegNew(BLDartPoint, dpRightWP, 1, 1)
                DrawDartLegNew(BLDartPoint, dpLeftWP, 1, 1)

                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                DrawDartCenter(P0, BLDartPoint)

            End If

        ElseIf gdpEmpireBLDart.Y < udtSetting.RaiseWaist Then

            If udtStyleText.LStyle = "Pleated" Then

                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)

                dpRightWP.Y = P0.Y
                dpLeftWP.Y = P0.Y

                dpP1.X = dpRightWP.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpRightWP, dpP1)

                dpP1.X = dpLeftWP.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpLeftWP, dpP1)

                DrawDartCenter(P0, BLDartPoint)

            Else

                DrawDartLeg(BLDartPoint, gdpEmpireBRDart)
                DrawDartLeg(BLDartPoint, gdpEmpireBLDart)

                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                DrawDartCenter(P0, BLDartPoint)

            End If

        Else

            DrawDartLeg(gdpEmpireBRDart, dpRightWP)
            DrawDartLeg(dpLeftWP, gdpEmpireBLDart)

            If udtStyleText.LStyle = "Pleated" Then

                dpP1.X = dpRightWP.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpRightWP, dpP1)

                dpP1.X = dpLeftWP.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpLeftWP, dpP1)

                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                DrawDartCenter(P0, BLDartPoint)

            Else

                DrawDartLeg(BLDartPoint, dpRightWP)
                DrawDartLeg(BLDartPoint, dpLeftWP)

                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                DrawDartCenter(P0, BLDartPoint)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Draws princess-line front darts as plain lines through AddLineBP. Right-side lines go on
    ''' layer 108 with colLFront, and left-side lines on layer 109 with colLSFront.
    ''' </summary>
    Friend Sub EmpireSkirtPrincessFrontWaistDarts(ByVal RWDart As Point2d, _
            ByVal LWDart As Point2d, _
            ByVal WaistRightDart As Point2d, _
            ByVal WaistLeftDart As Point2d)

        Dim dpRightWP As Point2d
        Dim dpLeftWP As Point2d
        dpRightWP = New Point2d
        dpLeftWP = New Point2d

        gbFDartHemInt = False

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        dpRightWP.X = RWDart.X
        dpRightWP.Y = 0.0#

        dpLeftWP.X = LWDart.X
        dpLeftWP.Y = 0.0#

        ' The case is chosen by comparing the waist dart's Y with RWDart's Y, not with RaiseWaist.
        If WaistRightDart.Y > RWDart.Y Then

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(WaistRightDart, dpRightWP)
            AddLineBP(FLDartPoint, dpRightWP)

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(WaistLeftDart, dpLeftWP)
            AddLineBP(FLDartPoint, dpLeftWP)

        ElseIf WaistRightDart.Y < RWDart.Y Then

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(FLDartPoint, WaistRightDart)

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(FLDartPoint, WaistLeftDart)

        Else

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(RWDart, dpRightWP)
            AddLineBP(FLDartPoint, dpRightWP)

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(dpLeftWP, LWDart)
            AddLineBP(FLDartPoint, dpLeftWP)

        End If

        ' Layer 108 and colLFront are restored on exit, so later drawing does not stay on layer
        ' 109.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

    End Sub

    ''' <summary>
    ''' The parameters list the left side before the right, the reverse of the front routine, so
    ''' callers must pass LWDart first.
    ''' </summary>
    Friend Sub EmpireSkirtPrincessBackWaistDarts(ByVal LWDart As Point2d, _
            ByVal RWDart As Point2d, _
            ByVal WaistLeftDart As Point2d, _
            ByVal WaistRightDart As Point2d)

        Dim dpRightWP As Point2d
        Dim dpLeftWP As Point2d
        dpRightWP = New Point2d
        dpLeftWP = New Point2d

        Dim RaiseBack As Double = udtMeas.Cf / 3 * 2

        gbBDartHemInt = False

        GetSkirtFinLength(BackFinLength, BackFinLength, SideBackFinLength, SideBackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        dpRightWP.X = RWDart.X
        dpRightWP.Y = 0.0#

        dpLeftWP.X = LWDart.X
        dpLeftWP.Y = 0.0#

        ' The left waist dart's Y is compared with LWDart's Y. Right-side lines go on layer 113
        ' with colLSBack, and left-side lines on layer 112 with colLBack.
        If (WaistLeftDart.Y > LWDart.Y) Then

            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            AddLineBP(WaistRightDart, dpRightWP)
            AddLineBP(dpRightWP, BLDartPoint)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            AddLineBP(WaistLeftDart, dpLeftWP)
            AddLineBP(dpLeftWP, BLDartPoint)

        ElseIf (WaistLeftDart.Y < LWDart.Y) Then

            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            AddLineBP(BLDartPoint, WaistRightDart)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            AddLineBP(BLDartPoint, WaistLeftDart)

        Else

            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            AddLineBP(RWDart, dpRightWP)
            AddLineBP(dpRightWP, BLDartPoint)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            AddLineBP(dpLeftWP, LWDart)
            AddLineBP(dpLeftWP, BLDartPoint)

        End If

        ' Ends on layer 112 with colLBack, whichever branch ran.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub

    ''' <summary>
    ''' Builds the front pant darts from the empire dart X values, shifting every Y by gdSideseam,
    ''' and draws them on layer 108.
    ''' </summary>
    Friend Sub JumpsuitEmpirePantFrontWaistDarts()

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        WaistLeftDart.X = gdpEmpireFLDart.X
        WaistLeftDart.Y = gdSideseam

        WaistRightDart.X = gdpEmpireFRDart.X
        WaistRightDart.Y = gdSideseam

        LocateMid(WaistRightDart, WaistLeftDart, FLDartPoint)
        ' The tip keeps the X from LocateMid but gets its own Y. Example: gdSideseam 20 and
        ' LFDartLength 4 put the tip at Y 16, while the dart verticals run to RaiseWaist + 20.
        FLDartPoint.Y = -udtSetting.LFDartLength + gdSideseam

        dpP1.X = WaistRightDart.X
        dpP1.Y = udtSetting.RaiseWaist + gdSideseam
        DrawDartLeg(WaistRightDart, dpP1)

        dpP1.X = WaistLeftDart.X
        dpP1.Y = udtSetting.RaiseWaist + gdSideseam
        DrawDartLeg(WaistLeftDart, dpP1)

        DrawDartLeg(WaistRightDart, FLDartPoint)
        DrawDartLeg(WaistLeftDart, FLDartPoint)

        dpP0.X = FLDartPoint.X
        dpP0.Y = udtSetting.RaiseWaist + gdSideseam

        ' Center line from the tip to the raised waist level.
        DrawDartLeg(FLDartPoint, dpP0)

    End Sub

    ''' <summary>
    ''' Uses the same layout as the front pant routine but sets no layer or color, so it draws with
    ''' whatever was last set.
    ''' </summary>
    Friend Sub JumpsuitEmpirePantBackWaistDarts()


        Dim dpR As Point2d
        Dim dpRR As Point2d
        dpR = New Point2d
        dpRR = New Point2d

        dpR.X = -gdBodyWidth
        ' Only dpR.Y is used below. It sets the end of the two dart verticals at the back side
        ' waist's Y plus gdSideseam, while the center line still ends at RaiseWaist + gdSideseam.
        dpR.Y = gdpBSideWaist.Y + gdSideseam

        dpRR.X = gdpBSideWaist.X
        dpRR.Y = gdpBSideWaist.Y + gdSideseam

        WaistLeftDart.X = gdpEmpireBLDart.X
        WaistLeftDart.Y = gdSideseam

        WaistRightDart.X = gdpEmpireBRDart.X
        WaistRightDart.Y = gdSideseam

        LocateMid(WaistRightDart, WaistLeftDart, BLDartPoint)
        BLDartPoint.Y = -udtSetting.LBDartLength + gdSideseam

        ' dpP0 is used first as the end of the left vertical and is then reassigned as the end of
        ' the center line.
        dpP0.X = WaistLeftDart.X
        dpP0.Y = dpR.Y
        DrawDartLeg(dpP0, WaistLeftDart)

        dpP1.X = WaistRightDart.X
        dpP1.Y = dpR.Y
        DrawDartLeg(WaistRightDart, dpP1)

        DrawDartLeg(WaistLeftDart, BLDartPoint)
        DrawDartLeg(WaistRightDart, BLDartPoint)

        dpP0.X = BLDartPoint.X
        dpP0.Y = udtSetting.RaiseWaist + gdSideseam

        DrawDartLeg(BLDartPoint, dpP0)

    End Sub

End Module
