' Draws skirt pattern pieces into the active CAD drawing: an asymmetrical front split into left
' and right pieces, a wrap facing front, straight darted dress front and back, and inset-pleat
' side front and back. Each routine selects a layer with GetLayer, loads the shared waist, hip and
' dart values through GetSkirtDimensions, and works out hem points. It then adds lines, arcs,
' markings, a label and seam allowances, and finally moves the piece aside with SeparatePieces.
' The routines pass data through module-level state such as dpP0/dpP1, gsPieceName, giFBodySide,
' dPanelHeight and FInsetLength. DressInsetPleatsSkirtSideBack reads dPanelHeight and
' FInsetLength, which in this code only DressInsetPleatsSkirtSideFront assigns.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Reflection

Partial Module modSkirtStyles
    'Inset Pleats Front
    'Inset Pleats Back

    Friend Sub AsymmetricalSkirtFront()
        ' **************************************************************************
        ' DESCRIPTION：Asymmetrical Skirt Front (Front bodyside)
        ' **************************************************************************
        Dim dHipFromWaist As Double
        ' These three points hold the left side points with X negated, so the right front is drawn
        ' as a mirror image across the vertical line X = 0.
        Dim udtFtSideWaist As Point2d = New Point2d
        Dim udtFtSideHip As Point2d = New Point2d
        Dim udtFtSideHem As Point2d = New Point2d
        Try
            ' The layer is selected before any entity is added, so the left front geometry lands
            ' on the front skirt layer.
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, modLayerConstants.layerFSkirt)
            ' Fills the shared waist, hip, width and dart variables by reference; every point
            ' computed below is derived from these.
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, _
                                         BCwd, FWaist, BWaist, FDart, BDart)
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Front bodyside
            giFBodySide = 0
            ' Half of hip depth minus the center-front drop; for example HipDepth 9 and CfDrop 1
            ' give 4. It sets P0's height and is also the distance passed to LocatePtArc.
            dHipFromWaist = (udtSetting.HipDepth - udtSetting.CfDrop) / 2
            ' P0 is the apex where the waist line meets the center line: half the front waist from
            ' center front, and dHipFromWaist plus 4 lower than the waist; with waist Y 24 and
            ' dHipFromWaist 4, P0.Y is 16.
            P0.X = CfWaistPt.X + FWaist / 2
            P0.Y = CfWaistPt.Y - dHipFromWaist - 4

            ' FSideWaist
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' LocatePtArc writes its result back into FSideWaist, so the side waist is
            ' repositioned before it is mirrored and before any line uses it.
            Call modFunctionCalls.LocatePtArc(FSideWaist, dpP1, FSideHip, dHipFromWaist, FSideWaist)
            ' The mirror is taken after relocation, so the right piece uses the adjusted side
            ' waist.
            udtFtSideWaist.X = -FSideWaist.X
            udtFtSideWaist.Y = FSideWaist.Y

            ' FSideHip
            udtFtSideHip.X = -FSideHip.X
            udtFtSideHip.Y = FSideHip.Y
            ' FSideHem
            udtFtSideHem.X = -FSideHem.X
            udtFtSideHem.Y = FSideHem.Y

            ' Moving the center hem under P0 makes the center line from the apex to the hem
            ' vertical.
            CfHem.X = P0.X
            Call modFunctionCalls.AddLineBP(P0, FSideWaist)
            ' The handle of the entity just added is read straight after AddLineBP, so the flag
            ' applies to the waist line and not to a later entity.
            Call gActiveCAD.Last(glEHandle0)
            Call modAAConvertXData.SetDoNotCopyXData(glEHandle0)
            ' Length of the left waist line; it is passed to the yoke facing at the end.
            Dim dFHip2waist As Double = LINELENGTH(P0, FSideWaist)
            Call modFunctionCalls.AddLineBP(P0, CfHem)

            ' The apex-to-hem height is stored for the triangle godet drawn at the end of this
            ' routine.
            udtSetting.GodetHeight = LINELENGTH(P0, CfHem)
            ' FSideWaist -> FSideHip
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip)
            Call modMarkings.FilledRectangleMarking(FSideHip)
            ' A flared sweep moves the side hem 1 outward. The right front uses +1 for the
            ' mirrored side.
            If udtStyle.HemlineSweep = CODE_FLAIRED Then
                FSideHem.X = FSideHip.X - 1
            Else
                FSideHem.X = FSideHip.X
            End If
            ' The side hem sits on the Y = 0 baseline that all the hem lines share.
            FSideHem.Y = 0
            Call modFunctionCalls.AddLineBP(FSideHip, FSideHem)
            Call modMarkings.DrawHemline(FSideHem, CfHem)

            ' The label goes 6 left of the origin and 4 above the hem.
            dpP0.X = -6
            dpP0.Y = CfHem.Y + 4
            gsPieceName = "Left Front"
            Call modText.DrawStyleText(dpP0, modLayerConstants.layerLFront)


            ' Seam allowances and hem seam lines are drawn only for a positive SeamAll; zero or a
            ' negative value skips them all.
            If udtSetting.SeamAll > 0 Then

                ' Hem seam lines are drawn only when the treatment text is exactly "None"; any
                ' other treatment gets only the general seams.
                If udtStyleText.HemlineTreatment = "None" Then
                    Call modDrawHemAllowances.DrawStraightFrontHemline(FSideHem)

                    ' Hem fold line HemWidth below the hem, from X = 0 to SeamAll past the center
                    ' hem; with CfHem.Y 0 and HemWidth 2 it lies at Y = -2.
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - udtSetting.HemWidth
                    dpP1.X = CfHem.X + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - udtSetting.HemWidth
                    Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

                    ' Vertical line that closes the hem allowance at the seam-allowance edge
                    ' beside the center hem.
                    dpP0.X = CfHem.X + udtSetting.SeamAll
                    dpP0.Y = CfHem.Y
                    dpP1.X = CfHem.X + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - udtSetting.HemWidth
                    Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                End If
                Call modMarkings.AddSeams(modLayerConstants.layerLFront, colLFront, True)
            End If


            ' Right Front
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, modLayerConstants.layerRFSkirt)
            ' Shared routines read giFBodySide; 1 marks the right front body side, after 0 was
            ' used for the left.
            giFBodySide = 1

            ' The right waist line runs from the mirrored waist to P0. Its handle is flagged the
            ' same way as the left one.
            Call modFunctionCalls.AddLineBP(udtFtSideWaist, P0)
            Call gActiveCAD.Last(glEHandle0)
            Call modAAConvertXData.SetDoNotCopyXData(glEHandle0)
            ' For a true mirror this equals dFHip2waist; both lengths are handed to the yoke
            ' facing.
            Dim dFWaist2Hip As Double = LINELENGTH(P0, udtFtSideWaist)
            Call modFunctionCalls.AddLineBP(P0, CfHem)
            dpP1.X = udtFtSideHip.X
            dpP1.Y = udtFtSideHip.Y + 0.25
            Call modFunctionCalls.AddArcBP(udtFtSideWaist, dpP1, udtFtSideHip)
            Call modMarkings.FilledRectangleMarking(udtFtSideHip)
            If udtStyle.HemlineSweep = CODE_FLAIRED Then
                ' Adding 1 flares outward on the mirrored side, where the left piece subtracted 1.
                udtFtSideHem.X = udtFtSideHip.X + 1
            Else
                udtFtSideHem.X = udtFtSideHip.X
            End If
            udtFtSideHem.Y = 0
            Call modFunctionCalls.AddLineBP(udtFtSideHip, udtFtSideHem)
            Call modMarkings.DrawHemline(udtFtSideHem, CfHem)
            ' The right label sits 6 to the right and is drawn with DrawText rather than
            ' DrawStyleText.
            dpP0.X = 6
            dpP0.Y = CfHem.Y + 4
            gsPieceName = "Right Front"
            Call modText.DrawText(dpP0, modLayerConstants.layerRFFront)

            If udtSetting.SeamAll > 0 Then

                If udtStyleText.HemlineTreatment = "None" Then
                    ' Right hem seam: a horizontal line HemWidth below the hem from SeamAll left
                    ' of the center hem to SeamAll past the side hem. The two vertical lines after
                    ' it close each end.
                    dpP0.X = CfHem.X - udtSetting.SeamAll
                    dpP0.Y = udtFtSideHem.Y - udtSetting.HemWidth
                    dpP1.X = udtFtSideHem.X + udtSetting.SeamAll
                    dpP1.Y = udtFtSideHem.Y - udtSetting.HemWidth
                    Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CfHem.X - udtSetting.SeamAll
                    dpP0.Y = udtFtSideHem.Y
                    dpP1.X = CfHem.X - udtSetting.SeamAll
                    dpP1.Y = udtFtSideHem.Y - udtSetting.HemWidth
                    Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = udtFtSideHem.X + udtSetting.SeamAll
                    dpP0.Y = udtFtSideHem.Y
                    dpP1.X = udtFtSideHem.X + udtSetting.SeamAll
                    dpP1.Y = udtFtSideHem.Y - udtSetting.HemWidth
                    Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                End If
                ' Seams for the right piece use the colLSFront color on the right front layer.
                Call modMarkings.AddSeams(modLayerConstants.layerRFFront, colLSFront, True)
            End If

            ' The offset comes from GetSeparatePiecesFrontOffset, so the right front is moved
            ' clear of the left piece drawn at the same place.
            Call modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            Call modMarkings.SeparatePieces(modLayerConstants.layerRFFront, dpP0)

            ' The facing receives the hip depth and both waist line lengths. The back and the
            ' godet follow; the godet uses the GodetHeight stored earlier.
            Call modWaistlineFacings.AsymmetricalYokeWaistlineFacing(dHipFromWaist, dFHip2waist, dFWaist2Hip)
            Call StraightDartedYokeSkirtBack()
            Call modHemlineTreatments.TriangleGodet()
        Catch ex As Exception
            ' Any exception is reported with this method's name. Entities already added before the
            ' failure stay in the drawing.
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The parameters are passed ByVal and share names with module-level points, so changes here
    ''' stay local.
    ''' </summary>
    Friend Sub SkirtFrontFacing(ByVal CfWaistPt As Point2d, ByVal CfHem As Point2d, _
                               ByVal FSideHem As Point2d, ByVal FExtension As Double)

        Dim ArcRadius As Double
        Dim n As Double

        ' Layer 13 is fixed here, while the label and seams below use layer 129.
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 13)

        ' SkirtWrapShape picks the facing outline. Values 2 to 6 draw one; any other value draws
        ' no outline, but the grainline, label, seams and placement below still run.
        Select Case udtStyle.SkirtWrapShape
            Case 4

                'Front Facing shape A - decorative shape - curved front point
                dpP0.X = -1
                ' Shape 4 uses a straight edge at X = -1 from waist to hem, a top edge out to
                ' FExtension and a short bottom edge from 0 to -1.
                dpP0.Y = CfWaistPt.Y
                dpP1.X = -1
                dpP1.Y = CfHem.Y
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = -1
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfHem.Y
                dpP1.X = -1
                dpP1.Y = CfHem.Y
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension
                ' The curved front edge runs from the top corner, through a guide point 0.25
                ' lower, to (0, hem level).
                dpP0.Y = CfWaistPt.Y

                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y - 0.25
                dpP2.X = 0
                dpP2.Y = CfHem.Y
                Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            Case 6
                'Flared Flounce

                'Front Facing Shape C - decorative shape - Flared flounce
                dpP0.X = 0
                ' Shape 6 has a top edge and an arc from the top corner to FSideHem. A FacingWidth
                ' rise at the side hem follows, then an inner arc back to (0, waist level) that
                ' closes the flounce.
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y - 0.25
                Call modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
                dpP0.X = FSideHem.X
                dpP0.Y = FSideHem.Y + udtSetting.FacingWidth
                Call modFunctionCalls.AddLineBP(dpP0, FSideHem)
                dpP0.X = FSideHem.X
                dpP0.Y = FSideHem.Y + udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y - 0.25
                dpP2.X = 0
                dpP2.Y = CfWaistPt.Y
                Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            Case 5
                'Uneven Hem Wrap Facing Front
                dpP0.X = 0
                ' Shape 5 has a straight center edge and a top edge, then a scalloped outer edge.
                dpP0.Y = CfWaistPt.Y
                Call modFunctionCalls.AddLineBP(dpP0, CfHem)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                LegLength = LINELENGTH(CfWaistPt, CfHem)
                ' The center length is split into ten scallops; for example a LegLength of 30
                ' gives n = 3.
                n = LegLength / 10
                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y

                Dim ctr As Integer = 1
                Do While ctr <= 10
                    ' Each scallop bulges 0.5 past FExtension at its midpoint and drops n. After
                    ' ten passes the edge is 10·n below the waist, which is hem level when
                    ' CfWaistPt and CfHem share an X.
                    dpP1.X = FExtension + 0.5
                    dpP1.Y = dpP0.Y - n / 2
                    dpP2.X = FExtension
                    dpP2.Y = dpP0.Y - n
                    Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
                    dpP0.Y = dpP0.Y - n
                    ctr = ctr + 1
                Loop

                dpP0.X = FExtension
                dpP0.Y = CfHem.Y
                ' Bottom edge from the center hem out to the scalloped edge's end.
                Call modFunctionCalls.AddLineBP(CfHem, dpP0)
            Case 2

                'Straight Overlap Wrap Facing Front - Shape A
                dpP0.X = -1
                ' Shape 2 is shape 4 with a straight diagonal from (FExtension, waist) to (0, hem)
                ' instead of a curve.
                dpP0.Y = CfWaistPt.Y
                dpP1.X = -1
                dpP1.Y = CfHem.Y
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = -1
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = 0
                dpP1.Y = CfHem.Y
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfHem.Y
                dpP1.X = -1
                dpP1.Y = CfHem.Y
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
            Case 3
                'Straight Overlap Wrap Facing Front - Shape B
                dpP0.X = 0
                ' Shape 3 has a straight outer edge that stops 3 above the hem.
                dpP0.Y = CfWaistPt.Y
                Call modFunctionCalls.AddLineBP(dpP0, CfHem)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfHem.Y + 3
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y + 3
                dpP1.X = FExtension
                dpP1.Y = CfHem.Y + 2.75
                ' The lower corner is rounded by an arc ending at half the extension on the hem;
                ' for example FExtension 4 ends it at X = 2.
                ArcRadius = FExtension / 2
                dpP2.X = ArcRadius
                dpP2.Y = CfHem.Y
                Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
                ' Closes the bottom from the center hem to the arc's end.
                Call modFunctionCalls.AddLineBP(CfHem, dpP2)

        End Select

        ' Grainline at X = 1, from 2 below the waist to 10 above the hem.
        dpP0.X = 1
        dpP0.Y = CfWaistPt.Y - 2
        dpP1.X = 1
        dpP1.Y = CfHem.Y + 10
        Call modMarkings.DrawGrainline(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Wrap Facing Front"
        Call modText.DrawText(dpP0, 129)

        If udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(129, colFacingFront, True)
        End If

        ' Garment type 6 moves the facing 35 aside; every other type moves it 15.
        Select Case giGarmentType
            Case 6
                dpP0.X = 35
                dpP0.Y = 0
            Case Else
                dpP0.X = 15
                dpP0.Y = 0

        End Select

        Call modMarkings.SeparatePieces(129, dpP0)

    End Sub

    Friend Sub DressStraightDartedSkirtFront()

        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, modLayerConstants.layerFSkirt)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, _
                                         BCwd, FWaist, BWaist, FDart, BDart)
            ' Hem shape 8 gets fishtail hem points; every other shape uses the standard hemline
            ' calculation.
            Select Case udtStyle.HemShape
                Case 8
                    Call modCalcSkirtLengths.GetFrontFishTailHem(CfHem, FSideHem)
                Case Else
                    Call modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            End Select

            ' Center seams are drawn before the darts and the waist line.
            Call SkirtFrontSeams(CfWaistPt, CfHem)
            If udtStyle.NumFWaistDarts > 0 Then
                Call modSheathWaistDarts.DressFrontWaistDarts()
            End If

            ' The waist is a single straight line; any darts come from DressFrontWaistDarts.
            Call modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip)
            Call modMarkings.FilledRectangleMarking(FSideHip)
            ' With a side box pleat, the pleat routine draws the side below the hip in place of
            ' the straight side line.
            If udtStyle.SsBoxPleat Then
                Call modDrawHemShapes.DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                Call modFunctionCalls.AddLineBP(FSideHip, FSideHem)
            End If

            ' A cut-on train draws its own hem. Otherwise hem shape 6 sets the shared CfHem.X to
            ' -3 before drawing a straight hem, and other shapes are drawn by SkirtFrontHemShapes.
            Select Case udtStyleText.TrainStyle
                Case "Cut On"
                    Call modTrainStyles.CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    Select Case udtStyle.HemShape
                        Case 6
                            CfHem.X = -3
                            Call modFunctionCalls.AddLineBP(CfHem, FSideHem)
                        Case Else
                            Call modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)
                    End Select
            End Select

            ' A seated figure gets a crotch tuck from the center waist to the side hip.
            If udtMeas.SeatedFigure Then
                Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            If udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(modLayerConstants.layerLFront, colLFront, True)
            End If

            If udtStyle.FKickPleat Then
                Call modMarkings.DrawFrontKickPleat(0)
            End If
            ' The label is placed 6 left of the origin and 4 below the waist.
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call modText.DrawStyleText(dpP0, modLayerConstants.layerLFront)

        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub DressStraightDartedSkirtBack()

        ' No Try block here, so an exception goes to the caller.
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, modLayerConstants.layerBSkirt)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, _
                                     BCwd, FWaist, BWaist, FDart, BDart)
        Select Case udtStyle.HemShape
            Case 8
                ' Same hem selection as the front: shape 8 is fishtail, others use the standard
                ' back hemline.
                Call modCalcSkirtLengths.GetBackFishTailHem(CbHem, BSideHem)
            Case Else
                Call modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        End Select

        Call SkirtBackSeams(CbWaistPt, CbHem)

        If udtStyle.NumBWaistDarts > 0 Then
            Call modSheathWaistDarts.DressBackWaistDarts()
        End If

        Call modFunctionCalls.AddLineBP(CbWaistPt, BSideWaist)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        Call modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)
        If udtStyle.SsBoxPleat Then
            Call modDrawHemShapes.DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            Call modFunctionCalls.AddLineBP(BSideHip, BSideHem)
        End If

        ' The hip marking is added after the side line or box pleat.
        Call modMarkings.FilledRectangleMarking(BSideHip)
        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call modTrainStyles.CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                Select Case udtStyle.HemShape
                    Case 6
                        Call modFunctionCalls.AddLineBP(CbHem, BSideHem)
                    Case Else
                        Call modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)
                End Select
        End Select

        If udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(modLayerConstants.layerBBack, colLBack, True)
        End If

        ' A back kick pleat needs HemlineTreatment 0 and BKickPleat. It also needs BClosure 1 for
        ' garment type 3, or LClosure 4 for every other type.
        Select Case giGarmentType
            Case 3
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    Call modMarkings.DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    Call modMarkings.DrawBackKickPleat(0)
                End If

        End Select

        ' The label X is measured from the body width; for example gdBodyWidth 20 puts it at -18.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call modText.DrawText(dpP0, modLayerConstants.layerBBack)

        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(modLayerConstants.layerBBack, dpP0)

    End Sub

    Friend Sub DressInsetPleatsSkirtSideFront()

        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, modLayerConstants.layerFSkirt)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, _
                                         BCwd, FWaist, BWaist, FDart, BDart)
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            Call modSheathWaistDarts.DressFrontWaistDarts()

            ' The panel height is capped at the hip height, so the inset never starts above the
            ' hip; KickPleatHeight 25 with a hip Y of 20 gives 20.
            dPanelHeight = udtSetting.KickPleatHeight
            If dPanelHeight > FSideHip.Y Then
                dPanelHeight = FSideHip.Y
            End If
            ' The panel's inner edge is the center width plus dart from center front; for example
            ' FCwd 3 and FDart 1 give X = -4.
            DartPt1.X = -(FCwd + FDart)

            ' Outline: side curve to the hip, down to panel height, across to the inner edge, then
            ' down to the hem at Y = 0.
            Call modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip)
            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            Call modFunctionCalls.AddLineBP(FSideHip, dpP0)
            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = dPanelHeight
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
            ' The horizontal step width is kept and later used to place the back piece.
            FInsetLength = LINELENGTH(dpP0, dpP1)
            dpP0.X = DartPt1.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            ' The side hem moves to the inner edge, so gdHemLength covers only the narrowed front
            ' hem.
            FSideHem.X = DartPt1.X
            FSideHem.Y = 0
            Call modMarkings.DrawHemline(FSideHem, CfHem)
            gdHemLength = LINELENGTH(FSideHem, CfHem)
            If udtSetting.SeamAll > 0 Then
                Call modDrawHemAllowances.DrawStraightFrontHemline(FSideHem)
                Call modMarkings.AddSeams(modLayerConstants.layerLFront, colLFront, True)
            End If

            If udtMeas.SeatedFigure Then
                Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            If udtStyle.FKickPleat Then
                Call modMarkings.DrawFrontKickPleat(0)
            End If
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call modText.DrawStyleText(dpP0, modLayerConstants.layerLFront)
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub DressInsetPleatsSkirtSideBack()

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, modLayerConstants.layerBSkirt)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, _
                                     BCwd, FWaist, BWaist, FDart, BDart)
        Call modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Call SkirtBackSeams(CbWaistPt, CbHem)

        Call modSheathWaistDarts.DressBackWaistDarts()
        ' The back inner edge is measured from body width; for example gdBodyWidth 20, BCwd 3 and
        ' BDart 1 give -16.5.
        BDartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))

        Call modFunctionCalls.AddLineBP(CbWaistPt, BSideWaist)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        Call modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)
        dpP0.X = BSideHip.X
        ' Panel height comes from the front routine, so front and back panels start at the same
        ' level.
        dpP0.Y = dPanelHeight
        Call modFunctionCalls.AddLineBP(BSideHip, dpP0)
        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = dPanelHeight
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        BInsetLength = LINELENGTH(dpP0, dpP1)
        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        BSideHem.X = BDartPt1.X
        BSideHem.Y = 0
        Call modMarkings.DrawHemline(CbHem, BSideHem)
        ' The stored back hemline adds gdBHemlineExt to the drawn hem length.
        gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt
        If udtSetting.SeamAll > 0 Then
            Call modDrawHemAllowances.DrawStraightBackHemline(BSideHem)
            Call modMarkings.AddSeams(modLayerConstants.layerBBack, colLBack, True)
        End If

        Select Case giGarmentType
            Case 3
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    Call modMarkings.DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    Call modMarkings.DrawBackKickPleat(0)
                End If

        End Select

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call modText.DrawText(dpP0, modLayerConstants.layerBBack)

        ' The offset uses the front inset length plus seven pleat widths; for example FInsetLength
        ' 4 and PleatWidth 1 move the back 11 to the left.
        dpP0.X = -((FInsetLength + (7 * udtSetting.PleatWidth)))
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(modLayerConstants.layerBBack, dpP0)
        ' The side-seam inset panel is drawn after the back piece has been moved.
        Call SideseamInsetPanel()

    End Sub

End Module
