Module modNecklineClosuresFront
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are shared scratch points for every procedure in this module. Each With
    ''' block sets both X and Y before the point is used, so no value is expected to carry over
    ''' between calls or between steps.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d

    '*** Define points used in Drawing the CF.
    Private dpMidDart, P1, P0, FUDartPoint, CenterTop, CenterBottom, DartPt, CfWaistPt As Point2d
    Private LegLength As Double
    ''' <summary>
    ''' These are module-level, so they keep their values between calls. BustAdj comes from
    ''' BustCupAdjustment. Where that call is for BodyType 0 only, other body types keep BustAdj
    ''' at 0.
    ''' </summary>
    Private dAngle, BustAdj As Double

    Friend Sub DrawCenterFront(ByVal SideDartAngle As Double, ByVal FinLength As Double, ByVal FExtension As Double,
                               ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           This procedure selects which doc's to draw.  The filename is 
        '                       determined by the muns that Cameo outpust given a particular
        '                       combination of style options.
        'CALLED BY:             CreateFrontDCSP, CreateBackDCSP, GetTorsoLengthInfo & GropA-B
        'CALLS:                 DrawFrontZipperClosure, DrawSingleBreastedClosure, DrawVeeFrontClosure
        '                       DrawHiddenPlacketClosure, DrawSurpliceClosure & DrawButtonPlacketClosure
        'EXTERNALS:             GetHemAllowance, GetCFNeckPoint                        
        '*************************************************************************************
        Dim dpFNeckPt, CfNeckPt, CfHem As Point2d
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)

        Call GetCfNeckPoint(CfNeckPt)

        '*** Set and store 'CF Neck' point in the global variable.
        dpFNeckPt.X = gdpFNeckPt.X : dpFNeckPt.Y = gdpFNeckPt.Y

        With CfHem
            .X = CfNeckPt.X : .Y = FinLength
        End With
        ' CfHem takes the neck X, so the CF runs vertically from the neck down to Y = FinLength.
        ' The stored gdCFLength is overwritten later by the Flapper One style.
        gdCFLength = LINELENGTH(CfNeckPt, CfHem)
        '*** Begin Selecting what types of closures are available along the Center Front.   

        If udtStyleText.TrainStyle = "Cut On" Then HemAllowance = udtSetting.SeamAll

        ' A UClosure value not listed in these cases draws no CF outline at all. The box pleat
        ' check below still runs.
        Select Case udtStyle.UClosure
            Case 0, 4, 5, 14                '*** 'RB' (no lap), 'SB', 'RT' & 'BX'
                Select Case udtStyleText.UStyle
                    Case "Scarf Wrap", "X Yoke", "Flapper One",
                         "Twist", "Twist Top"
                        ' These styles bypass DrawFrontNoClosure even though they share its
                        ' closure codes. They draw their own darts and seam lines.
                        Call DrawFrontClosureByStyle(CfNeckPt, dpFNeckPt, CfHem, HemAllowance, SideDartAngle, iLayerNum, LayerColor)
                    Case Else
                        Call DrawFrontNoClosure(FExtension, CfNeckPt, CfHem, HemAllowance, SideDartAngle, iLayerNum, LayerColor)
                End Select
            Case 1, 2 '***  'SBX' - Single Breasted Lap (1/2" & 1").
                Call DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case 3, 15, 17, 18  '*** Zipper Types.
                Call DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, HemAllowance, SideDartAngle, iLayerNum, LayerColor)
            Case eClosureType.Surplice     '*** 'SRP' - Surplice Closure (wrap style closure).
                ' Surplice is the only closure given the neck point stored in gdpFNeckPt instead
                ' of CfNeckPt.
                Call DrawSurpliceClosure(FExtension, dpFNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case eClosureType.ButtonPlacket    '*** 'BP' - Button Placket Closure.
                Call DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case eClosureType.HiddenPlacket    '*** 'HP' - Hidden Placket Closure.
                Call DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case eClosureType.VeeFront     '*** 'VEE' - Vee Front Closure (deep neck at the front).
                ' Vee front takes no hem allowance and draws no seam allowance lines.
                Call DrawVeeFrontClosure(FExtension, CfNeckPt, CfHem, iLayerNum, LayerColor)
            Case eClosureType.Diagonal  '*** 'DG' - Diagonal Closure.
                Call DrawDiagonalClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
        End Select

        '*** 08/04/2015
        '*** Call the subroutine to handle box pleat and continue.
        If udtStyle.CFBoxPleat And giComponentFlag <> 2 Then Call DrawCenterFrontBoxPleat(CfNeckPt, CfHem, HemAllowance)

    End Sub

    Friend Sub DrawFrontNoClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal HemAllowance As Double,
                                  ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           This procedure draws the no closure front CF line.  This is done
        '                       by drawing an CF line beginning at the neck and ending at the hem,
        '                       placing the markings and text.
        'CALLED BY:             DrawCenterFront
        'CALLS:                 
        'EXTERNALS:             
        '*************************************************************************************
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        '*** Type of front darts called up.  Ref. 'StyleData.mdb' file.
        If udtStyle.FNeckline = eFNeckline.Off_Shoulder Then
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)

            '*** Calculate the fold line.
            With dpP0 : .X = 3 : .Y = CfNeckPt.Y : End With
            With dpP1 : .X = 3 : .Y = CfHem.Y : End With
            Call DrawCF(dpP0, dpP1)

            '*** Draw lines from the neck to the fold line and the hem to the fold line.
            Call AddLineBP(CfNeckPt, dpP0)
            Call AddLineBP(dpP1, CfHem)


            '*** Draw seam allowance.
            If udtSetting.SeamAll > 0 Then
                '*** Stitch line along CF.
                With dpP0 : .X = 3 : .Y = CfNeckPt.Y + udtSetting.SeamAll : End With
                With dpP1 : .X = 3 : .Y = CfNeckPt.Y : End With
                Call DrawCF(dpP0, dpP1)

                '*** Hem stitch line.
                With dpP0 : .X = 3 : .Y = CfHem.Y - udtSetting.SeamAll : End With
                With dpP1 : .X = 3 : .Y = CfHem.Y : End With
                Call DrawCF(dpP0, dpP1)
            End If

        Else  'udtStyle.FNeckline = eFNeckline.Off_Shoulder
            If giComponentFlag = 2 Then
                ' For giComponentFlag 2, the CF line runs through both allowances: from SeamAll
                ' below the hem to SeamAll above the neck. With the neck at Y 0, the hem at -18
                ' and SeamAll 0.5, it spans -18.5 to 0.5.
                With dpP0 : .X = CfHem.X : .Y = CfHem.Y - udtSetting.SeamAll : End With
                With dpP1 : .X = CfNeckPt.X : .Y = CfNeckPt.Y + udtSetting.SeamAll : End With
                Call DrawCF(dpP0, dpP1)

                '*** Place the text on the CF line.
                With dpP0 : .X = -0.125 : .Y = CfNeckPt.Y - 1 : End With
                Call DrawCFText(dpP0)

            ElseIf udtStyle.StyleName = "Victorian" Then
                ' This neck point change also moves gdpCfPleatAtNeck.Y and the collar markings
                ' below, because both read CfNeckPt.
                CfNeckPt.Y = gdpNeckBottom.Y - 3
                Call AddLineBP(CfNeckPt, CfHem)
            ElseIf giGarmentType = eGarmentType.Dress Then
                Select Case udtStyle.FNeckline
                    Case eFNeckline.Placket_2_Button_One_Piece
                        ' This neckline draws the CF only, with no seam allowance stitch lines.
                        Call DrawCF(CfHem, CfNeckPt)

                    Case Else
                        '*** Resize this block exactly to apply that found below with dpP1 & dpP2 fillets.
                        Select Case udtStyle.ULength
                            Case eULength.Mini, eULength.Micro_Mini, eULength.Mini_Short
                                Call DrawCF(CfHem, CfNeckPt)

                                '*** Add seam allowance stitch lines.
                                If udtSetting.SeamAll > 0 Then
                                    '*** Stitch line along the CF.
                                    With dpP1 : .X = CfNeckPt.X : .Y = CfNeckPt.Y + udtSetting.SeamAll : End With
                                    Call DrawCF(CfNeckPt, dpP1)

                                    '*** Hem stitch line.
                                    With dpP1 : .X = CfHem.X : .Y = CfHem.Y - HemAllowance : End With
                                    Call DrawCF(CfHem, dpP1)
                                End If

                            Case Else
                                Call AddLineBP(CfHem, CfNeckPt)
                        End Select
                End Select


                '*** Place the text on the CF line.
                With dpP0 : .X = -0.125 : .Y = CfNeckPt.Y - 1 : End With
                Call DrawCFText(dpP0)

            Else    'Shirt & Jacket.

                If gbFlareCf Then
                    With dpP0 : .X = 0 : .Y = 0 : End With
                    ' The reference segment runs from the origin to the CF measurement, so the
                    ' flare angle is taken over a length of udtMeas.Cf.
                    With dpP1 : .X = 0 : .Y = udtMeas.Cf : End With
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
                    ' Only half of the angle derived from HemFlare is applied at CF.
                    dAngle = dAngle / 2
                    LegLength = LINELENGTH(CfNeckPt, CfHem)
                    ' CfHem is both the end point and the result. The CF line, hemline and seam
                    ' lines below all use the moved hem.
                    Call LinePt(CfNeckPt, CfHem, LegLength, dAngle, CfHem)

                    Call AddLineBP(CfHem, CfNeckPt)

                    '*** Draw the hemline.
                    With dpP0 : .X = 0 : .Y = CfHem.Y : End With
                    With dpP1 : .X = 0.25 : .Y = CfHem.Y : End With
                    Call DrawHemlineCurve(dpP0, dpP1, CfHem)


                    '*** Place the text on the CF line.
                    With dpP0 : .X = -0.125 : .Y = CfNeckPt.Y - 1 : End With
                    Call DrawCFText(dpP0)

                    '*** Seam allowance lines (will be flared as well).
                    If udtSetting.SeamAll > 0 Then
                        '*** CfHem point.
                        Call Locate(CfHem, CfNeckPt, udtSetting.SeamAll, P0)
                        ' P0 starts SeamAll from the hem toward the neck and is then offset by
                        ' SeamAll using the negative of gdRAngle. P1 is built the same way from
                        ' the neck using the positive angle.
                        Call LinePt(CfHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

                        '*** CfNeckPt point.
                        Call Locate(CfNeckPt, CfHem, udtSetting.SeamAll, P1)
                        Call LinePt(CfNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)

                        '*** Hemline point.
                        Call Locate(P0, P1, -udtSetting.HemWidth, P1)

                        '*** Draw hemline seam allowance.
                        Call DrawHemlineSeam(P0, P1)

                        '*** Stitch line.
                        With dpP0 : .X = 0 : .Y = CfHem.Y - HemAllowance : End With
                        With dpP1 : .X = 0.25 : .Y = CfHem.Y - HemAllowance : End With
                        Call DrawHemlineSeamCurve(dpP0, dpP1, P1)
                    End If

                Else 'gbFlareCF.

                    Select Case udtStyle.FDarts
                        Case eFDarts.Diamond, eFDarts.Side_Dart_Crotch, eFDarts.Diamond_Wedge_Mid_Hip
                            '*** Angle also applies to the ULY_FRONT Dart bisector line.

                            BustAdj = 0
                            If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(BustAdj)

                            '*** Define DartEnd point.
                            With FUDartPoint
                                ' Negative X puts the dart point on the side of CF opposite the
                                ' extension and seam allowance, which use positive X.
                                .X = -udtSetting.DartPtHorz
                                ' Dart point height is udtMeas.Cf + 2.75 + FNeckPoint - DartPtVert
                                ' + BustAdj. With Cf 14, FNeckPoint 0.5, DartPtVert 6 and BustAdj
                                ' 0.25 it is 11.5. The same formula appears in
                                ' DrawFrontClosureByStyle and DrawFrontZipperClosure, so change
                                ' all three together.
                                .Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj
                            End With

                            '*** Calculate the actual DartEnd point.
                            LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                            ' CfNeckPt is both the end point and the result here. Everything drawn
                            ' later in this branch uses the point this call returns, including
                            ' gdpCfPleatAtNeck at the end of the procedure.
                            Call LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

                            '*** Define "CenterBottom" for a more speedy dart calculation.
                            With CenterBottom
                                ' CenterBottom sits on the CF line (X = 0) at the dart point's
                                ' height. This makes its distance to FUDartPoint equal to
                                ' DartPtHorz.
                                .X = 0 : .Y = FUDartPoint.Y
                            End With
                            LegLength = LINELENGTH(FUDartPoint, CenterBottom)
                            ' CenterTop comes from the same leg and angle as the neck point above,
                            ' so both upper points use one SideDartAngle.
                            Call LinePt(FUDartPoint, CenterBottom, LegLength, SideDartAngle, CenterTop)

                            '*** Draw lines from the hip to the dart bottom and the hem to the hip.
                            Call AddLineBP(CfNeckPt, CenterTop)
                            Call AddLineBP(CfHem, CenterBottom)

                            '*** CenterTop & CenterBottom points are adjusted for the dart tuck (bisector not CF).
                            '*** dpP0 will evaluate to either 4 or 3 (Diamond=4, Dart to CF=3).
                            Call TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)

                            '*** Draw the darts.
                            Select Case udtStyle.FDartShape
                                Case eFShape.Round
                                    '*** Draw Round darts.

                                    '*** Find the middle curve dart point.
                                    Call LocateMid(FUDartPoint, CenterTop, dpMidDart)
                                    LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                                    ' The top leg's fillet point uses -gdRAngle and the bottom
                                    ' leg's uses +gdRAngle. This puts the two fillet points on
                                    ' opposite sides of their dart legs.
                                    Call LinePt(dpMidDart, FUDartPoint, LegLength, -gdRAngle, dpP2)

                                    '*** Set the middle point for fillet (no marking points here).
                                    Call Locate(dpMidDart, dpP2, 0.25, dpP2)

                                    '*** "Draw" a curve along the top side of the dart.
                                    Call DrawCurvedUpperDartLeg(FUDartPoint, dpP2, CenterTop)

                                    '*** Find the middle curve dart point.
                                    Call LocateMid(FUDartPoint, CenterBottom, dpMidDart)
                                    LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                                    Call LinePt(dpMidDart, FUDartPoint, LegLength, gdRAngle, dpP2)

                                    '*** Set the middle point for fillet (no marking points here).
                                    Call Locate(dpMidDart, dpP2, 0.25, dpP2)

                                    '*** "Draw" a curved line on the bottom side of the dart.
                                    Call DrawCurvedUpperDartLeg(FUDartPoint, dpP2, CenterBottom)

                                Case eFShape.Concave
                                    '*** Set and draw arc.
                                    Call LocateMid(CenterTop, CenterBottom, P0)
                                    ' The concave dart's arc bulges 0.25 in X at mid height. The
                                    ' zipper closure uses 0.1.
                                    P0.X = P0.X + 0.25
                                    Call AddArcBP(CenterTop, P0, CenterBottom)

                                    '*** Draw easement markings.
                                    Call Locate(CenterTop, CfNeckPt, 1, P0)
                                    Call Locate(CenterBottom, CfHem, 1, P1)
                                    Call EaseCircleMarking(P0)
                                    Call EaseCircleMarking(P1)

                                Case Else
                                    '*** Draw the regular dart that bisides to the CF.
                                    Call DrawDartLeg(CenterTop, DartPt)
                                    Call DrawDartLeg(CenterBottom, DartPt)

                                    '*** Sew line text.
                                    With dpP0 : .X = -0.125 : .Y = (CenterBottom.Y / 2) : End With
                                    Call DrawCFText(dpP0)
                            End Select

                            '*** Calculate and draw seam allowance lines.
                            If udtSetting.SeamAll > 0 And udtStyle.HemShape <> eHemShape.Shaped Then
                                '*** Draw hemline seam stitch line.
                                '*** *** Order changed, 3/27-Sun-2022.
                                '*** Vertical line.
                                With dpP0 : .X = udtSetting.SeamAll : .Y = CfHem.Y : End With
                                With dpP1 : .X = udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                Call DrawHemlineSeam(dpP0, dpP1)

                                '*** Horizontal line.
                                With dpP0 : .X = 0 : .Y = CfHem.Y - HemAllowance : End With
                                With dpP1 : .X = udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                Call DrawHemlineSeam(dpP0, dpP1)
                            End If

                        Case eFDarts.Modified_Side_Darts
                            ' Exit Sub skips the gdpCfPleatAtNeck store and the blouse collar
                            ' markings at the end of the procedure. Neither is set for these dart
                            ' types.
                            Exit Sub

                        Case eFDarts.No_CF_Dart
                            ' Exit Sub skips the gdpCfPleatAtNeck store and the blouse collar
                            ' markings below.
                            Exit Sub

                        Case Else
                            ' For these necklines the CF is drawn as a plain line, with no mirror
                            ' tag, text or place-on-fold note.
                            If udtStyle.FNeckline = eFNeckline.Halter Or udtStyle.FNeckline = eFNeckline.One_Shoulder_1 Or
                               udtStyle.FNeckline = eFNeckline.Off_Shoulder_1 Or udtStyle.FNeckline = eFNeckline.Fitted_Scoop Then
                                '*** Draw the CF line going from the hem to the neck for negative neck depth garments.
                                Call AddLineBP(CfHem, CfNeckPt)

                            Else
                                '*** Call the CF line.
                                Call DrawCF(CfHem, CfNeckPt)

                                '*** Do not draw CF line if a box pleat will be drawn.
                                '*** 09/12/2015 - Added a check for Twist front no closure styles.
                                If Not udtStyle.CFBoxPleat And udtStyle.FNeckline <> eFNeckline.Supported_Scoop Then
                                    ' Keep this directly after DrawCF. The handle taken from
                                    ' gActiveCAD.Last is the one that gets the mirror-line data,
                                    ' so drawing anything in between would tag a different entity.
                                    gActiveCAD.Last(glEHandle0)
                                    ' A CF line is tagged as a mirror line only when there is no
                                    ' box pleat and the neckline is not Supported_Scoop.
                                    Call SetMirrorLineXData(glEHandle0)
                                End If

                                '*** Call the CF line length.
                                With dpP0 : .X = -0.125 : .Y = CfNeckPt.Y - 1 : End With
                                Call DrawCFText(dpP0)

                                '*** Place on foldline.
                                If udtStyle.FNeckline <> eFNeckline.Firm_Up Then
                                    If Not udtStyle.CFBoxPleat Then
                                        With dpP0 : .X = -0.125 : .Y = CfNeckPt.Y - 2 : End With
                                        Call DrawPlaceOnFoldText(dpP0)
                                    End If
                                End If

                            End If

                            '*** Calculate & Draw the seam allowances along the CF line.
                            If udtSetting.SeamAll > 0 Then
                                ' A box-pleated front draws none of the CF seam allowance lines.
                                If udtStyle.CFBoxPleat = False Then

                                    '*** Stitch line along CF.
                                    '*** If the 'CfExtension' variable is not zero (if a strap is used to extend the CF) then
                                    '*** the stich line will change positions according to the 'Strap_Hem_Pt' defined in the
                                    '*** 'CALC_ModStrapOptions.bas' module.  Added 11/8/06.

                                    '*** Draw the hemline seam lines for 'True Bias' CF Straps.  Added 11/28/06 for TTS styles.
                                    Select Case udtStyle.FNeckline
                                        Case eFNeckline.One_Shoulder, eFNeckline.One_Shoulder_1, eFNeckline.Off_Shoulder, eFNeckline.Off_Shoulder_1, eFNeckline.Bustier, eFNeckline.Halter
                                            Select Case udtStyle.StyleName
                                                Case "Crop Top", "Cropped"
                                                    '*** Bias cut end seam allowance only - ie. no hemline seam allowance.
                                                    With dpP0 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y : End With
                                                    With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                                    Call DrawHemlineSeam(dpP0, dpP1)

                                                    '*** Horizontal hemline seam allowance.
                                                    With dpP0 : .X = FExtension : .Y = CfHem.Y - HemAllowance : End With
                                                    With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                                    Call DrawHemlineSeam(dpP0, dpP1)

                                                Case Else
                                            End Select
                                        Case Else
                                            '*** Draw the CF seam allowance line for all other types of bias CF cut straps.
                                            Select Case udtStyle.StyleName
                                                ' Only these style names get the neck and hem CF
                                                ' stitch extensions.
                                                Case "T1100-W", "T1100-C", "I1105-C"
                                                    '*** This detail works just fine on the other T1100 styles.

                                                    With dpP1 : .X = CfNeckPt.X : .Y = CfNeckPt.Y + udtSetting.SeamAll : End With
                                                    Call DrawCF(CfNeckPt, dpP1)

                                                    With dpP1 : .X = CfHem.X : .Y = CfHem.Y - HemAllowance : End With
                                                    Call DrawCF(CfHem, dpP1)

                                                Case Else
                                            End Select
                                    End Select


                                    '*** Determine if the center front strap is 'True Bias' that will present an CF seam line.
                                    Select Case udtStyle.HemShape
                                        Case eHemShape.Half_Circle
                                            '*** Classic Vest, Pyjama, Pinafore dresses does not draw the center front seam
                                            '*** allowance lines.

                                            '*** 03/27/17 - Reconfirmed the idea above ('T' & 'C' zippered.
                                            If giComponentFlag <> 2 Then
                                                If giGarmentType <> eGarmentType.Tops Then
                                                    If udtStyle.FNeckline <> eFNeckline.Root_Supported_Scoop Then
                                                        With dpP0 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y : End With
                                                        With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                                        Call DrawHemlineSeam(dpP0, dpP1)

                                                        '*** Hemline seam allowance "corner" stitch line.
                                                        With dpP0 : .X = FExtension : .Y = CfHem.Y - HemAllowance : End With
                                                        With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                                        Call DrawHemlineSeam(dpP0, dpP1)
                                                    End If
                                                End If
                                            End If

                                    End Select
                                End If
                            End If
                    End Select
                End If  'gbFlareCf
            End If  'giGarmentType = eGarmentType.Dress
        End If  'udtStyle.FNeckline = eFNeckline.Off_Shoulder

        '*** Save the dart end point and the lowerlegpts array value as the front waistline point.
        gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2 : gdpCfPleatAtNeck.Y = CfNeckPt.Y

        ' Only a regular blouse with CollarStyle 11 gets these markings. They are drawn at X =
        ' -(ButtonWidth + 0.5) / 2, so a 0.5 button gives X = -0.5. The marking runs from the neck
        ' seam allowance down 6 to CfNeckPt.Y - 6, then back across to CF.
        If udtStyle.UClosure = eClosureType.RegularBlouse And udtStyle.CollarStyle = 11 Then
            With dpP0 : .X = -((udtSetting.ButtonWidth + 0.5) / 2) : .Y = CfNeckPt.Y + udtSetting.SeamAll : End With
            With dpP1 : .X = -((udtSetting.ButtonWidth + 0.5) / 2) : .Y = CfNeckPt.Y - 6 : End With
            Call DrawMarkings(dpP0, dpP1)

            With dpP0 : .X = 0 : .Y = CfNeckPt.Y - 6 : End With
            With dpP1 : .X = -((udtSetting.ButtonWidth + 0.5) / 2) : .Y = CfNeckPt.Y - 6 : End With
            Call DrawMarkings(dpP0, dpP1)
        End If

    End Sub

    Friend Sub DrawFrontClosureByStyle(ByVal CfNeckPt As Point2d, ByVal FNeckPt As Point2d, ByVal CfHem As Point2d, ByVal HemAllowance As Double,
                                       ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           This procedure draws the 'scarf wrap", "Twist", "X Yoke", 
        '                       & "Flapper One" style fronts.
        'ASSUMPTIONs:           scarf wrap style is open along the CF.
        '                       
        'CALLED BY:             DrawCenterFront, CenterFrontNeck, CreateFrontDCSP & GropA-B
        'CALLS:                 
        'EXTERNALS:             
        '*************************************************************************************

        '*** Set the beginning point for the darts.  If a larger CF is introduced then the point
        '*** would have to be changed proprotionately.
        '*** Condition added to make the TWIST CF dart relative to the fit and bust size.
        Call BustCupAdjustment(BustAdj)

        With FUDartPoint
            .X = -udtSetting.DartPtHorz
            .Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj
        End With

        ' This variable holds the scarf wrap's end line X for "Scarf Wrap" and an offset distance
        ' for "Flapper One".
        Dim dScarfWrapCallout As Double

        '*** Determine the style currently open.  Have to add properties data to be used here.
        Select Case udtStyleText.UStyle
            Case "Scarf Wrap"   '*** On the TS style, this piece also draws the Ultra YOKE.
                ' The open scarf end line lies 12 right of CF. Both vertical end lines and the hem
                ' stitch corner are placed from this value.
                dScarfWrapCallout = 12

                '*** Draw the lines.
                Call DrawMarkings(CfNeckPt, CfHem)

                '*** Draw the scarf wrap, open wrap front.
                '*** Draw the end line extending from the neck down to the waist.
                With dpP0
                    .X = dScarfWrapCallout
                    .Y = CfNeckPt.Y
                End With
                Call AddLineBP(dpP0, CfNeckPt)

                '*** Draw the opposite end line extending from the neck down to the waist.
                With dpP0
                    .X = dScarfWrapCallout
                    .Y = CfNeckPt.Y
                End With
                With dpP1
                    .X = dScarfWrapCallout
                    .Y = CfHem.Y
                End With
                Call AddLineBP(dpP0, dpP1)

                '*** Draw waistline.
                Call DrawHemline(CfHem, dpP1)

                ' Scarf Wrap draws its own hem seam lines here, so the shared block at the end of
                ' the procedure skips it.
                If udtSetting.SeamAll > 0 Then
                    With dpP0 : .X = dScarfWrapCallout + udtSetting.SeamAll : .Y = CfHem.Y : End With
                    With dpP1 : .X = dScarfWrapCallout + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                    Call DrawHemlineSeam(dpP0, dpP1)

                    '*** Draw the horizonatl waistline seam allowance line.
                    With dpP0 : .X = 0 : .Y = CfHem.Y - HemAllowance : End With
                    With dpP1 : .X = dScarfWrapCallout + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                    Call DrawHemlineSeam(dpP0, dpP1)
                End If

            Case "Twist", "Twist Top"
                '*** Redefine the Cf Neck Point for the lower bodice neck crossover.
                FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y

                '*** Draw the lower back waist dart pieces.
                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                Call LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

                '*** Define "CenterBottom" for a more speedy dart calculation.
                With CenterBottom : .X = 0 : .Y = FUDartPoint.Y : End With
                LegLength = LINELENGTH(FUDartPoint, CenterBottom)
                Call LinePt(FUDartPoint, CenterBottom, LegLength, SideDartAngle, CenterTop)

                ' CenterTop is moved to 6 from the neck point along the line toward it, and the
                ' neck point is then placed 6 from that.
                Call Locate(CfNeckPt, CenterTop, 6, CenterTop)

                '*** Calculate the back neck opening line 'CF' point.
                dAngle = INCHtoRAD(CenterTop, CfNeckPt, 1)
                Call LinePt(CenterTop, CfNeckPt, 6, -dAngle, CfNeckPt)
                ' CenterBottom drops below CenterTop by CenterTop's X. A CenterTop at X 1.2, Y 8
                ' gives CenterBottom at (0, 6.8).
                CenterBottom.Y = CenterTop.Y - CenterTop.X

                '*** Draw the CF neck line (usually a different length due to the front neck crossover
                '*** minus 0.375".
                Call AddLineBP(FNeckPt, CfNeckPt)

                '*** Draw the dart line to the neckline at CF.
                Call AddLineBP(CfNeckPt, CenterTop)
                Call CircleMarking(CfNeckPt)
                Call CircleMarking(CenterTop)

                '*** Draw the lower back waist dart pieces.
                Call AddLineBP(CfHem, CenterBottom)

                '*** Draw the end of the neck dart lines and arcs.
                With dpP0
                    ' The arc's middle point is 0.25 in X from CenterTop, which sets how far the
                    ' dart end bulges.
                    .X = CenterTop.X - 0.25
                    .Y = CenterTop.Y
                End With
                Call AddArcBP(CenterTop, dpP0, CenterBottom)

                '*** Place the text on the CF line.
                With dpP0
                    .X = -0.125
                    .Y = (CenterBottom.Y / 2)
                End With
                Call DrawCFText(dpP0)

            Case "Flapper One"
                '*** Save the dart end point and the lowerlegpts array value as the front waistline point.
                gdCFLength = LINELENGTH(CfNeckPt, CfHem)

                '*** Draw the lower bodice.
                '*** Draw lower back waist dart pieces.
                With CenterBottom : .X = 0 : .Y = FUDartPoint.Y : End With

                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                ' The results go to globals (gdpCfNeckPt, gdpCenterBottom, gdpNeckTop,
                ' gdpCenterTop), so other code reading them sees this style's points.
                Call LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, gdpCfNeckPt)
                LegLength = LINELENGTH(FUDartPoint, CenterBottom)
                Call LinePt(FUDartPoint, CenterBottom, LegLength, SideDartAngle, CenterTop)

                '*** Set the CF line.
                Call Locate(gdpCfNeckPt, CenterTop, gdCFLength, gdpCenterBottom)

                Call DrawCF(gdpCfNeckPt, gdpCenterBottom)

                '*** Draw the garment neck line.  Need to add a point to get the neckline.
                dScarfWrapCallout = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + 0.5)
                Call Locate(gdpCfNeckPt, gdpCenterBottom, dScarfWrapCallout, P0)

                '*** Define points on the neckline.
                Call LinePt(gdpCfNeckPt, P0, dScarfWrapCallout, gdRAngle, gdpNeckTop)

                '*** Set the new CF waist point.
                Call Locate(gdpCenterBottom, gdpCfNeckPt, dScarfWrapCallout, P1)
                Call LinePt(gdpCenterBottom, P1, dScarfWrapCallout, -gdRAngle, gdpCenterTop)

                '*** Draw the garment neck lines.
                Call AddLineBP(gdpCfNeckPt, gdpNeckTop)
                Call AddLineBP(gdpNeckTop, gdpCenterTop)


            Case "X Yoke" 'X_Yoke - The style is an I1105-C and call is made out of cutting style.

                '*** Fix the CF line to allow for the centerfront 'seam allowance' if called for.
                gdpCenterBottom.X = 0 : gdpCenterBottom.Y = FUDartPoint.Y
                ' gdpCenterBottom becomes the midpoint between the neck and the CF point at the
                ' dart's height.
                Call LocateMid(CfNeckPt, gdpCenterBottom, gdpCenterBottom)

                '*** Draw the lower center front dart lines and seam allowance.

                '*** Rotate the neck point to gdpCfNeckPt and the CF dart end to gdpCenterTop.
                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                Call LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                LegLength = LINELENGTH(FUDartPoint, gdpCenterBottom)
                Call LinePt(FUDartPoint, gdpCenterBottom, LegLength, SideDartAngle, gdpCenterTop)
                Call AddLineBP(CfNeckPt, gdpCenterTop)

                '*** Draw the Centerfront dart.
                Call GetLayer(iLayerNum, LayerColor, 7)
                Call AddLineBP(gdpCenterTop, FUDartPoint)
                Call GetLayer(iLayerNum, LayerColor, 3)
                Call AddLineBP(CfHem, gdpCenterBottom)
                Call AddLineBP(gdpCenterBottom, FUDartPoint)

                '*** Put text on the CF line.
                With dpP0
                    .X = -0.125
                    .Y = (gdpCenterBottom.Y / 2)
                End With
                Call DrawCFText(dpP0)

        End Select   '*** udtStyleText.UStyle

        '*** Seam allowance lines.
        If udtSetting.SeamAll > 0 And udtStyle.HemShape <> 2 Then
            '*** Add the hemline seam allowance lines.
            Select Case udtStyleText.UStyle
                ' These two styles skip the shared hem seam lines: Scarf Wrap draws its own and
                ' Flapper One draws none.
                Case "Flapper One", "Scarf Wrap"
                Case Else
                    With dpP0 : .X = udtSetting.SeamAll : .Y = CfHem.Y : End With
                    With dpP1 : .X = udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                    Call DrawHemlineSeam(dpP0, dpP1)

                    '*** Horizontal hemline seam allowance.
                    With dpP0 : .X = 0 : .Y = CfHem.Y - HemAllowance : End With
                    With dpP1 : .X = udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                    Call DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If

    End Sub

    Friend Sub DrawFrontZipperClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal HemAllowance As Double,
                                      ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           This procedure draws the employed CF dart to be used on the
        '                       drawing board.
        'CALLED BY:             CenterFrontNeck, DrawEasePleatDart, DrawFrontDart            
        '*************************************************************************************
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Off-shoulder fronts use the fold at X = 3 with no seam allowance lines, unlike
        ' DrawFrontNoClosure.
        If udtStyle.FNeckline = eFNeckline.Off_Shoulder Then
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)

            '*** Draw the fold line.
            With dpP0 : .X = 3 : .Y = CfNeckPt.Y : End With
            With dpP1 : .X = 3 : .Y = CfHem.Y : End With
            Call AddLineBP(dpP0, dpP1)

            '*** Draw the neck and hem lines to the waist.
            Call AddLineBP(CfNeckPt, dpP0)
            Call AddLineBP(dpP1, CfHem)

        Else  'udtStyle.FNeckline = eFNeckline.Off_Shoulder.  135 - Added an 'if' condition for
              'dress suit front.

            '*** Begin drawing shirtfront to include seam allowance along the CF if called for.
            If giComponentFlag = 2 Then
                ' Component 2 gets only the CF line and text, with no darts or seam lines.
                Call AddLineBP(CfHem, CfNeckPt)
                With dpP0 : .X = -0.125 : .Y = CfNeckPt.Y - 1 : End With
                Call DrawCFText(dpP0)

            Else
                If udtStyle.FDarts = eFDarts.Diamond Then
                    '*** Angle also applies to the ULY_FRONT Dart bisector line.
                    '*** Type of front darts called up.  Ref. 'StyleData.mdb' file.

                    BustAdj = 0
                    If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(BustAdj)

                    '*** Define DartEnd point.
                    With FUDartPoint
                        .X = -udtSetting.DartPtHorz
                        .Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj
                    End With

                    '*** Calculate the actual DartEnd point.
                    LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                    Call LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

                    '*** Define "CenterBottom" for a more speedy dart calculation.
                    With CenterBottom : .X = 0 : .Y = FUDartPoint.Y : End With
                    LegLength = LINELENGTH(FUDartPoint, CenterBottom)
                    Call LinePt(FUDartPoint, CenterBottom, LegLength, SideDartAngle, CenterTop)

                    '*** Set "CenterTop" & "CenterBottom" for a more speedy dart calculation.
                    '*** Draw lines from the hip to the dart bottom and the hem to the hip.
                    Call AddLineBP(CfNeckPt, CenterTop)
                    '*** Revised 95/5/23.
                    Call AddLineBP(CfHem, CenterBottom)

                    '*** Draw the darts.
                    Select Case udtStyle.FDartShape
                        Case eFShape.Round
                            '*** dpP0 will evaluate to either 4 or 3 (Diamond=4, Dart to CF=3).
                            Call TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)

                            '*** Draw Round darts.
                            '*** Find the middle curve dart point.
                            Call LocateMid(FUDartPoint, CenterTop, dpMidDart)
                            LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                            Call LinePt(dpMidDart, FUDartPoint, LegLength, -gdRAngle, dpP2)

                            '*** Set the middle point for fillet (no marking points here).
                            Call Locate(dpMidDart, dpP2, 0.1, dpP2)

                            '*** "Draw" a curve along the top side of the dart.
                            Call DrawCurvedUpperDartLeg(DartPt, dpP2, CenterTop)

                            '*** Find the middle curve dart point.
                            Call LocateMid(FUDartPoint, CenterBottom, dpMidDart)
                            LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                            Call LinePt(dpMidDart, FUDartPoint, LegLength, gdRAngle, dpP2)

                            '*** Set the middle point for fillet (no marking points here).
                            Call Locate(dpMidDart, dpP2, 0.1, dpP2)

                            '*** "Draw" a curved line on the bottom side of the dart.
                            Call DrawCurvedUpperDartLeg(DartPt, dpP2, CenterBottom)
                        Case eFShape.Concave
                            Call LocateMid(CenterTop, CenterBottom, P0)
                            P0.X = P0.X + 0.1
                            Call AddArcBP(CenterTop, P0, CenterBottom)

                            '*** Draw easement markings.
                            Call Locate(CenterTop, CfNeckPt, 1, P0)
                            Call Locate(CenterBottom, CfHem, 1, P1)
                            Call EaseCircleMarking(P0)
                            Call EaseCircleMarking(P1)
                        Case Else
                            '*** dpP0 will evaluate to either 4 or 3 (Diamond=4, Dart to CF=3).
                            Call TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)
                            '*** Draw the regular dart that bisides to the CF.
                            Call DrawDartLeg(CenterTop, DartPt)
                            Call DrawDartLeg(CenterBottom, DartPt)

                    End Select   '*** udtStyle.FDartShape

                    '*** Center front zipper sew line text.
                    With dpP0 : .X = -0.125 : .Y = CenterBottom.Y - 3 : End With
                    Call DrawCFText(dpP0)

                Else  'udtStyle.FDarts <> eFDarts.Diamond.
                    '*** Check to see what type of front neckline is necessary.
                    '*** Define 'CenterBottom'.
                    '*** Length of the bodice halter front dart.
                    '*** Draw the lines from the nect to the hip & hem to the hip.

                    '*** Angle also applies to the ULY_FRONT Dart bisector line.
                    Select Case udtStyle.HemShape
                        Case eHemShape.Shaped  '*** Add a zipper opening.
                            ' With a shaped hem the CF stops 3 above the hem, and the arc below
                            ' turns the corner. The same points are used in
                            ' DrawSingleBreastedClosure and should stay matched.
                            With dpP0 : .X = CfHem.X : .Y = CfHem.Y + 3 : End With
                            Call AddLineBP(dpP0, CfNeckPt)

                            '*** Draw the rounded hemline.
                            With dpP0 : .X = FExtension : .Y = CfHem.Y + 3 : End With
                            With dpP1 : .X = -2.75 : .Y = CfHem.Y : End With
                            With dpP2 : .X = -3 : .Y = CfHem.Y : End With
                            ' The arc runs from the extension at 3 above the hem, through (-2.75,
                            ' hem), to (-3, hem).
                            Call AddArcBP(dpP0, dpP1, dpP2)

                        Case Else
                            '*** Draw the CF line.
                            Call AddLineBP(CfHem, CfNeckPt)
                    End Select

                    '*** Put text on the CF line.
                    gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
                    If giComponentFlag <> 2 Then
                        With dpP0 : .X = -0.125 : .Y = CfNeckPt.Y - 1 : End With
                        Call DrawCFText(dpP0)
                    End If

                End If  'udtStyle.FDarts = eFDarts.Diamond.

                '*** Calculate and draw the seam allowance stitching lines.
                If udtSetting.SeamAll > 0 Then
                    Select Case udtStyle.StyleName
                        Case "T1100-M"
                            With dpP0 : .X = udtSetting.SeamAll : .Y = CfHem.Y : End With
                            With dpP1 : .X = udtSetting.SeamAll : .Y = CfNeckPt.Y : End With
                            Call DrawCF(dpP0, dpP1)

                            With dpP0 : .X = CfNeckPt.X + udtSetting.SeamAll : .Y = CfNeckPt.Y : End With
                            Call DrawCF(CfNeckPt, dpP0)

                            With dpP0 : .X = CfHem.X + udtSetting.SeamAll : .Y = CfHem.Y : End With
                            Call DrawCF(CfHem, dpP0)

                        ' These styles get no seam allowance lines with a zipper.
                        Case "Classic Vest", "Pinafore Vest", "Crop Top", "Cropped", "I1105-C"

                        Case Else
                            '*** Determine what the hemline shape and provide for a hemline seam allowance.
                            Select Case udtStyle.HemShape
                                Case eHemShape.Full_Round
                                    '*** If the CF strap or button or zipper placket is not included then draw the vertical and horizontal 
                                    '*** hemline seam allowance lines.
                                    If giComponentFlag <> 2 And giGarmentType <> eGarmentType.Ponso And udtStyle.FNeckline <> eFNeckline.Root_Supported_Scoop And giGarmentType <> eGarmentType.Tops Then
                                        '*** Vertical hemline seam allowance.
                                        With dpP0 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y : End With
                                        With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                        Call DrawHemlineSeam(dpP0, dpP1)

                                        '*** Horizontal hemline seam allowance.
                                        With dpP0 : .X = FExtension : .Y = CfHem.Y - HemAllowance : End With
                                        With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                        Call DrawHemlineSeam(dpP0, dpP1)
                                    End If
                            End Select  'udtStyle.HemShape
                    End Select
                End If  'udtSetting.SeamAll > 0.
            End If  'giComponentFlag = 2.
        End If  'udtStyle.FNeckline = eFNeckline.Off_Shoulder.


    End Sub

    Friend Sub DrawSingleBreastedClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           This procedure draws the employed CF dart to be used on the
        '                       drawing board.
        'CALLED BY:             DrawCenterFront
        'CALLS:                 
        'EXTERNALS:             
        '*************************************************************************************
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        '*** Type of front darts called up.  Ref. 'StyleData.mdb' file.
        If udtStyle.FNeckline = eFNeckline.Off_Shoulder Then
            '*** Single button position is always at the button width divided by two plus 1/2".
            Dim dStartButton As Double = udtSetting.ButtonWidth / 2 + 0.5

            '*** Variable descriptions:
            'buttonwidth = The actual width of the button to be used on the garment.
            'buttonplace = dStartButton - The location of the first (top) button or marking.

            '*** Save button width and start location (only value that is not unique to each style)
            gdStartButton = CfNeckPt.Y
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)

            '*** Calculate the fold line.
            With dpP0 : .X = 3 : .Y = CfNeckPt.Y : End With
            With dpP1 : .X = 3 : .Y = CfHem.Y : End With
            Call AddLineBP(dpP0, dpP1)

            '*** Draw lines from the neck and hem to the waist.
            Call AddLineBP(CfNeckPt, dpP0)
            Call AddLineBP(dpP1, CfHem)

            '*** Draw the button and loop buttonhole markings.
            With dpP0 : .X = FExtension + dStartButton : .Y = CfHem.Y : End With
            ' The button marking runs the full height from hem to neck at X = FExtension +
            ' dStartButton.
            With dpP1 : .X = dpP0.X : .Y = CfNeckPt.Y : End With
            Call DrawMarkings(dpP0, dpP1)

        Else  'udtStyle.FNeckline = eFNeckline.Off_Shoulder
            '*** Default condition - single breasted closure is being utilized.  Sets and stores 'CF line points.
            Select Case udtStyle.HemShape
                Case eHemShape.Shaped
                    '*** Add a zipper opening.
                    With dpP0 : .X = CfHem.X : .Y = CfHem.Y + 3 : End With
                    ' The shaped hem CF stops 3 above the hem, as in the zipper closure.
                    Call DrawCF(dpP0, CfNeckPt)

                    '*** Draw the rounded hemline.
                    '*** Set the guide line start point to the CF hem location.
                    With dpP0 : .X = FExtension : .Y = CfHem.Y + 3 : End With
                    With dpP1 : .X = FExtension : .Y = CfNeckPt.Y : End With
                    Call AddLineBP(dpP0, dpP1)
                    '*** Set the guide line start point to the CF hem location.
                    '*** Define the 1st curve point.
                    With dpP0 : .X = FExtension : .Y = CfHem.Y + 3 : End With
                    With dpP1 : .X = -2.75 : .Y = CfHem.Y : End With
                    With dpP2 : .X = -3 : .Y = CfHem.Y : End With
                    Call AddArcBP(dpP0, dpP1, dpP2)

                    '*** Draw the other end vertical lines.
                    With dpP1 : .X = FExtension : .Y = CfNeckPt.Y : End With
                    Select Case udtStyle.FNeckline
                        Case eFNeckline.Bustier, eFNeckline.Halter
                            ' Bustier and Halter draw the neck edge out to the extension as a
                            ' marking instead of a cut line.
                            Call DrawMarkings(CfNeckPt, dpP1)
                        Case Else
                            Call AddLineBP(CfNeckPt, dpP1)
                    End Select

                Case Else
                    '*** Draw the hemline.
                    '*** Draw & set the progressing lines from CfHem to CfNeckPt.  The location of
                    '*** the CfHem is considered the starting point.
                    Call DrawCF(CfHem, CfNeckPt)

                    '*** Set the guide line start point to the CF hem location.
                    With dpP0 : .X = FExtension : .Y = CfHem.Y : End With
                    '*** Set the end guide line point to the neck point.
                    With dpP1 : .X = FExtension : .Y = CfNeckPt.Y : End With
                    Call AddLineBP(dpP0, dpP1)

                    '*** Draw the other end vertical lines.
                    With dpP1 : .X = FExtension : .Y = CfNeckPt.Y : End With
                    Select Case udtStyle.FNeckline
                        Case eFNeckline.Bustier, eFNeckline.Halter
                            Call DrawMarkings(CfNeckPt, dpP1)
                        Case Else
                            Call AddLineBP(CfNeckPt, dpP1)
                    End Select

                    '*** Define the hem point for the button placket method.
                    '*** Draw the CF line at the neck.
                    With dpP0 : .X = FExtension : .Y = CfHem.Y : End With
                    Select Case udtStyle.HemShape
                        Case eHemShape.Full_Round   '*** Nothing for 'Hemline cut on'.
                            ' Only a cut-on treatment on a Full_Round hem can draw a hemline
                            ' instead of a plain line. Listed styles, Tops and component 2 still
                            ' get a plain line.
                            If udtStyle.HemlineTreatment = eHemlineTreatment.Cut_On Then
                                Select Case udtStyle.StyleName
                                    Case "Classic Vest", "Pinafore Vest", "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
                                        '*** Vertical line.
                                        Call AddLineBP(dpP0, CfHem)
                                    Case Else
                                        If giGarmentType = eGarmentType.Tops Then
                                            Call AddLineBP(dpP0, CfHem)
                                        Else
                                            '*** Vertical line.
                                            If giComponentFlag = 2 Then Call AddLineBP(dpP0, CfHem) Else Call DrawHemline(dpP0, CfHem)
                                        End If
                                End Select
                            Else
                                '*** Vertical line.
                                Call AddLineBP(dpP0, CfHem)
                            End If


                        Case Else
                            '*** Draw the vertical hemline lines (zip and placket CF lines are an exception).
                            Call AddLineBP(dpP0, CfHem)
                    End Select

            End Select   '*** HemShape.

            '*** Calculate the CF line length and draw it.
            gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
            ' The top button position is taken from the neck height. The placket closures set it
            ' the same way.
            gdStartButton = CfNeckPt.Y
            '*** Draw lower CF arrow and label.
            With dpP0 : .X = -0.125 : .Y = CfNeckPt.Y - 1 : End With
            Call DrawCFText(dpP0)

            '*** Draw seam allowance lines.
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.StyleName
                    ' These styles get no seam allowance lines for a single-breasted closure.
                    Case "Classic Vest", "Pinafore Vest", "Crop Top", "Cropped", "Oversized", "Oversized Shirt"

                    Case Else

                        If giGarmentType <> eGarmentType.Tops Then
                            If giComponentFlag <> 2 Then
                                Select Case udtStyle.HemlineTreatment
                                    Case eHemlineTreatment.Cut_On
                                        '*** Draw the hemline seam allowance.
                                        Select Case udtStyle.HemShape
                                            Case eHemShape.Full_Round, eHemShape.Wide_Round
                                                '*** Horizontal hemline seam allowance.
                                                With dpP0 : .X = 0 : .Y = CfHem.Y - HemAllowance : End With
                                                With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                                Call DrawHemlineSeam(dpP0, dpP1)

                                                '*** Vertical hemline seam allowance.
                                                With dpP0 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y : End With
                                                With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                                Call DrawHemlineSeam(dpP0, dpP1)
                                        End Select

                                    Case Else
                                End Select
                            End If

                        End If

                End Select

            End If

        End If  'udtStyle.FNeckline = eFNeckline.Off_Shoulder.


    End Sub

    Friend Sub DrawButtonPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           This procedure draws the employed CF dart to be used on the
        '                       drawing board.
        'CALLED BY:             CenterFrontNeck, DrawFrontClosure
        'CALLS:                 
        '*************************************************************************************
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        '*** Draw the CF lines.
        Call DrawCF(CfNeckPt, CfHem)
        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)

        '*** Single button position is always at the button width divided by two plus 1/2".
        gdStartButton = CfNeckPt.Y
        '*** Variable descriptions:
        'buttonwidth = The actual width of the button to be used on the garment.
        'buttonplace = dStartButton - The location of the first (top) button or marking.

        '*** Draw the CF text and center front arrows.
        With dpP0 : .X = 0 : .Y = CfNeckPt.Y - 2 : End With
        Call DrawCFText(dpP0)

        '*** Fold line
        With dpP0 : .X = FExtension : .Y = CfHem.Y : End With : With dpP1 : .X = FExtension : .Y = CfNeckPt.Y : End With
        Call DrawMarkings(dpP0, dpP1)

        '*** Draw the foldline text.
        With dpP0 : .X = FExtension : .Y = CfNeckPt.Y - 2 : End With
        ' The fold text is 2 below the neck at the fold X.
        Call DrawFoldlineText(dpP0)

        '*** Vertical placket line.
        With dpP0 : .X = FExtension * 3 : .Y = CfHem.Y : End With : With dpP1 : .X = FExtension * 3 : .Y = CfNeckPt.Y : End With
        Call AddLineBP(dpP0, dpP1)
        With dpP1 : .X = FExtension * 3 : .Y = CfNeckPt.Y : End With
        Call AddLineBP(CfNeckPt, dpP1)

        '*** Draw vertical hem lines.
        With dpP0 : .X = FExtension * 3 : .Y = CfHem.Y : End With
        Select Case udtStyle.HemShape
            Case eHemShape.Full_Round
                Select Case udtStyle.HemlineTreatment
                    Case eHemlineTreatment.Cut_On
                        '*** Vertical line.
                        Select Case udtStyle.StyleName
                            Case "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
                                Call AddLineBP(dpP0, CfHem)
                            Case Else
                                If giGarmentType = eGarmentType.Tops Then
                                    Call AddLineBP(dpP0, CfHem)
                                Else
                                    Call DrawHemline(dpP0, CfHem)
                                End If
                        End Select

                    Case Else
                        Call AddLineBP(dpP0, CfHem)
                End Select

            Case Else
                Call AddLineBP(dpP0, CfHem)
        End Select

        '*** Draw the required hemline seam allowance lines.
        If udtSetting.SeamAll > 0 Then
            If giGarmentType <> eGarmentType.Tops Then
                '*** The 'Tops' do not need the hem seam lines drawn.
                Select Case udtStyle.HemlineTreatment
                    Case eHemlineTreatment.Cut_On
                        '*** If the huirt is called with a shaped hemline show a horizontal stitch line.
                        '*** Vertical hemline seam allowance.
                        If udtStyle.HemShape > eHemShape.Full_Round Then HemAllowance = udtSetting.SeamAll

                        '*** Horizontal hemline seam allowance.
                        With dpP0 : .X = CfHem.X : .Y = CfHem.Y - HemAllowance : End With
                        ' The hem stitch runs from CF to SeamAll beyond the placket edge. With
                        ' FExtension 0.75 and SeamAll 0.5 it ends at X 2.75.
                        With dpP1 : .X = FExtension * 3 + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                        Call DrawHemlineSeam(dpP0, dpP1)

                        '*** Vertical Placket Line
                        With dpP0 : .X = FExtension * 3 + udtSetting.SeamAll : .Y = CfHem.Y : End With
                        With dpP1 : .X = FExtension * 3 + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                        Call DrawHemlineSeam(dpP0, dpP1)
                End Select
            End If
        End If

    End Sub

    Friend Sub DrawHiddenPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           This procedure draws the employed CF dart to be used on the
        '                       drawing board.
        'CALLED BY:             CenterFrontNeck, DrawFrontClosure
        'CALLS:                 
        '*************************************************************************************
        Dim dButtonWidth As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Together these two tests give 0.25 below a 0.75 button and 0.5 from 0.75 up.
        If udtSetting.ButtonWidth < 0.75 Then dButtonWidth = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then dButtonWidth = 0.5

        Call DrawCF(CfHem, CfNeckPt)
        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)

        gdStartButton = CfNeckPt.Y

        '*** Draw the CF text and center front arrows.
        With dpP0 : .X = -0.125 : .Y = CfNeckPt.Y - 1 : End With
        Call DrawCFText(dpP0)

        '*** Vertical hem lines.
        With dpP0 : .X = FExtension : .Y = CfHem.Y : End With
        Select Case udtStyle.HemShape
            Case eHemShape.Full_Round
                If giGarmentType = eGarmentType.Tops Then
                    Call AddLineBP(dpP0, CfHem)
                Else
                    ' This test reads the text form of the hem treatment, not the
                    ' eHemlineTreatment value used elsewhere.
                    If udtStyleText.HemlineTreatment = "None" Then
                        Call DrawHemline(dpP0, CfHem)
                    Else
                        '*** Hemline cut-on.
                        Call AddLineBP(dpP0, CfHem)
                    End If
                End If
            Case Else
                Call AddLineBP(dpP0, CfHem)
        End Select

        '*** Draw the vertical placket under lines.
        With dpP0 : .X = udtSetting.ButtonWidth / 2 + dButtonWidth : .Y = CfHem.Y : End With
        With dpP1 : .X = udtSetting.ButtonWidth / 2 + dButtonWidth : .Y = CfNeckPt.Y : End With
        Call DrawMarkings(dpP0, dpP1)

        With dpP0 : .X = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 3 : .Y = CfHem.Y : End With
        With dpP1 : .X = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 3 : .Y = CfNeckPt.Y + 0.125 : End With
        Call DrawMarkings(dpP0, dpP1)

        With dpP0 : .X = ((udtSetting.ButtonWidth / 2 + dButtonWidth) * 5) - 0.125 : .Y = CfHem.Y : End With
        With dpP1 : .X = ((udtSetting.ButtonWidth / 2 + dButtonWidth) * 5) - 0.125 : .Y = CfNeckPt.Y : End With
        Call DrawMarkings(dpP0, dpP1)

        '*** Vertical placket upper lines.
        With dpP0 : .X = FExtension : .Y = CfHem.Y : End With
        ' The upper line stops 0.125 above the neck. This matches the end of the last box segment
        ' drawn below.
        With dpP1 : .X = FExtension : .Y = CfNeckPt.Y + 0.125 : End With
        Call AddLineBP(dpP0, dpP1)
        With dpP1 : .X = udtSetting.ButtonWidth / 2 + dButtonWidth : .Y = CfNeckPt.Y : End With
        Call AddLineBP(CfNeckPt, dpP1)

        '*** Draw the boxes under the placket.
        With dpP0 : .X = udtSetting.ButtonWidth / 2 + dButtonWidth : .Y = CfNeckPt.Y : End With
        ' The box top zigzags between CfNeckPt.Y and CfNeckPt.Y + 0.125 at u, 3u and 5u - 0.125,
        ' then up to FExtension, in step with the under-line tops.
        With dpP1 : .X = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 3 : .Y = CfNeckPt.Y + 0.125 : End With
        Call AddLineBP(dpP0, dpP1)

        With dpP0 : .X = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 3 : .Y = CfNeckPt.Y + 0.125 : End With
        With dpP1 : .X = ((udtSetting.ButtonWidth / 2 + dButtonWidth) * 5) - 0.125 : .Y = CfNeckPt.Y : End With
        Call AddLineBP(dpP0, dpP1)

        With dpP0 : .X = ((udtSetting.ButtonWidth / 2 + dButtonWidth) * 5) - 0.125 : .Y = CfNeckPt.Y : End With
        With dpP1 : .X = FExtension : .Y = CfNeckPt.Y + 0.125 : End With
        Call AddLineBP(dpP0, dpP1)

        '*** Draw the required hemline seam allowance lines.
        If udtSetting.SeamAll > 0 Then
            '*** The 'Tops' do not need the hem seam lines drawn.
            If giGarmentType <> eGarmentType.Tops Then
                Select Case udtStyle.HemlineTreatment
                    Case eHemlineTreatment.Cut_On
                        ' Only Full_Round cut-on hems get the corner stitch lines. The hem line X
                        ' here is FExtension, not a multiple of it.
                        Select Case udtStyle.HemShape
                            Case eHemShape.Full_Round
                                '*** Horizontal hemline seam allowance.
                                With dpP0 : .X = CfHem.X : .Y = CfHem.Y - HemAllowance : End With
                                With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                Call DrawHemlineSeam(dpP0, dpP1)

                                '*** Vertical hemline seam allowance.
                                With dpP0 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y : End With
                                With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                Call DrawHemlineSeam(dpP0, dpP1)
                        End Select
                End Select
            End If
        End If

    End Sub

    Friend Sub DrawSurpliceClosure(ByVal FExtension As Double, ByVal FNeckPt As Point2d, ByVal CfHem As Point2d,
                                   ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           This procedure draws the employed surplice closure to be used 
        '                       on the drawing board.
        'CALLED BY:             DrawCenterFront
        'CALLS:                 
        'EXTERNALS:             CurveNormal, CurveReverse
        '*************************************************************************************
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case giGarmentType
            Case eGarmentType.Tops, eGarmentType.Ponso
                Select Case udtStyle.ULength
                    Case eULength.Cropped
                        '*** Center front hemline.
                        With dpP1 : .X = 0 : .Y = 0 : End With
                        Call DrawCF(CfHem, dpP1)

                        '*** Shoulder line.
                        With dpP1 : .X = FExtension : .Y = 0 : End With
                        Call AddLineBP(FNeckPt, dpP1)

                        '*** Gathered line at waist.
                        With dpP0 : .X = FExtension : .Y = 0 : End With
                        With dpP1 : .X = FExtension : .Y = CfHem.Y : End With
                        Call AddLineBP(dpP0, dpP1)

                        '*** Draw the hemline
                        With dpP1 : .X = FExtension : .Y = CfHem.Y : End With
                        Call AddLineBP(CfHem, dpP1)

                    Case Else
                        ' Non-cropped tops end the CF at a fixed Y = 8.
                        With dpP1 : .X = 0 : .Y = 8 : End With
                        Call DrawCF(CfHem, dpP1)

                        With dpP1 : .X = FExtension : .Y = CfHem.Y : End With
                        Call AddLineBP(FNeckPt, dpP1)

                        With dpP1 : .X = FExtension : .Y = CfHem.Y : End With
                        Call AddLineBP(CfHem, dpP1)
                End Select


            Case Else
                '*** Draw no-banding gathered line at waist. (if this value is negative the CF points have already been moved)
                If CfHem.Y < 0 Then
                    With dpP1 : .X = 0 : .Y = 0 : End With
                    Call DrawCF(CfHem, dpP1)
                End If
                '*** Create overlap by extending the neck 3" further out.
                With dpP1 : .X = FExtension
                    ' A belted front ends the overlap neck line at the kick pleat height instead
                    ' of at Y 0.
                    If udtStyle.BeltedFront Then
                        .Y = udtSetting.KickPleatHeight
                    Else
                        .Y = 0
                    End If
                End With
                Call AddLineBP(gdpFNeckPt, dpP1)

                '*** Move the waist gathered line out to create overlap.
                If CfHem.Y < 0 Then
                    With dpP0 : .X = FExtension : .Y = 0 : End With
                    With dpP1 : .X = FExtension : .Y = CfHem.Y : End With
                    Call AddLineBP(dpP0, dpP1)
                End If

                '*** Draw hemline at waist.
                With dpP1 : .X = FExtension : .Y = CfHem.Y : End With
                ' Any non-zero treatment, or a hem shape after Full_Round, gets a plain line
                ' instead of a hemline.
                If udtStyle.HemlineTreatment > 0 Then
                    Call AddLineBP(CfHem, dpP1)
                ElseIf udtStyle.HemShape > eHemShape.Full_Round Then
                    Call AddLineBP(CfHem, dpP1)
                Else
                    Call DrawHemline(CfHem, dpP1)
                End If

        End Select

        '*** Draw the stitch lines.
        If udtSetting.SeamAll > 0 Then
            ' Tops and Ponso garments never get surplice stitch lines.
            If giGarmentType <> eGarmentType.Tops And giGarmentType <> eGarmentType.Ponso Then
                '*** Hemline seam allowance.
                Select Case udtStyle.HemShape
                    Case eHemShape.Full_Round
                        Select Case udtStyleText.HemlineTreatment
                            ' Only the "None" text treatment on a Full_Round hem draws these
                            ' lines.
                            Case "None"
                                '*** Bottom stitch line for cut on.
                                With dpP0 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y : End With
                                With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                Call DrawHemlineSeam(dpP0, dpP1)

                                '*** Draw the horizontal waistline seam allowance line for non-curved hemline.
                                With dpP0 : .X = 0 : .Y = CfHem.Y - HemAllowance : End With
                                ' The waist stitch is drawn in two pieces that meet at the
                                ' extension: from CF to FExtension, then from FExtension to
                                ' FExtension + SeamAll.
                                With dpP1 : .X = FExtension : .Y = CfHem.Y - HemAllowance : End With
                                Call DrawHemlineSeam(dpP0, dpP1)

                                '*** Draw the horizontal waistline seam allowance line.
                                With dpP0 : .X = FExtension : .Y = CfHem.Y - HemAllowance : End With
                                With dpP1 : .X = FExtension + udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
                                Call DrawHemlineSeam(dpP0, dpP1)
                        End Select
                End Select
            End If

        End If


    End Sub

    Friend Sub DrawVeeFrontClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           This procedure draws the VEE closure cut on the front.
        'CALLED BY:             DrawCenterFront, CenterFrontNeck
        'CALLS:                 
        'EXTERNALS:             
        '*************************************************************************************
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        '*** Draw the neckline.
        Select Case giGarmentType
            Case eGarmentType.Tunic, eGarmentType.Two_Piece, eGarmentType.One_Piece
                '*** Ignore body shirt or jacket cut from a cape style.
                Select Case udtStyle.StyleName
                    Case "Peplum", "Crop Top", "Cropped"
                        '*** Draw the vertical line.
                        With dpP0 : .X = 0 : .Y = CfHem.Y + 0.5 : End With
                        ' The CF runs from 0.5 above the hem to 4 below the neck.
                        With dpP1 : .X = 0 : .Y = CfNeckPt.Y - 4 : End With
                        Call DrawCF(dpP0, dpP1)

                        '*** Draw the deep neckline.
                        With dpP1 : .X = FExtension : .Y = (CfNeckPt.Y) / 2 : End With
                        Call AddLineBP(gdpFNeckPt, dpP1)

                        '*** Draw the guideline and then the armscye line from the guideline.
                        With dpP1 : .X = FExtension : .Y = ((CfNeckPt.Y) / 2) : End With
                        Call AddLineBP(CfHem, dpP1)
                    Case Else
                        '*** 'Box' for vest.
                        Select Case udtStyle.StyleName
                            Case "Box"
                                With dpP0 : .X = 0 : .Y = 0 : End With
                                With dpP1 : .X = 0 : .Y = 5 : End With
                            Case Else
                                '*** Dress, suit coat & cape, and vest 'classic', 'pinafore' & 'side slit.
                                '*** OU60, OU90 & OU120s.
                                With dpP0 : .X = 0 : .Y = -3 : End With
                                With dpP1 : .X = 0 : .Y = 5 : End With
                        End Select

                        Call DrawCF(dpP0, dpP1)

                        '*** Draw the deep neckline.
                        With dpP1 : .X = FExtension : .Y = 0 : End With
                        ' Raglan styles start the deep neck at gdpRaglanFMidNeck instead of
                        ' gdpFNeckPt.
                        If udtStyle.StyleName = "Raglan" Then
                            Call AddLineBP(gdpRaglanFMidNeck, dpP1)
                        Else
                            Call AddLineBP(gdpFNeckPt, dpP1)
                        End If
                End Select

            Case eGarmentType.Tops, eGarmentType.Ponso
                Select Case udtStyle.ULength
                    Case eULength.Cropped
                        '*** Draw the vertical line.
                        With dpP0 : .X = 0 : .Y = -3 : End With
                        With dpP1 : .X = 0 : .Y = 5 : End With
                        Call DrawCF(dpP0, dpP1)

                        '*** Draw the deep neckline.
                        With dpP1 : .X = FExtension : .Y = 0 : End With
                        If udtStyle.StyleName = "Raglan" Then
                            Call AddLineBP(gdpRaglanFMidNeck, dpP1)
                        Else
                            Call AddLineBP(gdpFNeckPt, dpP1)
                        End If

                        '*** Draw the armscye line.
                        With dpP1 : .X = FExtension : .Y = 0 : End With
                        Call AddLineBP(CfHem, dpP1)

                    Case Else
                        '*** Draw the vertical line.
                        With dpP0 : .X = 0 : .Y = CfHem.Y + 0.5 : End With
                        With dpP1 : .X = 0 : .Y = CfNeckPt.Y - 4 : End With
                        Call DrawCF(dpP0, dpP1)

                        '*** Draw the deep neckline.
                        With dpP1 : .X = FExtension : .Y = CfNeckPt.Y - udtSetting.FNeckDepth : End With
                        If udtStyle.StyleName = "Raglan" Then
                            Call AddLineBP(gdpRaglanFMidNeck, dpP1)
                        Else
                            Call AddLineBP(gdpFNeckPt, dpP1)
                        End If

                        '*** Draw the armscye line.
                        With dpP1 : .X = FExtension : .Y = CfNeckPt.Y - udtSetting.FNeckDepth : End With
                        Call AddLineBP(CfHem, dpP1)

                End Select
        End Select

    End Sub

    Friend Sub DrawDiagonalClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                                   ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           This procedure draws diagonal closure cut on the front.
        'CALLED BY:             CenterFrontNeck, GROPA, GROPB, GROPC, CreateFrontDCSP & Module1
        'CALLS:                 
        'HISTORY:               Created on 8/29/05.
        '*************************************************************************************
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Call DrawCF(CfNeckPt, CfHem)

        '*** Point in the neck.
        With dpP1 : .X = FExtension : .Y = CfNeckPt.Y - 0.25 : End With
        Call AddLineBP(CfNeckPt, dpP1)

        '*** Point below the neck.
        With dpP0 : .X = FExtension : .Y = CfNeckPt.Y - 0.25 : End With
        Call AddLineBP(dpP0, CfHem)

        '*** Draw seam allowance.
        If udtSetting.SeamAll > 0 Then
            '*** Draw the hemline seam allowance.
            '*** Horizontal line.
            With dpP0 : .X = 0 : .Y = CfHem.Y - HemAllowance : End With
            With dpP1 : .X = udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
            Call DrawHemlineSeam(dpP0, dpP1)

            '*** Vertical line.
            With dpP0 : .X = udtSetting.SeamAll : .Y = CfHem.Y : End With
            With dpP1 : .X = udtSetting.SeamAll : .Y = CfHem.Y - HemAllowance : End With
            Call DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub

    Friend Sub DrawAlternateCenterFront(ByVal CfNeckPt As Point2d, ByVal FinLength As Double, ByVal FExtension As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '*************************************************************************************
        'DESCRIPTION:           v1.0 - This procedure takes several values for used in building a
        '                       DCSP Cameo Macro.  The procedure is a rewrite of the front of
        '                       the muns with inclusion for DCSP implementation.
        'CALLED BY:             CreateFrontDCSP
        'CALLS:                 DrawFrontZippeBidoutClosure, DrawSingleBreastedClosure,
        '                       DrawVeeFrontClosure, DrawFrontZipperClosure & DrawFrontNoClosure
        'HISTORY:               Created on 9/14/05.
        '*************************************************************************************
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        '*** Set and store 'CF Neck' point in the global variable.
        Dim CfHem As Point2d
        ' This CF hem is shorter than in DrawCenterFront by udtSetting.CfExtension. FinLength -20
        ' with CfExtension 1 gives Y = -21.
        CfHem.X = CfNeckPt.X : CfHem.Y = FinLength - udtSetting.CfExtension

        '*** Draw the seam lines for DCSP purposes, if called for.
        If udtStyleText.TrainStyle = "Cut On" Then HemAllowance = udtSetting.SeamAll

        '*** Begin Selecting what types of closures are available along the Center Front.   
        Dim dpFNeckPt As Point2d
        dpFNeckPt.X = gdpFNeckPt.X : dpFNeckPt.Y = gdpFNeckPt.Y
        Select Case udtStyle.UClosure
            ' Unlike DrawCenterFront, code 4 is not listed, and these codes never go through the
            ' style-based closures.
            Case 0, 5, 14
                ' A side dart angle of 0 is passed, so darts drawn from here use no angle.
                Call DrawFrontNoClosure(FExtension, CfNeckPt, CfHem, HemAllowance, 0, iLayerNum, LayerColor)
            Case 1, 2
                Call DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case eClosureType.YKKCenter, eClosureType.Loop_Lap_Zip, eClosureType.Beak_Zip, eClosureType.Side_Kick_Zip  '*** Zipper Types.
                Call DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, HemAllowance, 0, iLayerNum, LayerColor)
            Case eClosureType.Surplice     '*** 'SRP' - Surplice Closure (wrap style closure).
                ' DrawSurpliceClosure reads its FNeckPt argument only for Tops and Ponso garments.
                ' Other garment types use gdpFNeckPt.
                Call DrawSurpliceClosure(FExtension, dpFNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case eClosureType.ButtonPlacket   '*** 'BP' - Button Placket Closure.
                Call DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case eClosureType.HiddenPlacket   '*** 'HP' - Hidden Placket Closure.
                Call DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case eClosureType.VeeFront     '*** 'VEE' - Vee Front Closure (deep neck at the front).
                Call DrawVeeFrontClosure(FExtension, CfNeckPt, CfHem, iLayerNum, LayerColor)
            Case eClosureType.Diagonal     '*** 'DG' - Diagonal Closure.
                Call DrawDiagonalClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
        End Select

        ' This box pleat is drawn whatever the value of giComponentFlag.
        If udtStyle.CFBoxPleat Then Call DrawCenterFrontBoxPleat(CfNeckPt, CfHem, HemAllowance)

    End Sub

End Module
