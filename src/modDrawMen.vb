' Sets up and redraws men's pattern styles. CreateStyleMen picks a host form from the garment
' type, derives body measures through DrawMen, loads default, catalogue and factory settings,
' binds the global CAD controls to that form and shows it. UpdateStyleMen hides the controls,
' resets per-draft globals, recomputes body width and design ease, runs the drafting routine for
' the garment type, then shows, redraws and zooms the controls before collecting the drawing.
' GetTummyAdjustment sets the tummy setting from how far the waist exceeds the chest.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module modDrawMen
    '
    Friend Sub CreateStyleMen()
        '
        If gsPrevFormLoadedFlag = "" Then
            Call UnloadForms()
        End If

        ' Garment types 2 and 4 use the tops form, 5 uses jumpsuits, 6 uses pants and 10 uses
        ' activewear. Any other type falls back to tops.
        Select Case giGarmentType
            Case 2, 4
                gsFormFlag = "frmTops"
            Case 5
                gsFormFlag = "frmJumpsuits"
            Case 6
                gsFormFlag = "frmPants"
            Case 10
                gsFormFlag = "frmActivewear"
            Case Else
                gsFormFlag = "frmTops"
        End Select

        ' Body measures are derived before the defaults and settings records below are loaded.
        Call DrawMen()
        '
        If CheckforDefaultsRecord() = True Then
            Call LoadDefaultsRecord()
            Call LoadShellDefaultsRecord()
        Else
            Call LoadFactoryDefaultSettings()
        End If
        '
        Call LoadCatalogStyleRecord()
        '
        Call LoadFactorySettings()
        '
        Select Case gsFormFlag
            ' CAD1 becomes the active drawing, while CAD2 and CAD3 are stored as the front and
            ' back controls of whichever form was chosen.
            Case "frmTops"
                gActiveCAD = My.Forms.frmTops.CAD1
                gsDrawFrontCAD = My.Forms.frmTops.CAD2
                gsDrawBackCAD = My.Forms.frmTops.CAD3
                My.Forms.frmTops.MdiParent = My.Forms.frmMain
                My.Forms.frmTops.Show()
            Case "frmJumpsuits"
                gActiveCAD = My.Forms.frmJumpsuits.CAD1
                gsDrawFrontCAD = My.Forms.frmJumpsuits.CAD2
                gsDrawBackCAD = My.Forms.frmJumpsuits.CAD3
                My.Forms.frmJumpsuits.MdiParent = My.Forms.frmMain
                My.Forms.frmJumpsuits.Show()
            Case "frmPants"
                gActiveCAD = My.Forms.frmPants.CAD1
                gsDrawFrontCAD = My.Forms.frmPants.CAD2
                gsDrawBackCAD = My.Forms.frmPants.CAD3
                My.Forms.frmPants.MdiParent = My.Forms.frmMain
                My.Forms.frmPants.Show()
            Case "frmActivewear"
                gActiveCAD = My.Forms.frmActivewear.CAD1
                gsDrawFrontCAD = My.Forms.frmActivewear.CAD2
                gsDrawBackCAD = My.Forms.frmActivewear.CAD3
                My.Forms.frmActivewear.MdiParent = My.Forms.frmMain
                My.Forms.frmActivewear.Show()
        End Select

        My.Forms.frmCatalog.Dispose()

    End Sub
    '
    '**************************************************************************
    '
    Friend Sub DrawMen()
        '
        '**************************************************************************
        '
        If gsFormFlag = "frmMeasure" Then
            Call GetMeasures()
        End If
        '
        gdSideseam = udtMeas.Height - udtMeas.Cb - 8
        gdCfl = (gdSideseam - 0.125)
        gdCbl = (gdSideseam - 0.25)
        ' Example: CrotchLength 28 and HipCir 40 give (28 - 5) / 1.95 ≈ 11.79. The inseam is then
        ' CInt(44 - 11.79) = 32, because CInt rounds to the nearest whole number.
        gdCrotchDepth = (udtMeas.CrotchLength - (udtMeas.HipCir * 0.125)) / 1.95
        giInseam = CInt(gdSideseam - gdCrotchDepth)
        '
        udtMeas.Cf = udtMeas.Cb - 1.5
        udtMeas.BSlope = udtMeas.Cb + 1
        udtMeas.FSlope = udtMeas.BSlope
        '
        udtMeas.FWidth = udtMeas.BWidth - 1
        ' Example: BWidth 17 gives FWidth 16, and NeckCir 15.7 divided by pi is about 5. The
        ' shoulder length is then (16 - 5) / 2 - 0.625 ≈ 4.875.
        udtMeas.ShLth = (udtMeas.FWidth - udtMeas.NeckCir / 3.14159265358979) / 2 - 0.625
        gdThighCir = udtMeas.HipCir * 0.6
        gdShWrist = udtMeas.Height * 0.35
        gdWristCir = 8
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight
        '
        gdBodyWidth = ((udtMeas.ChestCir + udtSetting.ChestEase) / 2)
        gdSloperBodyWidth = ((udtMeas.ChestCir + udtSetting.ChestEase) / 2)
        '
        Call GetWildCut()
        '
        Call GetTummyAdjustment()
        '
    End Sub
    '
    '**************************************************************************
    '
    Friend Sub UpdateStyleMen()
        '
        '**************************************************************************
        '
        CAD1.Visible = False
        If CADCollar IsNot Nothing Then
            CADCollar.Visible = False
        End If
        If CADSleeve IsNot Nothing Then
            CADSleeve.Visible = False
        End If
        '
        gdBicepArmDrop = 0
        gdCapIncrement = 0
        giFBodySide = 0
        giBBodySide = 0
        '
        gdBodyWidth = ((udtMeas.ChestCir + udtSetting.ChestEase) / 2)
        gdSloperBodyWidth = ((udtMeas.ChestCir + udtSetting.ChestEase) / 2)

        ' Design ease is one eighth of any chest ease over 3. Example: ease 5 gives 0.25, and ease
        ' of 3 or less gives 0.
        If udtSetting.ChestEase > 3 Then
            gdDesignEase = (udtSetting.ChestEase - 3) / 8
        Else
            gdDesignEase = 0
        End If
        '
        Select Case giGarmentType

            Case 2
                ' gdBicepArmDrop was just reset to 0, so Armdrop equals ArmDropSetting at this
                ' point. Pants skip this step.
                udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                Call DrawMShirt()
                ' Zooming to fit is skipped while the armhole tool is in use, so the user's view
                ' is kept.
                If gbArmholeFlag = False Then
                    gActiveCAD.ZoomAllTool()
                End If
                '
            Case 4
                udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                Call DrawMJacket()
                If gbArmholeFlag = False Then
                    gActiveCAD.ZoomAllTool()
                End If
            Case 5
                udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                Call DrawMJumpsuit()
                If gbArmholeFlag = False Then
                    gActiveCAD.ZoomAllTool()
                End If
                '
            Case 6
                Call DrawMPants()
                If gbCrotchToolFlag = False Then
                    gActiveCAD.ZoomAllTool()
                End If
                '
        End Select
        '
        Dim bKeepZoom As Boolean = gbCrotchToolFlag Or gbArmholeFlag
        gbCrotchToolFlag = False
        gbArmholeFlag = False
        '
        CAD1.Visible = True
        If CADCollar IsNot Nothing Then
            CADCollar.Visible = True
        End If
        If CADSleeve IsNot Nothing Then
            CADSleeve.Visible = True
        End If
        '
        CAD1.RedrawTool()
        If CADCollar IsNot Nothing Then
            CADCollar.RedrawTool()
        End If
        If CADSleeve IsNot Nothing Then
            CADSleeve.RedrawTool()
        End If
        '
        If Not bKeepZoom Then
            CAD1.ZoomAllTool()
            If CADCollar IsNot Nothing Then
                CADCollar.ZoomAllTool()
            End If
            If CADSleeve IsNot Nothing Then
                CADSleeve.ZoomAllTool()
            End If
        End If

        ' The finished drawing is collected for the garment type only after the controls have been
        ' redrawn.
        Select Case giGarmentType
            Case 2
                Call GetMShirtDrawing()
                '
            Case 4
                Call GetMJacketDrawing()
                '
            Case 5
                Call GetMJumpsuitDrawing()
                '
            Case 6
                Call GetMPantsDrawing()
                '
        End Select
        '
    End Sub
    '
    Friend Sub GetTummyAdjustment()
        '

        If udtMeas.WaistCir > udtMeas.ChestCir Then
            modDefaultGlobals.udtDefault.TummyAdj = (udtMeas.WaistCir - udtMeas.ChestCir) / 2
            udtSetting.TummyAdj = modDefaultGlobals.udtDefault.TummyAdj
        Else
            udtSetting.TummyAdj = 0
            gdBellyAdjAngle = 0
            modDefaultGlobals.udtDefault.TummyAdj = 0
        End If

    End Sub

End Module
