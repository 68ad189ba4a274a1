' Drafts the front and back pattern pieces for two jumper styles: a sheath jumper, and a dress
' jumper with an empire waistline and darts. Each front routine gets measurements, computes the
' neck, shoulder, armhole and side-waist points and draws them with shared drawing routines. It
' then calls its matching back routine as its last step inside its Try block, so an error in the
' back is reported under the front method's name. The module-level points and lengths are scratch
' state shared by all four routines. The back also reads gdFShLth, the front shoulder length, so
' each back expects its front to run first.
Option Strict Off
Option Explicit On
Imports CADEngineCameo.NET
Module modJumperStyles
	Private FUDartPoint As modStructures.Point2d
    Private FLDartPoint As modStructures.Point2d
    Private BLDartPoint As modStructures.Point2d
    Private BArmDepth As modStructures.Point2d
    Private ArmscyeTop As modStructures.Point2d
    Private NeckPt As modStructures.Point2d
    Private ShoulderPt As modStructures.Point2d
    Private BUDartPoint As modStructures.Point2d
    Private LArmMid As modStructures.Point2d
    Private UarmMid As modStructures.Point2d
    Private dpP0 As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private FSideWaist As modStructures.Point2d
    Private FArmDepth As modStructures.Point2d
    Private SideFrontFinLength, SideBackFinLength As Double
    ''' <summary>
    ''' Refilled by the Get... calls at the start of each routine; HemAllowance is the exception in
    ''' DressJumperBack, which uses the value DressJumperFront left.
    ''' </summary>
    Private FrontFinLength, BackFinLength, HemAllowance, FChest, BChest, Depth, BWaist, FWaist, FHip, BHip As Double
    ''' <summary>
    ''' Filled by GetLayer (layer 1 for fronts, 2 for backs) and passed on to the skirt drawing
    ''' routines.
    ''' </summary>
    Private iLayerNum As Integer
    Private colLayerColor As System.Drawing.Color

    Friend Sub JumperSheathFront()
        'This code will draw the front for Jumper style patterns.

        Try
            'Set the Layer Properties.
            GetLayer(iLayerNum, colLayerColor, 1)

            'Calculate the lengths of fin lines.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            'Get chests, waist, and hips.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Calc depth.
            Depth = udtMeas.Cf / 3# * 2#

            ' Front points use negative X, so the front piece extends left from the centre line at
            ' X = 0.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - (udtSetting.Armdrop + 2#)

            ' For WaistFit 0 and 2 FSideWaist is placed as for the semi-fitted case.
            Select Case udtStyle.WaistFit
                Case 0, 2
                    FSideWaist.X = -(FHip - 0.75)
                    FSideWaist.Y = 0.0#
                Case 1 'Semi fitted  
                    FSideWaist.X = -(FHip - 0.75)
                    FSideWaist.Y = 0.0#
                Case 3 'Straight
                    FSideWaist.X = -FChest
                    FSideWaist.Y = 0.0#
            End Select

            DrawNecklineFront(0.0#, FrontFinLength, 0.0#, HemAllowance, 100, colUFront)
            'get the neckline points
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y


            DrawBustPt(0)
            'move shoulder point down 1 inch
            Locate(ShoulderPt, NeckPt, 1, ShoulderPt)

            'get the length of the shoulder line
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

            'Set the chest depth      
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)

            ' For WaistFit 3 the side waist is moved onto the arm-depth point, so no side line is
            ' drawn and gdFSideseamLength becomes 0.
            If udtStyle.WaistFit = 3 Then
                'if the inside seam is perpindicular
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' Garment type 5 skips both the skirt and the seam allowances for this piece.
            If (giGarmentType <> 5) Then
                DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If

            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0.0#) Then
                AddSeams(100, colUFront, True)
            End If

            'Set the offset for the piece name text.
            dpP0.X = ShoulderPt.X + 2.0#
            dpP0.Y = Depth

            'Set the name of the current piece.
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            ' Called inside the Try, so errors raised while drawing the back are caught here.
            JumperSheathBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try
    End Sub
    Friend Sub JumperSheathBack()
        'This code draws the back for Jumper style patterns.

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        ' Back X values are taken from gdBodyWidth, which places the back piece apart from the
        ' front. Example: gdBodyWidth 20 and BChest 9 give X -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - (udtSetting.Armdrop + 2)

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        ' With no back darts, the side waist uses the waist width instead of the hip width less
        ' 0.75.
        If udtStyle.NumBTorsoDarts = 0 Then
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If

        ' The neckline is drawn before GetLayer sets the layer values; those values are used only
        ' later, by DrawSheathBackSkirt.
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        'Set the Layer Properties.
        GetLayer(iLayerNum, colLayerColor, 2)

        'Get the neckline points.
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The back shoulder is cut to the front shoulder length gdFShLth. If this routine runs
        ' without a front first, that length is whatever was left from earlier.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' Mirrors the front offsets with the signs flipped, because the back's armhole lies on the
        ' other side of its shoulder point.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2.0# + udtSetting.BChestLevel

        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        ' As on the front, WaistFit 3 collapses the side waist onto the arm depth and no side line
        ' is drawn.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            If udtStyle.NumBTorsoDarts > 0 Then
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            End If
            BSideWaist.Y = 0.0#

            AddLineBP(BArmDepth, BSideWaist)
        End If

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        If (giGarmentType <> 5) Then
            DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        dpP0.X = -(gdBodyWidth - 3.0#)       'Set the offset for the piece name text.
        dpP0.Y = Depth + 2.0#

        'Set the name of the current piece.
        gsPieceName = "Back"

        DrawText(dpP0, 104)
        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0.0#) Then
            AddSeams(104, colUBack, True)
        End If

        'Plot the current piece next to the last one.  
        GetSeparatePiecesBackOffset(dpP0)   'Default value is 4
        SeparatePieces(104, dpP0)

    End Sub
    Friend Sub DressJumperFront()
        'This code draws the dress style jumper front.

        Try

            'Set the Layer Properties.
            GetLayer(iLayerNum, colLayerColor, 1)

            ' FrontFinLength and BackFinLength are later passed to GetEmpireFinLength again, after
            ' the dart calculation, and DrawNecklineFront receives FrontFinLength only after that.
            GetDressWaistLength(FrontFinLength, BackFinLength)


            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            'Get the Chests, Waist, and Hips.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Set the HemAllowance.
            HemAllowance = udtSetting.SeamAll


            'Calc depth.
            Depth = udtMeas.Cf / 3.0# * 2.0#

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - (udtSetting.Armdrop + 2.0#)
            ' Always hip-based here, whatever WaistFit is. WaistFit 3 later replaces only X, so a
            ' vertical side line is still drawn. Example: arm depth (-9, 9) gives side waist (-9,
            ' 0) and a side seam length of 9.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0.0#

            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            GetEmpireFinLength(FrontFinLength, BackFinLength)

            DrawNecklineFront(0.0#, FrontFinLength, 0.0#, HemAllowance, 100, colUFront)

            '************************************************************** 
            '* Set neck and shoulder
            '**************************************************************
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            '**************************************************************
            '* Set bust
            '*************************************************************
            DrawBustPt(0)
            '*************************************************************
            'move shoulder point down 1 inch
            Locate(gdpFShldPt, gdpFNeckPt, 1.0, ShoulderPt)

            'get the length of the shoulder line
            gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)

            DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
            '*************************************************************
            'Set the chest depth
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            '*************************************************************
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)
            '*************************************************************
            If (udtStyle.WaistFit = 3) Then
                'if the side waist is perpindicular
                FSideWaist.X = FArmDepth.X
                ' The global side-waist X is kept in step with the local point for the waistline
                ' routine that follows.
                gdpFSideWaist.X = FSideWaist.X
            End If
            AddLineBP(FArmDepth, FSideWaist)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            '*************************************************************
            'Draws the front waistline
            EmpireFrontWaistline()
            '*************************************************************
            If (udtStyle.BeltedFront) Or (udtStyle.ULength = 2) Then
                gdFWaistLength = FWaist
            End If
            '*************************************************************
            'add seams
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If

            ' The belt is drawn after the seams and before the label and the back.
            If (udtStyle.ULength = 2) Then
                BeltFront()
            End If

            'Set the offset for the piece name text.
            dpP0.X = ShoulderPt.X + 2.0#
            dpP0.Y = Depth

            'Set the name of the current piece.
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            'Draw the back.
            DressJumperBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try
    End Sub
    Friend Sub DressJumperBack()
        'This code draws the dress back.

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Calc depth.
        Depth = udtMeas.Cf / 3.0# * 2.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - (udtSetting.Armdrop + 2.0#)

        ' BSideWaist is not assigned in this routine before this call.
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' HemAllowance is not set in this routine; it holds the seam allowance that
        ' DressJumperFront set.
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        'Set the Layer Properties.
        GetLayer(iLayerNum, colLayerColor, 2)

        'Get the neckline points.
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Makes the back shoulder match the front shoulder length set in DressJumperFront.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2.0# + udtSetting.BChestLevel

        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        ' Only X moves to the arm-depth line; Y keeps the value it already has.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        AddLineBP(BArmDepth, BSideWaist)

        EmpireBackWaistline()

        ' Same rule as the front: a belt or ULength 2 sets the back waist length to BWaist.
        If (udtStyle.BeltedBack) Or (udtStyle.ULength = 2) Then
            gdBWaistLength = BWaist
        End If

        dpP0.X = -(gdBodyWidth - 3.0#)       'Set the offset for the piece name text.
        dpP0.Y = Depth + 2.0#

        'Set the name of the current piece.
        gsPieceName = "Back"

        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)   'Default value is 4
        SeparatePieces(104, dpP0)

        ' The separation offset is saved globally after the pieces are moved, and BeltBack runs
        ' last.
        gdBackXOffset = dpP0.X
        If (udtStyle.ULength = 2) Then
            BeltBack()
        End If

    End Sub

End Module
