Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.DXperience.Demos
Imports System.Math
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting.BarCode
Imports System.Drawing.Color
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.Data.ODataLinq.Helpers
Imports System.Reflection

Partial Module modSkirtStyles

    'Local Variables.

    '--------------------------------------------------------------------------------------------------
    'PURPOSE: To draw the Modern Handkerchief Skirt with extension.
    Friend Sub HandkerchiefSkirt()

        Dim dCircumference As Double        'Waist circumference.
        Dim dDropOff As Double              'Drop off.
        Dim iClosure As Integer

        Try
            'Set up the layer.
            GetLayer(iLayerNum, colLayerColor, 1)

            'Get extensions.
            GetExtensions(FExtension, BExtension)

            ' When giGarmentType matches no case, or the style name matches no inner case,
            ' dCircumference, dDropOff and iClosure stay 0.
            Select Case giGarmentType

                Case 3
                    iClosure = udtStyle.UClosure
                    Select Case udtStyle.ULength

                        Case 1
                            dCircumference = (gdFStWaistLen + gdBStWaistLen) * 2 'Front and back style waistline length.
                            ' 6.28318530717958 is 2π, so dividing a circumference by it gives a
                            ' radius. Doubling that radius makes the quarter arc drawn below equal
                            ' half the circumference. Example: style waist lengths 18 + 18 give
                            ' 72, the radius is 72 / 2π × 2 ≈ 22.92, and a quarter arc of that
                            ' radius is ≈ 36.
                            dCircumference = (dCircumference / 6.28318530717958) * 2     'Convert entire ellipse to a circle.
                            Select Case udtStyle.StyleName
                                Case "Yoked"
                                    ' The yoked drop-off leaves out the depth the yoke covers.
                                    ' FinLength 60, HipDepth 20 and RaiseWaist 2 give 42.
                                    dDropOff = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                                Case "Handkerchief"
                                    dDropOff = udtSetting.FinLength
                            End Select

                        Case 2
                            dCircumference = (udtMeas.WaistCir + udtSetting.WaistEase) / 6.28318530717958 * 2
                            Select Case udtStyle.StyleName
                                Case "Yoked"
                                    dDropOff = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                                Case "Handkerchief"
                                    dDropOff = udtSetting.FinLength
                            End Select

                        Case 3
                            dCircumference = (gdFWaistLength + gdBWaistLength) * 2 / 6.28318530717958 'Full waist length.
                            dCircumference = dCircumference * 2                        'Convert entire ellipse to a circle.
                            Select Case udtStyle.StyleName
                                Case "Yoked"
                                    dDropOff = udtSetting.FinLength - udtSetting.HipDepth
                                Case Else
                                    ' Here the raised waist is added to the finished length
                                    ' instead of subtracted.
                                    dDropOff = udtSetting.FinLength + udtSetting.RaiseWaist
                            End Select

                        Case 4
                            Select Case udtStyle.WaistFit
                                Case 2
                                    ' This radius is not doubled either, so the quarter arc equals
                                    ' half of the front plus back style waist lengths.
                                    dCircumference = (gdFStWaistLen + gdBStWaistLen) * 2 / 6.28318530717958 'Front and back style waistline length.
                                Case Else
                                    ' This radius is not doubled, so the quarter arc is a quarter
                                    ' of the hip: hip 96 + ease 4 gives a radius of ≈ 15.92 and an
                                    ' arc of 25.
                                    dCircumference = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958
                            End Select
                            dDropOff = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)

                    End Select

                Case 2, 4
                    iClosure = udtStyle.UClosure
                    dCircumference = (udtMeas.WaistCir + udtSetting.WaistEase) / 6.28318530717958 * 2  'Waist circumference.
                    dDropOff = udtSetting.FinLength

                Case 8
                    iClosure = udtStyle.LClosure
                    Select Case udtStyle.StyleName
                        Case "Yoked", "Peplum", "S1109-W"
                            'These styles are measured a the hip line.
                            dCircumference = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958 * 2  'Hip circumference.
                            ' These styles are measured at the hip line, so the drop-off runs from
                            ' the hip line to the hem.
                            dDropOff = udtSetting.FinLength - udtSetting.HipDepth
                        Case "Handkerchief"
                            dCircumference = (udtSetting.LowWaist + udtSetting.WaistEase) / 6.28318530717958 * 2  'Low waist circumference.
                            dDropOff = udtSetting.FinLength
                    End Select

            End Select

            'Draw the finest line.
            Select Case iClosure
                ' The fold stays at Y = 0 and the cutting edge is offset to Y = FExtension, with
                ' both ends joined to make the extension.
                Case 1, 2, 7, 13
                    'These closures are drawn with an extension so we must offset the finest line.
                    'FINEST LINE.
                    dpP0.X = dCircumference
                    dpP0.Y = 0
                    dpP1.X = dCircumference + dDropOff
                    dpP1.Y = 0
                    Call DrawCF(dpP0, dpP1)
                    dpP0.X = dCircumference
                    dpP0.Y = FExtension
                    dpP1.X = dCircumference + dDropOff
                    dpP1.Y = FExtension
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = dCircumference
                    dpP0.Y = FExtension
                    dpP1.X = dCircumference
                    dpP1.Y = 0
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = dCircumference + dDropOff
                    dpP0.Y = FExtension
                    dpP1.X = dCircumference + dDropOff
                    dpP1.Y = 0
                    Call AddLineBP(dpP0, dpP1)

                ' The fold is at FExtension and the cutting edge is 1 further out at FExtension +
                ' 1. The control line stays at 0.
                Case 8
                    'Draw for overlap closure.
                    'CONTROL LINE.
                    dpP0.X = dCircumference
                    dpP0.Y = 0
                    dpP1.X = dCircumference + dDropOff
                    dpP1.Y = 0
                    Call DrawCF(dpP0, dpP1)
                    'FINEST LINE.
                    dpP0.X = dCircumference
                    dpP0.Y = FExtension + 1
                    dpP1.X = dCircumference + dDropOff
                    dpP1.Y = FExtension + 1
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = dCircumference
                    dpP0.Y = FExtension + 1
                    dpP1.X = dCircumference
                    dpP1.Y = 0
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = dCircumference + dDropOff
                    dpP0.Y = FExtension + 1
                    dpP1.X = dCircumference + dDropOff
                    dpP1.Y = 0
                    Call AddLineBP(dpP0, dpP1)
                    'FOLD LINE.
                    dpP0.X = dCircumference
                    dpP0.Y = FExtension
                    dpP1.X = dCircumference + dDropOff
                    dpP1.Y = FExtension
                    Call DrawCF(dpP0, dpP1)

                Case Else
                    'Draw for all other closures.
                    'CONTROL LINE.
                    dpP0.X = dCircumference
                    dpP0.Y = 0
                    dpP1.X = dCircumference + dDropOff
                    dpP1.Y = 0
                    Call AddLineBP(dpP0, dpP1)

            End Select

            'Draw the waistline arc.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -dCircumference
            dpP2.X = dCircumference
            dpP2.Y = 0
            ' P0 is placed dCircumference from the origin along gd45Angle and used as the arc's
            ' middle point. Both ends are also dCircumference from the origin, so the arc is a
            ' quarter circle centred on the origin, which the radius formulas above rely on.
            Call LinePt(dpP0, dpP1, dCircumference, gd45Angle, P0)
            Call AddArcBP(dpP1, P0, dpP2)

            If udtStyle.StyleName = "Yoked" Then
                'Mark the middle of the waistline arc.
                LegLength = LENGTHOFARC(dpP1, P0, dpP2)
                ' LegLength holds the arc length here, and the marking is placed at half of it.
                LocatePtArc(dpP1, P0, dpP2, LegLength / 2, dpP0)
                Call FilledRectangleMarking(dpP0)
            End If

            'Draw the top and bottom of the handkerchief.
            dpP0.X = 0
            dpP0.Y = -dCircumference
            dpP1.X = 0
            dpP1.Y = -(dCircumference + dDropOff)
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = -(dCircumference + dDropOff)
            dpP1.X = dCircumference + dDropOff
            dpP1.Y = -(dCircumference + dDropOff)
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = dCircumference + dDropOff
            dpP0.Y = -(dCircumference + dDropOff)
            dpP1.X = dCircumference + dDropOff
            dpP1.Y = 0
            Call AddLineBP(dpP0, dpP1)

            ' gActiveCAD.Last fills glEHandle0, which is then tagged with 3 copies. Keep this pair
            ' directly after the last outline line so no other entity is drawn in between.
            gActiveCAD.Last(glEHandle0)
            SetNumCopiesXData(glEHandle0, 3)

            'Add the seams and style text.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LTSEWLINE, modLayerConstants.colLFront, True)
            End If

            dpP0.X = dCircumference
            dpP0.Y = -dCircumference
            ' gsPieceName is a shared field that the text call reads, so it is set before each
            ' text call.
            gsPieceName = "Handkerchief Skirt"
            Call DrawStyleText(dpP0, LTSEWLINE)

            'Add some text defining which fabric must be used for the yoke.
            If udtStyle.StyleName = "Yoked" Then
                Call GetSeparatePiecesFrontOffset(dpP0)
                Call SeparatePieces(LTSEWLINE, dpP0)
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name(), ex)
        End Try

    End Sub

    '--------------------------------------------------------------------------------------------------
    'PURPOSE: Draw the front of the Straight Darted Yoke Skirt.
    Friend Sub StraightDartedYokeSkirtFront()

        Dim dYokeDepth As Double


        Try
            'Main Body.
            'Set up the layer.
            GetLayer(iLayerNum, colLayerColor, 1)

            'Get the skirt dimensions.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            'Calculate the yoke depth.
            If udtSetting.LYokeDepth >= udtSetting.HipDepth Then
                ' The clamp keeps the yoke line at least 1 above the hip line. With HipDepth 20,
                ' LYokeDepth 22 gives 19 and LYokeDepth 15 stays 15.
                dYokeDepth = udtSetting.HipDepth - 1
            Else
                dYokeDepth = udtSetting.LYokeDepth
            End If

            'Note the yoke has no front extension, dart or contouring added at the front.

            'Point on the center front at the yoke line.
            P0.X = CfWaistPt.X
            P0.Y = CfWaistPt.Y - dYokeDepth

            Call SkirtFrontSeams(P0, CfHem)

            'Draw the yoke.
            'Note, the side waist point at the yoke is calculated on the side seam not at the fabric's edge, with the rest of the body being contoured to this point.
            'This rule is true only for this style. For other styles the yoke is not highly contoured.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' FSideWaist is both the arc start and the output, so it is replaced by the point
            ' dYokeDepth along the side curve. The next line forces its Y onto the yoke line so
            ' the yoke edge is level. The module field keeps this new value after the routine
            ' ends.
            LocatePtArc(FSideWaist, dpP1, FSideHip, dYokeDepth, FSideWaist)
            FSideWaist.Y = CfWaistPt.Y - dYokeDepth

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dYokeDepth
            Call AddLineBP(dpP0, FSideWaist)
            gdFYokeLength = LINELENGTH(dpP0, FSideWaist)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, dpP1, FSideHip)

            Call FilledRectangleMarking(FSideHip)

            'Calculate FSideHem. The front hemslit should sweep in or out.
            If udtStyle.HemlineSweep = 3 Then
                ' HemlineSweep 3 moves the side hem 1 in X: +1 here and -1 on the back. Other
                ' values keep the hem directly under the hip point.
                FSideHem.X = FSideHip.X + 1
            Else
                'Straight and Conical.
                FSideHem.X = FSideHip.X
            End If

            FSideHem.Y = 0

            If udtStyle.SsBoxPleat = True Then
                Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
            End If

            'Draw the Front Side Hemline.
            If udtStyle.HemlineTreatment > 0 Then
                Call AddLineBP(FSideHem, CfHem)
            Else
                Call DrawHemline(FSideHem, CfHem)
            End If
            ' The stored hemline length includes gdFHemlineExt.
            gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

            'Front Skirt Kick Pleat.
            If udtStyle.FKickPleat = True Then
                Call DrawFrontKickPleat(0)
            End If

            'Draw the Front Seam allowance.
            If udtSetting.SeamAll > 0 Then
                ' This tests the text field udtStyleText.HemlineTreatment, while the hemline
                ' drawing above tests the numeric udtStyle.HemlineTreatment.
                If udtStyleText.HemlineTreatment = "None" Then
                    Call DrawStraightFrontHemline(FSideHem)
                End If
                Call AddSeams(LTSEWLINE, modLayerConstants.colLFront, True)
            End If

            'Set up Text.
            dpP0.X = -6
            dpP0.Y = FSideHip.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, LTSEWLINE)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name(), ex)
        End Try

    End Sub

    '--------------------------------------------------------------------------------------------------
    'PURPOSE: Draw the back of the Straight Darted Yoke Skirt.
    Friend Sub StraightDartedYokeSkirtBack()

        ' This routine has no Try block, so errors reach the caller instead of GeneralError.
        Dim dYokeDepth As Double        'Local variable for the depth of the yoke.
        Dim BackWaistPt As Point2d
        BackWaistPt = New Point2d

        'Main Body.
        'Set up the layer.
        GetLayer(iLayerNum, colLayerColor, 2)

        'Get the skirt dimensions.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        If udtStyle.StyleName = "Asymmetrical" Then
            ' The yoke sits halfway between CfDrop and the hip depth, with no clamp. HipDepth 20
            ' and CfDrop 4 give 8.
            dYokeDepth = (udtSetting.HipDepth - udtSetting.CfDrop) / 2
        Else
            'Style is "Straight Darted."
            'Calculate the yoke depth.
            If udtSetting.LYokeDepth >= udtSetting.HipDepth Then
                dYokeDepth = udtSetting.HipDepth - 1
            Else
                dYokeDepth = udtSetting.LYokeDepth
            End If
        End If

        'Draw the yoke.
        'Note here the side waist point at the yoke is calculated on the side seam not at the fabric's edge, with the rest of the body being contoured to this point.
        'This rule is true only for this style. For other styles the yoke is not highly contoured.
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        ' BSideWaist is both the arc start and the output, as on the front. It is replaced, then
        ' levelled to the yoke line.
        LocatePtArc(BSideWaist, dpP1, BSideHip, dYokeDepth, BSideWaist)
        BSideWaist.Y = CbWaistPt.Y - dYokeDepth

        BackWaistPt.X = CbWaistPt.X
        BackWaistPt.Y = CbWaistPt.Y - dYokeDepth
        ' CbHem goes to CalcBackSkirtHemline before SkirtBackSeams receives it, so keep this
        ' order.
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call SkirtBackSeams(BackWaistPt, CbHem)

        'Draw the waistline.
        Call AddLineBP(BackWaistPt, BSideWaist)

        'Store the yoke length.
        gdBYokeLength = LINELENGTH(BackWaistPt, BSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        Call AddArcBP(BSideWaist, dpP1, BSideHip)

        'Calculate BSideHem. The back hemslit should sweep in or out.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            'Straight and conical.
            BSideHem.X = BSideHip.X
        End If

        BSideHem.Y = 0

        If udtStyle.SsBoxPleat = True Then
            Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            Call AddLineBP(BSideHip, BSideHem)
        End If

        Call FilledRectangleMarking(BSideHip)

        'Draw the Back Side Hemline.
        If udtStyle.HemlineTreatment > 0 Then
            Call AddLineBP(BSideHem, CbHem)
        Else
            Call DrawHemline(BSideHem, CbHem)
        End If
        gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            'Add the back seam allowance.
            If udtStyleText.HemlineTreatment = "None" Then
                Call DrawStraightBackHemline(BSideHem)
            End If
            Call AddSeams(LTBLUESEWLINE, modLayerConstants.colLBack, True)
        End If

        'Back Skirt Kick Pleat.
        Select Case giGarmentType
            Case 3
                ' The kick pleat needs the closure (BClosure 1 for garment type 3, LClosure 4
                ' otherwise), no hemline treatment, and the pleat flag set.
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    Call DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    Call DrawBackKickPleat(0)
                End If
        End Select

        'Set up Text.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BSideHip.Y - 4

        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, LTBLUESEWLINE)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(LTBLUESEWLINE, dpP0)

        'Draw the yoke facings here, but checkif it is an Asymmetrical skirt.
        If udtStyle.StyleName <> "Asymmetrical" Then
            ' Asymmetrical skirts get no yoke facing from here, and the facing uses the same yoke
            ' depth as the body.
            Call YokeWaistlineFacing(dYokeDepth)
        End If
    End Sub

    '--------------------------------------------------------------------------------------------------
    'PURPOSE: Chevron Skirt - Front piece.
    Friend Sub ChevronSkirtFront()

        Dim LBottomPt As Point2d    'Side bottom of the chevron piece.
        LBottomPt = New Point2d
        Dim CfBottomPt As Point2d   'Center front bottom of the chevron piece.
        CfBottomPt = New Point2d
        Dim LWaistPt As Point2d     'Side waist point.
        LWaistPt = New Point2d

        'Set up the layer.
        GetLayer(iLayerNum, colLayerColor, 1)

        'Calculate base line about which the chevron and waistline pleats will be created.
        'The base line is calculated from the bottom points of body's front, back and side pieces before the pleats are added.
        'The base line will be constructed on foldline so it will be symetrical about the center front (and back) of the garment.
        'The left side of the base line will be at the left side waist point of the garment. (Here WOF = FinishWidth.)
        Call GetHip(FHip, BHip)
        CfWaistPt.X = 0
        ' The centre waist sits 4 below the side waist. FinLength 60 and LYokeDepth 10 put the
        ' side at 50 and the centre at 46.
        CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth - 4
        FSideWaist.X = -FHip
        FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth

        Select Case udtStyle.NumTiers

            ' The tier divisor sets the bottom height. A side at 50 gives 33.33 (1.5), 37.45
            ' (1.335) or 40 (1.25), and LBottomPt sits a further 4 lower. LBottomPt lies on X = 0
            ' and CfBottomPt on X = -FHip, so the line between them is the bottom edge.
            Case 1
                'Subtract 4 cm from the waistline length
                CfHem.X = 0
                CfHem.Y = FSideWaist.Y - 4
                LBottomPt.X = 0
                LBottomPt.Y = (FSideWaist.Y / 1.5) - 4
                LWaistPt.X = -FHip
                LWaistPt.Y = FSideWaist.Y
                CfBottomPt.X = -FHip
                CfBottomPt.Y = FSideWaist.Y / 1.5

            Case 2
                CfHem.X = 0
                CfHem.Y = FSideWaist.Y - 4
                LBottomPt.X = 0
                LBottomPt.Y = (FSideWaist.Y / 1.335) - 4
                LWaistPt.X = -FHip
                LWaistPt.Y = FSideWaist.Y
                CfBottomPt.X = -FHip
                CfBottomPt.Y = FSideWaist.Y / 1.335

            Case 3
                CfHem.X = 0
                CfHem.Y = FSideWaist.Y - 4
                LBottomPt.X = 0
                LBottomPt.Y = (FSideWaist.Y / 1.25) - 4
                LWaistPt.X = -FHip
                LWaistPt.Y = FSideWaist.Y
                CfBottomPt.X = -FHip
                CfBottomPt.Y = FSideWaist.Y / 1.25

        End Select

        ' Closures 0, 4 and 5 put the centre on the fold and tag it as the mirror line. The cut
        ' labels below add "On Fold" for the same closures.
        Select Case udtStyle.LClosure
            'Draw the center front line on the fold for these closures.
            Case 0, 4, 5
                Call DrawCF(CfWaistPt, LBottomPt)
                gActiveCAD.Last(glEHandle0)
                Call SetMirrorLineXData(glEHandle0)
            Case Else
                Call AddLineBP(CfWaistPt, LBottomPt)
        End Select

        Call AddLineBP(FSideWaist, CfWaistPt)

        Select Case udtStyle.NumTiers

            Case 1
                ' Last refers to the waistline drawn just above, which gets a copy count of
                ' NumTiers + 1. Keep no drawing between that line and this tag.
                gActiveCAD.Last(glEHandle0)
                Call SetNumCopiesXData(glEHandle0, 2)

            Case 2
                gActiveCAD.Last(glEHandle0)
                Call SetNumCopiesXData(glEHandle0, 3)

            Case 3
                gActiveCAD.Last(glEHandle0)
                Call SetNumCopiesXData(glEHandle0, 4)

        End Select

        Call AddLineBP(FSideWaist, CfBottomPt)
        Call AddLineBP(LBottomPt, CfBottomPt)

        'Add seam allowances.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LTSEWLINE, modLayerConstants.colLFront, False)
        End If

        'Add some text defining how many cuts of fabric are required.
        dpP0.X = -3
        dpP0.Y = CfWaistPt.Y - 0.25
        gsPieceName = "Skirt Front"
        Call DrawText(dpP0, LTSEWLINE)
        ' The cut count is written 1.5 below the piece name.
        dpP0.Y = dpP0.Y - 1.5

        Select Case udtStyle.NumTiers

            Case 1
                Select Case udtStyle.LClosure
                    Case 0, 4, 5
                        gsPieceName = "Cut 3 On Fold"
                    Case Else
                        gsPieceName = "Cut 3"
                End Select

            Case 2
                Select Case udtStyle.LClosure
                    Case 0, 4, 5
                        gsPieceName = "Cut 4 On Fold"
                    Case Else
                        gsPieceName = "Cut 4"
                End Select

            Case 3
                Select Case udtStyle.LClosure
                    Case 0, 4, 5
                        gsPieceName = "Cut 5 On Fold"
                    Case Else
                        gsPieceName = "Cut 5"
                End Select

        End Select
        Call DrawTextToAngle(dpP0, 0)

        ' The front always draws the back piece as well.
        Call ChevronSkirtBack()

    End Sub

    '--------------------------------------------------------------------------------------------------
    'PURPOSE: Chevron Skirt - Back piece.
    Friend Sub ChevronSkirtBack()

        Dim LBottomPt As Point2d    'Side bottom of the chevron piece.
        LBottomPt = New Point2d
        Dim CfBottomPt As Point2d   'Center back bottom of the chevron piece.
        CfBottomPt = New Point2d
        Dim LWaistPt As Point2d     'Side waist point.
        LWaistPt = New Point2d

        'Set up the layer.
        GetLayer(iLayerNum, colLayerColor, 2)

        'Calculate base line about which the chevron and waistline pleats will be created.
        'The base line is calculated from the bottom points of body's front, back and side pieces before the pleats are added.
        'The base line will be constructed on foldline so it will be symetrical about the center front (and back) of the garment.
        'The left side of the base line will be at the left side waist point of the garment. (Here WOF = FinishWidth.)
        Call GetHip(FHip, BHip)
        CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth - 4
        ' The back is laid out left of the origin, with centre back at -gdBodyWidth and the side
        ' at -(gdBodyWidth - BHip). gdBodyWidth 40 and BHip 22 give -40 and -18.
        BSideWaist.X = -(gdBodyWidth - BHip)
        BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth

        Select Case udtStyle.NumTiers

            Case 1
                'Subtract 4 cm from the waistline length
                CbWaistPt.X = -gdBodyWidth
                CbHem.X = -gdBodyWidth
                CbHem.Y = BSideWaist.Y - 4
                LBottomPt.X = -gdBodyWidth
                LBottomPt.Y = (BSideWaist.Y / 1.5) - 4
                LWaistPt.X = -(gdBodyWidth - BHip)
                LWaistPt.Y = BSideWaist.Y
                CfBottomPt.X = -(gdBodyWidth - BHip)
                CfBottomPt.Y = BSideWaist.Y / 1.5

            Case 2
                CbWaistPt.X = -gdBodyWidth
                CbHem.X = -gdBodyWidth
                CbHem.Y = BSideWaist.Y - 4
                LBottomPt.X = -gdBodyWidth
                LBottomPt.Y = (BSideWaist.Y / 1.335) - 4
                LWaistPt.X = -(gdBodyWidth - BHip)
                LWaistPt.Y = BSideWaist.Y
                CfBottomPt.X = -(gdBodyWidth - BHip)
                CfBottomPt.Y = BSideWaist.Y / 1.335

            Case 3
                CbWaistPt.X = -gdBodyWidth
                CbHem.X = -gdBodyWidth
                CbHem.Y = BSideWaist.Y - 4
                LBottomPt.X = -gdBodyWidth
                LBottomPt.Y = (BSideWaist.Y / 1.25) - 4
                LWaistPt.X = -(gdBodyWidth - BHip)
                LWaistPt.Y = BSideWaist.Y
                CfBottomPt.X = -(gdBodyWidth - BHip)
                CfBottomPt.Y = BSideWaist.Y / 1.25

        End Select

        ' The back reverses the front rule: only closure 4 leaves the centre back off the fold.
        ' The cut labels below follow the same split.
        Select Case udtStyle.LClosure
            Case 4
                Call AddLineBP(CbWaistPt, LBottomPt)
            Case Else
                'Draw the center back line on the fold for all other closures.
                Call DrawCB(CbWaistPt, LBottomPt)
                gActiveCAD.Last(glEHandle0)
                Call SetMirrorLineXData(glEHandle0)
        End Select

        Call AddLineBP(BSideWaist, CbWaistPt)

        Select Case udtStyle.NumTiers

            Case 1
                ' Back copy counts are 5, 6 and 7 by tier, tagged on the back waistline drawn just
                ' above.
                gActiveCAD.Last(glEHandle0)
                Call SetNumCopiesXData(glEHandle0, 5)

            Case 2
                gActiveCAD.Last(glEHandle0)
                Call SetNumCopiesXData(glEHandle0, 6)

            Case 3
                gActiveCAD.Last(glEHandle0)
                Call SetNumCopiesXData(glEHandle0, 7)

        End Select

        Call AddLineBP(BSideWaist, CfBottomPt)
        Call AddLineBP(LBottomPt, CfBottomPt)

        'Add seam allowances.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LTBLUESEWLINE, modLayerConstants.colLBack, False)
        End If

        'Add some text defining how many cuts of fabric are required.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 0.25
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, LTBLUESEWLINE)
        dpP0.Y = dpP0.Y - 1.5

        Select Case udtStyle.NumTiers

            Case 1
                Select Case udtStyle.LClosure
                    Case 4
                        gsPieceName = "Cut 3"
                    Case Else
                        gsPieceName = "Cut 3 On Fold"
                End Select

            Case 2
                Select Case udtStyle.LClosure
                    Case 4
                        gsPieceName = "Cut 4"
                    Case Else
                        gsPieceName = "Cut 4 On Fold"
                End Select

            Case 3
                Select Case udtStyle.LClosure
                    Case 4
                        gsPieceName = "Cut 5"
                    Case Else
                        gsPieceName = "Cut 5 On Fold"
                End Select

        End Select
        Call DrawTextToAngle(dpP0, 0)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(LTBLUESEWLINE, dpP0)

    End Sub

End Module
