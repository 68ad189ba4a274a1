' Draws the center-back edge of a skirt back pattern piece, plus its waist and hem allowance
' lines, from the global records udtStyle, udtStyleText, udtSetting and udtMeas. SkirtBackSeams
' first fills the shared globals BExtension, Casing and HemAllowance, which its later drawing
' steps read. It then branches on the closure code udtStyle.LClosure into three geometry families
' and draws through helpers such as DrawCB, AddLineBP, DrawHemline and DrawHemlineSeam. Callers
' must set gdBodyWidth and BSideHem before calling, because the pleat edges and the kick pleat are
' placed from them.
Partial Module modSkirtStyles

#Region "Constants and Variables"

    ' ***********************************    Variables    *******************************************

#End Region

#Region "Back"

    ''' <summary>
    ''' The only point work is handed off is garment type 3, which goes wholly to
    ''' SkirtBackSeamsDresses. A "Cut On" train draws just the center-back line and exits, skipping
    ''' the darts, the closure seams, the kick pleat and the final layer reset.
    ''' </summary>
    Friend Sub SkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)

        ' This return comes before Casing and HemAllowance are assigned, so on this path they keep
        ' whatever values they already held.
        If giGarmentType = 3 Then
            SkirtBackSeamsDresses(CbWaistPt, CbHem)
            Return
        End If

        ' use casing
        BExtension = 0
        ' Casing survives only when LWaist is 3. The two style-name checks run after this test and
        ' override it, so "Paper Bag" always ends with 5.0, even when LWaist is 1. Casing is read
        ' only when the waist seam extension is drawn for non-gored, non-box-pleat closures.
        If udtStyle.LWaist <> 3 Then
            Casing = 0.0
        End If

        If udtStyle.StyleName = "Pull On" Then
            Casing = 0.0
        End If

        If udtStyle.StyleName = "Paper Bag" Then
            Casing = 5.0
        End If


        ' Picks the depth of the hem extension. A hem that is flat or has a treatment takes the
        ' seam allowance, and the rest take HemWidth. For example, HemShape 1 with no treatment
        ' gives HemWidth, while HemShape 2 gives SeamAll.
        If udtStyleText.TrainStyle = "Cut On" Then
            HemAllowance = udtSetting.SeamAll
        Else
            Select Case udtStyle.StyleName
                Case "Scarf Hem"
                    ' A Scarf Hem with no flare depth uses the plain seam allowance instead of the
                    ' hem width.
                    If udtSetting.FlareDepth = 0 Then
                        HemAllowance = (udtSetting.SeamAll)
                    Else
                        HemAllowance = (udtSetting.HemWidth)
                    End If
                Case "Petticoat"
                    HemAllowance = (udtSetting.SeamAll)
                Case Else
                    Select Case udtStyle.HemShape
                        Case 1
                            ' VB's And evaluates both sides here. Godets are counted as having no
                            ' treatment, so they still get the full hem width.
                            If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                HemAllowance = (udtSetting.SeamAll)
                            Else
                                HemAllowance = (udtSetting.HemWidth)
                            End If
                        Case Else
                            HemAllowance = (udtSetting.SeamAll)
                    End Select
            End Select
        End If

        ' A cut-on train draws only the center-back line and leaves the current layer as it is.
        If udtStyleText.TrainStyle = "Cut On" Then
            DrawCB(CbWaistPt, CbHem)
            Exit Sub
        Else
            ' Selects layer 2, the same layer restored at the end of the method.
            GetLayer(iLayerNum, colLayerColor, 2)
        End If


        ' Draw dart centerline
        Dim dblDartWidth As Double
        ' Seated figures in garment type 8 get three dart-shaped marks, at 95%, 85% and 75% of the
        ' waist Y. Each mark has a 1-unit base on the center back and an apex dblDartWidth to the
        ' side. With HipCir 40, the apex sits 5 from center back. With CbWaistPt.Y 30, the marks
        ' fall at Y 28.5, 25.5 and 22.5.
        If udtMeas.SeatedFigure And giGarmentType = 8 Then
            Select Case udtStyle.StyleName
                ' These styles get no marks.
                Case "Box Pleats", "Gathered", "Paper Bag", "Asymmetrical", "Petticoat"
                Case Else
                    Select Case udtStyle.StyleName
                        Case "Gored"
                            dblDartWidth = udtSetting.BDartPosition
                        Case Else
                            dblDartWidth = udtMeas.HipCir / 4 / 2
                    End Select
                    ' DartPoint and dpP0 to dpP2 are shared points that are overwritten for each
                    ' mark. Each leg therefore has to be drawn before the next Y is set.
                    DartPoint.X = CbWaistPt.X + dblDartWidth
                    DartPoint.Y = (CbWaistPt.Y * 0.95)
                    dpP2.X = CbWaistPt.X : dpP2.Y = DartPoint.Y
                    ' The two legs start 0.5 above and 0.5 below the mark's center, which gives
                    ' the 1-unit base.
                    dpP0.X = CbWaistPt.X : dpP0.Y = (DartPoint.Y + 0.5)
                    dpP1.X = dpP0.X : dpP1.Y = (DartPoint.Y - 0.5)
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(dpP2, DartPoint)
                    DartPoint.Y = (CbWaistPt.Y * 0.85)
                    dpP2.X = CbWaistPt.X : dpP2.Y = DartPoint.Y
                    dpP0.X = CbWaistPt.X : dpP0.Y = (DartPoint.Y + 0.5)
                    dpP1.X = dpP0.X : dpP1.Y = (DartPoint.Y - 0.5)
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(dpP2, DartPoint)
                    DartPoint.Y = (CbWaistPt.Y * 0.75)
                    dpP2.X = CbWaistPt.X : dpP2.Y = DartPoint.Y
                    dpP0.X = CbWaistPt.X : dpP0.Y = (DartPoint.Y + 0.5)
                    dpP1.X = dpP0.X : dpP1.Y = (DartPoint.Y - 0.5)
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(dpP2, DartPoint)
            End Select

        End If

        ' The closure code picks the center-back treatment. Codes 4 and 6 have their own branches,
        ' and any code not listed draws nothing in this Select.
        Select Case udtStyle.LClosure
            Case 0, 1, 2, 3, 5, 7, 8, 9, 10, 13, 14, 21, 22
                ' A center-back box pleat adds an outer edge at X = -(gdBodyWidth + PleatWidth).
                ' For example, gdBodyWidth 2 and PleatWidth 3 give X = -5. That edge is joined to
                ' the waist, and the hem corner runs to Y = -CbExtension.
                If udtStyle.CbBoxPleat = True Then
                    ' Draw Center Back
                    dpP0.X = -((gdBodyWidth) + udtSetting.PleatWidth) : dpP0.Y = CbWaistPt.Y
                    dpP1.X = -((gdBodyWidth) + udtSetting.PleatWidth) : dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1)

                    dpP1.X = -((gdBodyWidth) + udtSetting.PleatWidth) : dpP1.Y = CbWaistPt.Y
                    AddLineBP(CbWaistPt, dpP1)

                    dpP1.X = -((gdBodyWidth) + udtSetting.PleatWidth) : dpP1.Y = -(udtSetting.CbExtension)

                    ' A treated hem other than Godets, or HemShape 5, gets a plain line here
                    ' rather than a DrawHemline hemline.
                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                        AddLineBP(CbHem, dpP1)
                    Else
                        If udtStyle.HemShape = 5 Then
                            AddLineBP(CbHem, dpP1)
                        Else
                            DrawHemline(CbHem, dpP1)
                        End If
                    End If

                End If

                ' The center back is drawn with DrawCB and tagged as a mirror line for non-gored
                ' styles and for 1 or 2 gores. Other gore counts get a plain line with no mirror
                ' data.
                If udtStyle.StyleName = "Gored" Then
                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                        DrawCB(CbWaistPt, CbHem)
                        ' Last must run straight after DrawCB so that glEHandle0 holds the
                        ' center-back entity that SetMirrorLineXData tags.
                        gActiveCAD.Last(glEHandle0)
                        SetMirrorLineXData(glEHandle0)
                    Else
                        AddLineBP(CbWaistPt, CbHem)
                    End If
                Else
                    DrawCB(CbWaistPt, CbHem)
                    gActiveCAD.Last(glEHandle0)
                    SetMirrorLineXData(glEHandle0)
                End If

                ' Draw seams only is seam allownace is GT 0
                If udtSetting.SeamAll > 0 Then
                    ' Without a box pleat, the center back is extended up past the waist by Casing
                    ' + SeamAll. For example, a waist Y of 30, Casing 5 and SeamAll 1.5 reach
                    ' 36.5. It is also extended below the hem by HemAllowance. Gores 1 and 2 get
                    ' only SeamAll at the waist and no casing.
                    If Not udtStyle.CbBoxPleat Then
                        ' Draw Centerback seam
                        If udtStyle.StyleName = "Gored" Then
                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                ' Draw Centerback seam
                                dpP1.X = CbHem.X
                                dpP1.Y = (CbWaistPt.Y + udtSetting.SeamAll)
                                DrawCB(CbWaistPt, dpP1)
                            End If
                        Else
                            dpP1.X = CbHem.X
                            dpP1.Y = ((CbWaistPt.Y + Casing) + udtSetting.SeamAll)
                            DrawCB(CbWaistPt, dpP1)

                            dpP1.X = CbHem.X
                            dpP1.Y = (CbHem.Y - HemAllowance)
                            DrawCB(CbHem, dpP1)
                        End If


                    End If

                    ' A box pleat gets hem allowance lines only when there is no hemline treatment
                    ' and HemShape is not 5. These lines are shifted out by SeamAll and drop to Y
                    ' = -(CbExtension + HemAllowance).
                    If udtStyle.CbBoxPleat Then
                        If udtStyleText.HemlineTreatment = "None" Then
                            If udtStyle.HemShape <> 5 Then
                                dpP0.X = -((gdBodyWidth) + udtSetting.PleatWidth + udtSetting.SeamAll) : dpP0.Y = CbHem.Y
                                dpP1.X = -((gdBodyWidth) + udtSetting.PleatWidth + udtSetting.SeamAll) : dpP1.Y = -(udtSetting.CbExtension + HemAllowance)
                                DrawHemlineSeam(dpP0, dpP1)

                                ' This closes the hem allowance across from the center-back X to
                                ' the pleat's outer seam edge.
                                dpP0.X = CbHem.X : dpP0.Y = -(udtSetting.CbExtension + HemAllowance)
                                dpP1.X = -((gdBodyWidth) + udtSetting.PleatWidth + udtSetting.SeamAll) : dpP1.Y = -(udtSetting.CbExtension + HemAllowance)
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    Else
                        ' The waist extension is drawn again here by SeamAll alone. The hem
                        ' extension is SeamAll when any treatment is set, Godets included, and
                        ' HemAllowance otherwise.
                        If udtStyle.StyleName = "Gored" Then
                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = (CbWaistPt.Y + udtSetting.SeamAll)
                                DrawCB(CbWaistPt, dpP1)

                                If udtStyle.HemlineTreatment > 0 Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = (CbHem.Y - udtSetting.SeamAll)
                                    DrawCB(CbHem, dpP1)
                                Else
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = (CbHem.Y - HemAllowance)
                                    DrawCB(CbHem, dpP1)
                                End If
                            Else
                                ' For more than 2 gores, the seam runs parallel to the center back
                                ' at X - SeamAll. Without a treatment, that offset line drops
                                ' HemAllowance, and a cross line closes the corner back to the
                                ' center-back X.
                                If udtStyle.HemlineTreatment > 0 Then
                                    dpP0.X = (CbHem.X - udtSetting.SeamAll) : dpP0.Y = CbHem.Y
                                    dpP1.X = (CbWaistPt.X - udtSetting.SeamAll) : dpP1.Y = (CbHem.Y - udtSetting.SeamAll)
                                    DrawCB(dpP0, dpP1)
                                Else
                                    dpP0.X = (CbHem.X - udtSetting.SeamAll) : dpP0.Y = CbHem.Y
                                    dpP1.X = (CbWaistPt.X - udtSetting.SeamAll) : dpP1.Y = (CbHem.Y - HemAllowance)
                                    DrawCB(dpP0, dpP1)

                                    dpP0.X = CbHem.X : dpP0.Y = (CbHem.Y - HemAllowance)
                                    dpP1.X = (CbWaistPt.X - udtSetting.SeamAll) : dpP1.Y = (CbHem.Y - HemAllowance)
                                    DrawCB(dpP0, dpP1)
                                End If
                            End If
                        Else
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = (CbWaistPt.Y + udtSetting.SeamAll)
                            DrawCB(CbWaistPt, dpP1)

                            ' This HemlineTreatment test does not exempt Godets, unlike the
                            ' earlier hem choice. HemShape 5 also takes the shorter SeamAll depth.
                            If udtStyle.HemlineTreatment > 0 Then
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = (CbHem.Y - udtSetting.SeamAll)
                                DrawCB(CbHem, dpP1)
                            Else
                                If udtStyle.HemShape = 5 Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = (CbHem.Y - udtSetting.SeamAll)
                                    DrawCB(CbHem, dpP1)
                                Else
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = (CbHem.Y - HemAllowance)
                                    DrawCB(CbHem, dpP1)
                                End If
                            End If
                        End If
                    End If

                End If

            ' For closure 4, garment types 3 and 8 swap the plain center-back line for
            ' DrawMarkings when the numeric TrainStyle is 2. Every other garment type gets a plain
            ' line.
            Case 4
                Select Case giGarmentType
                    Case 3, 8
                        Select Case udtStyle.StyleName
                            Case "Gored"
                                ' With HemlineSweep 2, only 1 or 2 gores get a line, drawn
                                ' straight down at the waist X to the hem Y. Other gore counts
                                ' draw nothing here.
                                If udtStyle.HemlineSweep = 2 Then
                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y
                                        AddLineBP(CbWaistPt, dpP1)
                                    End If
                                Else
                                    If udtStyle.TrainStyle = 2 Then
                                        DrawMarkings(CbWaistPt, CbHem)
                                    Else
                                        AddLineBP(CbWaistPt, CbHem)
                                    End If
                                End If
                            Case Else
                                If udtStyle.TrainStyle = 2 Then
                                    DrawMarkings(CbWaistPt, CbHem)
                                Else
                                    AddLineBP(CbWaistPt, CbHem)
                                End If
                        End Select
                    Case Else
                        AddLineBP(CbWaistPt, CbHem)
                End Select

                ' Hem allowance lines for closure 4 are never drawn for garment type 1.
                If udtSetting.SeamAll > 0 Then
                    If giGarmentType <> 1 Then
                        If udtStyleText.HemlineTreatment = "None" Then
                            If udtStyle.StyleName = "Gored" Then
                                If udtStyle.HemlineSweep = 2 Then
                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        ' This draws a square corner: a cross line at HemAllowance
                                        ' below the hem, out to X - SeamAll, and a vertical line
                                        ' from the hem down to meet it.
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = (CbHem.Y - HemAllowance)
                                        dpP1.X = (CbWaistPt.X - udtSetting.SeamAll)
                                        dpP1.Y = (CbHem.Y - HemAllowance)
                                        DrawHemlineSeam(dpP0, dpP1)

                                        dpP0.X = (CbWaistPt.X - udtSetting.SeamAll)
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = (CbWaistPt.X - udtSetting.SeamAll)
                                        dpP1.Y = (CbHem.Y - HemAllowance)
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                Else
                                    If udtStyleText.TrainStyle <> "Cut On" Then

                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = (CbHem.Y - HemAllowance)
                                        dpP1.X = (CbWaistPt.X - udtSetting.SeamAll)
                                        dpP1.Y = (CbHem.Y - HemAllowance)
                                        DrawHemlineSeam(dpP0, dpP1)

                                        dpP0.X = (CbHem.X - udtSetting.SeamAll)
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = (CbHem.X - udtSetting.SeamAll)
                                        dpP1.Y = (CbHem.Y - HemAllowance)
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If

                                End If
                            Else
                                Select Case udtStyle.HemShape
                                    ' These hem shapes get no hem allowance lines in this branch.
                                    Case 3, 5, 7, 8, 9

                                    Case Else
                                        If udtStyleText.TrainStyle <> "Cut On" Then

                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = (CbHem.Y - HemAllowance)
                                            dpP1.X = (CbWaistPt.X - udtSetting.SeamAll)
                                            dpP1.Y = (CbHem.Y - HemAllowance)
                                            DrawHemlineSeam(dpP0, dpP1)

                                            dpP0.X = (CbWaistPt.X - udtSetting.SeamAll)
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = dpP0.X
                                            dpP1.Y = (CbHem.Y - HemAllowance)
                                            DrawHemlineSeam(dpP0, dpP1)
                                        End If
                                End Select
                            End If
                        Else
                            ' When there is a hemline treatment, the first line runs slanted from
                            ' the waist-X offset at hem level to the hem-X offset HemAllowance
                            ' below. The second line closes across at that depth.
                            dpP0.X = (CbWaistPt.X - udtSetting.SeamAll)
                            dpP0.Y = CbHem.Y
                            dpP1.X = (CbHem.X - udtSetting.SeamAll)
                            dpP1.Y = (CbHem.Y - HemAllowance)
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = CbWaistPt.X
                            dpP0.Y = (CbHem.Y - HemAllowance)
                            dpP1.X = (CbHem.X - udtSetting.SeamAll)
                            dpP1.Y = (CbHem.Y - HemAllowance)
                            DrawHemlineSeam(dpP0, dpP1)

                        End If
                    End If
                End If

            ' Closure 6 adds an outer edge at X = -(gdBodyWidth + BExtension). BExtension was
            ' zeroed at the top of the method. That edge is joined to the waist and hem, and the
            ' hem gets a plain line when a treatment is set.
            Case 6
                DrawCB(CbWaistPt, CbHem)
                dpP0.X = -((gdBodyWidth) + BExtension) : dpP0.Y = CbWaistPt.Y
                dpP1.X = -((gdBodyWidth) + BExtension) : dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = -((gdBodyWidth) + BExtension) : dpP0.Y = CbWaistPt.Y
                AddLineBP(dpP0, CbWaistPt)

                dpP0.X = -((gdBodyWidth) + BExtension) : dpP0.Y = CbHem.Y
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(dpP0, CbHem)
                Else
                    DrawHemline(dpP0, CbHem)
                End If

                ' Draw seams only is seam allownace is GT 0
                If udtSetting.SeamAll > 0 Then
                    ' A hemline treatment leaves closure 6 without hem allowance lines.
                    If udtStyle.HemlineTreatment > 0 Then
                    Else
                        ' The hem allowance runs from X - BExtension - SeamAll down HemAllowance,
                        ' then back across to the center-back X.
                        dpP0.X = (CbWaistPt.X - BExtension - udtSetting.SeamAll) : dpP0.Y = CbHem.Y
                        dpP1.X = (CbWaistPt.X - BExtension - udtSetting.SeamAll) : dpP1.Y = (CbHem.Y - HemAllowance)
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = CbWaistPt.X : dpP0.Y = (CbHem.Y - HemAllowance)
                        dpP1.X = (CbWaistPt.X - BExtension - udtSetting.SeamAll) : dpP1.Y = (CbHem.Y - HemAllowance)
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If


        End Select

        ' The kick pleat is placed from BSideHem.Y, a global that must already be set.
        Select Case giGarmentType
            Case 3
                If giComponentFlag = 5 Then ' Dropped current component in layout
                    If udtStyle.BKickPleat Then DrawBackKickPleat(BSideHem.Y)
                End If

            Case Else
                If udtStyle.BKickPleat Then DrawBackKickPleat(BSideHem.Y)

        End Select
        ' Leaves layer 2 active for whatever is drawn next.
        GetLayer(iLayerNum, colLayerColor, 2) ' Set back to seam line layer

    End Sub

#End Region

End Module
