''' <summary>
''' Derives a child or infant body model from the shared measurement record, then builds, redraws
''' and shows the pattern for the current garment type. CreateStyleChildren picks a form name from
''' giGarmentType, calls DrawChild to fill the derived globals, loads defaults, catalog style and
''' factory settings, and then shows that form inside frmMain. UpdateStyleChildren hides the CAD
''' views and resets the piece counters and arm drop. It then draws the garment, lowering the
''' armhole step by step for set-in sleeve styles, and shows, redraws, zooms and fetches the
''' drawing. All three methods work through shared globals such as udtMeas, udtSetting and
''' giGarmentType rather than parameters.
''' </summary>
Friend Module modDrawChildren
    Friend Sub DrawChild()
        If giGarmentType = 9 Then
            ' Infants subtract 4 and children subtract 8 from height minus back length; for
            ' example, a height of 40 and a Cb of 12 give a child sideseam of 20.
            gdSideseam = udtMeas.Height - udtMeas.Cb - 4
            gdWristCir = 3 'Infant Wrist circuference = 3" 
        Else
            gdSideseam = udtMeas.Height - udtMeas.Cb - 8
            gdWristCir = 6 'Child wrist circumference = 6"
        End If

        If udtMeas.CrotchLength = 0 Then
            ' With no crotch length given, depth comes from the sideseam; a sideseam of 20 gives
            ' (10 + 3) / 3 = 4.33, which CInt rounds to 4.
            gdCrotchDepth = CInt(((gdSideseam / 2) + 3) / 3)
        Else
            ' With a measured crotch length, a quarter of the hip is removed first; a length of 20
            ' and a hip of 24 give (20 - 6) / 1.95 ≈ 7.18.
            gdCrotchDepth = (udtMeas.CrotchLength - (udtMeas.HipCir * 0.25)) / 1.95
        End If

        giInseam = gdSideseam - gdCrotchDepth
        ' The front length is taken as 1.5 shorter than the back length.
        udtMeas.Cf = udtMeas.Cb - 1.5

        udtMeas.FWidth = udtMeas.BWidth - 0.5
        ' The neck width is taken as NeckCir / π; a front width of 10 and a neck of 10 give ((10 -
        ' 3.18) / 2) - 0.5 ≈ 2.91.
        udtMeas.ShLth = ((udtMeas.FWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2) - 0.5

        udtMeas.UnderBust = udtMeas.ChestCir - 5

        ' The back slope is one more than the back length, and the front slope is a quarter less
        ' than the back slope.
        udtMeas.BSlope = udtMeas.Cb + 1
        udtMeas.FSlope = udtMeas.BSlope - 0.25

        ' The thigh is 60% of the hip, so a hip of 24 gives 14.4.
        gdThighCir = udtMeas.HipCir * 0.6

        ' The shoulder-to-wrist length is 35% of height, so a height of 40 gives 14.
        gdShWrist = udtMeas.Height * 0.35
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight

        ' The half body width includes ease; a hip of 24 with an ease of 2 gives 13.
        gdBodyWidth = (udtMeas.HipCir + udtSetting.HipEase) / 2
        gdSloperBodyWidth = (udtMeas.HipCir + udtSetting.HipEase) / 2

        ' Runs only after every derived value above has been set.
        GetWildCut()
    End Sub

    Friend Sub UpdateStyleChildren()
        Dim bArmholeOkay As Boolean
        Dim sStyle As String = ""
        Dim sStyleModifier As String = ""

        ' The views stay hidden during drawing, including the repeated redraws of the armhole
        ' loop, and are shown again once every piece is drawn.
        CAD1.Visible = False
        If CADCollar IsNot Nothing Then CADCollar.Visible = False
        If CADSleeve IsNot Nothing Then CADSleeve.Visible = False

        ' Zeroing the arm drop here means that each branch below starts Armdrop from
        ' ArmDropSetting alone.
        gdBicepArmDrop = 0

        gdCapIncrement = 0
        giFBodySide = 0
        giBBodySide = 0
        giPieceCounter = 0

        gdBodyWidth = (udtMeas.HipCir + udtSetting.HipEase) / 2
        gdSloperBodyWidth = (udtMeas.HipCir + udtSetting.HipEase) / 2
        ' Only chest ease above 3 adds design ease; an ease of 7 gives (7 - 3) / 8 = 0.5.
        If udtSetting.ChestEase > 3 Then
            gdDesignEase = (udtSetting.ChestEase - 3) / 8
        Else
            gdDesignEase = 0
        End If

        Select Case giGarmentType
            Case 2  ' Blouse
                udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                DrawCBlouse()
                Select Case udtStyle.SleeveStyle
                    Case 2, 3, 4, 5, 6, 7, 9 To 11, 14 To 19, 26, 30 To 34
                        CalcArmhole(bArmholeOkay)
                        ' Each pass lowers the armhole by 1/8 and redraws while CalcArmhole leaves
                        ' the flag True. The loop stops once Armdrop exceeds 4, so a setting of
                        ' 3.5 ends at 4.125 at most.
                        Do Until bArmholeOkay = False Or udtSetting.Armdrop > 4
                            udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                            gdBicepArmDrop = udtSetting.Armdrop
                            DrawCBlouse()
                            CalcArmhole(bArmholeOkay)
                        Loop
                End Select
                ' A set gbArmholeFlag keeps the current view instead of zooming out.
                If gbArmholeFlag = False Then gActiveCAD.ZoomAllTool()
            Case 3 'Dress
                udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                DrawCDressBodice()
                Select Case udtStyle.SleeveStyle
                    Case 2, 3, 4, 5, 6, 7, 9 To 11, 14 To 19, 26, 30 To 34
                        CalcArmhole(bArmholeOkay)
                        Do Until bArmholeOkay = False Or udtSetting.Armdrop > 4
                            udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                            gdBicepArmDrop = udtSetting.Armdrop
                            DrawCDressBodice()
                            CalcArmhole(bArmholeOkay)
                        Loop
                End Select
                If gbArmholeFlag = False Then gActiveCAD.ZoomAllTool()
            Case 4 'Jacket
                udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                DrawCJacket()
                Select Case udtStyle.SleeveStyle
                    Case 2, 3, 4, 5, 6, 7, 9 To 11, 14 To 19, 26, 30 To 34
                        CalcArmhole(bArmholeOkay)
                        Do Until bArmholeOkay = False Or udtSetting.Armdrop > 4
                            udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                            gdBicepArmDrop = udtSetting.Armdrop
                            DrawCJacket()
                            CalcArmhole(bArmholeOkay)
                        Loop
                End Select
                If gbArmholeFlag = False Then gActiveCAD.ZoomAllTool()
            Case 5  ' Jumpsuit
                udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                DrawCJumpsuit()
                Select Case udtStyle.SleeveStyle
                    Case 2, 3, 4, 5, 6, 7, 9 To 11, 14 To 19, 26, 30 To 34
                        CalcArmhole(bArmholeOkay)
                        Do Until bArmholeOkay = False Or udtSetting.Armdrop > 4
                            udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                            gdBicepArmDrop = udtSetting.Armdrop
                            DrawCJumpsuit()
                            CalcArmhole(bArmholeOkay)
                        Loop
                End Select
                If gbArmholeFlag = False Then gActiveCAD.ZoomAllTool()
            Case 6   'Pants and Leggings
                DrawCPants()
                ' A set gbCrotchToolFlag keeps the current zoom.
                If gbCrotchToolFlag = False Then gActiveCAD.ZoomAllTool()

            Case 8   ' Skirts
                DrawCSkirt()
                gActiveCAD.ZoomAllTool()

            Case 11
                DrawCSwimwear()

            Case 9      'Infants
                DrawInfants()
        End Select

        ' Both flags are cleared after every update, so they suppress the zoom for this call
        ' only.
        Dim bKeepZoom As Boolean = gbCrotchToolFlag Or gbArmholeFlag
        gbCrotchToolFlag = False
        gbArmholeFlag = False
        CAD1.Visible = True
        If CADCollar IsNot Nothing Then CADCollar.Visible = True
        If CADSleeve IsNot Nothing Then CADSleeve.Visible = True
        CAD1.RedrawTool()
        If CADCollar IsNot Nothing Then CADCollar.RedrawTool()
        If CADSleeve IsNot Nothing Then CADSleeve.RedrawTool()

        ' When either flag was set, the view is not zoomed; it has already been redrawn above.
        If Not bKeepZoom Then
            CAD1.ZoomAllTool()
            If CADCollar IsNot Nothing Then CADCollar.ZoomAllTool()
            If CADSleeve IsNot Nothing Then CADSleeve.ZoomAllTool()
        End If

        ' The drawing for the garment type is fetched after all views are redrawn.
        Select Case giGarmentType
            Case 2 'Blouse
                GetCBlouseDrawing()
            Case 3 ' DressE
                GetCDressDrawing()

            Case 4 'Jacket
                GetCJacketDrawing()

            Case 5 ' Jumpsuit
                GetCJumpsuitDrawing()

            Case 6 'Pants
                GetCPantsDrawing()

            Case 8 '  Skirt
                GetCSkirtDrawing()

            Case 10 ' Activewear
                GetActivewearDrawing()

            Case 9  'Infants
                Call GetInfantsDrawing

            Case 11 'Swimwear
                GetSwimwearDrawing()
        End Select
    End Sub

    Friend Sub CreateStyleChildren()

        ' Open forms are unloaded only when gsPrevFormLoadedFlag is empty.
        If gsPrevFormLoadedFlag = "" Then UnloadForms()

        Select Case giGarmentType
            ' Types 2, 3, 4 and 7, and any value not listed, share the tops form.
            Case 2, 3, 4, 7
                gsFormFlag = "frmTops"
            Case 5
                gsFormFlag = "frmJumpsuits"
            Case 6
                gsFormFlag = "frmPants"
            Case 8
                gsFormFlag = "frmSkirts"
            Case 9
                gsFormFlag = "frmInfants"
            Case 10
                gsFormFlag = "frmActivewear"
            Case 11
                gsFormFlag = "frmSwimwear"
            Case 12
                gsFormFlag = "frmAccessories"
            Case Else
                gsFormFlag = "frmTops"
        End Select
        ' The derived measurements are computed before any defaults or settings are loaded.
        DrawChild()

        ' A saved defaults record loads both the user and shell defaults; otherwise factory
        ' defaults are used. The catalog style and factory settings are loaded in either case.
        If CheckforDefaultsRecord() = True Then
            LoadDefaultsRecord()
            LoadShellDefaultsRecord()
        Else
            LoadFactoryDefaultSettings()
        End If
        LoadCatalogStyleRecord()

        LoadFactorySettings()

        ' The chosen form opens as an MDI child of frmMain.
        Select Case gsFormFlag
            Case "frmTops"
                frmTops.MdiParent = frmMain
                frmTops.Show()
            Case "frmJumpsuits"
                frmJumpsuits.MdiParent = frmMain
                frmJumpsuits.Show()
            Case "frmPants"
                frmPants.MdiParent = frmMain
                frmPants.Show()
            Case "frmSkirts"
                frmSkirts.MdiParent = frmMain
                frmSkirts.Show()
            Case "frmActivewear"
                frmActivewear.MdiParent = frmMain
                frmActivewear.Show()
            Case "frmInfants"
                frmInfants.MdiParent = frmMain
                frmInfants.Show()
            Case "frmSwimwear"
                frmSwimwear.MdiParent = frmMain
                frmSwimwear.Show()
        End Select
        ' The catalog form is disposed only after the style form has been shown.
        frmCatalog.Dispose()
    End Sub

End Module
