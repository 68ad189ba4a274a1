''' <summary>
''' Derives a women's pattern measurement set from body measurements and drives the drawing of the
''' chosen garment. CreateStyleWomen picks the editing form for the garment type, runs DrawWomen to
''' fill udtMeas and the shared g-prefixed globals, loads saved or factory defaults and the catalog
''' style, applies the DrawWomenKnits overrides for knit styles, then shows the form.
''' UpdateStyleWomen hides the CAD views and resets shared counters. It then draws the garment,
''' lowering the armhole for some sleeve styles, and finally restores, redraws and zooms the views.
''' All state passes through module-level globals, so the order of calls matters: DrawWomenKnits
''' reads Cb, BWidth and UnderBust as DrawWomen leaves them.
''' </summary>
Module modDrawWomen

    Friend Sub DrawWomen()
        ' ***************************************
        ' Bodice and Sleeve Casings.
        ' ***************************************

        If udtMeas.Cb = 0 Then
            ' A missing centre-back value defaults to a quarter of the height, so a height of 64
            ' gives Cb 16.
            udtMeas.Cb = udtMeas.Height / 4
        End If
        ' With Cb 16 this gives Cf 14.5, FSlope 17.5 and BSlope 17, so every slope follows from
        ' Cb.
        udtMeas.Cf = udtMeas.Cb - 1.5
        ' In VB, / always divides as floating point, so 1 / 2 is 0.5 and not integer zero; the
        ' same holds for every fraction in this module.
        udtMeas.FWidth = udtMeas.BWidth - 1 / 2
        udtMeas.FSlope = udtMeas.Cf + 3
        udtMeas.BSlope = udtMeas.Cb + 1
        ' NeckCir / π is the neck diameter, so the shoulder is half of what remains of the front
        ' width, less 3/8. For example, FWidth 14 and NeckCir 14.4 give about (14 − 4.58) / 2 −
        ' 0.375 ≈ 4.33.
        udtMeas.ShLth = ((udtMeas.FWidth - udtMeas.NeckCir / Math.PI) / 2) - (3 / 8)
        udtMeas.UnderBust = GetUnderbustMeasurement()
        ' This must follow the underbust lookup. Chest 36 and underbust 32 give a radius of 3.5 +
        ' 4 / 8 = 4.
        udtMeas.BustRadius = (3 + 1 / 2) + ((udtMeas.ChestCir - udtMeas.UnderBust) * (1 / 8))

        ' ***************************************
        ' Lower Bodice and Sleeve Measurements.
        ' ***************************************

        gdSideseam = udtMeas.Height - udtMeas.Cb - 8
        ' Crotch length minus an eighth of the hip, divided by 1.95. Crotch length 26 and hip 40
        ' give (26 − 5) / 1.95 ≈ 10.77.
        gdCrotchDepth = (udtMeas.CrotchLength - (udtMeas.HipCir * (1 / 8))) / (2 - 1 / 20)

        ' Factory Inseam Formula.
        giInseam = gdSideseam - gdCrotchDepth
        ' The thigh is taken as 60% of the hip and shoulder-to-wrist as 35% of the height, while
        ' the wrist is fixed at 8.
        gdThighCir = udtMeas.HipCir * (6 / 10)
        gdShWrist = udtMeas.Height * 0.35
        gdWristCir = 8

        ' Shoulder Pad.
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderPad / 2
        ' Half the shoulder pad setting is added to both the front and back slopes.
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderPad / 2

        ' Half the eased hip, so hip 40 with ease 4 gives 22. UpdateStyleWomen recomputes both
        ' widths the same way.
        gdBodyWidth = (udtMeas.HipCir + udtSetting.HipEase) / 2
        gdSloperBodyWidth = (udtMeas.HipCir + udtSetting.HipEase) / 2

        ' Get Wild Cut measure.
        GetWildCut()

    End Sub

    ''' <summary>
    ''' Runs after DrawWomen and overwrites its values for the high-scye knit sloper, so calling it
    ''' first would leave them unset.
    ''' </summary>
    Friend Sub DrawWomenKnits()
        ' These measurements are for the KNITS sloper,
        ' which has a HIGH SCYE. 

        ' ***************************************
        ' Bodice and Sleeve Casings.
        ' ***************************************
        udtMeas.Cf = udtMeas.Cb - 2

        ' ***************************************
        ' Lower Bodice and Sleeve Measurements.
        ' ***************************************
        udtMeas.BSlope = udtMeas.Cb + 1 / 2
        ' Front and back share one slope and one width, unlike the woven values in DrawWomen.
        udtMeas.FSlope = udtMeas.BSlope
        udtMeas.FWidth = udtMeas.BWidth
        ' The same neck-diameter formula as DrawWomen, but it takes off 5/8 instead of 3/8.
        udtMeas.ShLth = ((udtMeas.FWidth - udtMeas.NeckCir / Math.PI) / 2) - (5 / 8)
        udtMeas.BustRadius = (3 + 1 / 2) + ((udtMeas.ChestCir - udtMeas.UnderBust) * (1 / 8))

        ' ***************************************
        ' Lower Bodice and Sleeve Global Settings.
        ' ***************************************
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        ' The slopes add the full ShoulderHeight setting, which replaces the half shoulder pad
        ' added in DrawWomen.
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight

    End Sub

    Friend Sub UpdateStyleWomen()

        ' This flag is passed to CalcArmhole, and the loops below keep redrawing while it is True.
        Dim lbRegetWidthFlag As Boolean
        Dim sWindowTitle As String = ""
        Dim sGarmentType As String = ""

        Try
            ' The views stay hidden while the pieces are rebuilt and are shown again after the
            ' draw.
            CAD1.Visible = False
            If Not CADCollar Is Nothing Then CADCollar.Visible = False
            If Not CADSleeve Is Nothing Then CADSleeve.Visible = False

            ' Counters and the bicep drop go back to zero so that each update starts from the same
            ' state.
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            giFBodySide = 0
            giBBodySide = 0
            giPieceCounter = 0
            gdBodyWidth = (udtMeas.HipCir + udtSetting.HipEase) / 2
            gdSloperBodyWidth = (udtMeas.HipCir + udtSetting.HipEase) / 2

            ' Only the ease above 3 counts, spread over eight; ChestEase 7 gives 0.5, and 3 or
            ' less gives 0.
            If udtSetting.ChestEase > 3 Then
                gdDesignEase = (udtSetting.ChestEase - 3) / 8
            Else : gdDesignEase = 0
            End If

            Select Case giGarmentType
                Case AppConst.gkiGarTypeWBlouse
                    ' Armdrop starts from the user setting, because gdBicepArmDrop was just
                    ' zeroed.
                    udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                    DrawBlouse()

                    Select Case udtStyle.SleeveStyle
                        ' For these sleeve styles, the armhole is checked after drawing.
                        Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 26, 30, 31, 32, 33, 34
                            CalcArmhole(lbRegetWidthFlag)
                            ' Each pass lowers the armhole by 1/8 and redraws until the flag
                            ' clears or Armdrop passes 4. Starting at 3.5, at most five passes run
                            ' (3.625 up to 4.125).
                            Do Until Not (lbRegetWidthFlag) Or (udtSetting.Armdrop > 4)
                                udtSetting.Armdrop = udtSetting.Armdrop + 1 / 8
                                gdBicepArmDrop = udtSetting.Armdrop
                                DrawBlouse()
                                CalcArmhole(lbRegetWidthFlag)
                            Loop
                    End Select
                    ' The active view is zoomed only when the armhole tool is not in use.
                    If Not gbArmholeFlag Then
                        gActiveCAD.ZoomAllTool()
                    End If
                Case AppConst.gkiGarTypeWDress
                    udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                    DrawDressBodice()

                    Select Case udtStyle.SleeveStyle
                        Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 26, 30, 31, 32, 33, 34
                            CalcArmhole(lbRegetWidthFlag)
                            Do Until Not (lbRegetWidthFlag) Or (udtSetting.Armdrop > 4)
                                udtSetting.Armdrop = udtSetting.Armdrop + 1 / 8
                                gdBicepArmDrop = udtSetting.Armdrop
                                DrawDressBodice()
                                CalcArmhole(lbRegetWidthFlag)
                            Loop
                    End Select
                    If Not gbArmholeFlag Then
                        gActiveCAD.ZoomAllTool()
                    End If
                Case AppConst.gkiGarTypeWJacket
                    udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                    DrawJacket()

                    Select Case udtStyle.SleeveStyle
                        Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 26, 30, 31, 32, 33, 34
                            CalcArmhole(lbRegetWidthFlag)
                            Do Until Not (lbRegetWidthFlag) Or (udtSetting.Armdrop > 4)
                                udtSetting.Armdrop = udtSetting.Armdrop + 1 / 8
                                gdBicepArmDrop = udtSetting.Armdrop
                                DrawJacket()
                                CalcArmhole(lbRegetWidthFlag)
                            Loop
                    End Select
                    If Not gbArmholeFlag Then
                        gActiveCAD.ZoomAllTool()
                    End If
                Case AppConst.gkiGarTypeWPants
                    DrawPants()
                    If Not gbCrotchToolFlag Then
                        gActiveCAD.ZoomAllTool()
                    End If
                Case AppConst.gkiGarTypeWSkirt
                    DrawSkirt()
                Case AppConst.gkiGarTypeWSwimwear
                    DrawSwimwear()
                ' Maternity has no drawing step here.
                Case AppConst.gkiGarTypeWMaternity
            End Select

            ' The tool flags are read before they are cleared, so an active tool keeps its zoom
            ' while the next update starts with both flags False.
            Dim bKeepZoom As Boolean = gbCrotchToolFlag Or gbArmholeFlag
            gbCrotchToolFlag = False
            gbArmholeFlag = False
            CAD1.Visible = True
            If Not CADCollar Is Nothing Then CADCollar.Visible = True
            If Not CADSleeve Is Nothing Then CADSleeve.Visible = True

            ' The views are redrawn only after they are visible again.
            CAD1.RedrawTool()
            If Not CADSleeve Is Nothing Then CADSleeve.RedrawTool()
            If Not CADCollar Is Nothing Then CADCollar.RedrawTool()

            If Not bKeepZoom Then
                CAD1.ZoomAllTool()
                If Not CADSleeve Is Nothing Then CADSleeve.ZoomAllTool()
                If Not CADCollar Is Nothing Then CADCollar.ZoomAllTool()
            End If

            ' This fetch covers more types than the draw above, including sloper, jumpsuit,
            ' sheath, activewear and foundation.
            Select Case giGarmentType
                Case AppConst.gkiGarTypeWSloper
                    GetSloperDrawing()
                Case AppConst.gkiGarTypeWBlouse
                    GetBlouseDrawing()
                Case AppConst.gkiGarTypeWDress
                    GetDressDrawing()
                Case AppConst.gkiGarTypeWJacket
                    GetJacketDrawing()
                Case AppConst.gkiGarTypeWJumpsuit
                    GetJumpsuitDrawing()
                Case AppConst.gkiGarTypeWPants
                    GetPantsDrawing()
                Case AppConst.gkiGarTypeWSheath
                    GetSheathDrawing()
                Case AppConst.gkiGarTypeWSkirt
                    GetSkirtDrawing()
                Case AppConst.gkiGarTypeWActivewear
                    GetActivewearDrawing()
                Case AppConst.gkiGarTypeFoundation
                    GetFoundationDrawing()
                Case AppConst.gkiGarTypeWSwimwear
                    GetSwimwearDrawing()
            End Select
        Catch ex As Exception
            ' ****************************
            ' Standard error message.
            ' ****************************
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Any exception is reported through GeneralError with this method's name and is not
            ' rethrown.
            GeneralError(sMethod, ex)
        End Try

    End Sub

    Friend Sub CreateStyleWomen()
        ' ********************************************************************************************
        ' Module:       modDrawWomen
        ' Procedure:    CreateStyleWomen
        ' ********************************************************************************************

        If gsPrevFormLoadedFlag = "" Then UnloadForms()

        ' Each garment type maps to a form name, and unknown types fall back to frmTops.
        Select Case giGarmentType
            Case AppConst.gkiGarTypeWBlouse, AppConst.gkiGarTypeWDress _
                    , AppConst.gkiGarTypeWJacket, AppConst.gkiGarTypeWSheath
                gsFormFlag = "frmTops"
            Case AppConst.gkiGarTypeWJumpsuit
                gsFormFlag = "frmJumpsuits"
            Case AppConst.gkiGarTypeWPants
                gsFormFlag = "frmPants"
            Case AppConst.gkiGarTypeWSkirt
                gsFormFlag = "frmSkirts"
            Case AppConst.gkiGarTypeFoundation
                gsFormFlag = "frmFoundation"
            Case AppConst.gkiGarTypeWActivewear
                gsFormFlag = "frmActivewear"
            Case AppConst.gkiGarTypeWSwimwear
                gsFormFlag = "frmSwimwear"
            Case Else
                gsFormFlag = "frmTops"
        End Select

        ' Base measurements are computed before defaults and the catalog style load.
        DrawWomen()

        ' Saved defaults and shell defaults are used when a defaults record exists; otherwise
        ' factory defaults are used.
        If CheckforDefaultsRecord() Then
            LoadDefaultsRecord()
            LoadShellDefaultsRecord()
        Else : LoadFactoryDefaultSettings()
        End If

        LoadCatalogStyleRecord()

        ' The knit overrides are checked only after LoadCatalogStyleRecord, and they replace the
        ' DrawWomen values.
        If udtStyle.KnitStyle Then DrawWomenKnits()

        LoadFactorySettings()

        ' The chosen form is opened as an MDI child of frmMain.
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
            Case "frmSwimwear"
                frmSwimwear.MdiParent = frmMain
                frmSwimwear.Show()
        End Select

        ' The catalog form is disposed once the style form is open.
        frmCatalog.Dispose()

    End Sub

    ''' <summary>
    ''' The angle rises in 5-inch hip bands. For example, a hip of 42 gives 6, and 50 or more gives
    ''' 8.25.
    ''' </summary>
    Friend Sub GetWildCut()

        If udtMeas.HipCir < 35 Then
            gdWildCutAngle = 4
        ElseIf udtMeas.HipCir >= 35 And udtMeas.HipCir < 40 Then
            gdWildCutAngle = 5
        ElseIf udtMeas.HipCir >= 40 And udtMeas.HipCir < 45 Then
            gdWildCutAngle = 6
        ElseIf udtMeas.HipCir >= 45 And udtMeas.HipCir < 50 Then
            gdWildCutAngle = 7
        ElseIf udtMeas.HipCir >= 50 Then
            gdWildCutAngle = 8.25
        End If

    End Sub
    ''' <summary>
    ''' Returns False only for the listed top styles with no sleeve, a front neckline other than
    ''' Straight or Sabrina, and ShoulderLength of 0 or more. Every other path returns True.
    ''' </summary>
    Friend Function CheckForSleeve() As Boolean

        ' Function: CheckForSleeve
        ' This function checks known technical problems with the slopers or garments
        ' and display a warning message to the user informing them of the issue.
        ' This function returns a response to the calling procedure that
        ' allows the calling procedure to continue or not.

        Select Case giGarmentType
            ' This empty branch lets the top garment types fall through to the style check.
            Case AppConst.gkiGarTypeWBlouse, AppConst.gkiGarTypeWDress _
            , AppConst.gkiGarTypeWJacket, AppConst.gkiGarTypeWJumpsuit, AppConst.gkiGarTypeWSheath
            ' All other garment types skip the check and return True.
            Case Else
                CheckForSleeve = True
                GoTo ExitPoint
        End Select

        With udtStyle
            Select Case .StyleName
                Case "Classic", "Yoked", "Tie Front", "Dress Shirt" _
                    , "Swing", "Crop Top", "Criss Cross", "Peplum" _
                    , "Box", "Cropped", "Panel", "Yoked Swing" _
                    , "Bolero", "Tent", "Inset Yoke", "Belted", "Pleated" _
                    , "Slant Seam", "One Shoulder"
                    ' A SleeveStyle below 1 means the style has no sleeve assigned.
                    If .SleeveStyle < 1 Then
                        Select Case udtStyleText.FNeckline
                            Case "Straight Neck", "Sabrina Neck"
                                CheckForSleeve = True
                            Case Else
                                ' No sleeve is assigned to the style (garment).
                                If udtSetting.ShoulderLength < 0 Then
                                    CheckForSleeve = True
                                Else : CheckForSleeve = False
                                End If
                        End Select
                    Else : CheckForSleeve = True
                    End If
                Case Else
                    CheckForSleeve = True
            End Select
        End With

' This is the shared exit, reached early when the garment type is not a top.
ExitPoint:
    End Function


End Module
