Option Strict Off
Option Explicit On
Module modNecklineClosuresBack
    
    ''' <summary>
    ''' Scratch points shared by every routine in this module. Each routine sets them just before
    ''' use, so no value here carries meaning from one call to the next.
    ''' </summary>
    Dim dpP1, dpP0, dpMidDart, P1, P0, P2 As Point2d
    
    ''' <summary>
    ''' Draws the center back on the given layer. A cut-on train gets a single line. CbBackStyle 2
    ''' draws the test garment center back. Every other case is passed to the routine for the chosen
    ''' closure.
    ''' </summary>
    Friend Sub DrawCenterBack(ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal BExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        '   DESCRIPTION:   This procedure will draw the center back
        '   ARGUMENTS:     BackFinLength = center back after length
        '                  HemAllowance = hem allowance
        '                  BExtension = back extension for overlap closure
        '                  iLayerNum = layer number
        '                  LayerColor = color
        '   RETURNS:       Nothing
        '   MODIFICATIONS: None
        '   CREATED:       4/20/89
        
        Dim pNewCbHemPt, CbNeckPoint, ptMidDart As Point2d
        
        ' The layer and color are set before any drawing so that every center back line lands on
        ' the caller's layer.
        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        
        Call GetHemAllowance(HemAllowance)
        
        Call GetCbNeckPoint(CbNeckPoint)
        
        Select Case udtStyle.StyleName
            Case "W1100-W", "W1100-C"
                ' gdCbIndent is global and is set on every call, so a previous style's indent
                ' never carries into this one.
                gdCbIndent = 1
                
            Case Else
                gdCbIndent = 0
        End Select
        
        'CALCULATE POINT FOR HEM OF CENTER BACK LINE
        pNewCbHemPt.X = -(gdBodyWidth - gdCbIndent)
        ' The hem point sits at the back finish length, moved in by gdCbIndent. With gdBodyWidth
        ' 10 and indent 1, X is -9 rather than -10.
        pNewCbHemPt.Y = BackFinLength
        ' gdCBLength is measured from the neck point to the indented hem point, before any closure
        ' routine moves a point.
        gdCBLength = LINELENGTH(CbNeckPoint, pNewCbHemPt)
        
        ' This runs after GetHemAllowance, so for HemShape 6 the HemWidth setting always wins over
        ' whatever that call produced.
        If udtStyle.HemShape = 6 Then HemAllowance = udtSetting.HemWidth
        
        ' A cut-on train draws only a line. Garment type 3 runs it to the hem, and other types run
        ' it to Y 0, with no seam or hem lines.
        If udtStyleText.TrainStyle = "Cut On" Then
            If giGarmentType = 3 Then
                Call AddLineBP(CbNeckPoint, pNewCbHemPt)
            Else
                dpP1.X = pNewCbHemPt.X
                dpP1.Y = 0
                Call AddLineBP(CbNeckPoint, dpP1)
            End If
        Else
            If (udtStyle.CbBackStyle = 2) Then
                Select Case udtStyle.BDarts
                    Case 4
                        '    draw the back center in front of the finished back center
                        '        Left of Finished Back Center
                        '                Or
                        '        Right of Finished Back Center
                        
                        Call AddLineBP(gdpCbNeck, gdpRightBackDt)
                                                
                        dpP0.X = CbNeckPoint.X
                        ' The lower end of the center back dart line is the shoulder Y less 55% of
                        ' the gap down to half the Cb measure, less the arm drop. With shoulder Y
                        ' 16, Cb 16 and Armdrop 1: 16 - (16 - 8) * 0.55 - 1 = 10.6.
                        dpP0.Y = (gdpBShldPt.Y - ((gdpBShldPt.Y - (udtMeas.Cb / 2)) * 0.55)) - udtSetting.Armdrop
                        Call AddLineBP(dpP0, gdpLeftBackDt)
                        
                        'also at this time calculate shoulder dart locations
                        'MidPoint of the Center Back Darts
                        Call LocateMid(gdpRightBackDt, gdpLeftBackDt, ptMidDart)
                        'Calculate Backshoulder Dart Depth
                        Call Locate(ptMidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
                        
                        'Draw Back Shoulder Darts
                        Call DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                        Call DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)

                        dpP0.X = CbNeckPoint.X
                        ' The same Y formula as above is recomputed here because dpP0 is shared
                        ' scratch and may have been changed by the dart calls.
                        dpP0.Y = (gdpBShldPt.Y - ((gdpBShldPt.Y - (udtMeas.Cb / 2)) * 0.55)) - udtSetting.Armdrop
                        ' The test garment center back ends half a unit inside the body width, at
                        ' Y 0.
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = 0
                        'Draw Cb for Test Garment
                        Call AddLineBP(dpP0, dpP1)

                        Call AddLineBP(CbNeckPoint, dpP1)
                        
                    Case Else
                        'Draw Cb for Test Garment
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = 0
                        Call AddLineBP(CbNeckPoint, dpP1)
                        Call AddLineBP(pNewCbHemPt, dpP1)
                        
                        'Draw Piece Name label 1" below the top of the collar, moved right by 1/8"
                        dpP0.X = CbNeckPoint.X + (1 / 8)
                        dpP0.Y = CbNeckPoint.Y - 1
                        Call DrawCBText(dpP0)

                End Select
                
                'Draw the hemline seam
                If (udtSetting.SeamAll > 0) Then
                    ' Draws the hem seam as an L at the hem corner. With the hem at (-10, 30),
                    ' SeamAll 0.5 and HemAllowance 1.25, the first segment runs from (-10.5, 30)
                    ' to (-10.5, 28.75) and the second from (-10, 28.75) to (-10.5, 28.75).
                    dpP0.X = pNewCbHemPt.X - udtSetting.SeamAll
                    dpP0.Y = pNewCbHemPt.Y
                    dpP1.X = pNewCbHemPt.X - udtSetting.SeamAll
                    dpP1.Y = pNewCbHemPt.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = pNewCbHemPt.X
                    dpP0.Y = pNewCbHemPt.Y - HemAllowance
                    dpP1.X = pNewCbHemPt.X - udtSetting.SeamAll
                    dpP1.Y = pNewCbHemPt.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)

                    ' The switch to layer 100 happens only inside the SeamAll > 0 branch. With a
                    ' zero seam allowance the caller's layer stays active.
                    Call gActiveCAD.SetLayer(-1, 100)
                    Call gActiveCAD.SetColor(-1, colUFront)
                End If
            
            Else
            
                ' Seated figure darts are drawn before the closure, and only outside the test
                ' garment branch.
                If udtMeas.SeatedFigure Then
                    'need back shoulder dart at back Shoulder to add fullness for seated figure
                    'DRAW SHOULDER BLADE BACK DARTS
                    Call DrawCenterBackDarts(CbNeckPoint, CbNeckPoint.Y)
                End If
            
                ' A BClosure value not listed here draws no center back line. The box pleat check
                ' after this block still runs.
                Select Case udtStyle.BClosure
                    Case 0 'No Closure
                        Call DrawBackNoClosure(CbNeckPoint, pNewCbHemPt, HemAllowance)
                        
                    Case 1, 2, 16, 20 'Zippers as closure
                        Call DrawBackZipperClosure(CbNeckPoint, pNewCbHemPt, HemAllowance)
                        
                    Case 3 ' Placket
                        Call DrawBackPlacketClosure(BExtension, CbNeckPoint, pNewCbHemPt, HemAllowance)
                        
                    Case 4 'Overlap
                        Call DrawBackOverlapClosure(BExtension, CbNeckPoint, pNewCbHemPt, HemAllowance)
                        
                End Select
                
                'IF CENTER BACK BOX PLEAT
                If udtStyle.CbBoxPleat And giComponentFlag <> 2 Then Call DrawCenterBackBoxPleat(CbNeckPoint, pNewCbHemPt, HemAllowance)
            
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws the center back when there is no closure. Garment type 5 and style I1105-C return
    ''' after a single neck-to-hem line. Otherwise the drawing depends on BDarts, then BNeckline,
    ''' then the pleat settings.
    ''' </summary>
    Friend Sub DrawBackNoClosure(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
        
        ' BKickPleat is compared to this constant, so that ElseIf branch is simply a test for
        ' True.
        Const bDartCallOutTotal As Boolean = True
        
        ' Component flag 2 draws only the center back, lengthened by SeamAll at each end, plus its
        ' label. With the neck at Y 15, the hem at Y 2 and SeamAll 0.5, the line runs from 1.5 to
        ' 15.5.
        If giComponentFlag = 2 Then
            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.SeamAll
            dpP1.X = CbNeckPt.X
            dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
            Call DrawCB(dpP0, dpP1)
            
            dpP0.X = CbNeckPt.X + (1 / 8)
            dpP0.Y = CbNeckPt.Y - 1
            Call DrawCBText(dpP0)
        Else
            Select Case giGarmentType
                Case 5
                    Call AddLineBP(CbNeckPt, CbHem)
                    Exit Sub
                Case Else
            End Select
            
            Select Case udtStyle.StyleName
                Case "I1105-C"
                    Call AddLineBP(CbNeckPt, CbHem)
                    Exit Sub
                Case Else
            End Select
            
            Select Case udtStyle.BDarts
                Case 4
                    '    draw the center back darts
                    '        note that center back has no seam in this case
                    Call AddLineBP(gdpCbNeck, gdpRightBackDt)
                    ' With BDarts 4 the center back has no seam. Both dart legs meet at
                    ' gdpBShoulderDtPt, which Locate overwrites in place from its current value.
                    ' This makes the result depend on that global's value on entry.
                    Call AddLineBP(CbHem, gdpLeftBackDt)
                        
                    'Midpoint of the Center Back Darts
                    Call LocateMid(gdpRightBackDt, gdpLeftBackDt, dpMidDart)
                        
                    'Calculate Backshoulder Dart Depth
                    Call Locate(dpMidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

                    'Draw Back Shoulder Darts
                    Call DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                    Call DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                        
                    If giComponentFlag <> 2 Then TrueBackShoulderDart()
                        
                    If udtSetting.SeamAll > 0 Then
                        
                        ' Styles T1100-W and T1100-C get no hem seam lines here.
                        Select Case udtStyle.StyleName
                            Case "T1100-W", "T1100-C"
                            Case Else
                                'CB Marking
                                'Draw the hemline seam for all patterns with a major dart length less than the FinLength
                                
                                dpP0.X = CbHem.X - udtSetting.SeamAll
                                dpP0.Y = CbHem.Y
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = CbHem.X - udtSetting.SeamAll
                                dpP0.Y = CbHem.Y - HemAllowance
                                dpP1.X = CbHem.X
                                dpP1.Y = CbHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)
                        End Select
                    End If
                
                Case Else
                    Select Case udtStyle.BNeckline
                        ' The neck end is clamped so the line never crosses the hem. With Cb 14,
                        ' BNeckDepth 13 and hem Y 2, 14 - 13 = 1 is below 2, so the neck Y becomes
                        ' 3. With BNeckDepth 2 instead, the neck Y becomes 14 - 3 = 11. CbNeckPt
                        ' is passed ByVal, so the caller's point is unchanged.
                        Case 7, 14 'Scooped stated & Traditional Standard Square unstated
                            ' ensure that the depth measurement does not cross the hem line
                            'e.g. a short back with a scooped neck line that exceeds the back neckline depth
                            'thus we just draw a line to the hemline
                            'we do this by checking that cb-depth is less than hemline
                            '(or by comparison if Cbneckpoint.y greater than CbHem.Y) by 1
                            If ((udtMeas.Cb - udtSetting.BNeckDepth) < CbHem.Y) Then
                                'shorten the line further than the neckline to the hem if open
                                CbNeckPt.Y = CbHem.Y + 1
                            ElseIf udtSetting.BNeckDepth < 3 Then
                                'stay clear of the front neckline for short backs like
                                'Triangle Pantie
                                CbNeckPt.Y = udtMeas.Cb - 3
                            End If
                    
                            Call AddLineBP(CbNeckPt, CbHem)
                
                            'Draw the hemline seam for all patterns with a major dart length less than the FinLength
                            If (udtSetting.SeamAll > 0) Then
                                dpP0.X = CbHem.X - udtSetting.SeamAll
                                dpP0.Y = CbHem.Y
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)
    
                                dpP0.X = CbHem.X
                                dpP0.Y = CbHem.Y - HemAllowance
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)
                            End If
                
                        Case Else 'Default
                            ' Without a kick pleat, UClosure 11 and 12 draw a plain line for
                            ' garment type 3 and the center back otherwise. With other closures,
                            ' W1100 styles get a plain line, and all other styles get the center
                            ' back tagged as a mirror line unless there is a box pleat.
                            If (udtStyle.BKickPleat = False) Then
                                Select Case udtStyle.UClosure
                                    Case 11, 12
                                        If (giGarmentType = 3) Then
                                            Call AddLineBP(CbNeckPt, CbHem)
                                        Else
                                            Call DrawCB(CbNeckPt, CbHem)
                                        End If
                                
                                    Case Else
                                        Select Case udtStyle.StyleName
                                            '    upper control for W1100-W
                                            Case "W1100-W", "W1100-C"
                                                Call AddLineBP(CbNeckPt, CbHem)
                                                
                                            Case Else
                                                Call DrawCB(CbNeckPt, CbHem)
                                                If Not udtStyle.CbBoxPleat Then
                                                    Call gActiveCAD.Last(glEHandle0)
                                                    Call SetMirrorLineXData(glEHandle0)
                                                End If
                                        End Select
                                        
                                End Select
                            ElseIf udtStyle.BKickPleat = bDartCallOutTotal Then
                                ' With a kick pleat the center back is a plain line, and no
                                ' place-on-fold text is drawn below.
                                Call AddLineBP(CbNeckPt, CbHem)
                            End If
                   
                            'Draw Cb for Test Garment
                            dpP0.X = CbHem.X + (1 / 8)
                            ' This label X is taken from the hem point, 1/8 in from it. The Y is 1
                            ' below the neck.
                            dpP0.Y = CbNeckPt.Y - 1
                            Call DrawCBText(dpP0)
                            
                            If udtStyle.BKickPleat = False Then
                                Select Case udtStyle.UClosure
                                    Case 11, 12
                                        If giGarmentType <> 3 Then
                                            'call this line PLACE ON FOLD
                                            dpP0.X = -(gdBodyWidth - (1 / 4))
                                            dpP0.Y = (CbHem.Y + 1)
                                            Call DrawPlaceOnFoldText(dpP0)
                                        End If
                            
                                    Case Else
                                        If Not udtStyle.CbBoxPleat Then
                                            '    the CB is called a place on fold
                                            '    only if there is no center back box pleat
                                            dpP0.X = -(gdBodyWidth - (1 / 4))
                                            dpP0.Y = (CbHem.Y + 1)
                                            Call DrawPlaceOnFoldText(dpP0)
                                        End If
                                        
                                End Select
                            End If
                            
                            Select Case udtStyle.StyleName
                        
                                Case "W1100-W", "W1100-C", "T1100-M"
    
                                Case Else
                                    'Draw the hemline seam for all patterns with a major dart length less than the FinLength
                                    If (udtSetting.SeamAll > 0) Then
                                        Select Case giGarmentType
                                            Case 5
                                                '   no seam in hemline section
                                        
                                            Case Else
                                                ' Draws a SeamAll-long extension above the neck at
                                                ' the center back X. This happens only with no box
                                                ' pleat, no kick pleat and a HemShape other than 2.
                                                If udtStyle.CbBoxPleat = False And udtStyle.BKickPleat = False And udtStyle.HemShape <> 2 Then
                                                    'Draws the Back Center of the Garment from Neck to the Hem.
                                                    dpP1.X = CbHem.X
                                                    dpP1.Y = (CbNeckPt.Y + udtSetting.SeamAll)
                                                    Call DrawCB(CbNeckPt, dpP1)
                                                End If
                                        End Select
                                        
                                        ' When HemlineTreatment is "None", the center back is
                                        ' continued down by HemAllowance as center back. Any other
                                        ' treatment draws that segment as a hem seam instead.
                                        Select Case udtStyleText.HemlineTreatment
                                            '    only draw the seam allowance line if the hemline is not finished
                                            Case "None"
                                                If Not udtStyle.CbBoxPleat Then
                                                    Select Case udtStyle.HemShape
                                                        Case 1, 4, 6
                                                            'Draws the Back Center of the Garment from Neck to the Hem.
                                                            If udtStyle.BKickPleat = False And giGarmentType <> 5 Then
                                                                dpP1.X = CbHem.X
                                                                dpP1.Y = CbHem.Y - HemAllowance
                                                                Call DrawCB(CbHem, dpP1)
                                                            End If
                                                            
                                                        Case Else
                                                            dpP1.X = CbHem.X
                                                            dpP1.Y = CbHem.Y - HemAllowance
                                                            Call DrawCB(CbHem, dpP1)
                                                    End Select
                                                End If
                                                
                                            Case Else
                                                If (udtStyle.CbBoxPleat = False) Then
                                                    dpP1.X = CbHem.X
                                                    dpP1.Y = CbHem.Y - HemAllowance
                                                    Call DrawHemlineSeam(CbHem, dpP1)
                                                End If
                                        End Select
                                    End If
                
                            End Select
            
                            ' The pleat reference point is set only on this default neckline path.
                            ' Elsewhere it keeps its previous value. With gdBodyWidth 10 and
                            ' PleatWidth 2, X is -11.
                            gdpCbPleatAtNeck.X = -(gdBodyWidth + (udtSetting.PleatWidth / 2))
                            gdpCbPleatAtNeck.Y = CbNeckPt.Y
                            
                    End Select ' Neckline
            
            End Select
        End If

    End Sub
    
    ''' <summary>
    ''' Builds the placket as a rectangle. The center back is on one side, and the other side is
    ''' BExtension further out. With gdBodyWidth 10 and BExtension 1.5, the outer edge is at X
    ''' -11.5.
    ''' </summary>
    Friend Sub DrawBackPlacketClosure(ByVal BExtension As Double, ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
        
        Call DrawCB(CbNeckPt, CbHem)
        
        gdFinCBLength = LINELENGTH(CbNeckPt, CbHem)

        ' gdBStartButton takes the neck Y of the placket.
        gdBStartButton = CbNeckPt.Y
        
        dpP0.X = -(gdBodyWidth + BExtension)
        dpP0.Y = CbNeckPt.Y
        dpP1.X = -(gdBodyWidth + BExtension)
        dpP1.Y = CbHem.Y
        Call AddLineBP(dpP0, dpP1)
        
        dpP1.X = -(gdBodyWidth + BExtension)
        dpP1.Y = CbNeckPt.Y
        Call AddLineBP(CbNeckPt, dpP1)
        
        dpP1.X = -(gdBodyWidth + BExtension)
        dpP1.Y = CbHem.Y
        
        'NOW THE CB EXTENSION IS PART OF THE LEFT BACK
        If (udtStyle.HemlineTreatment > 0) Or (giComponentFlag = 2) Then
            ' The bottom edge is a plain line when a hemline treatment is set or for component
            ' flag 2. Otherwise it is drawn as a hemline.
            Call AddLineBP(CbHem, dpP1)
        Else
            Call DrawHemline(CbHem, dpP1)
        End If
        
        dpP0.X = -(gdBodyWidth - (1 / 4))
        dpP0.Y = (CbNeckPt.Y - 1)
        Call DrawCBText(dpP0)
        
        'Draw the hemline seam for all patterns with a major dart length less than the FinLength
        If ((udtSetting.SeamAll > 0) And giComponentFlag <> 2) Then
            Select Case udtStyleText.HemlineTreatment
                Case "None"
                    ' HemShape 2 replaces the hem allowance with SeamAll. The hem seam runs out
                    ' past the extension by SeamAll: with the values above and SeamAll 0.5, to X
                    ' -12.
                    If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP1.Y = CbHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                    
                    dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP0.Y = CbHem.Y
                    dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP1.Y = CbHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                        
                Case Else
            End Select
        End If
    End Sub

    Friend Sub DrawBackZipperClosure(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
        
        ' Component flag 2 gets only a plain neck-to-hem line, with no darts, markings or seams.
        If (giComponentFlag = 2) Then
            Call AddLineBP(CbNeckPt, CbHem)
            Exit Sub
        End If
        
        Dim iBackDarts As Integer
        iBackDarts = udtStyle.BDarts
        Select Case iBackDarts
            '    2	Seam in front of stated dart
            '    3	Cb seam with stated darts on Cb seams (begin at neck)
            
            '    4	Darts stated on either side of a normal CB
            Case 4
                '    draw the back center in front of the finished back center
                '        Left of Finished Back Center
                '                Or
                '        Right of Finished Back Center
                
                Call AddLineBP(gdpCbNeck, gdpRightBackDt)
                Call AddLineBP(CbHem, gdpLeftBackDt)
                
                'Midpoint of the Center Back Darts
                Call LocateMid(gdpRightBackDt, gdpLeftBackDt, dpMidDart)
                
                'Calculate Backshoulder Dart Depth
                Call Locate(dpMidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
                
                'Draw Back Shoulder Darts
                Call DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                Call DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                
                If giComponentFlag <> 2 Then TrueBackShoulderDart()
                
                'Draw the hemline seam for all patterns with a major dart length less than the FinLength
                If (udtSetting.SeamAll > 0) Then
                    
                    Select Case udtStyle.StyleName
                        Case "T1100-W", "T1100-C"
                        Case Else
                            'CB Marking
                            'Draw the hemline seam for all patterns with a major dart length less than the FinLength
                            
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbHem.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                    End Select
                End If
            
            Case Else
                Select Case udtStyle.BNeckline
                    ' The neck point is clamped exactly as in DrawBackNoClosure: one above the hem
                    ' when the neckline would pass it, or Cb - 3 when BNeckDepth is under 3. Only
                    ' the local copy changes.
                    Case 7, 14 'Scooped stated & Traditional Standard Square unstated
                        ' ensure that the depth measurement does not cross the hem line
                        'e.g. a short back with a scooped neck line that exceeds the back neckline depth
                        'thus we just draw a line to the hemline
                        'we do this by checking that (udtMeas.Cb - udtSetting.BNeckDepth) is less than CbHem.Y
                        '(or by comparison if CbNeckPoint.y greater than CbHem.Y) by 1
                        If ((udtMeas.Cb - udtSetting.BNeckDepth) < CbHem.Y) Then
                            'shorten the line further than the neckline to the hem if open
                            CbNeckPt.Y = CbHem.Y + 1
                        ElseIf udtSetting.BNeckDepth < 3 Then
                            'stay clear of the front neckline for short backs like
                            'Triangle Pantie
                            CbNeckPt.Y = udtMeas.Cb - 3
                        End If
                    
                        Call AddLineBP(CbNeckPt, CbHem)
                
                        'Draw the hemline seam for all patterns with a major dart length less than the FinLength
                        If (udtSetting.SeamAll > 0) Then
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
    
                            dpP0.X = CbHem.X
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                        End If
                
                    Case Else 'Default
                
                        Call AddLineBP(CbNeckPt, CbHem)
                
                        If (udtStyle.BClosure = 2) Then
                            ' Zipper closure 2 places a circle marking at Cb / 2 along the center
                            ' back from the neck toward the hem. With Cb 16 that distance is 8.
                            Call Locate(CbNeckPt, CbHem, udtMeas.Cb / 2, P0)
                            Call CircleMarking(P0)
                        End If
                
                        Select Case udtStyle.StyleName
                            ' T1100 styles draw the center back as an outline offset by SeamAll: a
                            ' vertical side, then the top to the neck point, then the bottom to
                            ' the hem point. These styles skip the hem seam lines below.
                            Case "T1100-W", "T1100-C"
                                'Draws the Back Center of the Garment from Neck to the Hem.
                                dpP0.X = CbHem.X - udtSetting.SeamAll
                                dpP0.Y = CbHem.Y
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbNeckPt.Y
                                Call DrawCB(dpP0, dpP1)
                   
                                dpP0.X = CbHem.X - udtSetting.SeamAll
                                dpP0.Y = CbNeckPt.Y
                                Call DrawCB(dpP0, CbNeckPt)
                
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y
                                Call DrawCB(CbHem, dpP1)
                
                            Case Else
                        End Select
                
                        'Draw Cb for Test Garment
                        dpP0.X = -(gdBodyWidth - (1 / 4))
                        dpP0.Y = (CbNeckPt.Y - 1)
                        Call DrawCBText(dpP0)
                
                        If (udtSetting.SeamAll > 0) Then
                    
                            Select Case udtStyle.StyleName
                                Case "T1100-W", "T1100-C"
                                Case Else
                                    ' With HemShape 2 the hem seam uses SeamAll as its depth.
                                    If (udtStyle.HemShape = 2) Then HemAllowance = udtSetting.SeamAll
                            
                                    Select Case giGarmentType
                                        Case 3
                                            ' Garment type 3 gets hem seam lines only when ULength
                                            ' is 0.
                                            If (udtStyle.ULength = 0) Then
                                                dpP0.X = CbNeckPt.X - udtSetting.SeamAll
                                                dpP0.Y = CbHem.Y
                                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                                dpP1.Y = CbHem.Y - HemAllowance
                                                Call DrawHemlineSeam(dpP0, dpP1)

                                                dpP0.X = CbNeckPt.X
                                                dpP0.Y = CbHem.Y - HemAllowance
                                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                                dpP1.Y = CbHem.Y - HemAllowance
                                                Call DrawHemlineSeam(dpP0, dpP1)
                                            End If

                                        Case Else
                                            dpP0.X = CbNeckPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbHem.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)

                                            dpP0.X = CbNeckPt.X
                                            dpP0.Y = CbHem.Y - HemAllowance
                                            dpP1.X = CbHem.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)
                                    End Select
                            End Select
                        End If
                
                End Select 'End Upper Section of Pattern
            
        End Select
        
    End Sub
    
    Friend Sub DrawBackOverlapClosure(ByVal BExtension As Double, ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
        
        Dim ptNeck, ptShoulder As Point2d
        
        ' Mirrors the back neck point across the center back. X = -(W + (W - |x|)). With
        ' gdBodyWidth 10 and neck X -7 the result is -13, so the point sits 3 beyond the center
        ' back just as the neck point sits 3 inside it.
        ptNeck.X = -(gdBodyWidth + (gdBodyWidth - System.Math.Abs(gdpBNeckPt.X)))
        ptNeck.Y = gdpBNeckPt.Y

        ' The shoulder point is mirrored with the same formula as the neck point, so both sit on
        ' the overlap side of the center back.
        ptShoulder.X = -(gdBodyWidth + (gdBodyWidth - System.Math.Abs(gdpBShldPt.X)))
        ptShoulder.Y = gdpBShldPt.Y

        'CENTER BACK
        Call DrawCB(CbNeckPt, CbHem)
                        
        dpP0.X = CbNeckPt.X + (1 / 8)
        ' The label sits halfway down the neck Y, 1/8 in from the center back.
        dpP0.Y = CbNeckPt.Y / 2
        Call DrawCBText(dpP0)
        
        'KEEP PIECE UNDER BACKS TINY
        'NECK POINT
        dpP1.X = CbNeckPt.X - (1 / 4)
        ' The neckline arc starts 1/4 outside the neck point, so the piece under the backs stays
        ' small.
        dpP1.Y = CbNeckPt.Y
        Call LocatePtArc(ptNeck, dpP1, CbNeckPt, 0.5, P0)
        
        'ARC FOR NECKLINE
        Call AddArcBP(CbNeckPt, dpP1, P0)
        
        'SHOULDER POINT ON PATTERN
        Call LocatePtArc(CbNeckPt, dpP1, ptNeck, 0.5 + udtSetting.SeamAll, P2)
        
        'FOR FRONT SHLDR
        Call Locate(ptShoulder, ptNeck, 0.5, P1)
        Call LinePt(P1, ptShoulder, 0.5, gdRAngle, P1)
        ' The front shoulder end is placed gdFShLth from P0, along a line turned by gdRAngle from
        ' the mirrored shoulder.
        Call Locate(P0, P1, gdFShLth, P1)

        Call AddLineBP(P0, P1)

        'EXTEND THE BACKS BACK TO ALLOW OVERLAP
        'CHECK IF EXT ALLOWED FOR OVERLAP IS ENOUGH
        'IF NOT ENOUGH THEN ADD ENOUGH EXT
        If (BExtension < -P1.X - gdBodyWidth + 1) Then BExtension = -P1.X - gdBodyWidth + 1
        
        ' BExtension here is the value after the check against P1.X above. ULength 1 and 3 end the
        ' bottom line at CbHem.X - BExtension. Other lengths end it at -(gdBodyWidth +
        ' BExtension).
        Select Case udtStyle.ULength
            Case 1, 3 'ALL OR UPPER SKIRT
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = (CbHem.Y + (1 / 4))
                ' The arc runs from the shoulder end through a point 1/4 above the hem corner to
                ' the corner itself.
                Call AddArcBP(P1, dpP1, dpP0)
                            
                dpP1.X = CbHem.X - BExtension
                dpP1.Y = CbHem.Y
                Call AddLineBP(CbHem, dpP1)
                            
            Case Else
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = (CbHem.Y + (1 / 4))
                Call AddArcBP(P1, dpP1, dpP0)
    
                ' The bottom edge is drawn as a hemline only with no hemline treatment and a zero
                ' CbExtension.
                If (udtStyleText.HemlineTreatment = "None") And (udtSetting.CbExtension = 0) Then
                    Call DrawHemline(CbHem, dpP0)
                Else
                    Call AddLineBP(CbHem, dpP0)
                End If
                                
        End Select
        
        'Draw the hemline seam for all patterns with a major dart length less than the FinLength
        If ((udtSetting.SeamAll > 0) And (giComponentFlag <> 2)) Then
            Select Case udtStyleText.HemlineTreatment
                Case "None"
                    ' For HemShape 2 the overlap's hem seam depth is SeamAll, and the seam runs
                    ' out past the extension by SeamAll.
                    If udtStyle.HemShape = 2 Then
                        'FOR OVERLAP
                        'CORRECTS THE HEMLINE TO DISPLAY THE EXTENSION
                        HemAllowance = udtSetting.SeamAll
                    End If
                    
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP1.Y = CbHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                    
                    dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP0.Y = CbHem.Y
                    dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP1.Y = CbHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
        
                Case Else
    
            End Select
    
        End If

    End Sub
    
    ''' <summary>
    ''' Draws the center back from a neck point supplied by the caller. The hem sits at X
    ''' -gdBodyWidth with no indent, raised by CbExtension: with BackFinLength 30 and CbExtension 2,
    ''' Y is 28. This routine sets no gdCbIndent, calls no GetHemAllowance, and tests the box pleat
    ''' without the component flag.
    ''' </summary>
    Friend Sub DrawAlternateCenterBack(ByVal CbNeckPt As Point2d, ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal BExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim ptCbHem As Point2d

        ptCbHem.X = -gdBodyWidth
        ptCbHem.Y = (BackFinLength - udtSetting.CbExtension)
        
        Call gActiveCAD.SetLayer(-1, iLayerNum)
        Call gActiveCAD.SetColor(-1, LayerColor)
        
        If udtStyleText.TrainStyle = "Cut On" Then
            If giGarmentType = 3 Then
                dpP1.X = -gdBodyWidth
                dpP1.Y = BackFinLength
            Else
                dpP1.X = -gdBodyWidth
                dpP1.Y = 0
            End If
            Call AddLineBP(CbNeckPt, dpP1)
            
            ' After a cut-on line, later drawing goes to layer 100 in colUFront.
            Call gActiveCAD.SetLayer(-1, 100)
            Call gActiveCAD.SetColor(-1, colUFront)
        Else
            If udtStyle.BYoke Then
                ' YOKE SEAM TYPE
                Select Case udtStyle.YokeSeam
                    Case 1, 2, 4
                        ' Seated figure darts are drawn here only for a back yoke with YokeSeam 1,
                        ' 2 or 4.
                        If udtMeas.SeatedFigure Then
                            'need back shoulder dart at back Shoulder to add fullness for seated figure
                            'DRAW SHOULDER BLADE BACK DARTS
                            Call DrawCenterBackDarts(CbNeckPt, CbNeckPt.Y)
                        End If
              
                    Case Else
                End Select
            End If
                
            Select Case udtStyle.BClosure
                Case 0 'No Closure
                    Call DrawBackNoClosure(CbNeckPt, ptCbHem, HemAllowance)
                    
                Case 1, 2, 16, 20 'Zippers as closure
                    Call DrawBackZipperClosure(CbNeckPt, ptCbHem, HemAllowance)
                    
                Case 3 'Placket
                    Call DrawBackPlacketClosure(BExtension, CbNeckPt, ptCbHem, HemAllowance)
                    
                Case 4 'Overlap
                    Call DrawBackOverlapClosure(BExtension, CbNeckPt, ptCbHem, HemAllowance)
                    
            End Select
                
            'IF CENTER BACK BOX PLEAT
            If udtStyle.CbBoxPleat Then Call DrawCenterBackBoxPleat(CbNeckPt, ptCbHem, HemAllowance)
            
        End If

    End Sub
 
End Module
