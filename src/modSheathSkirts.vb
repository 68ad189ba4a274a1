Option Strict Off
Option Explicit On

''' <summary>
''' Every routine here is a Friend Sub with no return value; results are CAD drawing calls plus
''' updates to the private fields below and to program-wide globals such as gdFHemline and
''' gdBHemline.
''' </summary>
Module modSheathSkirts
    ''' <summary>
    ''' Filled by GetFrontDartPointHemInt in the princess straight front for waist styles 2 and 3;
    ''' its Y then gives the center hem level and, when the dart meets the hem, the dart tip height.
    ''' </summary>
    Private FDartPt As modStructures.Point2d 'Dart point for SkirtStyle1A
    ''' <summary>
    ''' Back counterpart, filled by GetBackDartPointHemInt for back waist styles 2 and 3 in the
    ''' princess straight back.
    ''' </summary>
    Private BDartPt As modStructures.Point2d 'Dart point for SkirtStyle1A
    ''' <summary>
    ''' Hem end of the edge dropped from the front dart tip; princess routines set it and pass it on
    ''' to hem-shape and hem-allowance routines. The for-waist routines declare a local of the same
    ''' name, which hides this field there.
    ''' </summary>
    Private FCenterHem As modStructures.Point2d
    ''' <summary>
    ''' Hem end of the edge dropped from the back dart tip; the flared princess routines rotate it
    ''' by dAngle and then level it to the center back hem Y.
    ''' </summary>
    Private BCenterHem As modStructures.Point2d
    ''' <summary>
    ''' Lower end of the side-front edge that runs down from the dart tip: it starts at the dart X
    ''' and the finished length, is turned by the flare angle, and is then levelled to the center
    ''' front hem Y.
    ''' </summary>
    Private SideFrontHem As modStructures.Point2d
    ''' <summary>
    ''' Back counterpart of SideFrontHem, built the same way from BackFinLength and the back dart X.
    ''' </summary>
    Private SideBackHem As modStructures.Point2d
    ''' <summary>
    ''' Tip of the second, side-panel dart in the princess panel routines; it takes the same depth
    ''' as FLDartPoint.
    ''' </summary>
    Private SideFLDartPoint As modStructures.Point2d
    ''' <summary>
    ''' Back side-panel dart tip; in the straight back panel it copies BLDartPoint's Y after any
    ''' raise above the hem.
    ''' </summary>
    Private SideBLDartPoint As modStructures.Point2d
    Private FSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Scratch points shared by every routine: reference points for rotations, third points for
    ''' arcs, and start points for markings. Values left here by one routine have no meaning for the
    ''' next.
    ''' </summary>
    Private dpP0, dpP1 As modStructures.Point2d
    ''' <summary>
    ''' Front dart tip: the dart X at -LFDartLength, raised to 0.5 above the hem when the hem rises
    ''' past the tip.
    ''' </summary>
    Private FLDartPoint As modStructures.Point2d
    ''' <summary>
    ''' Back dart tip at -LBDartLength. The princess straight back takes a parameter of this name,
    ''' which hides the field in that routine.
    ''' </summary>
    Private BLDartPoint As modStructures.Point2d
    ''' <summary>
    ''' Point on the front side seam where the flare starts, found by FlareDepth in the flared front
    ''' routine.
    ''' </summary>
    Private FMidHip As modStructures.Point2d
    ''' <summary>
    ''' Back counterpart of FMidHip, used by the flared back routine.
    ''' </summary>
    Private BMidHip As modStructures.Point2d
    ''' <summary>
    ''' Front side seam at hip depth. The front dispatcher places it per body side; WaistFit 3 and
    ''' the princess routines overwrite it before use.
    ''' </summary>
    Private FSideHip As modStructures.Point2d
    Private HemAllowance As Double 'amount of fabric allowanced for the hemline seam
    ''' <summary>
    ''' Set only by the flared for-waist routine, from HemFlare measured over the center front
    ''' length udtMeas.Cf, and used there as the second rotation of the side hem.
    ''' </summary>
    Private dFlareAngle As Double 'angle from center hemline to the side hemline
    ''' <summary>
    ''' Scratch distance handed to LinePt, so that a rotated point stays as far from its pivot as it
    ''' was before the turn.
    ''' </summary>
    Private LegLength As Double
    Private FWaist As Double 'Front waist length
    ''' <summary>
    ''' Center front hem point. The dispatchers compute it into this field and pass it as an
    ''' argument to the flared routines, whose parameter of the same name then hides the field.
    ''' </summary>
    Private CfHem As modStructures.Point2d
    ''' <summary>
    ''' Center back hem point. The flared princess back overwrites it with (-gdBodyWidth,
    ''' BackFinLength) before drawing the center hemline.
    ''' </summary>
    Private CbHem As modStructures.Point2d
    ''' <summary>
    ''' Last computed flare angle. The princess flared routines set it in the side-panel section and
    ''' reuse it for later sections. The for-waist routines take a parameter of the same name
    ''' instead.
    ''' </summary>
    Private dAngle As Double
    ''' <summary>
    ''' Front side hem point, filled by the hemline routines and then moved by rotations and
    ''' levelling. The fish-tail path fills it only on the left half.
    ''' </summary>
    Private FSideHem As modStructures.Point2d
    ''' <summary>
    ''' Back side hem point; the back straight and flared paths move it much as FSideHem is moved on
    ''' the front.
    ''' </summary>
    Private BSideHem As modStructures.Point2d
    ''' <summary>
    ''' Back side seam at hip depth: -(gdBodyWidth - BHip) for body side 0 and -(gdBodyWidth + BHip)
    ''' for side 1, HipDepth below the waist.
    ''' </summary>
    Private BSideHip As modStructures.Point2d
    ''' <summary>
    ''' Module-wide scratch points used by the for-waist routines for hem-allowance corners. The
    ''' flared princess routines declare their own P1 and P2, which hide these.
    ''' </summary>
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    Private P3 As modStructures.Point2d
    Private P4 As modStructures.Point2d

    ''' <summary>
    ''' Finished front hem Y, as a negative number. Each front routine that uses it assigns it
    ''' first.
    ''' </summary>
    Private FrontFinLength As Double
    ''' <summary>
    ''' Finished back hem Y. The straight back panel reads it for WaistFit 3 without assigning it,
    ''' so it carries the value stored by whichever back routine ran before.
    ''' </summary>
    Private BackFinLength As Double
    Private FHip As Double 'Front hip length
    Private BHip As Double 'Back hip length
    Private BWaist As Double
    ''' <summary>
    ''' Module copies of the layer number and color, used by GetLayer in routines that take no layer
    ''' parameters; routines with parameters of these names hide them.
    ''' </summary>
    Private iLayerNum As Integer
    Private colLayerColor As System.Drawing.Color

    Friend Sub DrawSheathFrontSkirt(ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)

        'Draws the front of the Skirt.  The position varies depending which part is being drawn
        Select Case giFBodySide
            ' Left half: the side hip sits FHip to the left of center front, HipDepth below the
            ' waist (FHip 9 and HipDepth 8 give (-9, -8)). For any other side value FSideHip keeps
            ' what an earlier call left.
            Case 0
                'Left portion of the Skirt
                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth
            Case 1
                'Right portion of the Skirt
                FSideWaist.X = Math.Abs(FSideWaist.X)
                FSideHip.X = FHip
                FSideHip.Y = -udtSetting.HipDepth
        End Select

        ' Garment type 11 is handled apart from the rest: a Tankini silhouette draws a skirt, and
        ' any other silhouette draws a leg cut.
        Select Case giGarmentType
            Case 11
                Select Case udtStyleText.Silhouette
                    Case "Tankini"
                        Select Case udtStyle.HemlineSweep
                            ' Flared sweep: the hemline routine works on the module fields CfHem,
                            ' FSideHip and FSideHem, which are then passed on to draw the flared
                            ' side seam and hemline.
                            Case 2
                                'get flared front skirt hemline
                                modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                                'draw flare Skirt front of Skirt
                                SheathFlaredSkirtFront(CfHem, FSideWaist, FSideHip, FSideHem, iLayerNum, colLayerColor)
                            ' Every other sweep value under Tankini draws the straight skirt.
                            Case Else
                                SheathStraightSkirtFront(FSideWaist, iLayerNum, colLayerColor)
                        End Select
                    Case Else
                        ' The leg cut starts from center front at the waist (0, 0); CrotchPanel
                        ' chooses between the panel and the plain leg-cut routine.
                        dpP0.X = 0
                        dpP0.Y = 0
                        If udtStyle.CrotchPanel = True Then
                            'draw front panel leg cut
                            Call modLeotardLegStyles.FrontPanelLegCut(FSideWaist, dpP0)
                        Else
                            'Draw the front legcut
                            Call modLeotardLegStyles.FrontLegCut(FSideWaist, dpP0)
                        End If
                End Select
            Case Else
                Select Case udtStyle.StyleName
                    ' Bodysuit draws nothing from this routine.
                    Case "Bodysuit"
                    ' Leotard and fitting styles get the same leg cut as the non-Tankini type 11
                    ' case.
                    Case "Leotard", "Fitting Leotard", "Fitting Swimsuit"
                        dpP0.X = 0
                        dpP0.Y = 0
                        If udtStyle.CrotchPanel = True Then
                            'draw front panel leg cut
                            Call modLeotardLegStyles.FrontPanelLegCut(FSideWaist, dpP0)
                        Else
                            'Draw the front legcut
                            Call modLeotardLegStyles.FrontLegCut(FSideWaist, dpP0)
                        End If
                    Case Else
                        Select Case udtStyle.HemShape
                            ' Hem shape 2 is the shirt-tail shape; left and right halves have
                            ' separate routines, and any other side value draws nothing.
                            Case 2
                                'Front HemShape according to udt values
                                Select Case giFBodySide
                                    Case 0
                                        Call modDrawHemShapes.SheathShirtTailHemShapeFront(FSideWaist, FHip)
                                    Case 1
                                        Call modDrawHemShapes.SheathShirtTailRightHemShapeFront(FSideWaist, FHip)
                                End Select
                            Case Else
                                Select Case giGarmentType
                                    Case 3
                                        Select Case udtStyle.ULength
                                            ' For garment type 3 with length code 4 the straight
                                            ' skirt is drawn whatever the sweep is.
                                            Case 4
                                                SheathStraightSkirtFront(FSideWaist, iLayerNum, colLayerColor)
                                            Case Else
                                                ' Sweeps 1, 3 and 11 draw straight and 2 draws
                                                ' flared; any other sweep value draws no front skirt
                                                ' here.
                                                Select Case udtStyle.HemlineSweep
                                                    Case 1, 3, 11
                                                        SheathStraightSkirtFront(FSideWaist, iLayerNum, colLayerColor)
                                                    Case 2
                                                        'get flared front skirt hemline
                                                        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                                                        'draw flare Skirt front of Skirt
                                                        SheathFlaredSkirtFront(CfHem, FSideWaist, FSideHip, FSideHem, iLayerNum, colLayerColor)
                                                End Select
                                        End Select
                                    Case Else
                                        ' Same sweep rule for every other garment type, again with
                                        ' no drawing for unlisted sweep values.
                                        Select Case udtStyle.HemlineSweep
                                            Case 1, 3, 11
                                                SheathStraightSkirtFront(FSideWaist, iLayerNum, colLayerColor)
                                            Case 2
                                                'get flared front skirt hemline
                                                CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                                                'draw flare Skirt front of Skirt
                                                SheathFlaredSkirtFront(CfHem, FSideWaist, FSideHip, FSideHem, iLayerNum, colLayerColor)
                                        End Select
                                End Select
                        End Select


                End Select

        End Select

    End Sub

    Friend Sub DrawSheathBackSkirt(ByVal BSideWaist As modStructures.Point2d, ByVal BHip As Double, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        'Draws the back of the front of the Skirt.  The position varies depending which part is being drawn
        Select Case giBBodySide
            ' Body side 0: the back side hip is BHip right of center back, which sits at
            ' -gdBodyWidth (gdBodyWidth 20 and BHip 9 give X = -11).
            Case 0
                'Left portion of the Skirt
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = -udtSetting.HipDepth
            ' Body side 1 mirrors it to the left of center back: -(20 + 9) = -29.
            Case 1
                'Right portion of the Skirt
                BSideHip.X = -(gdBodyWidth + BHip)
                BSideHip.Y = -udtSetting.HipDepth
        End Select

        Select Case giGarmentType
            Case 11
                Select Case udtStyle.StyleName
                    ' Under garment type 11 only these style names draw; any other style name
                    ' leaves the back skirt undrawn.
                    Case "W1101-W"
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                'get flared front skirt hemline
                                modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                                'draw flare Skirt front of Skirt
                                SheathFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem, iLayerNum, colLayerColor)
                            Case Else
                                SheathStraightSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                        End Select
                    Case "W1100-W", "W1100-C"
                        ' Leg-cut origin on the back waist, gdCbIndent in from the back edge: with
                        ' gdBodyWidth 20 and gdCbIndent 1 it is (-19, 0).
                        dpP0.X = -(gdBodyWidth - gdCbIndent)
                        dpP0.Y = 0
                        If udtStyle.CrotchPanel = True Then
                            'draw front panel leg cut
                            Call modLeotardLegStyles.BackPanelLegCut(BSideWaist, dpP0)
                        Else
                            'Draw the front legcut
                            Call modLeotardLegStyles.BackLegCut(BSideWaist, dpP0)
                        End If
                End Select
            Case Else
                Select Case udtStyle.HemShape
                    ' Shirt-tail hem shape, with one routine per back half.
                    Case 2
                        'Front HemShape according to udt values
                        Select Case giBBodySide
                            Case 0
                                Call modDrawHemShapes.SheathShirtTailHemShapeBack(BSideWaist, BHip)
                            Case 1
                                Call modDrawHemShapes.SheathShirtTailRightHemShapeBack(BSideWaist, BHip)
                        End Select
                    Case Else
                        Select Case giGarmentType
                            Case 3
                                ' Garment type 3 with length code 4 is always straight; otherwise
                                ' sweep 2 is flared and 1, 3 or 11 straight, so other sweeps draw
                                ' nothing for this garment.
                                Select Case udtStyle.ULength
                                    Case 4
                                        SheathStraightSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                                    Case Else
                                        Select Case udtStyle.HemlineSweep
                                            Case 2
                                                'get flared front Skirt hemline
                                                modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                                                'draw flare Skirt front of Skirt
                                                SheathFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem, iLayerNum, colLayerColor)
                                            Case 1, 3, 11
                                                'draw straight Skirt front of Skirt
                                                SheathStraightSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                                        End Select
                                End Select
                            Case Else
                                ' For other garment types any sweep except 2 draws straight here,
                                ' where the front dispatcher draws only for 1, 3 and 11.
                                Select Case udtStyle.HemlineSweep
                                    Case 2
                                        'get flared front Skirt hemline
                                        modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                                        'draw flare Skirt front of Skirt
                                        SheathFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem, iLayerNum, colLayerColor)
                                    Case Else
                                        'draw straight Skirt front of Skirt
                                        SheathStraightSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                                End Select
                        End Select
                End Select

        End Select

    End Sub

    Friend Sub DrawSheathPrincessFrontSkirt(ByVal FUDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, _
                                            ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double) 'draw Front Princess style Skirt


        ' Shirt-tail hem shape 2 takes the whole princess front, darts included.
        Select Case udtStyle.HemShape
            Case 2
                'Front HemShape according to udt values
                Call modDrawHemShapes.SheathPrincessShirtTailHemShapeFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            Case Else
                Select Case giGarmentType
                    Case 3 'Outerwear
                        ' Outerwear (type 3) with length code 4 is always straight; otherwise
                        ' sweeps 1, 3 and 11 are straight and every other sweep is flared.
                        Select Case udtStyle.ULength
                            Case 4
                                SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3, 11
                                        SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
                                    Case Else
                                        SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                                End Select
                        End Select
                    Case Else
                        ' Other garment types use the same sweep rule without the length check.
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3, 11
                                SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
                            Case Else
                                SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                        End Select
                End Select
        End Select
    End Sub

    Friend Sub DrawSheathPrincessBackSkirt(ByVal BUDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, _
                                           ByVal BHip As Double)  'draw back Princess style Skirt

        ' Shirt-tail hem shape 2 takes the whole princess back.
        Select Case udtStyle.HemShape
            Case 2
                'Front HemShape according to udt values
                Call modDrawHemShapes.SheathPrincessShirtTailHemShapeBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
            Case Else
                Select Case giGarmentType
                    Case 3
                        Select Case udtStyle.ULength
                            Case 4
                                SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3, 11
                                        SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                                    Case Else
                                        ' The flared back routine declares its dart parameters
                                        ' left-then-right, so passing WaistLeftDart before
                                        ' WaistRightDart lines the names up; the straight routine
                                        ' declares right-then-left.
                                        SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
                                End Select
                        End Select
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3, 11
                                SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                            Case Else
                                SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
                        End Select
                End Select

        End Select
    End Sub

    Friend Sub DrawSheathPrincessPanelFrontSkirt(ByVal FUDartPoint As modStructures.Point2d, ByVal SideFUDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal SideWaistRightDart As modStructures.Point2d, _
                                        ByVal WaistLeftDart As modStructures.Point2d, ByVal SideWaistLeftDart As modStructures.Point2d, _
                                        ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double) 'draw Front Princess style Skirt
        ' Outerwear panels are always straight here, whatever the sweep.
        Select Case giGarmentType
            Case 3
                SheathPrincessPanelStraightSkirtFront(WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, _
                                        FUDartPoint, SideFUDartPoint, FSideWaist, FHip)
            Case Else
                ' Other garments: sweeps 1, 3 and 11 are straight, and every other sweep draws
                ' flared panels.
                Select Case udtStyle.HemlineSweep
                    Case 1, 3, 11
                        SheathPrincessPanelStraightSkirtFront(WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, _
                                        FUDartPoint, SideFUDartPoint, FSideWaist, FHip)
                    Case Else
                        SheathPrincessPanelFlaredSkirtFront(FUDartPoint, SideFUDartPoint, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, _
                                        FSideWaist, FHip)
                End Select
        End Select
    End Sub

    Friend Sub DrawSheathPrincessPanelBackSkirt(ByVal BUDartPoint As modStructures.Point2d, ByVal SideBUDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal SideWaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal SideWaistLeftDart As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, _
                                           ByVal BHip As Double)  'draw back Princess style Skirt
        Select Case giGarmentType
            Case 3
                SheathPrincessPanelStraightSkirtBack(BUDartPoint, SideBUDartPoint, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, _
                    BSideWaist, BHip)
            Case Else
                Select Case udtStyle.HemlineSweep
                    Case 1, 3, 11
                        SheathPrincessPanelStraightSkirtBack(BUDartPoint, SideBUDartPoint, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, _
                            BSideWaist, BHip)
                    Case Else
                        ' As in the princess back dispatcher, the flared panel routine lists
                        ' WaistLeftDart before WaistRightDart, so the argument order matches its
                        ' parameters.
                        SheathPrincessPanelFlaredSkirtBack(BUDartPoint, SideBUDartPoint, WaistLeftDart, WaistRightDart, SideWaistRightDart, SideWaistLeftDart, BSideWaist, BHip)
                End Select
        End Select
    End Sub

    Friend Sub SheathStraightSkirtFront(ByVal FSideWaist As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        'Draws straight dart of the front style Skirt
        If udtStyleText.UStyle = "Side Placket" Then
            SheathStraightSkirtFrontForSidePlacket(FSideWaist, 100, colUFront)
            Exit Sub
        End If

        ' Layer and color are applied before anything is drawn, so the seam lines and arcs below
        ' use them.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)

        ' WaistFit 3 gives a vertical side seam: the hip X copies the waist X. Outerwear with
        ' length code 3 takes both from the shared gdpFSideWaist instead of the argument.
        If udtStyle.WaistFit = 3 Then
            If giGarmentType = 3 And udtStyle.ULength = 3 Then
                FSideWaist.X = gdpFSideWaist.X
                FSideHip.X = gdpFSideWaist.X
            Else
                FSideHip.X = FSideWaist.X
            End If
            FSideHip.Y = -udtSetting.HipDepth
        End If

        ' Garment type 1 gets sloper markings for the waist and hip lines. The shared gsPieceName
        ' label is set just before each marking call, and the third argument puts the mark 2 units
        ' left of center front.
        If giGarmentType = 1 Then
            dpP0.X = 0
            dpP0.Y = 0
            gsPieceName = "Waist Line"
            DrawSloperMarkings(dpP0, FSideWaist, dpP0.X - 2)
            dpP0.X = 0
            dpP0.Y = FSideHip.Y
            gsPieceName = "Hip Line"
            DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)
        End If

        ' Works out CfHem and FSideHem. For outerwear, only component flags 1 to 3 and 5 compute
        ' them; any other flag leaves the values from an earlier call.
        Select Case giGarmentType
            Case 3
                Select Case giComponentFlag
                    Case 1, 2, 3
                        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                    Case 5
                        Select Case udtStyle.HemShape
                            Case 8
                                ' The fish-tail hem is computed only on the left half; the right
                                ' half keeps the previous hem point, which the below-hip branch
                                ' later mirrors.
                                If giFBodySide = 0 Then GetFrontFishTailHem(CfHem, FSideHem)
                            Case Else
                                CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemShape
                    Case 8
                        If giFBodySide = 0 Then GetFrontFishTailHem(CfHem, FSideHem)
                    Case Else
                        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                End Select
        End Select

        ' The seam is chosen by where the side hem falls. With LFDartLength 4 and HipDepth 8, a
        ' hem at -3 takes this branch (above the dart tip), -8 the exact-hip branch, -6 the
        ' between branch, and -20 the below-hip branch.
        If FSideHem.Y >= -udtSetting.LFDartLength Then
            ' When the hem sits on the curved part of the seam above the hip, shaped waist fits 1
            ' and 2 pass the waist, hip and hem to CalcFrontSideHemInt before the seam is drawn.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            Select Case giFBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        ' Left half: a straight line when the waist is farther from center than
                        ' the hem, or within 0.1 of it in X. Otherwise an arc through a point 0.25
                        ' above the hem: waist -8.5 against hem -9 differs by 0.5, so it gets an
                        ' arc.
                        If (FSideWaist.X < FSideHem.X) Then
                            ' The equal-Y check skips a segment that would lie flat at waist
                            ' height when the hem is at the waist.
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        ' Right half uses the mirrored X test: a straight line when the waist X is
                        ' greater than the hem X.
                        If (FSideWaist.X > FSideHem.X) Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
            End Select
        Else
            ' The hem lands exactly on the hip line (an exact floating-point match); the hem Y is
            ' reset to the hip Y and one seam piece is drawn from the waist.
            If FSideHem.Y = -udtSetting.HipDepth Then
                FSideHem.Y = FSideHip.Y
                Select Case giFBodySide
                    Case 0
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                            If (FSideWaist.X < FSideHem.X) Then
                                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            Else
                                dpP1.X = FSideHem.X
                                dpP1.Y = FSideHem.Y + 0.25
                                AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        Else
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        End If
                    Case 1
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                            If (FSideWaist.X > FSideHem.X) Then
                                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            Else
                                dpP1.X = FSideHem.X
                                dpP1.Y = FSideHem.Y + 0.25
                                AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        Else
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        End If
                End Select
            Else
                ' The hem lies between the dart tip and the hip line, so the seam is one curve or
                ' line ending at the hem, as in the first branch.
                If FSideHem.Y > -udtSetting.HipDepth Then
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
                    Select Case giFBodySide
                        Case 0
                            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                                If (FSideWaist.X < FSideHem.X) Then
                                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                Else
                                    dpP1.X = FSideHem.X
                                    dpP1.Y = FSideHem.Y + 0.25
                                    AddArcBP(FSideWaist, dpP1, FSideHem)
                                End If
                            Else
                                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            End If
                        Case 1
                            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                                If (FSideWaist.X > FSideHem.X) Then
                                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                Else
                                    dpP1.X = FSideHem.X
                                    dpP1.Y = FSideHem.Y + 0.25
                                    AddArcBP(FSideWaist, dpP1, FSideHem)
                                End If
                            Else
                                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            End If
                    End Select
                Else
                    ' The hem is below the hip: the seam is drawn waist-to-hip, as a line or an
                    ' arc through 0.25 above the hip, then hip-to-hem as a separate piece.
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    Select Case giFBodySide
                        Case 0
                            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                                If (FSideWaist.X < FSideHip.X) Then
                                    AddLineBP(FSideWaist, FSideHip)

                                ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                                    AddLineBP(FSideWaist, FSideHip)
                                Else
                                    AddArcBP(FSideWaist, dpP1, FSideHip)
                                End If
                            Else
                                AddLineBP(FSideWaist, FSideHip)
                            End If
                        Case 1
                            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                                If (FSideWaist.X > FSideHip.X) Then
                                    AddLineBP(FSideWaist, FSideHip)
                                ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                                    AddLineBP(FSideWaist, FSideHip)
                                Else
                                    AddArcBP(FSideWaist, dpP1, FSideHip)
                                End If
                            Else
                                AddLineBP(FSideWaist, FSideHip)
                            End If
                    End Select
                    Select Case udtStyle.HemShape
                        Case 8
                            ' On the right half the fish-tail hem point inherited from the left is
                            ' mirrored across center front by negating its X.
                            If giFBodySide = 1 Then FSideHem.X = -FSideHem.X
                    End Select
                    ' A side box pleat replaces the plain hip-to-hem line.
                    If udtStyle.SsBoxPleat = True Then
                        DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
                    Else
                        AddLineBP(FSideHip, FSideHem)
                    End If
                End If

            End If
        End If


        Select Case giGarmentType
            Case 3
                ' Outerwear with length code 4 always uses the plain hem shapes. Otherwise the
                ' text value "Cut On" draws a cut-on train instead of the hem shape.
                If udtStyle.ULength = 4 Then
                    modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)
                Else
                    Select Case udtStyleText.TrainStyle
                        Case "Cut On"
                            modTrainStyles.CutOnTrainStraightFront(CfHem, FSideHem)
                        Case Else
                            modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)
                    End Select
                End If
            Case Else
                Select Case udtStyleText.TrainStyle
                    Case "Cut On"
                        modTrainStyles.CutOnTrainStraightFront(CfHem, FSideHem)
                    Case Else
                        modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)
                End Select
        End Select

        ' For these upper styles, a seated figure with a long enough skirt gets a crotch tuck from
        ' center front at hip level. With HipDepth 8 the finished length must exceed 12.
        Select Case udtStyleText.UStyle
            Case "Peasant", "One Shoulder", "Criss Cross", "Bias Cut Slip"
                If udtMeas.SeatedFigure = True And udtStyle.ULength <> 4 And udtSetting.FinLength > udtSetting.HipDepth + 4 Then
                    dpP0.X = 0
                    dpP0.Y = FSideHip.Y
                    DrawSkirtCrotchTuck(dpP0, FSideHip)
                End If

        End Select

        'Draw Kick Pleat
        If udtStyle.FKickPleat = True Then DrawFrontKickPleat(CfHem.Y)
    End Sub

    Friend Sub SheathStraightSkirtBack(ByVal BSideWaist As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        ' The Side Placket style goes to the back placket routine on fixed layer 104 with
        ' colUBack.
        If udtStyleText.UStyle = "Side Placket" Then
            SheathStraightSkirtBackForSidePlacket(BSideWaist, 104, colUBack)
            Exit Sub
        End If

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)
        ' WaistFit 3 sets only the hip X here; BSideHip.Y keeps the value stored earlier, which
        ' the back dispatcher sets to -HipDepth.
        If udtStyle.WaistFit = 3 Then
            If giGarmentType = 3 And udtStyle.ULength = 3 Then
                BSideWaist.X = gdpBSideWaist.X
                BSideHip.X = gdpBSideWaist.X
            Else
                BSideHip.X = BSideWaist.X
            End If
        End If

        ' Garment type 1 sloper markings start at center back (-gdBodyWidth), with the label 2
        ' units to the right, mirroring the front.
        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            gsPieceName = "Waist Line"
            DrawSloperMarkings(dpP0, BSideWaist, dpP0.X + 2)
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideHip.Y
            gsPieceName = "Hip Line"
            DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2)
        End If
        ' Same hemline selection as the front. The back fish-tail hem is computed for both halves,
        ' because there is no body-side test here.
        Select Case giGarmentType
            Case 3
                Select Case giComponentFlag
                    Case 1, 2, 3
                        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                    Case 5
                        Select Case udtStyle.HemShape
                            Case 8
                                GetBackFishTailHem(CbHem, BSideHem)
                            Case Else
                                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemShape
                    Case 8
                        GetBackFishTailHem(CbHem, BSideHem)
                    Case Else
                        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                End Select
        End Select
        ' The back compares against the back dart length LBDartLength, in the same four-way split
        ' as the front.
        If BSideHem.Y >= -udtSetting.LBDartLength Then
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                Select Case giBBodySide
                    Case 0
                        ' Body side 0 of the back has its side seam right of center back, so the
                        ' straight-line test is waist X greater than hem X, the mirror of the
                        ' front's left half.
                        If (BSideWaist.X > BSideHem.X) Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Case 1
                        ' Body side 1 of the back uses the front-left form of the test.
                        If (BSideWaist.X < BSideHem.X) Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                End Select
            Else
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        Else
            ' The hem lands exactly on the hip line; its Y is copied from BSideHip before the
            ' single seam piece is drawn.
            If BSideHem.Y = -udtSetting.HipDepth Then
                BSideHem.Y = BSideHip.Y
                Select Case giBBodySide
                    Case 0
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                            If (BSideWaist.X > BSideHem.X) Then
                                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            Else
                                dpP1.X = BSideHem.X
                                dpP1.Y = BSideHem.Y + 0.25
                                AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        Else
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        End If
                    Case 1
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                            If (BSideWaist.X < BSideHem.X) Then
                                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            Else
                                dpP1.X = BSideHem.X
                                dpP1.Y = BSideHem.Y + 0.25
                                AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        Else
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        End If
                End Select
            Else
                ' The hem lies between the back dart tip and the hip: one curve or line from waist
                ' to hem.
                If BSideHem.Y > -udtSetting.HipDepth Then
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                    Select Case giBBodySide
                        Case 0
                            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                                If (BSideWaist.X > BSideHem.X) Then
                                    If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                                    If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                Else
                                    dpP1.X = BSideHem.X
                                    dpP1.Y = BSideHem.Y + 0.25
                                    AddArcBP(BSideWaist, dpP1, BSideHem)
                                End If
                            Else
                                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            End If
                        Case 1
                            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                                If (BSideWaist.X < BSideHem.X) Then
                                    If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                                    If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                Else
                                    dpP1.X = BSideHem.X
                                    dpP1.Y = BSideHem.Y + 0.25
                                    AddArcBP(BSideWaist, dpP1, BSideHem)
                                End If
                            Else
                                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            End If
                    End Select
                Else
                    ' Below the hip: the straight-or-arc choice compares the waist X with the hip
                    ' X held in dpP1, with no 0.1 tolerance, then draws hip-to-hem separately.
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    Select Case giBBodySide
                        Case 0
                            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                                If (BSideWaist.X > dpP1.X) Then
                                    AddLineBP(BSideWaist, BSideHip)
                                Else
                                    AddArcBP(BSideWaist, dpP1, BSideHip)
                                End If
                            Else
                                AddLineBP(BSideWaist, BSideHip)
                            End If
                        Case 1
                            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                                If (BSideWaist.X < dpP1.X) Then
                                    AddLineBP(BSideWaist, BSideHip)
                                Else
                                    AddArcBP(BSideWaist, dpP1, BSideHip)
                                End If
                            Else
                                AddLineBP(BSideWaist, BSideHip)
                            End If
                    End Select
                    ' A side box pleat replaces the plain hip-to-hem line on the back too.
                    If udtStyle.SsBoxPleat = True Then
                        Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
                    Else
                        AddLineBP(BSideHip, BSideHem)
                    End If
                End If
            End If
        End If


        Select Case giGarmentType
            Case 3
                ' Same hem-shape and cut-on-train choice as the front, using the back routines.
                If udtStyle.ULength = 4 Then
                    modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)
                Else
                    Select Case udtStyleText.TrainStyle
                        Case "Cut On"
                            modTrainStyles.CutOnTrainStraightBack(CbHem, BSideHem)
                        Case Else
                            modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)
                    End Select
                End If
            Case Else
                Select Case udtStyleText.TrainStyle
                    Case "Cut On"
                        modTrainStyles.CutOnTrainStraightBack(CbHem, BSideHem)
                    Case Else
                        modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)
                End Select
        End Select
        Select Case giGarmentType
            Case 3
                ' In outerwear the back kick pleat is drawn only for component flag 5; other
                ' garments draw it whenever BKickPleat is set. Both pass the side hem Y.
                If giComponentFlag = 5 Then
                    'Draw Kick Pleat
                    If udtStyle.BKickPleat = True Then DrawBackKickPleat(BSideHem.Y)
                End If
            Case Else
                'Draw Kick Pleat
                If udtStyle.BKickPleat = True Then DrawBackKickPleat(BSideHem.Y)
        End Select
    End Sub

    Friend Sub SheathStraightSkirtFrontForSidePlacket(ByVal FSideWaist As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        'Draws straight dart of the front style Skirt
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)
        'Calculate points
        FSideHip.X = FSideWaist.X
        FSideHip.Y = -udtSetting.HipDepth
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        ' Placket markings run from the side waist to the side hem, before the vent is drawn.
        DrawMarkings(FSideWaist, FSideHem)
        DrawFrontSideVent(FSideHem.Y, FSideWaist, FSideHip, FSideHem, 100, colUFront)
        modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)

        'Draw Kick Pleat
        If udtStyle.FKickPleat = True Then DrawFrontKickPleat(CfHem.Y)
    End Sub

    Friend Sub SheathStraightSkirtBackForSidePlacket(ByVal BSideWaist As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)
        ' Only the hip X is set; the hip Y comes from an earlier routine, normally -HipDepth from
        ' the back dispatcher.
        BSideHip.X = BSideWaist.X
        'Calculate points
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        DrawMarkings(BSideWaist, BSideHem)
        ' The back vent uses fixed layer 104 and colUBack whatever was passed in.
        DrawBackSideVent(BSideHem.Y, BSideWaist, BSideHip, BSideHem, 104, colUBack)
        modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)

        'Draw Kick Pleat
        If udtStyle.BKickPleat = True Then DrawBackKickPleat(BSideHem.Y)
    End Sub

    Friend Sub SheathFlaredSkirtFront(ByVal CfHem As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        Dim CfExtension As Double
        Dim CbExtension As Double
        ' GetExtensions fills the two local extension amounts; CfExtension is read later for the
        ' center-front line of neckline 29.
        Call GetExtensions(CfExtension, CbExtension)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)
        ' FlareDepth says where the flare starts below the waist: 0 pivots the whole seam at the
        ' waist, less than HipDepth starts on the waist-hip curve, equal starts at the hip, and
        ' more starts below the hip.
        If udtSetting.FlareDepth = 0 Then
            ' The flare angle comes from INCHtoRAD, given the seam end points and the HemFlare
            ' setting.
            dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FSideWaist, FSideHem)
                    ' LinePt moves the hem point around the waist pivot, keeping the seam length.
                    ' The angle sign is negative on the left half and positive on the right, so
                    ' the halves mirror each other.
                    LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FSideWaist, FSideHem)
                    LinePt(FSideWaist, FSideHem, LegLength, dAngle, FSideHem)
            End Select
            ' A hem at waist height would give a flat segment, so it is skipped.
            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
        Else
            If udtSetting.FlareDepth < udtSetting.HipDepth Then
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' FMidHip is the point FlareDepth along the waist-to-hip curve (FlareDepth 5 with
                ' HipDepth 8 puts it on the curve above the hip), and the curve is drawn only down
                ' to that point.
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FMidHip)
                dpP1.X = FMidHip.X
                dpP1.Y = FMidHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FMidHip)
                ' A reference point straight below FMidHip at hem height gives a vertical leg,
                ' which is then turned by the flare angle to become the flared lower seam.
                dpP1.X = FMidHip.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
                Select Case giFBodySide
                    Case 0
                        LegLength = LINELENGTH(FMidHip, dpP1)
                        LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                    Case 1
                        LegLength = LINELENGTH(FMidHip, dpP1)
                        LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
                End Select
                AddLineBP(FMidHip, FSideHem)
            Else
                If udtSetting.FlareDepth = udtSetting.HipDepth Then
                    ' The flare starts exactly at the hip: the full waist-hip arc is drawn and the
                    ' leg below is turned about the hip point.
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHem.Y
                    dAngle = INCHtoRAD(FSideHip, dpP1, udtSetting.HemFlare)
                    Select Case giFBodySide
                        Case 0
                            LegLength = LINELENGTH(FSideHip, dpP1)
                            LinePt(FSideHip, dpP1, LegLength, -dAngle, FSideHem)
                        Case 1
                            LegLength = LINELENGTH(FSideHip, dpP1)
                            LinePt(FSideHip, dpP1, LegLength, dAngle, FSideHem)
                    End Select
                    AddLineBP(FSideHip, FSideHem)
                Else
                    ' The flare starts below the hip: after the waist-hip arc, FMidHip is placed
                    ' FlareDepth - HipDepth along the hip-to-hem line (FlareDepth 12 with HipDepth
                    ' 8 is 4 below the hip), and that stretch stays straight.
                    If udtSetting.FlareDepth > udtSetting.HipDepth Then
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                        Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FMidHip)
                        AddLineBP(FSideHip, FMidHip)
                        dpP1.X = FMidHip.X
                        dpP1.Y = FSideHem.Y
                        dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
                        Select Case giFBodySide
                            Case 0
                                LegLength = LINELENGTH(FMidHip, dpP1)
                                LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                            Case 1
                                LegLength = LINELENGTH(FMidHip, dpP1)
                                LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
                        End Select
                        AddLineBP(FMidHip, FSideHem)
                    End If
                End If
            End If
        End If

        'Draw the hemline
        Select Case udtStyle.TrainStyle
            ' Train style 2 hands the hem to the flared cut-on train routine and leaves at once,
            ' skipping the neckline-29 line and the hem allowance below.
            Case 2
                CutOnTrainFlaredFront(CfHem, FSideHip, FSideHem)
                Exit Sub
            Case Else
                Select Case giFBodySide
                    Case 0
                        ' The hem arc's middle point sits 3 units from center front toward the
                        ' side seam: left for the left half, right for the right half.
                        dpP1.X = CfHem.X - 3
                        dpP1.Y = CfHem.Y
                        ' A center front extension draws a plain arc; without one the hemline
                        ' curve routine draws it.
                        If Not udtSetting.CfExtension = 0 Then
                            AddArcBP(CfHem, dpP1, FSideHem)
                        Else
                            modMarkings.DrawHemlineCurve(CfHem, dpP1, FSideHem)
                        End If
                        ' The front hemline length is stored only for the left half; the right
                        ' half leaves gdFHemline as it was.
                        gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
                    Case 1
                        dpP1.X = CfHem.X + 3
                        dpP1.Y = CfHem.Y
                        If Not udtSetting.CfExtension = 0 Then
                            AddArcBP(CfHem, dpP1, FSideHem)
                        Else
                            modMarkings.DrawHemlineCurve(CfHem, dpP1, FSideHem)
                        End If
                End Select
        End Select

        ' Neckline style 29 draws a line from (CfExtension, 0) at the waist down to the center
        ' hem.
        If udtStyle.FNeckline = 29 Then
            dpP0.X = CfExtension
            dpP0.Y = 0
            AddLineBP(dpP0, CfHem)
        End If

        ' The hem allowance is drawn only when a seam allowance is set and there is no center
        ' front extension.
        If udtSetting.SeamAll > 0 And udtSetting.CfExtension = 0 Then DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, CfHem.Y)
    End Sub

    Friend Sub SheathFlaredSkirtBack(ByVal CbHem As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d, ByVal BSideHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)
        If udtSetting.FlareDepth = 0 Then
            dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
            ' The back uses the opposite angle signs from the front (positive for body side 0)
            ' because its side 0 seam lies right of center back.
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem) 'rotate the side hem to correct angle 
                Case 1
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, -dAngle, BSideHem)
            End Select

            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
        Else
            ' Same FlareDepth cases as the front, built on BMidHip and the back hip point.
            If udtSetting.FlareDepth < udtSetting.HipDepth Then
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BMidHip)
                dpP1.X = BMidHip.X
                dpP1.Y = BMidHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BMidHip)

                dpP1.X = BMidHip.X
                dpP1.Y = BSideHem.Y
                dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
                Select Case giBBodySide
                    Case 0
                        LegLength = LINELENGTH(BMidHip, dpP1)
                        LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                    Case 1
                        LegLength = LINELENGTH(BMidHip, dpP1)
                        LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
                End Select
                AddLineBP(BMidHip, BSideHem)
            Else
                If udtSetting.FlareDepth = udtSetting.HipDepth Then
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHip)

                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHem.Y
                    dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)
                    Select Case giBBodySide
                        Case 0
                            LegLength = LINELENGTH(BSideHip, dpP1)
                            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                        Case 1
                            LegLength = LINELENGTH(BSideHip, dpP1)
                            LinePt(BSideHip, dpP1, LegLength, -dAngle, BSideHem)
                    End Select
                    AddLineBP(BSideHip, BSideHem)
                Else
                    If udtSetting.FlareDepth > udtSetting.HipDepth Then
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y + 0.25
                        AddArcBP(BSideWaist, dpP1, BSideHip)
                        Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BMidHip)
                        AddLineBP(BSideHip, BMidHip)
                        dpP1.X = BMidHip.X
                        dpP1.Y = BSideHem.Y
                        dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
                        Select Case giBBodySide
                            Case 0
                                LegLength = LINELENGTH(BMidHip, dpP1)
                                LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                            Case 1
                                LegLength = LINELENGTH(BMidHip, dpP1)
                                LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
                        End Select
                        AddLineBP(BMidHip, BSideHem)
                    End If
                End If
            End If
        End If

        'Draw the hemline

        Select Case udtStyle.TrainStyle
            Case 2
                CutOnTrainFlaredBack(CbHem, BSideHip, BSideHem)
                Exit Sub
            Case Else

                Select Case giBBodySide
                    Case 0
                        ' The hem arc's middle point sits 3 units from center back toward the side
                        ' seam: right for body side 0, left for side 1.
                        dpP1.X = CbHem.X + 3
                        dpP1.Y = CbHem.Y
                        If Not udtSetting.CbExtension = 0 Then
                            AddArcBP(CbHem, dpP1, BSideHem)
                        Else
                            modMarkings.DrawHemlineCurve(CbHem, dpP1, BSideHem)
                        End If
                        ' Unlike the front, both back halves store their hemline length, adding
                        ' gdBHemlineExt.
                        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
                    Case 1
                        dpP1.X = CbHem.X - 3
                        dpP1.Y = CbHem.Y
                        If Not udtSetting.CbExtension = 0 Then
                            AddArcBP(CbHem, dpP1, BSideHem)
                        Else
                            modMarkings.DrawHemlineCurve(CbHem, dpP1, BSideHem)
                        End If
                        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
                End Select
        End Select


        ' The back hem allowance needs a seam allowance and no center back extension; the kick
        ' pleat is placed at the center back hem Y.
        If udtSetting.SeamAll > 0 And udtSetting.CbExtension = 0 Then DrawSheathFlaredBackHemline(BSideWaist, BSideHem, CbHem.Y)

        'Draw Kick Pleat
        If udtStyle.BKickPleat = True Then DrawBackKickPleat(CbHem.Y)
    End Sub


    Friend Sub SheathPrincessStraightSkirtFront(ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal DartPoint As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double)

        Dim CenterHem As Modstructures.Point2d
        Dim FHemLength As Double

        ' The Side Placket style is redirected to the front placket routine on layer 102 with
        ' colUSFront, and the princess geometry is skipped.
        If udtStyleText.UStyle = "Side Placket" Then
            SheathStraightSkirtFrontForSidePlacket(FSideWaist, 102, colUSFront)
            Exit Sub
        End If


        ' WaistFit 3 gives a vertical seam; FHemLength has no assignment, so the side hem starts
        ' at Y = 0 when handed to the hemline routine.
        If udtStyle.WaistFit = 3 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideWaist.X
            FSideHem.Y = FHemLength
        Else
            ' There is no body-side test here: the hip is always placed at -FHip, to the left of
            ' center front.
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
        End If

        ' Same hemline selection as the straight front, but into the local CenterHem. Fish-tail is
        ' used without a body-side test, and an outerwear component flag outside 1 to 3 and 5
        ' leaves CenterHem unset.
        Select Case giGarmentType
            Case 3
                Select Case giComponentFlag
                    Case 1, 2, 3 'front skirt
                        CalcFrontSkirtHemline(CenterHem, FSideHip, FSideHem)
                    Case 5 ' side front skirt
                        Select Case udtStyle.HemShape
                            Case 8
                                GetFrontFishTailHem(CenterHem, FSideHem)
                            Case Else
                                CalcFrontSkirtHemline(CenterHem, FSideHip, FSideHem)
                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemShape
                    Case 8
                        GetFrontFishTailHem(CenterHem, FSideHem)
                    Case Else
                        CalcFrontSkirtHemline(CenterHem, FSideHip, FSideHem)
                End Select
        End Select

        'Get the front dart length
        FLDartPoint.X = DartPoint.X
        ' The dart tip starts at the full front dart length below the waist, at the dart's X.
        FLDartPoint.Y = -udtSetting.LFDartLength
        'Check for a hemline intersection
        If giGarmentType = 3 And udtStyle.ULength = 4 Then
            Select Case udtStyle.FWaistStyle
                Case 0
                Case 1
                    FCenterHem.X = FLDartPoint.X
                    FCenterHem.Y = CenterHem.Y
                    ' When the hem rises above the dart tip, the tip moves to 0.5 above it:
                    ' LFDartLength 4 with the hem at -3 puts the tip at -2.5.
                    If CenterHem.Y > -udtSetting.LFDartLength Then FLDartPoint.Y = CenterHem.Y + 0.5
                Case 2, 3
                    GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CenterHem, FSideHem, FDartPt)
                    FCenterHem.X = FLDartPoint.X
                    FCenterHem.Y = FDartPt.Y
                    ' gbFDartHemInt is the shared flag by which GetFrontDartPointHemInt reports
                    ' that the dart meets the hem, and only then is the tip raised.
                    If gbFDartHemInt = True Then FLDartPoint.Y = FDartPt.Y + 0.5
            End Select
        Else
            FCenterHem.X = FLDartPoint.X
            FCenterHem.Y = CenterHem.Y
            If CenterHem.Y > -udtSetting.LFDartLength Then FLDartPoint.Y = CenterHem.Y + 0.5
        End If

        ' The side seam goes on layer setting 7, passing the module's layer fields to GetLayer.
        GetLayer(iLayerNum, colLayerColor, 7)

        If FSideHem.Y >= -udtSetting.LFDartLength Then
            ' Unlike the straight front, the side hem intersection is computed here whatever the
            ' waist fit is.
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                ' Only the left-half form of the straight-or-arc test appears, matching the
                ' left-side hip placement above.
                If (FSideWaist.X < FSideHem.X) Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If
        Else
            If FSideHem.Y = -udtSetting.HipDepth Then
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    If (FSideWaist.X < FSideHem.X) Then
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                Else
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                End If
            Else
                If FSideHem.Y > -udtSetting.HipDepth Then
                    CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If (FSideWaist.X < FSideHem.X) Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
                Else
                    ' Below the hip: the waist-hip piece uses the 0.25-above-hip arc point, and a
                    ' box pleat can replace the hip-hem line.
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If (FSideWaist.X < FSideHem.X) Then
                            AddLineBP(FSideWaist, FSideHip)
                        ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            AddLineBP(FSideWaist, FSideHip)
                        Else
                            AddArcBP(FSideWaist, dpP1, FSideHip)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHip)
                    End If
                    If udtStyle.SsBoxPleat = True Then
                        Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
                    Else
                        AddLineBP(FSideHip, FSideHem)
                    End If
                End If 'FsideHem
            End If 'Case
        End If


        ' Seated figure with a long enough skirt: on layer setting 1 a dart center line runs at
        ' hip level from center front to the dart X, with markings 0.5 above and below it. The
        ' routine then returns to layer setting 7 for the crotch tuck.
        If udtMeas.SeatedFigure = True And udtStyle.ULength <> 4 And udtSetting.FinLength > udtSetting.HipDepth + 4 Then
            GetLayer(iLayerNum, colLayerColor, 1)
            dpP0.X = 0
            dpP0.Y = FSideHip.Y
            dpP1.X = FLDartPoint.X
            dpP1.Y = FSideHip.Y
            DrawDartCenter(dpP0, dpP1)
            dpP0.X = FLDartPoint.X
            dpP0.Y = FSideHip.Y + 0.5
            dpP1.X = 0
            dpP1.Y = FSideHip.Y + 0.5
            DrawMarkings(dpP0, dpP1)
            dpP0.X = FLDartPoint.X
            dpP0.Y = FSideHip.Y - 0.5
            dpP1.X = 0
            dpP1.Y = FSideHip.Y - 0.5
            DrawMarkings(dpP0, dpP1)
            GetLayer(iLayerNum, colLayerColor, 7)
            'Draw the Crotch tuck for a skirt
            dpP0.X = FLDartPoint.X
            dpP0.Y = FSideHip.Y
            DrawSkirtCrotchTuck(dpP0, FSideHip)
        End If

        ' The hem shape gets both center points and the dart tip. Train style 1 adds a cut-on
        ' train first; within outerwear that happens only with length code 3, and other length
        ' codes draw no hem for train style 1.
        Select Case giGarmentType
            Case 3
                If udtStyle.ULength = 4 Then
                    modDrawHemShapes.SkirtFrontPrincessHemShapes(CenterHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                Else
                    Select Case udtStyle.TrainStyle
                        Case 1
                            If giGarmentType = 3 And udtStyle.ULength = 3 Then
                                CutOnTrainPrincessFront(CenterHem, FCenterHem, FSideHem)
                                SkirtFrontPrincessHemShapes(CenterHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                            End If
                        Case Else
                            modDrawHemShapes.SkirtFrontPrincessHemShapes(CenterHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)

                    End Select
                End If

            Case Else
                Select Case udtStyle.TrainStyle
                    Case 1
                        modTrainStyles.CutOnTrainPrincessFront(CenterHem, FCenterHem, FSideHem)
                        modDrawHemShapes.SkirtFrontPrincessHemShapes(CenterHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                    Case Else
                        modDrawHemShapes.SkirtFrontPrincessHemShapes(CenterHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                End Select
        End Select
    End Sub

    Friend Sub SheathPrincessStraightSkirtBack(ByVal BLDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, _
                                               ByVal BSideWaist As modStructures.Point2d, ByVal BHip As Double)
        Dim CenterHem As modStructures.Point2d

        ' The Side Placket style is redirected to the back placket routine on layer 105 with
        ' colUSBack.
        If udtStyleText.UStyle = "Side Placket" Then
            SheathStraightSkirtBackForSidePlacket(BSideWaist, 105, colUSBack)
            Exit Sub
        End If


        ' WaistFit 3 gives a vertical back seam with the side hem starting at the waist level, 0,
        ' before the hemline routine.
        If udtStyle.WaistFit = 3 Then
            BSideHip.X = BSideWaist.X
            BSideHip.Y = -udtSetting.HipDepth
            BSideHem.X = BSideWaist.X
            BSideHem.Y = 0
        Else
            ' There is no body-side test: the hip is placed as for body side 0, BHip right of
            ' center back.
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
        End If

        Select Case giGarmentType
            Case 3
                ' Outerwear component 5 draws the back kick pleat right after the hemline, except
                ' for the Yoked style; component flags 1 to 3 draw no pleat here.
                Select Case giComponentFlag
                    Case 1, 2, 3 'front skirt
                        CalcBackSkirtHemline(CenterHem, BSideHip, BSideHem)
                    Case 5 ' side front skirt
                        Select Case udtStyle.HemShape
                            Case 8
                                GetBackFishTailHem(CenterHem, BSideHem)
                            Case Else
                                CalcBackSkirtHemline(CenterHem, BSideHip, BSideHem)
                                'Draw Kick Pleat
                                If udtStyle.StyleName <> "Yoked" Then
                                    If udtStyle.BKickPleat = True Then DrawBackKickPleat(BSideHem.Y)
                                End If

                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemShape
                    Case 8
                        GetBackFishTailHem(CenterHem, BSideHem)
                    Case Else
                        CalcBackSkirtHemline(CenterHem, BSideHip, BSideHem)
                        ' Other garments select layer setting 2 before drawing the kick pleat at
                        ' the side hem Y.
                        GetLayer(iLayerNum, colLayerColor, 2)

                        'Draw Kick Pleat
                        If udtStyle.BKickPleat = True Then DrawBackKickPleat(BSideHem.Y)

                End Select
        End Select

        'Get the back dart length
        BLDartPoint.X = BLDartPoint.X
        ' BLDartPoint here is the ByVal parameter, which hides the module field, so the dart tip
        ' set here goes only to the calls in this routine.
        BLDartPoint.Y = -udtSetting.LBDartLength
        'Check for a hemline intersection
        If giGarmentType = 3 And udtStyle.ULength = 4 Then
            ' Back waist styles map as on the front: 0 leaves BCenterHem from an earlier call, 1
            ' uses the center hem level, and 2 and 3 use the back dart-hem intersection flagged by
            ' gbBDartHemInt.
            Select Case udtStyle.BWaistStyle
                Case 0
                Case 1
                    BCenterHem.X = BLDartPoint.X
                    BCenterHem.Y = CenterHem.Y
                    If CenterHem.Y > -udtSetting.LBDartLength Then BLDartPoint.Y = CenterHem.Y + 0.5
                Case 2, 3
                    GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, CenterHem, BSideHem, BDartPt)
                    BCenterHem.X = BLDartPoint.X
                    BCenterHem.Y = BDartPt.Y
                    If gbBDartHemInt = True Then BLDartPoint.Y = BDartPt.Y + 0.5
            End Select
        Else
            BCenterHem.X = BLDartPoint.X
            BCenterHem.Y = CenterHem.Y
            If CenterHem.Y > -udtSetting.LBDartLength Then BLDartPoint.Y = CenterHem.Y + 0.5
        End If
        ' The back side seam goes on layer setting 8.
        GetLayer(iLayerNum, colLayerColor, 8)

        If BSideHem.Y >= -udtSetting.LBDartLength Then
            ' As on the princess front, the intersection is computed whatever the waist fit, and
            ' the test uses the body-side-0 back form.
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If (BSideWaist.X > BSideHem.X) Then
                    AddLineBP(BSideWaist, BSideHem)
                ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                    AddLineBP(BSideWaist, BSideHem)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        Else
            If BSideHem.Y = -udtSetting.HipDepth Then
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    If (BSideWaist.X > BSideHem.X) Then
                        AddLineBP(BSideWaist, BSideHip)
                    ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        AddLineBP(BSideWaist, BSideHip)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                Else
                    If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                End If
            Else
                If BSideHem.Y > -udtSetting.HipDepth Then
                    CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If (BSideWaist.X > BSideHem.X) Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                    End If
                Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    ' Below the hip: a line when the waist X is right of the hip X, or when
                    ' WaistFit is 3; otherwise an arc through 0.25 above the hip.
                    If (BSideWaist.X > dpP1.X) Then
                        AddLineBP(BSideWaist, BSideHip)
                    Else
                        If udtStyle.WaistFit = 3 Then
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    End If
                    ' A hip notch runs from the hip point to a point 0.25 to its left, before the
                    ' hip-to-hem piece.
                    dpP1.X = BSideHip.X - 0.25
                    dpP1.Y = BSideHip.Y
                    DrawNotch(BSideHip, dpP1)
                    If udtStyle.SsBoxPleat = True Then
                        Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
                    Else
                        AddLineBP(BSideHip, BSideHem)
                    End If
                End If 'BsideHem
            End If 'Case
        End If 'BsideHem

        Select Case giGarmentType
            Case 3
                If udtStyle.ULength = 4 Then
                    modDrawHemShapes.SkirtBackPrincessHemShapes(CenterHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                Else
                    Select Case udtStyle.TrainStyle
                        Case 1
                            If giGarmentType = 3 And udtStyle.ULength = 3 Then
                                CutOnTrainPrincessBack(CenterHem, BCenterHem, BSideHem)
                                modDrawHemShapes.SkirtBackPrincessHemShapes(CenterHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                            End If
                        Case Else
                            ' Outerwear of length code 3 in the Yoked style draws no back hem
                            ' shape here when the train style is not 1.
                            If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyle.StyleName = "Yoked" Then

                            Else
                                modDrawHemShapes.SkirtBackPrincessHemShapes(CenterHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                            End If
                    End Select
                End If
            Case Else
                Select Case udtStyle.TrainStyle
                    Case 1
                        modTrainStyles.CutOnTrainPrincessBack(CenterHem, BCenterHem, BSideHem)
                        modDrawHemShapes.SkirtBackPrincessHemShapes(CenterHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                    Case Else
                        modDrawHemShapes.SkirtBackPrincessHemShapes(CenterHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                End Select
        End Select

    End Sub

    Friend Sub SheathPrincessFlaredSkirtFront(ByVal DartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double)

        Dim P1 As modStructures.Point2d
        Dim P2 As modStructures.Point2d
        Dim FSideHemLength As Double

        ' Any exception in the drawing below goes to GeneralError with this method's name;
        ' whatever was drawn before the failure stays on the drawing.
        Try
            ' Starts as the finished length below the waist; the center front extension is taken
            ' off after the hemline is computed.
            FrontFinLength = -udtSetting.FinLength

            FLDartPoint.X = DartPoint.X
            FLDartPoint.Y = -udtSetting.LFDartLength

            ' No body-side test: the hip and side hem are placed to the left of center front.
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
            'Define the side hemline to extend to the center hemline and call CalcFrontSkirtInt
            FSideHem.X = -FHip
            FSideHem.Y = FSideHemLength
            ' The side panel is drawn on layer setting 7, using the module's layer fields.
            GetLayer(iLayerNum, colLayerColor, 7)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' The extension lowers the finished Y further: FinLength 24 with CfExtension 1 gives
            ' -25.
            FrontFinLength = FrontFinLength - udtSetting.CfExtension
            'Get Side front points
            SideFrontHem.X = FLDartPoint.X   'End point of the EF line
            SideFrontHem.Y = FrontFinLength  'Y value of the EF line
            ' If the finished hem is at or above the dart tip, the tip rises 0.5: FinLength 3
            ' gives a hem at -3, which is at or above a tip at -4, so the tip moves to -3.5.
            If SideFrontHem.Y >= FLDartPoint.Y Then FLDartPoint.Y = FLDartPoint.Y + 0.5

            ' No flare depth: the side seam pivots at the waist and the side-front edge pivots at
            ' the dart tip. Each turn uses a third of HemFlare, with opposite signs, so the two
            ' edges of the panel spread apart.
            If udtSetting.FlareDepth = 0 Then
                P2.X = FLDartPoint.X
                P2.Y = FLDartPoint.Y
                P1.X = FSideWaist.X
                P1.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)
                ' The dart leg from the waist to the tip is drawn only when the garment is not
                ' outerwear; the tip marking is always drawn.
                If Not giGarmentType = 3 Then AddLineBP(WaistLeftDart, FLDartPoint)

                FilledRectangleMarking(FLDartPoint)

                LegLength = LINELENGTH(FSideHem, FSideWaist)
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                ' Without a center extension, the turned side hem is levelled to the center hem Y,
                ' so the hemline drawn later is horizontal.
                If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ' The side-front edge runs from the dart tip to SideFrontHem, is turned by
                ' +dAngle, and is then levelled to the center hem Y.
                LegLength = LINELENGTH(P2, SideFrontHem)
                LinePt(P2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                SideFrontHem.Y = CfHem.Y
                AddLineBP(P2, SideFrontHem)

            Else
                ' The flare starts on the waist-hip curve at FlareDepth; P1 is that start point,
                ' and the lower seam pivots about it.
                If udtSetting.FlareDepth < udtSetting.HipDepth Then
                    P2.X = FLDartPoint.X
                    P2.Y = FLDartPoint.Y
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, P1)
                    dpP1.X = P1.X
                    dpP1.Y = P1.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, P1)
                    dpP1.X = P1.X
                    dpP1.Y = SideFrontHem.Y
                    dAngle = INCHtoRAD(P1, dpP1, udtSetting.HemFlare / 3)
                    LegLength = LINELENGTH(P1, dpP1)
                    LinePt(P1, dpP1, LegLength, -dAngle, FSideHem)
                    If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
                    AddLineBP(P1, FSideHem)

                    ' When the flare starts at or below the dart tip, the dart edge runs straight
                    ' from the tip down to P2 at the flare-start height and turns from there.
                    ' Otherwise it turns from the tip itself.
                    If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                        P2.X = FLDartPoint.X
                        P2.Y = P1.Y
                        LegLength = LINELENGTH(P2, SideFrontHem)
                        LinePt(P2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                        If Not giGarmentType = 3 Then AddLineBP(WaistLeftDart, FLDartPoint)
                        SideFrontHem.Y = CfHem.Y
                        AddLineBP(FLDartPoint, P2)
                        AddLineBP(P2, SideFrontHem)
                        FilledRectangleMarking(FLDartPoint)
                    Else
                        P2.X = FLDartPoint.X
                        P2.Y = FLDartPoint.Y
                        LegLength = LINELENGTH(P2, SideFrontHem)
                        LinePt(P2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                        If Not giGarmentType = 3 Then AddLineBP(WaistLeftDart, FLDartPoint)
                        SideFrontHem.Y = CfHem.Y
                        AddLineBP(P2, SideFrontHem)
                        FilledRectangleMarking(FLDartPoint)
                    End If
                Else
                    If udtSetting.FlareDepth = udtSetting.HipDepth Then
                        ' The flare starts at the hip; P1 is the hip point, and the dart-side
                        ' pivot P2 is either at hip height or at the dart tip, as in the previous
                        ' case.
                        P2.X = FLDartPoint.X
                        P2.Y = -udtSetting.LFDartLength
                        P1.X = FSideHip.X
                        P1.Y = FSideHip.Y
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                        dpP1.X = P1.X
                        dpP1.Y = SideFrontHem.Y
                        dAngle = INCHtoRAD(P1, dpP1, udtSetting.HemFlare / 3)
                        LegLength = LINELENGTH(P1, dpP1)
                        LinePt(P1, dpP1, LegLength, -dAngle, FSideHem)
                        If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
                        AddLineBP(P1, FSideHem)
                        If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                            P2.Y = FSideHip.Y
                            LegLength = LINELENGTH(P2, SideFrontHem)
                            LinePt(P2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                            If Not giGarmentType = 3 Then AddLineBP(WaistLeftDart, FLDartPoint)
                            AddLineBP(FLDartPoint, P2)
                            SideFrontHem.Y = CfHem.Y
                            AddLineBP(P2, SideFrontHem)
                            FilledRectangleMarking(FLDartPoint)
                        Else
                            P2.Y = FLDartPoint.Y
                            LegLength = LINELENGTH(P2, SideFrontHem)
                            LinePt(P2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                            If Not giGarmentType = 3 Then AddLineBP(WaistLeftDart, FLDartPoint)
                            SideFrontHem.Y = CfHem.Y
                            AddLineBP(P2, SideFrontHem)
                            FilledRectangleMarking(FLDartPoint)
                        End If
                    Else
                        ' The flare starts FlareDepth - HipDepth below the hip on the hip-to-hem
                        ' line. The dart edge stays straight down to that height in P2 before
                        ' turning.
                        If udtSetting.FlareDepth > udtSetting.HipDepth Then
                            dpP1.X = FSideHip.X
                            dpP1.Y = FSideHip.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHip)
                            Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, P1)
                            AddLineBP(FSideHip, P1)
                            dpP1.X = P1.X
                            dpP1.Y = SideFrontHem.Y
                            dAngle = INCHtoRAD(P1, dpP1, udtSetting.HemFlare / 3)
                            LegLength = LINELENGTH(P1, dpP1)
                            LinePt(P1, dpP1, LegLength, -dAngle, FSideHem)
                            If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y

                            AddLineBP(P1, FSideHem)
                            AddLineBP(WaistLeftDart, FLDartPoint)
                            FilledRectangleMarking(FLDartPoint)
                            P2.X = FLDartPoint.X
                            P2.Y = P1.Y
                            AddLineBP(FLDartPoint, P2)
                            LegLength = LINELENGTH(P2, SideFrontHem)
                            LinePt(P2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                            SideFrontHem.Y = CfHem.Y
                            AddLineBP(P2, SideFrontHem)
                        End If
                    End If
                End If
            End If


            ' With a center front extension the side-panel hem is an arc whose middle point lies
            ' 0.25 left of SideFrontHem; otherwise it is a straight hemline. Either way its length
            ' starts gdFHemline.
            If udtSetting.CfExtension <> 0 Then
                dpP0.X = SideFrontHem.X - 0.25
                dpP0.Y = SideFrontHem.Y
                AddArcBP(SideFrontHem, dpP0, FSideHem)
                gdFHemline = LENGTHOFARC(SideFrontHem, dpP0, FSideHem)
            Else
                DrawHemline(FSideHem, SideFrontHem)
                gdFHemline = LINELENGTH(FSideHem, SideFrontHem)
            End If

            ' The center front panel and its dart edge are drawn on layer setting 1.
            GetLayer(iLayerNum, colLayerColor, 1)
            'Front darts

            If udtSetting.FlareDepth = 0 Then
                ' The center panel edge drops from the dart tip and turns by -dAngle, the same
                ' angle used for the side panel, so the dart edges on both sides of the seam
                ' match.
                If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                FCenterHem.X = FLDartPoint.X
                FCenterHem.Y = FrontFinLength
                LegLength = LINELENGTH(FLDartPoint, FCenterHem)
                LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                FCenterHem.Y = CfHem.Y
                AddLineBP(FLDartPoint, FCenterHem)
            Else
                ' With a flare depth down to the dart length, the edge turns from the dart tip;
                ' this path keeps the turned end's own Y instead of levelling it to the center
                ' hem.
                If udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                    If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, FLDartPoint)
                    FilledRectangleMarking(FLDartPoint)
                    FCenterHem.X = FLDartPoint.X
                    FCenterHem.Y = FrontFinLength
                    LegLength = LINELENGTH(FLDartPoint, FCenterHem)
                    LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                    AddLineBP(FLDartPoint, FCenterHem)
                Else
                    If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, FLDartPoint)
                    FilledRectangleMarking(FLDartPoint)
                    ' P2 still holds the flare-start point on the dart line from the side-panel
                    ' section, so this straight segment and the turn depend on that section having
                    ' run first.
                    AddLineBP(FLDartPoint, P2)
                    FCenterHem.X = P2.X
                    FCenterHem.Y = FrontFinLength
                    LegLength = LINELENGTH(P2, FCenterHem)
                    LinePt(P2, FCenterHem, LegLength, -dAngle, FCenterHem)
                    FCenterHem.Y = CfHem.Y
                    AddLineBP(P2, FCenterHem)
                End If
            End If

            Select Case udtStyle.TrainStyle
                Case 2
                    ' Train style 2 passes every hem point, with P1 and P2 from above, to the
                    ' flared princess train routine.
                    CutOnTrainFlaredPrincessFront(CfHem, FCenterHem, SideFrontHem, P2, P1, FSideHem)
                Case Else
                    modMarkings.DrawHemline(CfHem, FCenterHem)
                    ' The center panel's hem length is added to the side-panel length already in
                    ' gdFHemline.
                    gdFHemline = gdFHemline + LINELENGTH(CfHem, FCenterHem)
                    'Draw Hemline for side front skirt
                    If udtSetting.SeamAll > 0 Then DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, P1, FCenterHem, SideFrontHem, FSideHem)
            End Select

        Catch ex As System.Exception
            Dim Sub_Name As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            modErrorCodes.GeneralError(Sub_Name, ex)
        End Try
    End Sub

    Friend Sub SheathPrincessFlaredSkirtBack(ByVal BUDartPoint As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BHip As Double)

        Dim P1 As modStructures.Point2d
        Dim P2 As modStructures.Point2d

        Try
            Select Case udtStyle.StyleName
                Case "15th Kirtle"
                    ' The 15th Kirtle style adds the train to the finished back length: FinLength
                    ' 40 with TrainLength 10 gives -50.
                    BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)
                Case Else
                    BackFinLength = -udtSetting.FinLength
            End Select


            BLDartPoint.X = BUDartPoint.X
            BLDartPoint.Y = -udtSetting.LBDartLength

            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
            'Calculate hemline point
            GetLayer(iLayerNum, colLayerColor, 8)

            ' The back hemline is computed into the module's CbHem and BSideHem, using the side-0
            ' hip placement; then the center back extension is taken off BackFinLength.
            CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
            BackFinLength = BackFinLength - udtSetting.CbExtension
            'Get Side front points
            SideBackHem.X = BLDartPoint.X   'End point of the EF line
            SideBackHem.Y = BackFinLength  'Y value of the EF line
            ' As on the front, the back dart tip rises 0.5 when the finished hem is at or above
            ' it.
            If SideBackHem.Y >= BLDartPoint.Y Then BLDartPoint.Y = BLDartPoint.Y + 0.5

            If udtSetting.FlareDepth = 0 Then
                P2.X = BLDartPoint.X
                P2.Y = BLDartPoint.Y
                P1.X = BSideWaist.X
                P1.Y = BSideWaist.Y
                dpP1.X = BSideWaist.X
                dpP1.Y = SideBackHem.Y
                ' The back turns use the signs opposite to the front: the side seam turns by
                ' +dAngle and the side-back edge by -dAngle. Back dart tips get circle markings.
                dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
                If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                LegLength = LINELENGTH(BSideHem, BSideWaist)
                LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                ' Without a center back extension, the turned side hem is levelled to the center
                ' back hem Y.
                If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                LegLength = LINELENGTH(P2, SideBackHem)
                LinePt(P2, SideBackHem, LegLength, -dAngle, SideBackHem)
                SideBackHem.Y = CbHem.Y
                AddLineBP(P2, SideBackHem)
            Else
                ' Same flare-depth cases as the front, with P1 the back flare start and P2 the
                ' pivot on the dart line.
                If udtSetting.FlareDepth < udtSetting.HipDepth Then
                    P2.X = BLDartPoint.X
                    P2.Y = BLDartPoint.Y
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, P1)
                    dpP1.X = P1.X
                    dpP1.Y = P1.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, P1)
                    dpP1.X = P1.X
                    dpP1.Y = SideBackHem.Y
                    dAngle = INCHtoRAD(P1, dpP1, udtSetting.HemFlare / 3)
                    LegLength = LINELENGTH(P1, dpP1)
                    LinePt(P1, dpP1, LegLength, dAngle, BSideHem)
                    If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
                    AddLineBP(P1, BSideHem)

                    If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                        P2.X = BLDartPoint.X
                        P2.Y = P1.Y
                        LegLength = LINELENGTH(P2, SideBackHem)
                        LinePt(P2, SideBackHem, LegLength, -dAngle, SideBackHem)
                        If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, BLDartPoint)
                        SideBackHem.Y = CbHem.Y
                        AddLineBP(BLDartPoint, P2)
                        AddLineBP(P2, SideBackHem)
                        FilledCircleMarking(BLDartPoint)
                    Else
                        P2.X = BLDartPoint.X
                        P2.Y = BLDartPoint.Y
                        LegLength = LINELENGTH(P2, SideBackHem)
                        LinePt(P2, SideBackHem, LegLength, -dAngle, SideBackHem)
                        If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, BLDartPoint)
                        SideBackHem.Y = CbHem.Y
                        AddLineBP(P2, SideBackHem)
                        FilledCircleMarking(BLDartPoint)
                    End If
                Else
                    If udtSetting.FlareDepth = udtSetting.HipDepth Then
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y + 0.25
                        AddArcBP(BSideWaist, dpP1, BSideHip)
                        dpP1.X = BSideHip.X
                        dpP1.Y = SideBackHem.Y
                        dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
                        LegLength = LINELENGTH(BSideHip, dpP1)
                        LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                        If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
                        AddLineBP(BSideHip, BSideHem)
                        If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                            P2.X = BLDartPoint.X
                            P2.Y = BSideHip.Y
                            LegLength = LINELENGTH(P2, SideBackHem)
                            LinePt(P2, SideBackHem, LegLength, -dAngle, SideBackHem)
                            AddLineBP(WaistRightDart, BLDartPoint)
                            AddLineBP(BLDartPoint, P2)
                            SideBackHem.Y = CbHem.Y
                            AddLineBP(P2, SideBackHem)
                            FilledCircleMarking(BLDartPoint)
                        Else
                            P2.Y = BLDartPoint.Y
                            LegLength = LINELENGTH(P2, SideBackHem)
                            LinePt(P2, SideBackHem, LegLength, -dAngle, SideBackHem)
                            AddLineBP(WaistRightDart, BLDartPoint)
                            SideBackHem.Y = CbHem.Y
                            AddLineBP(P2, SideBackHem)
                            FilledCircleMarking(BLDartPoint)
                        End If
                    Else
                        If udtSetting.FlareDepth > udtSetting.HipDepth Then
                            dpP1.X = BSideHip.X
                            dpP1.Y = BSideHip.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHip)
                            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, P1)
                            AddLineBP(BSideHip, P1)
                            dpP1.X = P1.X
                            dpP1.Y = SideBackHem.Y
                            dAngle = INCHtoRAD(P1, dpP1, udtSetting.HemFlare / 3)
                            LegLength = LINELENGTH(P1, dpP1)
                            LinePt(P1, dpP1, LegLength, dAngle, BSideHem)
                            If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
                            AddLineBP(P1, BSideHem)
                            AddLineBP(WaistRightDart, BLDartPoint)
                            FilledCircleMarking(BLDartPoint)
                            P2.X = BLDartPoint.X
                            P2.Y = P1.Y
                            AddLineBP(BLDartPoint, P2)
                            LegLength = LINELENGTH(P2, SideBackHem)
                            LinePt(P2, SideBackHem, LegLength, -dAngle, SideBackHem)
                            SideBackHem.Y = CbHem.Y
                            AddLineBP(P2, SideBackHem)
                        End If
                    End If
                End If
            End If

            ' With an extension, the side-back hem is an arc from BSideHem through a point 0.25
            ' right of SideBackHem; otherwise it is a straight hemline. Either length gets
            ' gdBHemlineExt added.
            If udtSetting.CbExtension <> 0 Then
                dpP0.X = SideBackHem.X + 0.25
                dpP0.Y = SideBackHem.Y
                AddArcBP(BSideHem, dpP0, SideBackHem)
                gdBHemline = LENGTHOFARC(SideBackHem, dpP0, BSideHem) + gdBHemlineExt
            Else
                DrawHemline(BSideHem, SideBackHem)
                gdBHemline = LINELENGTH(SideBackHem, BSideHem) + gdBHemlineExt
            End If

            ' The center back panel goes on layer setting 2.
            GetLayer(iLayerNum, colLayerColor, 2)
            If udtSetting.FlareDepth = 0 Then
                If Not giGarmentType = 3 Then AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                BCenterHem.X = BLDartPoint.X
                BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                BCenterHem.Y = CbHem.Y
                AddLineBP(BLDartPoint, BCenterHem)
            Else
                If udtSetting.FlareDepth <= udtSetting.LBDartLength Then
                    AddLineBP(WaistLeftDart, BLDartPoint)
                    FilledCircleMarking(BLDartPoint)
                    BCenterHem.X = BLDartPoint.X
                    BCenterHem.Y = BackFinLength
                    LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                    LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                    BCenterHem.Y = CbHem.Y
                    AddLineBP(BLDartPoint, BCenterHem)
                Else
                    AddLineBP(WaistLeftDart, BLDartPoint)
                    FilledCircleMarking(BLDartPoint)
                    ' Only P2's X is set here; its Y is the flare-start height stored in the
                    ' side-back section, which must run first.
                    P2.X = BLDartPoint.X
                    AddLineBP(BLDartPoint, P2)
                    BCenterHem.X = P2.X
                    BCenterHem.Y = BackFinLength
                    LegLength = LINELENGTH(P2, BCenterHem)
                    LinePt(P2, BCenterHem, LegLength, dAngle, BCenterHem)
                    BCenterHem.Y = CbHem.Y
                    AddLineBP(P2, BCenterHem)
                End If
            End If

            Select Case udtStyle.TrainStyle
                Case 2
                    CutOnTrainFlaredPrincessBack(CbHem, BCenterHem, SideBackHem, P2, P1, BSideHem)
                Case Else
                    ' The center back hem point is reset to center back at the finished back
                    ' length, so the center hemline starts there whatever the hemline routine
                    ' stored.
                    CbHem.X = -gdBodyWidth
                    CbHem.Y = BackFinLength
                    modMarkings.DrawHemline(CbHem, BCenterHem)
                    ' The center segment's length is kept in the shared gdHemLength and added to
                    ' gdBHemline.
                    gdHemLength = LINELENGTH(CbHem, BCenterHem)
                    gdBHemline = gdBHemline + gdHemLength
                    'Draw Hemline for side back skirt
                    If udtSetting.SeamAll > 0 Then DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, P1, BCenterHem, SideBackHem, BSideHem)
            End Select

        Catch ex As System.Exception
            Dim Sub_Name As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            modErrorCodes.GeneralError(Sub_Name, ex)
        End Try
    End Sub

    Friend Sub SheathStraightSkirtForWaist(ByVal FUDartPoint As modStructures.Point2d, ByVal dAngle As Double, ByVal FSideWaist As Modstructures.Point2d)

        ' Layer setting 1, using the module's layer fields; this routine takes no layer
        ' parameters.
        GetLayer(iLayerNum, colLayerColor, 1)
        ' The waist and hip measures are fetched into the module fields FWaist, BWaist, FHip and
        ' BHip; FHip then places the side hip below.
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' A local FCenterHem hides the module field, so the center hem point built here stays
        ' within this routine.
        Dim FCenterHem As modStructures.Point2d

        Select Case giGarmentType
            Case 3
                ' Outerwear stops at the raised waist line: HipDepth 8 with RaiseWaist 2 gives -6,
                ' and the seam allowance doubles as the hem allowance. Other garments use
                ' FinLength and HemWidth.
                FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                HemAllowance = udtSetting.SeamAll
            Case Else
                HemAllowance = udtSetting.HemWidth
                FrontFinLength = -udtSetting.FinLength
        End Select

        ' WaistFit 3 gives a vertical side seam at the waist X; otherwise the hip and hem sit at
        ' -FHip, left of center front.
        If udtStyle.WaistFit = 3 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideWaist.X
            FSideHem.Y = FrontFinLength
        Else
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
        End If

        ' The first two cases have the same body, for a hem above the dart tip and above the hip.
        ' The third case handles a hem below the hip.
        If FrontFinLength >= -udtSetting.LFDartLength Then 'waist above FLDartPoint.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' The hip point, and a helper point 0.25 above it, are turned about the dart point by
            ' -dAngle, the angle passed in, before the seam is measured.
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)
            ' The seam arc's middle point and the hem point are found along the turned waist-hip
            ' curve at the finished length and 0.25 less: with FrontFinLength -6 these are 5.75
            ' and 6.
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength), FSideHem)
            ' Straight-or-arc choice as elsewhere, but comparing the waist with the turned hip X.
            If (FSideWaist.X < FSideHip.X) Then
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            ElseIf (Math.Abs(FSideHip.X - FSideWaist.X) < 0.1) Then
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHem)
            End If
        Else
            If FrontFinLength >= -udtSetting.HipDepth Then 'waist above FLDartPoint.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
                LegLength = LINELENGTH(FUDartPoint, FSideHip)
                LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)
                LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
                LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength), FSideHem)
                If (FSideWaist.X < FSideHip.X) Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ElseIf (Math.Abs(FSideHip.X - FSideWaist.X) < 0.1) Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                ' Below the hip, the hem point is turned about the dart point as well, and the
                ' seam is drawn waist-to-hip and then hip-to-hem.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
                LegLength = LINELENGTH(FUDartPoint, FSideHip)
                LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)
                If (FSideWaist.X < dpP1.X) Then
                    AddLineBP(FSideWaist, FSideHip)
                ElseIf (Math.Abs(dpP1.X - FSideWaist.X) < 0.1) Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
                LegLength = LINELENGTH(FUDartPoint, FSideHem)
                LinePt(FUDartPoint, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSideHip, FSideHem)
            End If
        End If 'FrontFinLength

        'Draws center front hemline
        'Adds dart intersection FUDartPoint to waist
        FCenterHem.X = 0
        FCenterHem.Y = FrontFinLength
        ' With a hemline treatment other than Godets, the hem segments are plain lines; otherwise
        ' they are drawn as hemlines.
        If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
            AddLineBP(gdpRightDartInt1, FCenterHem)
            AddLineBP(gdpLeftDartInt1, FSideHem)
        Else
            DrawHemline(gdpRightDartInt1, FCenterHem)
            DrawHemline(gdpLeftDartInt1, FSideHem)
        End If
        ' On the left half FUDartPoint.X is negative, so subtracting it adds the center-to-dart
        ' span: a 6-unit side segment with the dart at -3 gives 9 plus gdFHemlineExt.
        gdFHemline = LINELENGTH(gdpLeftDartInt1, FSideHem) - FUDartPoint.X + gdFHemlineExt

        'draw hemline allowance for straight skirt
        If udtSetting.SeamAll > 0 Then
            ' The hem allowance is drawn only for the treatments "None" and "Godets". At center
            ' front it is a rectangle SeamAll outside the right dart intersection and HemAllowance
            ' deep.
            If udtStyleText.HemlineTreatment = "None" Or udtStyleText.HemlineTreatment = "Godets" Then
                dpP0.X = gdpRightDartInt1.X - udtSetting.SeamAll
                dpP0.Y = FrontFinLength
                dpP1.X = gdpRightDartInt1.X - udtSetting.SeamAll
                dpP1.Y = FrontFinLength - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = gdpRightDartInt1.X - udtSetting.SeamAll
                dpP0.Y = FrontFinLength - HemAllowance
                dpP1.X = 0
                dpP1.Y = FrontFinLength - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                ' Locate is given a negative SeamAll and writes back into the shared
                ' gdpLeftDartInt1 and into FSideHem, so both are replaced here; later readers see
                ' the shifted points.
                Locate(gdpLeftDartInt1, FSideHem, -udtSetting.SeamAll, gdpLeftDartInt1)
                Locate(FSideHem, gdpLeftDartInt1, -udtSetting.SeamAll, FSideHem)
                Locate(gdpLeftDartInt1, FSideHem, HemAllowance, P0)
                Locate(FSideHem, gdpLeftDartInt1, HemAllowance, P1)
                ' The corner points are turned by gdRAngle in opposite directions at the two ends,
                ' so the allowance box hangs below the slanted side hem segment.
                LinePt(gdpLeftDartInt1, P0, HemAllowance, gdRAngle, P0)
                LinePt(FSideHem, P1, HemAllowance, -gdRAngle, P1)
                DrawHemlineSeam(P0, P1)
                DrawHemlineSeam(gdpLeftDartInt1, P0)
                DrawHemlineSeam(FSideHem, P1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Right-half mirror of the straight for-waist routine: the hip sits at +FHip, the turns use
    ''' +dAngle, and the straight-line test is waist X greater than hip X.
    ''' </summary>
    Friend Sub SheathRightStraightSkirtForWaist(ByVal DartPoint As modStructures.Point2d, ByVal dAngle As Double, ByVal FSideWaist As modstructures.Point2d)

        GetLayer(iLayerNum, colLayerColor, 1)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Dim FCenterHem As modstructures.Point2d

        Select Case giGarmentType
            Case 3
                FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                HemAllowance = udtSetting.SeamAll
            Case Else
                HemAllowance = udtSetting.HemWidth
                FrontFinLength = -udtSetting.FinLength
        End Select

        If udtStyle.WaistFit = 3 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideWaist.X
            FSideHem.Y = FrontFinLength
        Else
            FSideHip.X = FHip
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FHip
            FSideHem.Y = FrontFinLength
        End If

        If FrontFinLength >= -udtSetting.LFDartLength Then 'waist above FLDartPoint.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(DartPoint, FSideHip)
            LinePt(DartPoint, FSideHip, LegLength, dAngle, FSideHip)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength), FSideHem)
            If (FSideWaist.X > FSideHip.X) Then
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            ElseIf (Math.Abs(FSideHip.X - FSideWaist.X) < 0.1) Then
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHem)
            End If
        Else
            If FrontFinLength >= -udtSetting.HipDepth Then 'waist above FLDartPoint.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LegLength = LINELENGTH(DartPoint, dpP1)
                LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
                LegLength = LINELENGTH(DartPoint, FSideHip)
                LinePt(DartPoint, FSideHip, LegLength, dAngle, FSideHip)
                LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
                LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength), FSideHem)
                If (FSideWaist.X > FSideHip.X) Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ElseIf (Math.Abs(FSideHip.X - FSideWaist.X) < 0.1) Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LegLength = LINELENGTH(DartPoint, dpP1)
                LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
                LegLength = LINELENGTH(DartPoint, FSideHip)
                LinePt(DartPoint, FSideHip, LegLength, dAngle, FSideHip)
                If (FSideWaist.X > dpP1.X) Then
                    AddLineBP(FSideWaist, FSideHip)
                ElseIf (Math.Abs(dpP1.X - FSideWaist.X) < 0.1) Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
                LegLength = LINELENGTH(DartPoint, FSideHem)
                LinePt(DartPoint, FSideHem, LegLength, dAngle, FSideHem)
                AddLineBP(FSideHip, FSideHem)
            End If
        End If 'FrontFinLength

        'Draws center front hemline
        'Adds dart intersection FUDartPoint to waist
        Select Case udtStyle.FWaistStyle
            ' Front waist style 1: straight hemlines, and the dart X, positive on this half, is
            ' added to the side segment: 6 plus a dart at 3 gives 9 plus the extension.
            Case 1
                FCenterHem.X = 0
                FCenterHem.Y = FrontFinLength
                DrawHemline(gdpRightDartInt1, FCenterHem)
                DrawHemline(gdpLeftDartInt1, FSideHem)
                gdFHemline = LINELENGTH(gdpLeftDartInt1, FSideHem) + DartPoint.X + gdFHemlineExt
            ' Front waist style 2: the side hem is a plain line and the center part an arc from
            ' the right dart intersection to center front; gdFHemline is not updated on this path.
            Case 2
                FCenterHem.X = 0
                FCenterHem.Y = FrontFinLength
                AddLineBP(gdpLeftDartInt1, FSideHem)
                dpP1.X = FSideHem.X - 0.25
                dpP1.Y = FSideHem.Y
                ' The arc's middle point is found 0.25 along the dart-to-hem curve. If that lands
                ' right of the dart intersection it is found again at -0.25, then lifted 0.1.
                LocatePtArc(gdpRightDartInt1, dpP1, FSideHem, 0.25, dpP1)
                If (dpP1.X > gdpRightDartInt1.X) Then LocatePtArc(gdpRightDartInt1, dpP1, FSideHem, -0.25, dpP1)
                dpP1.Y = dpP1.Y + 0.1
                AddArcBP(gdpRightDartInt1, dpP1, FCenterHem)

        End Select

        'draw hemline allowance for straight skirt
        If udtSetting.SeamAll > 0 Then
            ' The hem allowance is drawn only for waist style 1, with the offsets mirrored
            ' (+SeamAll) for the right half; it too replaces gdpLeftDartInt1 and FSideHem.
            Select Case udtStyle.FWaistStyle
                Case 1
                    dpP0.X = gdpRightDartInt1.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = gdpRightDartInt1.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = gdpRightDartInt1.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    Locate(gdpLeftDartInt1, FSideHem, -udtSetting.SeamAll, gdpLeftDartInt1)
                    Locate(FSideHem, gdpLeftDartInt1, -udtSetting.SeamAll, FSideHem)
                    Locate(gdpLeftDartInt1, FSideHem, HemAllowance, P0)
                    Locate(FSideHem, gdpLeftDartInt1, HemAllowance, P1)
                    LinePt(gdpLeftDartInt1, P0, HemAllowance, -gdRAngle, P0)
                    LinePt(FSideHem, P1, HemAllowance, gdRAngle, P1)
                    DrawHemlineSeam(P0, P1)
                    DrawHemlineSeam(gdpLeftDartInt1, P0)
                    DrawHemlineSeam(FSideHem, P1)
            End Select
        End If
    End Sub

    Friend Sub SheathFlaredSkirtForWaist(ByVal DartPoint As modStructures.Point2d, ByVal dAngle As Double, ByVal FSideWaist As modstructures.Point2d, ByVal FHip As Double)
        ' HemAllowance is not assigned here; it carries whatever a straight for-waist routine last
        ' stored, and the allowance below depends on it.
        GetLayer(iLayerNum, colLayerColor, 1)
        FrontFinLength = -udtSetting.FinLength
        Select Case giFBodySide
            Case 0
                FSideHem.X = -FHip
                FSideHem.Y = FrontFinLength
            Case 1
                FSideHem.X = FHip
                FSideHem.Y = FrontFinLength
        End Select

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf
        ' dFlareAngle comes from HemFlare measured over a vertical line the length of the center
        ' front measure.
        dFlareAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
        dpP0.X = DartPoint.X
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        ' A straight hemline runs from the dart X to center front at the finished length.
        DrawHemline(dpP0, dpP1)
        Select Case giFBodySide
            Case 0
                ' Left half: the hem point is turned twice, first about the dart point by -dAngle,
                ' then about the side waist by -dFlareAngle. A center hem point is also turned
                ' about the dart.
                dpP0.X = DartPoint.X
                dpP0.Y = FrontFinLength
                LegLength = LINELENGTH(DartPoint, dpP0)
                LinePt(DartPoint, dpP0, LegLength, -dAngle, FCenterHem)
                LegLength = LINELENGTH(DartPoint, FSideHem)
                LinePt(DartPoint, FSideHem, LegLength, -dAngle, FSideHem)
                LegLength = LINELENGTH(FSideWaist, FSideHem)
                LinePt(FSideWaist, FSideHem, LegLength, -dFlareAngle, FSideHem)
            Case 1
                ' Right half: only the side hem is turned, with positive angles; no center hem
                ' point is computed here.
                dpP0.X = DartPoint.X
                dpP0.Y = FrontFinLength
                LegLength = LINELENGTH(DartPoint, dpP0)
                LegLength = LINELENGTH(DartPoint, FSideHem)
                LinePt(DartPoint, FSideHem, LegLength, dAngle, FSideHem)
                LegLength = LINELENGTH(FSideWaist, FSideHem)
                LinePt(FSideWaist, FSideHem, LegLength, dFlareAngle, FSideHem)
        End Select

        ' The hem curve starts at the shared left dart intersection, which replaces whatever
        ' FCenterHem held.
        FCenterHem.X = gdpLeftDartInt1.X
        FCenterHem.Y = gdpLeftDartInt1.Y
        If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)

        Select Case giFBodySide
            Case 0
                ' The curve's middle point is found 0.25 up the side seam from the hem and then
                ' turned by gdRAngle, giving a point off the seam line.
                Locate(FSideHem, FSideWaist, 0.25, P0)
                LinePt(FSideHem, P0, 0.25, -gdRAngle, P0)
            Case 1
                Locate(FSideHem, FSideWaist, 0.25, P0)
                LinePt(FSideHem, P0, 0.25, gdRAngle, P0)
        End Select

        DrawHemlineCurve(FSideHem, P0, FCenterHem)
        ' As in the straight version, the center-to-dart span, the size of DartPoint.X, is added
        ' to the curve length.
        gdFHemline = LENGTHOFARC(FCenterHem, P0, FSideHem) + Math.Abs(DartPoint.X) + gdFHemlineExt

        If udtSetting.SeamAll > 0 Then
            ' At center front the allowance is a rectangle from SeamAll left of the dart X to
            ' center, HemAllowance deep.
            dpP0.X = DartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = 0
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = DartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = DartPoint.X - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            ' The curved allowance corner is found HemAllowance along the hem curve and turned
            ' square to it; P2 and P3 are its ends, set in by SeamAll.
            LocatePtArc(FCenterHem, P0, FSideHem, HemAllowance, P1)
            LinePt(FCenterHem, P1, HemAllowance, gdRAngle, P1)
            Locate(FCenterHem, P1, udtSetting.SeamAll, P2)
            LinePt(FCenterHem, P2, udtSetting.SeamAll, gdRAngle, P2)
            Locate(P1, FCenterHem, udtSetting.SeamAll, P3)
            LinePt(P1, P3, udtSetting.SeamAll, -gdRAngle, P3)
            DrawHemlineSeam(P2, P3)

            ' Along the side seam the allowance uses HemWidth directly rather than HemAllowance:
            ' dpP1 extends past the hem, and P0 and P4 are squared off by SeamAll.
            Locate(FSideHem, FSideWaist, -udtSetting.HemWidth, dpP1)
            Locate(FSideHem, FSideWaist, udtSetting.SeamAll, P4)
            LinePt(FSideHem, P4, udtSetting.SeamAll, gdRAngle, P4)
            Locate(dpP1, FSideHem, udtSetting.SeamAll, P0)
            LinePt(dpP1, P0, udtSetting.SeamAll, gdRAngle, P0)
            DrawHemlineSeam(P0, P4)
            DrawHemlineCurve(P0, dpP1, P3)

        End If
    End Sub

    Friend Sub SheathPrincessPanelStraightSkirtFront(ByVal WaistRightDart As modstructures.Point2d, ByVal WaistLeftDart As modstructures.Point2d, ByVal SideWaistRightDart As modstructures.Point2d, ByVal SideWaistLeftDart As modstructures.Point2d, _
                                ByVal FUDartPoint As modstructures.Point2d, ByVal SideFUDartPoint As modstructures.Point2d, _
                                ByVal FSideWaist As modstructures.Point2d, ByVal FHip As Double)
        Dim CenterHem As modstructures.Point2d
        Dim FSidePanelHem As modstructures.Point2d
        Dim FSideHemLength As Double

        ' WaistFit 3 gives a vertical seam; FSideHemLength has no assignment, so the side hem
        ' starts at Y = 0 before the hemline routine.
        If udtStyle.WaistFit = 3 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideWaist.X
            FSideHem.Y = FSideHemLength
        Else
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
        End If
        ' The center hem goes into the local CenterHem; there is no fish-tail or component-flag
        ' branch in this routine.
        CalcFrontSkirtHemline(CenterHem, FSideHip, FSideHem)
        'Get the front dart length
        FLDartPoint.X = FUDartPoint.X
        ' The dart tip starts at the front dart length and rises to 0.5 above the center hem when
        ' the hem is higher.
        FLDartPoint.Y = -udtSetting.LFDartLength
        'Check for a hemline intersection
        If CenterHem.Y > -udtSetting.LFDartLength Then FLDartPoint.Y = CenterHem.Y + 0.5
        'Get side front dart length
        SideFLDartPoint.X = SideFUDartPoint.X
        ' The side-panel dart tip takes the center dart tip's Y, including any raise above the
        ' hem.
        SideFLDartPoint.Y = FLDartPoint.Y
        'Connect center Front Hemline with Dart point
        FCenterHem.X = FLDartPoint.X
        FCenterHem.Y = CenterHem.Y
        ' The side-panel hem point sits under the side dart at the side hem's Y, as that Y stands
        ' before the adjustments below.
        FSidePanelHem.X = SideFUDartPoint.X
        FSidePanelHem.Y = FSideHem.Y
        ' The side seam is drawn on layer setting 5.
        GetLayer(iLayerNum, colLayerColor, 5)

        If FSideHem.Y >= -udtSetting.LFDartLength Then
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            ' Outside outerwear, and unless the length code is 4, the side hem Y is forced to the
            ' full finished length after the intersection step.
            If Not giGarmentType = 3 Then
                If Not udtStyle.ULength = 4 Then
                    FSideHem.Y = -udtSetting.FinLength
                End If
            End If
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If (FSideWaist.X < FSideHem.X) Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If


        Else
            If FSideHem.Y = -udtSetting.HipDepth Then
                If Not giGarmentType = 3 Then
                    If Not udtStyle.ULength = 4 Then
                        FSideHem.Y = -udtSetting.FinLength
                    End If
                End If
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    If (FSideWaist.X < FSideHem.X) Then
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                Else
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                End If
            Else
                If FSideHem.Y > -udtSetting.HipDepth Then
                    CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
                    If Not giGarmentType = 3 Then
                        If Not udtStyle.ULength = 4 Then
                            FSideHem.Y = -udtSetting.FinLength
                        End If
                    End If

                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If (FSideWaist.X < FSideHem.X) Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If

                Else
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    If Not giGarmentType = 3 Then
                        If Not udtStyle.ULength = 4 Then
                            FSideHem.Y = -udtSetting.FinLength
                        End If
                    End If
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If (FSideWaist.X < FSideHem.X) Then
                            AddLineBP(FSideWaist, FSideHip)
                        ElseIf (Math.Abs(FSideHem.X - FSideWaist.X) < 0.1) Then
                            AddLineBP(FSideWaist, FSideHip)
                        Else
                            AddArcBP(FSideWaist, dpP1, FSideHip)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHip)
                    End If

                    If udtStyle.SsBoxPleat = True Then
                        Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
                    Else
                        AddLineBP(FSideHip, FSideHem)
                    End If
                End If 'Fside Hem
            End If ' no hemline intersection
        End If

        ' One hem-shape call draws the hem and dart edges for all three panels, given every dart
        ' tip, waist dart end and hem point.
        modDrawHemShapes.SkirtFrontPrincessPanelHemShapes(CenterHem, FCenterHem, FSidePanelHem, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, FLDartPoint, SideFLDartPoint, FSideHem)

    End Sub

    Friend Sub SheathPrincessPanelStraightSkirtBack(ByVal BUDartPoint As modstructures.Point2d, ByVal SideBUDartPoint As modstructures.Point2d, ByVal WaistRightDart As modstructures.Point2d, _
                                       ByVal WaistLeftDart As modstructures.Point2d, ByVal SideWaistRightDart As modstructures.Point2d, ByVal SideWaistLeftDart As modstructures.Point2d, ByVal BSideWaist As modstructures.Point2d, _
                                       ByVal BHip As Double)
        ' For WaistFit 3 the side hem Y comes from BackFinLength, which this routine doesn't
        ' assign; it holds the value stored by an earlier back routine.
        If udtStyle.WaistFit = 3 Then
            BSideHip.X = BSideWaist.X
            BSideHip.Y = -udtSetting.HipDepth
            BSideHem.X = BSideWaist.X
            BSideHem.Y = BackFinLength
        Else
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
        End If
        Dim CenterHem As Modstructures.Point2d
        ' The center back hem goes into a local; the dart tip rises to 0.5 above it when the hem
        ' is higher than -LBDartLength.
        CalcBackSkirtHemline(CenterHem, BSideHip, BSideHem)
        'Get the front dart length
        BLDartPoint.X = BUDartPoint.X
        BLDartPoint.Y = -udtSetting.LBDartLength
        'Check for a hemline intersection
        If CenterHem.Y > -udtSetting.LBDartLength Then BLDartPoint.Y = CenterHem.Y + 0.5

        'Connect center Front Hemline with Dart point
        BCenterHem.X = BUDartPoint.X
        BCenterHem.Y = CenterHem.Y
        SideBLDartPoint.X = SideBUDartPoint.X
        ' The side-panel back dart tip shares the center dart tip's Y, set after the raise.
        SideBLDartPoint.Y = BLDartPoint.Y
        Dim BSidePanelHem As Modstructures.Point2d
        BSidePanelHem.X = SideBUDartPoint.X
        BSidePanelHem.Y = BSideHem.Y

        ' The back side seam is drawn on layer setting 6.
        GetLayer(iLayerNum, colLayerColor, 6)
        If BSideHem.Y >= -udtSetting.LBDartLength Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If Not giGarmentType = 3 Then
                If Not udtStyle.ULength = 4 Then
                    BSideHem.Y = -udtSetting.FinLength
                End If
            End If
            ' In this first case the straight-or-arc choice is made with no waist-fit check.
            If (BSideWaist.X > BSideHem.X) Then
                AddLineBP(BSideWaist, BSideHem)
            ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                AddLineBP(BSideWaist, BSideHem)
            Else
                dpP1.X = BSideHem.X
                dpP1.Y = BSideHem.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHem)
            End If
        Else
            If BSideHem.Y = -udtSetting.HipDepth Then
                If Not giGarmentType = 3 Then
                    If Not udtStyle.ULength = 4 Then
                        BSideHem.Y = -udtSetting.FinLength
                    End If
                End If
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    If (BSideWaist.X > BSideHem.X) Then
                        AddLineBP(BSideWaist, BSideHip)
                    ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        AddLineBP(BSideWaist, BSideHip)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                Else
                    ' When WaistFit is not 1 or 2, the back side hem Y is set to the finished
                    ' length.
                    If Not giGarmentType = 3 Then
                        If Not udtStyle.ULength = 4 Then
                            BSideHem.Y = -udtSetting.FinLength
                        End If
                    End If

                    If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                End If
            Else
                If BSideHem.Y > -udtSetting.HipDepth Then
                    CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                    If Not giGarmentType = 3 Then
                        If Not udtStyle.ULength = 4 Then
                            BSideHem.Y = -udtSetting.FinLength
                        End If
                    End If
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If (BSideWaist.X > BSideHem.X) Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf (Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        If Not giGarmentType = 3 Then
                            If Not udtStyle.ULength = 4 Then
                                BSideHem.Y = -udtSetting.FinLength
                            End If
                        End If
                        If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                    End If
                Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    If Not giGarmentType = 3 Then
                        If Not udtStyle.ULength = 4 Then
                            BSideHem.Y = -udtSetting.FinLength
                        End If
                    End If
                    If (BSideWaist.X > dpP1.X) Then
                        AddLineBP(BSideWaist, BSideHip)
                    Else
                        If udtStyle.WaistFit = 3 Then
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    End If

                    dpP1.X = BSideHip.X - 0.25
                    dpP1.Y = BSideHip.Y
                    ' The hip notch goes 0.25 left of the hip point before the hip-to-hem piece,
                    ' as in the princess straight back.
                    DrawNotch(BSideHip, dpP1)
                    If udtStyle.SsBoxPleat = True Then
                        Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
                    Else
                        AddLineBP(BSideHip, BSideHem)
                    End If
                End If
            End If
        End If

        ' The back hem-shape call lists the center dart ends left-then-right; the kick pleat after
        ' it is placed at Y = 0.
        modDrawHemShapes.SkirtBackPrincessPanelHemShapes(CenterHem, BCenterHem, BSidePanelHem, WaistLeftDart, WaistRightDart, SideWaistRightDart, SideWaistLeftDart, BLDartPoint, SideBLDartPoint, BSideHem)
        'Draw Kick Pleat
        If udtStyle.BKickPleat = True Then DrawBackKickPleat(0)

    End Sub
    Friend Sub SheathPrincessPanelFlaredSkirtFront(ByVal FUDartPoint As modstructures.Point2d, ByVal SideFUDartPoint As modstructures.Point2d, ByVal WaistRightDart As modstructures.Point2d, ByVal WaistLeftDart As modstructures.Point2d, _
                                                     ByVal SideWaistRightDart As modstructures.Point2d, ByVal SideWaistLeftDart As modstructures.Point2d, _
                                                     ByVal FSideWaist As modstructures.Point2d, ByVal FHip As Double)
        Dim P1 As Modstructures.Point2d
        Dim P2 As Modstructures.Point2d
        Dim FSideHemLength As Double
        Dim SideHemline As Double
        Dim Hemline As Double

        ' The finished length here has no center extension taken off.
        FrontFinLength = -udtSetting.FinLength

        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = -udtSetting.LFDartLength
        SideFLDartPoint.X = SideFUDartPoint.X
        ' Both dart tips start at the full front dart length; neither is raised above the hem in
        ' this routine.
        SideFLDartPoint.Y = -udtSetting.LFDartLength

        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        'Define the side hemline to extend to the center hemline and call CalcFrontSkirtInt
        FSideHem.X = -FHip
        ' FSideHemLength has no assignment, so the side hem is handed to the hemline routine at Y
        ' = 0.
        FSideHem.Y = FSideHemLength
        ' The side panel is drawn on layer setting 5.
        GetLayer(iLayerNum, colLayerColor, 5)
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        'Get Side front points
        SideFrontHem.X = SideFLDartPoint.X   'End point of the EF line
        SideFrontHem.Y = FrontFinLength  'Y value of the EF line
        Dim SideFsHem As Modstructures.Point2d
        ' SideFsHem is the side panel's dart-side hem point, under the side dart at the side hem
        ' Y.
        SideFsHem.X = SideFUDartPoint.X
        SideFsHem.Y = FSideHem.Y
        If udtSetting.FlareDepth = 0 Then
            P2.X = SideFLDartPoint.X
            P2.Y = SideFLDartPoint.Y
            P1.X = FSideWaist.X
            P1.Y = FSideWaist.Y
            dpP1.X = FSideWaist.X
            dpP1.Y = SideFsHem.Y
            ' The panel routines use a fifth of HemFlare per turn, against a third in the
            ' two-panel princess routines.
            dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 5)
            If Not giGarmentType = 3 Then AddLineBP(SideWaistLeftDart, SideFLDartPoint)
            FilledRectangleMarking(SideFLDartPoint)
            LegLength = LINELENGTH(FSideHem, FSideWaist)
            ' The side seam turns by -dAngle and the side-dart edge by +dAngle; the dart edge's
            ' end is then levelled to the side hem Y.
            LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            LegLength = LINELENGTH(P2, SideFsHem)
            LinePt(P2, SideFsHem, LegLength, dAngle, SideFsHem)
            SideFsHem.Y = FSideHem.Y
            AddLineBP(P2, SideFsHem)
        Else
            If udtSetting.FlareDepth < udtSetting.HipDepth Then
                P2.X = SideFLDartPoint.X
                P2.Y = SideFLDartPoint.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, P1)
                dpP1.X = P1.X
                dpP1.Y = P1.Y + 0.25
                AddArcBP(FSideWaist, dpP1, P1)
                dpP1.X = P1.X
                dpP1.Y = SideFsHem.Y
                dAngle = INCHtoRAD(P1, dpP1, udtSetting.HemFlare / 5)
                LegLength = LINELENGTH(P1, dpP1)
                LinePt(P1, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(P1, FSideHem)
                ' As in the princess flared front, a flare start at or below the dart tip makes
                ' the dart edge straight down to P2 at P1's height before it turns.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    P2.X = SideFLDartPoint.X
                    P2.Y = P1.Y
                    LegLength = LINELENGTH(P2, SideFsHem)
                    LinePt(P2, SideFsHem, LegLength, dAngle, SideFsHem)
                    SideFsHem.Y = FSideHem.Y
                    If Not giGarmentType = 3 Then AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                    AddLineBP(SideFLDartPoint, P2)
                    AddLineBP(P2, SideFsHem)
                    FilledRectangleMarking(SideFLDartPoint)
                Else
                    P2.X = SideFLDartPoint.X
                    P2.Y = SideFLDartPoint.Y
                    LegLength = LINELENGTH(P2, SideFsHem)
                    LinePt(P2, SideFsHem, LegLength, dAngle, SideFsHem)
                    SideFsHem.Y = FSideHem.Y
                    If Not giGarmentType = 3 Then AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                    AddLineBP(P2, SideFsHem)
                    FilledRectangleMarking(SideFLDartPoint)
                End If
            Else
                If udtSetting.FlareDepth = udtSetting.HipDepth Then
                    P2.X = SideFLDartPoint.X
                    P2.Y = -udtSetting.LFDartLength
                    P1.X = FSideHip.X
                    P1.Y = FSideHip.Y
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                    dpP1.X = P1.X
                    dpP1.Y = SideFsHem.Y
                    dAngle = INCHtoRAD(P1, dpP1, udtSetting.HemFlare / 5)
                    LegLength = LINELENGTH(P1, dpP1)
                    LinePt(P1, dpP1, LegLength, -dAngle, FSideHem)
                    AddLineBP(P1, FSideHem)
                    If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                        P2.Y = FSideHip.Y
                        LegLength = LINELENGTH(P2, SideFsHem)
                        LinePt(P2, SideFsHem, LegLength, dAngle, SideFsHem)
                        SideFsHem.Y = FSideHem.Y
                        If Not giGarmentType = 3 Then AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                        AddLineBP(SideFLDartPoint, P2)
                        AddLineBP(P2, SideFsHem)
                        FilledRectangleMarking(SideFLDartPoint)
                    Else
                        P2.Y = SideFLDartPoint.Y
                        LegLength = LINELENGTH(P2, SideFsHem)
                        LinePt(P2, SideFsHem, LegLength, dAngle, SideFsHem)
                        SideFsHem.Y = FSideHem.Y
                        If Not giGarmentType = 3 Then AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                        AddLineBP(P2, SideFsHem)
                        FilledRectangleMarking(SideFLDartPoint)
                    End If
                Else
                    If udtSetting.FlareDepth > udtSetting.HipDepth Then
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                        Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, P1)
                        AddLineBP(FSideHip, P1)
                        dpP1.X = P1.X
                        dpP1.Y = SideFsHem.Y
                        dAngle = INCHtoRAD(P1, dpP1, udtSetting.HemFlare / 5)
                        LegLength = LINELENGTH(P1, dpP1)
                        LinePt(P1, dpP1, LegLength, -dAngle, FSideHem)
                        AddLineBP(P1, FSideHem)
                        AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                        FilledRectangleMarking(SideFLDartPoint)
                        P2.X = SideFLDartPoint.X
                        P2.Y = P1.Y
                        AddLineBP(SideFLDartPoint, P2)
                        LegLength = LINELENGTH(P2, SideFsHem)
                        LinePt(P2, SideFsHem, LegLength, dAngle, SideFsHem)
                        SideFsHem.Y = FSideHem.Y
                        AddLineBP(P2, SideFsHem)
                    End If
                End If
            End If
        End If

        Dim P3 As Modstructures.Point2d
        ' P3 keeps a copy of the side panel's dart-edge pivot, because P2 is reused below and the
        ' hem-allowance routine needs the first value.
        P3.X = P2.X
        P3.Y = P2.Y
        DrawHemline(FSideHem, SideFsHem)
        ' The side panel's hem length is kept for the total hemline length.
        SideHemline = LINELENGTH(FSideHem, SideFsHem)

        ' The middle, side-front panel goes on layer setting 7.
        GetLayer(iLayerNum, colLayerColor, 7)

        SideFrontHem.X = FLDartPoint.X
        SideFrontHem.Y = FrontFinLength

        Dim FsHem As Modstructures.Point2d
        ' FsHem is the side-front panel's hem point under the side dart, at the side hem Y.
        FsHem.X = SideFUDartPoint.X
        FsHem.Y = FSideHem.Y


        If udtSetting.FlareDepth = 0 Then
            P2.X = FLDartPoint.X
            P2.Y = FLDartPoint.Y
            P1.X = SideFLDartPoint.X
            P1.Y = SideFLDartPoint.Y
            dpP1.X = SideFLDartPoint.X
            dpP1.Y = FsHem.Y
            ' With no flare depth the middle panel's angle is measured at the side dart tip, which
            ' replaces dAngle from the side panel.
            dAngle = INCHtoRAD(SideFLDartPoint, dpP1, udtSetting.HemFlare / 5)
            If Not giGarmentType = 3 Then AddLineBP(SideWaistRightDart, SideFLDartPoint)
            If Not giGarmentType = 3 Then AddLineBP(WaistLeftDart, FLDartPoint)
            FilledRectangleMarking(FLDartPoint)
            FilledRectangleMarking(SideFLDartPoint)
            LegLength = LINELENGTH(FsHem, SideFLDartPoint)
            LinePt(SideFLDartPoint, FsHem, LegLength, -dAngle, FsHem)
            AddLineBP(SideFLDartPoint, FsHem)
            LegLength = LINELENGTH(P2, SideFrontHem)
            LinePt(P2, SideFrontHem, LegLength, dAngle, SideFrontHem)
            SideFrontHem.Y = FsHem.Y
            AddLineBP(P2, SideFrontHem)
        Else
            If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                P2.X = SideFLDartPoint.X
                ' P2 takes P1's Y, the flare start from the side-panel section, before P1 is
                ' reassigned to the side dart X at -FlareDepth, so this order matters.
                P2.Y = P1.Y
                P1.X = SideFLDartPoint.X
                P1.Y = -udtSetting.FlareDepth
                AddLineBP(SideWaistRightDart, SideFLDartPoint)
                AddLineBP(SideFLDartPoint, P2)
                LegLength = LINELENGTH(P2, FsHem)
                LinePt(P2, FsHem, LegLength, -dAngle, FsHem)
                AddLineBP(P2, FsHem)
                P2.X = FLDartPoint.X
                P2.Y = P1.Y
                LegLength = LINELENGTH(P2, SideFrontHem)
                LinePt(P2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                SideFrontHem.Y = FsHem.Y
                If Not giGarmentType = 3 Then AddLineBP(WaistLeftDart, FLDartPoint)
                AddLineBP(FLDartPoint, P2)
                AddLineBP(P2, SideFrontHem)
                FilledRectangleMarking(FLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)
            Else
                P2.X = SideFLDartPoint.X
                P2.Y = SideFLDartPoint.Y
                P1.X = SideFLDartPoint.X
                P1.Y = SideFLDartPoint.Y
                AddLineBP(SideWaistRightDart, SideFLDartPoint)
                LegLength = LINELENGTH(P2, FsHem)
                LinePt(P2, FsHem, LegLength, -dAngle, FsHem)
                AddLineBP(P2, FsHem)
                P2.X = FLDartPoint.X
                P2.Y = FLDartPoint.Y
                AddLineBP(FLDartPoint, WaistLeftDart)
                AddLineBP(FLDartPoint, P2)
                LegLength = LINELENGTH(P2, SideFrontHem)
                LinePt(P2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                SideFrontHem.Y = FsHem.Y
                AddLineBP(P2, SideFrontHem)
                FilledRectangleMarking(FLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)
            End If
        End If

        ' The middle panel's hem length is kept apart and added in with the others at the end.
        DrawHemline(FsHem, SideFrontHem)
        Hemline = LINELENGTH(FsHem, SideFrontHem)
        ' The center panel goes on layer setting 1; its dart edge turns by the dAngle left from
        ' the middle panel.
        GetLayer(iLayerNum, colLayerColor, 1)
        'Front darts

        If udtSetting.FlareDepth = 0 Then
            If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, FLDartPoint)
            FilledRectangleMarking(FLDartPoint)
            FCenterHem.X = FLDartPoint.X
            FCenterHem.Y = FrontFinLength
            LegLength = LINELENGTH(FLDartPoint, FCenterHem)
            LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
            FCenterHem.Y = FrontFinLength
            AddLineBP(FLDartPoint, FCenterHem)
        ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
            If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, FLDartPoint)
            FilledRectangleMarking(FLDartPoint)
            FCenterHem.X = FLDartPoint.X
            FCenterHem.Y = FrontFinLength
            LegLength = LINELENGTH(FLDartPoint, FCenterHem)
            LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
            FCenterHem.Y = FrontFinLength
            AddLineBP(FLDartPoint, FCenterHem)
        Else
            If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, FLDartPoint)
            FilledRectangleMarking(FLDartPoint)
            AddLineBP(FLDartPoint, P2)
            FCenterHem.X = P2.X
            FCenterHem.Y = FrontFinLength
            LegLength = LINELENGTH(P2, FCenterHem)
            LinePt(P2, FCenterHem, LegLength, -dAngle, FCenterHem)
            FCenterHem.Y = FrontFinLength
            AddLineBP(P2, FCenterHem)
        End If

        DrawHemline(CfHem, FCenterHem)
        ' The front hemline is the sum of the three panel hems: center 3, middle 4 and side 5 give
        ' 12 plus gdFHemlineExt.
        gdFHemline = LINELENGTH(CfHem, FCenterHem) + SideHemline + Hemline + gdFHemlineExt
        If udtSetting.SeamAll > 0 Then
            ' The allowance routine gets the saved pivot P3 together with the current P1 and every
            ' hem point of the three panels.
            DrawFlaredPrincessPanelFrontHemline(CfHem, FLDartPoint, FLDartPoint, P1, P3, FCenterHem, SideFrontHem, FSideHem, FsHem, SideFsHem)
        End If

    End Sub
    Friend Sub SheathPrincessPanelFlaredSkirtBack(ByVal BUDartPoint As modstructures.Point2d, ByVal SideBUDartPoint As modstructures.Point2d, ByVal WaistLeftDart As modstructures.Point2d, ByVal WaistRightDart As modstructures.Point2d, ByVal SideWaistRightDart As modstructures.Point2d, ByVal SideWaistLeftDart As modstructures.Point2d, _
                                                     ByVal BSideWaist As modstructures.Point2d, ByVal BHip As Double)

        Dim P1 As Modstructures.Point2d
        Dim P2 As Modstructures.Point2d
        Dim SideHemline As Double
        Dim Hemline As Double

        ' As on the panel front, no extension is taken off the back finished length.
        BackFinLength = -udtSetting.FinLength

        BLDartPoint.X = BUDartPoint.X
        BLDartPoint.Y = -udtSetting.LBDartLength
        SideBLDartPoint.X = SideBUDartPoint.X
        SideBLDartPoint.Y = -udtSetting.LBDartLength

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        'Calculate hemline point
        GetLayer(iLayerNum, colLayerColor, 6)

        ' The back hemline goes into the module's CbHem and BSideHem; the side hip is placed for
        ' body side 0.
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        'Get Side front points
        SideBackHem.X = SideBLDartPoint.X   'End point of the EF line
        SideBackHem.Y = BackFinLength  'Y value of the EF line
        Dim SideBsHem As Modstructures.Point2d
        SideBsHem.X = SideBUDartPoint.X
        SideBsHem.Y = BSideHem.Y
        ' Back turns take the opposite signs to the front: the side seam turns by +dAngle and the
        ' side-dart edge by -dAngle, with both ends levelled to the center back hem Y.
        If udtSetting.FlareDepth = 0 Then
            P2.X = SideBLDartPoint.X
            P2.Y = SideBLDartPoint.Y
            P1.X = BSideWaist.X
            P1.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 5)
            If Not giGarmentType = 3 Then AddLineBP(SideWaistRightDart, SideBLDartPoint)
            FilledCircleMarking(SideBLDartPoint)
            LegLength = LINELENGTH(BSideHem, BSideWaist)
            LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
            BSideHem.Y = CbHem.Y
            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            LegLength = LINELENGTH(P2, SideBsHem)
            LinePt(P2, SideBsHem, LegLength, -dAngle, SideBsHem)
            SideBsHem.Y = CbHem.Y
            AddLineBP(P2, SideBsHem)
        Else
            If udtSetting.FlareDepth < udtSetting.HipDepth Then
                P2.X = SideBLDartPoint.X
                P2.Y = SideBLDartPoint.Y
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, P1)
                dpP1.X = P1.X
                dpP1.Y = P1.Y + 0.25
                AddArcBP(BSideWaist, dpP1, P1)
                dpP1.X = P1.X
                dpP1.Y = SideBsHem.Y
                dAngle = INCHtoRAD(P1, dpP1, udtSetting.HemFlare / 5)
                LegLength = LINELENGTH(P1, dpP1)
                LinePt(P1, dpP1, LegLength, dAngle, BSideHem)
                BSideHem.Y = CbHem.Y
                AddLineBP(P1, BSideHem)

                If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                    P2.X = SideBLDartPoint.X
                    P2.Y = P1.Y
                    LegLength = LINELENGTH(P2, SideBsHem)
                    LinePt(P2, SideBsHem, LegLength, -dAngle, SideBsHem)
                    If Not giGarmentType = 3 Then AddLineBP(SideWaistRightDart, SideBLDartPoint)
                    SideBsHem.Y = CbHem.Y
                    AddLineBP(SideBLDartPoint, P2)
                    AddLineBP(P2, SideBsHem)
                    FilledCircleMarking(SideBLDartPoint)
                Else
                    P2.X = SideBLDartPoint.X
                    P2.Y = SideBLDartPoint.Y
                    LegLength = LINELENGTH(P2, SideBsHem)
                    LinePt(P2, SideBsHem, LegLength, -dAngle, SideBsHem)
                    AddLineBP(SideWaistRightDart, SideBLDartPoint)
                    SideBsHem.Y = CbHem.Y
                    AddLineBP(P2, SideBsHem)
                    FilledCircleMarking(SideBLDartPoint)
                End If
            Else
                If udtSetting.FlareDepth = udtSetting.HipDepth Then
                    P2.X = SideBLDartPoint.X
                    P2.Y = -udtSetting.LBDartLength
                    P1.X = BSideHip.X
                    P1.Y = BSideHip.Y
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHip)
                    dpP1.X = P1.X
                    dpP1.Y = SideBsHem.Y
                    dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 5)
                    LegLength = LINELENGTH(P1, dpP1)
                    LinePt(P1, dpP1, LegLength, dAngle, BSideHem)
                    BSideHem.Y = CbHem.Y
                    AddLineBP(BSideHip, BSideHem)
                    If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                        P2.Y = BSideHip.Y
                        LegLength = LINELENGTH(P2, SideBsHem)
                        LinePt(P2, SideBsHem, LegLength, -dAngle, SideBsHem)
                        SideBsHem.Y = BSideHem.Y
                        If Not giGarmentType = 3 Then AddLineBP(SideWaistRightDart, SideBLDartPoint)
                        AddLineBP(SideBLDartPoint, P2)
                        SideBsHem.Y = CbHem.Y
                        AddLineBP(P2, SideBsHem)
                        FilledCircleMarking(SideBLDartPoint)
                    Else
                        P2.Y = SideBLDartPoint.Y
                        LegLength = LINELENGTH(P2, SideBsHem)
                        LinePt(P2, SideBsHem, LegLength, -dAngle, SideBsHem)
                        SideBsHem.Y = BSideHem.Y
                        If Not giGarmentType = 3 Then AddLineBP(SideWaistRightDart, SideBLDartPoint)
                        AddLineBP(P2, SideBsHem)
                        FilledCircleMarking(SideBLDartPoint)
                    End If
                Else
                    If udtSetting.FlareDepth > udtSetting.HipDepth Then
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y + 0.25
                        AddArcBP(BSideWaist, dpP1, BSideHip)
                        Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, P1)
                        AddLineBP(BSideHip, P1)
                        dpP1.X = P1.X
                        dpP1.Y = SideBsHem.Y
                        dAngle = INCHtoRAD(P1, dpP1, udtSetting.HemFlare / 5)
                        LegLength = LINELENGTH(P1, dpP1)
                        LinePt(P1, dpP1, LegLength, dAngle, BSideHem)
                        BSideHem.Y = CbHem.Y
                        AddLineBP(P1, BSideHem)
                        AddLineBP(SideWaistRightDart, SideBLDartPoint)
                        FilledCircleMarking(SideBLDartPoint)
                        P2.X = SideBLDartPoint.X
                        P2.Y = P1.Y
                        AddLineBP(SideBLDartPoint, P2)
                        LegLength = LINELENGTH(P2, SideBsHem)
                        LinePt(P2, SideBsHem, LegLength, -dAngle, SideBsHem)
                        SideBsHem.Y = BSideHem.Y
                        AddLineBP(P2, SideBsHem)
                    End If
                End If
            End If
        End If


        Dim P3 As Modstructures.Point2d
        ' P3 keeps the side-back panel's pivot before P2 is reused for the middle panel.
        P3.X = P2.X
        P3.Y = P2.Y
        DrawHemline(BSideHem, SideBsHem)
        SideHemline = LINELENGTH(BSideHem, SideBsHem)

        ' The middle back panel goes on layer setting 8.
        GetLayer(iLayerNum, colLayerColor, 8)

        SideBackHem.X = BLDartPoint.X
        SideBackHem.Y = BackFinLength
        Dim BsHem2 As Modstructures.Point2d
        BsHem2.X = SideBUDartPoint.X
        BsHem2.Y = BSideHem.Y

        If udtSetting.FlareDepth = 0 Then
            P2.X = BLDartPoint.X
            P2.Y = BLDartPoint.Y
            P1.X = SideBLDartPoint.X
            P1.Y = SideBLDartPoint.Y
            dpP1.X = SideBLDartPoint.X
            dpP1.Y = BsHem2.Y
            dAngle = INCHtoRAD(SideBLDartPoint, dpP1, udtSetting.HemFlare / 5)
            If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, BLDartPoint)
            If Not giGarmentType = 3 Then AddLineBP(SideWaistLeftDart, SideBLDartPoint)
            FilledCircleMarking(BLDartPoint)
            FilledCircleMarking(SideBLDartPoint)
            LegLength = LINELENGTH(BsHem2, SideBLDartPoint)
            LinePt(SideBLDartPoint, BsHem2, LegLength, dAngle, BsHem2)
            BsHem2.Y = CbHem.Y
            AddLineBP(SideBLDartPoint, BsHem2)
            LegLength = LINELENGTH(P2, SideBackHem)
            LinePt(P2, SideBackHem, LegLength, -dAngle, SideBackHem)
            SideBackHem.Y = BsHem2.Y
            AddLineBP(P2, SideBackHem)
        Else
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                P2.X = SideBLDartPoint.X
                ' P2 takes the flare-start Y still in P1 before P1 is reassigned to -FlareDepth.
                P2.Y = P1.Y
                P1.X = SideBLDartPoint.X
                P1.Y = -udtSetting.FlareDepth
                AddLineBP(SideWaistLeftDart, SideBLDartPoint)
                AddLineBP(SideBLDartPoint, P2)
                LegLength = LINELENGTH(P2, BsHem2)
                LinePt(P2, BsHem2, LegLength, dAngle, BsHem2)
                BsHem2.Y = CbHem.Y
                AddLineBP(P2, BsHem2)
                P2.X = BLDartPoint.X
                P2.Y = P1.Y
                LegLength = LINELENGTH(P2, SideBackHem)
                LinePt(P2, SideBackHem, LegLength, -dAngle, SideBackHem)
                SideBackHem.Y = BsHem2.Y
                If Not giGarmentType = 3 Then AddLineBP(WaistRightDart, BLDartPoint)
                AddLineBP(BLDartPoint, P2)
                AddLineBP(P2, SideBackHem)
                FilledRectangleMarking(BLDartPoint)
                FilledRectangleMarking(SideBLDartPoint)
            Else
                P2.X = SideBLDartPoint.X
                P2.Y = SideBLDartPoint.Y
                P1.X = SideBLDartPoint.X
                P1.Y = SideBLDartPoint.Y
                AddLineBP(SideWaistLeftDart, SideBLDartPoint)
                LegLength = LINELENGTH(P2, BsHem2)
                LinePt(P2, BsHem2, LegLength, dAngle, BsHem2)
                BsHem2.Y = CbHem.Y
                AddLineBP(P2, BsHem2)
                P2.X = BLDartPoint.X
                P2.Y = BLDartPoint.Y
                AddLineBP(BLDartPoint, WaistRightDart)
                AddLineBP(BLDartPoint, P2)
                LegLength = LINELENGTH(P2, SideBackHem)
                LinePt(P2, SideBackHem, LegLength, -dAngle, SideBackHem)
                SideBackHem.Y = BsHem2.Y
                AddLineBP(P2, SideBackHem)
                FilledRectangleMarking(BLDartPoint)
                FilledRectangleMarking(SideBLDartPoint)
            End If
        End If

        ' The middle back panel's hem length is kept and added in with the others at the end.
        DrawHemline(BsHem2, SideBackHem)
        Hemline = LINELENGTH(BsHem2, SideBackHem)
        ' The center back panel goes on layer setting 2.
        GetLayer(iLayerNum, colLayerColor, 2)
        If udtSetting.FlareDepth = 0 Then
            If Not giGarmentType = 3 Then AddLineBP(WaistLeftDart, BLDartPoint)
            FilledCircleMarking(BLDartPoint)
            BCenterHem.X = BLDartPoint.X
            BCenterHem.Y = BackFinLength
            LegLength = LINELENGTH(BLDartPoint, BCenterHem)
            LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
            BCenterHem.Y = CbHem.Y
            AddLineBP(BLDartPoint, BCenterHem)
        Else
            If udtSetting.FlareDepth <= udtSetting.LBDartLength Then
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                BCenterHem.X = BLDartPoint.X
                BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                BCenterHem.Y = CbHem.Y
                AddLineBP(BLDartPoint, BCenterHem)
            Else
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                P2.X = BLDartPoint.X
                AddLineBP(BLDartPoint, P2)
                BCenterHem.X = P2.X
                BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(P2, BCenterHem)
                LinePt(P2, BCenterHem, LegLength, dAngle, BCenterHem)
                BCenterHem.Y = CbHem.Y
                AddLineBP(P2, BCenterHem)
            End If
        End If

        DrawHemline(CbHem, BCenterHem)
        ' The back hemline is the sum of the center, side and middle panel hems plus
        ' gdBHemlineExt.
        gdBHemline = LINELENGTH(CbHem, BCenterHem) + SideHemline + Hemline + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            DrawFlaredPrincessPanelBackHemline(CbHem, BLDartPoint, BLDartPoint, P1, P3, BCenterHem, SideBackHem, BSideHem, BsHem2, SideBsHem)
        End If

    End Sub

End Module
