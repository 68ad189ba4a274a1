Module modNecklines

    Private FExtension, BExtension As Double

    ''' <summary>
    ''' Draws the front neckline curve and then the centre front closure. Two separate Select blocks
    ''' decide these, so a neckline code can skip one and still draw the other.
    ''' </summary>
    Friend Sub DrawNecklineFront(ByVal SideDartAngle As Double, ByVal FrontFinLength As Double, _
                                 ByVal BustAdj As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, _
                                 ByVal LayerColor As Color)

        ' Only body type 0 gets the bust cup adjustment. For other body types BustAdj goes on as
        ' the caller passed it.
        If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)

        'Get Front and Back Extensions
        GetExtensions(FExtension, BExtension)

        'Calculate the Neckline Properties
        CalcNeckline()

        'Calculate the Shoulder & Neck Points
        CalcNeckShoulderPoints(BustAdj)


        'Draw the Neckline Front - These functions are called from other modules - modNecklines Shapes are done here.
        Select Case udtStyle.FNeckline

            ' Code 29 skips only the curve. The centre front below is still drawn, because the
            ' closure block skips only 20 and 21.
            Case 29
                'Do Nothing - Front Neckline is a Straight Line
            Case Else
                'if half circle skirt and cut on fold then use full front finished length
                If udtStyle.ULength = 3 Or udtStyle.ULength = 4 Then
                    DrawFrontNeckline(BustAdj, SideDartAngle, FrontFinLength, iLayerNum, LayerColor)
                Else
                    DrawFrontNeckline(BustAdj, SideDartAngle, FrontFinLength - udtSetting.CfExtension, iLayerNum, LayerColor)
                End If
        End Select

        'Draw the Neckline Closure - These functions are called from other modules - modNecklines Closures (Extensions, etc..) are done here
        Select Case udtStyle.FNeckline

            Case 20, 21
                'Do Nothing - Front Line is a Straight Line
            Case Else
                ' Garment types 3 and 5 keep the full finished length. All others lose
                ' CfExtension, which is the same amount the curve call removes for ULength other
                ' than 3 or 4.
                If giGarmentType = 3 Or giGarmentType = 5 Then
                    DrawCenterFront(SideDartAngle, FrontFinLength, FExtension, HemAllowance, iLayerNum, LayerColor)
                Else
                    DrawCenterFront(SideDartAngle, FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, iLayerNum, LayerColor)
                End If
            End Select


    End Sub

    ''' <summary>
    ''' Draws nothing at all for the style "Yoked Swing".
    ''' </summary>
    Friend Sub DrawNecklineBack(ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' Starts at 0, so body types other than 0 pass 0 to CalcNeckShoulderPoints.
        Dim BustAdj As Double
        If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)

        'Get Front and Back Extensions
        GetExtensions(FExtension, BExtension)

        'Calculate the Neckline Properties
        CalcNeckline()

        'Calculate the Shoulder & Neck Points
        CalcNeckShoulderPoints(BustAdj)

        'Draw the Neckline Back - These functions are called from other modules - modNecklines Shapes are done here
        If udtStyle.StyleName <> "Yoked Swing" Then
            If giGarmentType = 3 Then
                DrawBackNeckline(BackFinLength, iLayerNum, LayerColor)
            Else
                DrawBackNeckline(BackFinLength - udtSetting.CbExtension, iLayerNum, LayerColor)
            End If


            'Draw the Neckline Closure - This is called from other modules - modNecklines Closures (Extensions, etc..) are done here 
            Select Case udtStyle.BNeckline

                Case 8, 9
                    'Do Nothing - Back Line is a Straight Line
                Case Else
                    ' Only garment type 3 keeps the full back length. Front uses types 3 and 5.
                    If giGarmentType = 3 Then

                        DrawCenterBack(BackFinLength, HemAllowance, BExtension, iLayerNum, LayerColor)

                    Else

                        ' Outside garment type 3 the centre back loses CbExtension, as the
                        ' front loses CfExtension.
                        Select Case udtStyle.StyleName

                            Case "18th Early Gown", "17th Mantua", "18th Late Gown", "19th Early Gown" 'CenterBack Has An FIT Extension/ Seamjoin
                                DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, iLayerNum, LayerColor)
                            Case Else
                                DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, iLayerNum, LayerColor)
                        End Select
                    End If

            End Select

        End If

    End Sub

    Friend Sub RaglanNecklines(ByVal BustAdj As Double, ByVal FinLength As Double, ByVal BackFinLength As Double, _
                               ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        'Calculate the Neckline Properties
        CalcNeckline()

        'Calculate the Shoulder & Neck Points
        CalcNeckShoulderPoints(BustAdj)

        'Get Front and Back Extensions
        GetExtensions(FExtension, BExtension)

        'Draw the Neckline Front - These functions are called from other modules - modNecklines Shapes are done here.
        Select Case udtStyle.FNeckline

            Case 29
                'Do Nothing - Front Neckline is a Straight Line
            Case Else
                DrawRaglanFrontNeckline(FinLength, BustAdj, iLayerNum, LayerColor)
        End Select

        ' Never assigned, so the centre front is drawn with a side dart angle of 0.
        Dim SideDart As Double
        ' Always goes to layer 100 in colUFront, whatever iLayerNum and LayerColor the caller
        ' passed.
        DrawCenterFront(SideDart, FinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)


        'Draw the Neckline Back - These functions are called from other modules - modNecklines Shapes are done here
        DrawRaglanBackNeckline()

        'Call Function to Draw the CenterBack Section
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)

    End Sub

    Friend Sub OversizedShirtNecklines(ByVal FrontFinLength As Double, ByVal BackFinLength As Double, ByVal HemAllowance As Double)
        'Calculate the Neckline Properties
        CalcNeckline()

        'Calculate the Shoulder & Neck Points
        CalcNeckShoulderPoints(0)

        'Get Front and Back Extensions
        GetExtensions(FExtension, BExtension)

        ' Must stay after CalcNeckShoulderPoints so the back neck sits at the front neck height
        ' when the back is drawn.
        gdpBNeckPt.Y = gdpFNeckPt.Y

        'Draw the Neckline Front - These functions are called from other modules - modNecklines Shapes are done here.
        Select Case udtStyle.FNeckline

            Case 29
                'Do Nothing - Front Neckline is a Straight Line
            Case Else
                ' Oversized shirts draw with no bust adjustment and no side dart, matching
                ' CalcNeckShoulderPoints(0).
                DrawFrontNeckline(0, 0, FrontFinLength, 100, colUFront)
        End Select

        Dim SideDart As Double
        ' The front keeps the full length, while the back below subtracts CbExtension.
        DrawCenterFront(SideDart, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

        DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 104, colUBack)

        DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)

    End Sub

    Friend Sub AsianSheathNecklines(ByVal SideDartAngle As Double, ByVal FrontFinLength As Double, ByVal BackFinLength As Double, _
                                    ByVal BustAdj As Double, ByVal HemAllowance As Double)

        'Get Front and Back Extensions
        GetExtensions(FExtension, BExtension)

        'Calculate the Neckline Properties
        CalcNeckline()

        'Calculate the Shoulder & Neck Points
        CalcNeckShoulderPoints(BustAdj)

        Dim ShoulderDropBack As Double

        If udtStyle.FNeckline = 4 Or udtStyle.FNeckline = 17 Then
            ShoulderDropBack = gdpBNeckPt.Y - 0.5
        End If

        ' Sheath fronts have no code-29 check and no centre front closure.
        DrawFrontNeckline(BustAdj, SideDartAngle, FrontFinLength, 100, colUFront)
        DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 104, colUBack)
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)

    End Sub

    Friend Sub StrappedFrontNecklines(ByVal SideDartAngle As Double, ByVal FrontFinLength As Double, _
                                      ByVal BustAdj As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        'Get Front and Back Extensions
        GetExtensions(FExtension, BExtension)

        'Calculate the Neckline Properties
        CalcNeckline()

        'Calculate the Shoulder & Neck Points
        CalcNeckShoulderPoints(BustAdj)

        ' Passed unset to DrawStrappedFrontNeckline and then to DrawAlternateCenterFront. The
        ' closure receives whatever the first call leaves in it.
        Dim ShoulderEndPt As New Point2d
        'Draw the Neckline Front 
        DrawStrappedFrontNeckline(ShoulderEndPt, BustAdj, SideDartAngle, FrontFinLength, iLayerNum, LayerColor)

        'Draw the Neckline Closure - This is called from other modules - modNecklines Closures (Extensions, etc..) are done here 
        DrawAlternateCenterFront(ShoulderEndPt, FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, iLayerNum, LayerColor)

    End Sub

    Friend Sub StrappedBackNecklines(ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        'Get Front and Back Extensions
        GetExtensions(FExtension, BExtension)

        'Calculate the Neckline Properties
        CalcNeckline()

        'Calculate the Shoulder & Neck Points
        CalcNeckShoulderPoints(0)

        ' Used only by the back neckline. DrawCenterBack does not take it.
        Dim ShoulderEndPt As New Point2d

        'Draw the Neckline Back - These functions are called from other modules - modNecklines Shapes are done here
        DrawStrappedBackNeckline(ShoulderEndPt, BackFinLength - udtSetting.CbExtension, iLayerNum, LayerColor)

        'Draw the Neckline Closure - This is called from other modules - modNecklines Closures (Extensions, etc..) are done here 
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, iLayerNum, LayerColor)


    End Sub

    '--------------------------------------------------------------------- 
    Friend Sub AsymmetricBodiceNecklines(ByVal SideDartAngle As Double, ByVal BustAdj As Double, _
                                         ByVal FrontFinLength As Double, ByVal BackFinLength As Double)
        'Get Front and Back Extensions
        GetExtensions(FExtension, BExtension)
        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)
        DrawFrontNeckline(BustAdj, SideDartAngle, FrontFinLength, 100, colUFront)
        DrawRightFrontNeckline(BustAdj, SideDartAngle)
        DrawBackNeckline(BackFinLength, 104, colUBack)
        ' Uses SeamAll as the hem allowance and the full BackFinLength without subtracting
        ' CbExtension.
        DrawCenterBack(BackFinLength, udtSetting.SeamAll, BExtension, 104, colUBack)

    End Sub

End Module
