' Draws collar and neckline pattern pieces into the active CAD drawing, with one Friend Sub per
' style. Most styles come as a pair: a collar routine that receives BustAdj, a layer number and a
' colour, and a facing routine that works out its own BustAdj, hem y and hem allowance. Nearly
' every routine follows one path: pick the layer and colour, call GetExtensions, turn
' udtStyle.CollarRollType into dRollAmount, place CfNeckPt, swing the back neck line from
' gdpFNeckPt to CbNeckPt, step out CollarWidth to CbStylePt, draw any back closure, then draw the
' outer and front edges through P10. All routines read and overwrite the same Private module
' fields, so a Select Case with no matching branch leaves whatever an earlier call stored. Facing
' routines finish with AddSeams when SeamAll is above zero and then call BackNecklineFacings.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Nothing in this module resets its fields between calls. Each routine gives a field a value
''' before reading it, except where a Select Case has no branch for the current style value; in that
''' case the earlier value is used.
''' </summary>
Module modShawlCollars

    'ShawlVestCollar - A travel configured vest with a draped collar
    'BandNeckline - neckline with a standing band with no collar
    'SallyNeckline - Neckline like a shawl collar
    'NotchedShawlCollar - A shawl collar with notches.  Think smoking jackets


    'Internal variables
    Private FHip As Double
    ''' <summary>
    ''' GetHip fills FHip and BHip in the facing routines. FHip is read as the x position -FHip that
    ''' ends the hem in the HemShape 6 branches.
    ''' </summary>
    Private BHip As Double

    ''' <summary>
    ''' CfNeckPt is the front neck point of each piece. Its x is FExtension in most routines, and 0
    ''' in ShelleyNeckline, ShelleyNecklineFacing and SallyNeckline with UClosure 7. Its y is
    ''' udtMeas.Cf - udtSetting.FNeckDepth plus 2 * BustAdj. The ShapedWing routines take it from
    ''' GetCfNeckPoint instead.
    ''' </summary>
    Private CfNeckPt As Point2d
    ''' <summary>
    ''' CbNeckPt ends the back neck line that starts at gdpFNeckPt. Every routine finishes it with a
    ''' Locate of gdBNeckLength from gdpFNeckPt, except SallyNeckline and SallyNecklineFacing, which
    ''' set it directly at gdpFNeckPt.y + gdBNeckLength.
    ''' </summary>
    Private CbNeckPt As Point2d
    ''' <summary>
    ''' CbStylePt is the point CollarWidth from CbNeckPt where the outer edge of the collar starts.
    ''' SallyNecklineFacing later reuses this field as the inner corner of its facing.
    ''' </summary>
    Private CbStylePt As Point2d

    'Parameters
    Private dRollAmount As Double

    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are scratch points rebuilt before most draw calls. To understand a call,
    ''' read its arguments from the assignments just above it, not from any earlier block.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d

    'Common lengths
    Private LegLength As Double

    'Points
    Private FNeckPt As Point2d
    ''' <summary>
    ''' The numbered points are reused for unrelated purposes in each routine. P0, for example, is a
    ''' facing shoulder end in the facings, an arc middle point in the scallops and a seam offset in
    ''' the Shelley routines. P10 is the point the code marks as the end of the collar, and P6 is
    ''' the reference point for the roll angle.
    ''' </summary>
    Private P0 As Point2d   'Dart point
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private P6 As Point2d
    Private P7 As Point2d
    Private P8 As Point2d
    Private P10 As Point2d

    ''' <summary>
    ''' These notch points are set only by the two NotchedShawl routines. TopNotch and BotNotch lie
    ''' NotchDepth and NotchDepth + NotchWidth along the front arc, MidNotch lies halfway between
    ''' them, and NotchPt is the tip, CollarWidth - 0.25 from MidNotch.
    ''' </summary>
    Private TopNotch As Point2d
    Private BotNotch As Point2d
    Private NotchPt As Point2d
    Private MidNotch As Point2d

    'Angles
    Private dAngle As Double

    'Extensions
    Private FExtension As Double
    ''' <summary>
    ''' BExtension starts as the value from GetExtensions. It is replaced with ButtonWidth / 2 + 0.5
    ''' whenever BClosure is 3 or 4; ButtonWidth 1 gives 1.0.
    ''' </summary>
    Private BExtension As Double

    'Bust Cup adjustment
    Private BustAdj As Double

    'Length from the neckline to the hip
    Private FacingFinLength As Double

    'Hem Allowance
    Private HemAllowance As Double

    ''' <summary>
    ''' Distance holds lengths passed to LocatePtArc and LinePt, and is recomputed before each use.
    ''' </summary>
    Private Distance As Double


    ''' <summary>
    ''' Draws the plain shawl collar outline on layer iLayerNum in LayerColor. The BustAdj parameter
    ''' hides the module field of the same name, so this routine never changes the stored BustAdj
    ''' that the facing routines may fall back on.
    ''' </summary>
    Friend Sub ShawlCollar(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'Call subroutine calculate dart legs for a shawl collar
        'Then set the angle with no dart
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        'Change degrees to a value
        Select Case udtStyle.CollarRollType
            ' CollarRollType 1 to 4 maps to roll 0 to 3. Any other value, including 0, matches no
            ' Case, so dRollAmount keeps what the last routine stored, for example -0.5 after a
            ' Shelley routine or 0 after a band routine.
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        ' GetExtensions must run first. FExtension becomes the x of CfNeckPt and of the front
        ' edge, and BExtension may be replaced below for back closures.
        GetExtensions(FExtension, BExtension)

        'Set neckline point
        CfNeckPt.x = FExtension
        ' For Cf 16, FNeckDepth 3 and BustAdj 0.25 this y is 16 - 3 + 0.5 = 13.5. The same 2 *
        ' BustAdj lift is added to most y values below; the few points built without it are plain
        ' Cf - FNeckDepth.
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        DrawMarkings(gdpFNeckPt, CfNeckPt)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        ' Locate is given the neck-line length plus gdBNeckLength, measured from CfNeckPt through
        ' gdpFNeckPt. With a neck line of 4 and gdBNeckLength 3.5 the argument is 7.5, so P6 falls
        ' 3.5 past gdpFNeckPt if Locate measures along that line.
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        ' Of the inputs here, only dRollAmount depends on the style. That makes CollarRollType the
        ' value that changes dAngle and therefore where LinePt puts CbNeckPt relative to the line
        ' through P6.
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        ' LinePt gives the first CbNeckPt, LegLength (gdBNeckLength) from gdpFNeckPt using P6 and
        ' dAngle. The two Locate calls that follow both measure gdBNeckLength again from
        ' gdpFNeckPt, passing CbNeckPt as both input and output.
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = CbNeckPt.x
        ' With BustAdj 0.25 the point is raised by 0.5 before Locate measures back from gdpFNeckPt
        ' toward it. The back neck therefore picks up the same lift as the front neck point.
        dpP1.y = CbNeckPt.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        ' The back neck line is drawn only after both Locate calls, so it uses the final CbNeckPt.
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        ' LinePt turns gdRAngle off the back neck line at CbNeckPt, and the following Locate
        ' measures CbStylePt back to CollarWidth from CbNeckPt. With CollarWidth 3, both calls are
        ' given 3.
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        ' BClosure 3 and 4 add an extension to the back edge. DrawCB receives the original
        ' CbStylePt-CbNeckPt edge, corner points are stepped BExtension out from each end using
        ' gdRAngle and -gdRAngle, and three lines join them. Any other BClosure draws the single
        ' line from CbStylePt to CbNeckPt.
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            ' These three lines are the far side of the extension and its two ends. With
            ' ButtonWidth 1 each end is 1.0 long.
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        ' P10 is requested at the shoulder-to-neck length plus CollarWidth from gdpFShldPt through
        ' gdpFNeckPt. A shoulder line of 5 and CollarWidth 3 give 8, which is CollarWidth beyond
        ' gdpFNeckPt along that line.
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        'The point on the end of the collar
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        ' CollarRollType 1 and 2 make the outer edge a straight line to the lifted P10. Types 3
        ' and 4 make it an arc through a point 0.25 in from CbStylePt at gdRAngle. Any other value
        ' draws no outer edge.
        Select Case udtStyle.CollarRollType
            Case 1, 2

                AddLineBP(CbStylePt, dpP1)

            Case 3, 4
                Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
                LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)

                AddArcBP(CbStylePt, dpP0, dpP1)

        End Select

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25 + (BustAdj * 2)
        dpP2.x = P10.x
        dpP2.y = P10.y + (BustAdj * 2)

        ' The front edge is an arc from CfNeckPt to the lifted P10. Its middle point is only 0.05
        ' further in x than FExtension and 0.25 higher than the lifted neck, so near CfNeckPt the
        ' arc stays close to the straight line.
        AddArcBP(CfNeckPt, dpP1, dpP2)

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25

        Distance = Math.Abs(((dpP1.y - dpP0.y) / 2) - 2)

        LocatePtArc(P10, dpP1, dpP0, Distance, P0)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 3)
        LocatePtArc(P10, dpP1, dpP0, Distance, P3)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 2.5)
        LocatePtArc(P10, dpP1, dpP0, Distance, P4)

        LocatePtArc(P0, P4, P3, 2.5, P2)

        Distance = LINELENGTH(P4, P2)

        LinePt(P4, P2, Distance, gdRAngle, P2)

        'Draw the miter
        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The miter guide runs from gdpFNeckPt toward the unlifted front neck point (FExtension,
        ' Cf - FNeckDepth). P1 and P2 are taken 3 and 6 along that line.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)

        'Draw the markings
        dpP1.x = P1.x + 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        ' Both DrawArcMarkings calls start at gdpFNeckPt and use P1 and P2 raised by 2 * BustAdj.
        ' They differ only in the x of the middle point, P1.x + 0.125 here and P1.x - 0.125 below,
        ' so the two markings are 0.25 apart.
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = P1.x - 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

    End Sub
    ''' <summary>
    ''' Draws the plain shawl facing on the fixed layer 129. It first rebuilds the collar outline
    ''' with the same steps as ShawlCollar, then adds the shoulder and inner edges, the front edge
    ''' and the hem, labels the piece, adds seams and calls BackNecklineFacings. It takes no BustAdj
    ''' argument and uses the module field.
    ''' </summary>
    Friend Sub ShawlFacing()

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)

        'Get bust cup adjustment
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
        End If

        'Hip length
        GetHip(FHip, BHip)


        ' FacingFinLength is the y of the facing hem and HemAllowance is the depth of the
        ' allowance below it. Garment types 2, 4 and 7 give -FinLength, so FinLength 20 gives -20.
        ' Garment types other than 2, 3, 4, 5 and 7 match no Case and leave both fields as the
        ' previous call set them.
        Select Case giGarmentType
            Case 2, 4, 7
                FacingFinLength = -udtSetting.FinLength
                HemAllowance = udtSetting.HemWidth
            ' Garment type 5 takes the full hem width, as types 2, 4, 7 and 3 do.
            Case 5
                HemAllowance = udtSetting.HemWidth
                Select Case udtStyle.ULength
                    Case 1, 2
                        FacingFinLength = -udtSetting.Blousing
                    Case 3
                        FacingFinLength = udtSetting.RaiseWaist
                    Case Else

                        ' Garment type 5 uses half the hip depth, negated, for ULength 4 and any
                        ' value other than 1, 2 or 3; HipDepth 8 gives -4.
                        FacingFinLength = -(udtSetting.HipDepth / 2)

                End Select

            ' Garment type 3 uses the full HipDepth for ULength 4 (8 gives -8). A ULength outside
            ' 1 to 4 keeps the old FacingFinLength, while HemAllowance is still set.
            Case 3

                Select Case udtStyle.ULength
                    Case 3
                        FacingFinLength = udtSetting.RaiseWaist
                    Case 1, 2
                        FacingFinLength = -udtSetting.Blousing
                    Case 4
                        FacingFinLength = -udtSetting.HipDepth
                End Select
                HemAllowance = udtSetting.HemWidth

        End Select

        '******************** Draw The Front Facing ********************

        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        ' From here down to the miter markings the code repeats ShawlCollar step for step with the
        ' module BustAdj. The facing's neck and collar lines therefore match the collar piece only
        ' when both routines see the same BustAdj.
        CfNeckPt.x = FExtension
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        DrawMarkings(gdpFNeckPt, CfNeckPt)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = CbNeckPt.x
        dpP1.y = CbNeckPt.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        ' P10 is found the same way as in ShawlCollar: shoulder-to-neck length plus CollarWidth,
        ' measured from gdpFShldPt.
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        'The point on the end of the collar
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        ' As in ShawlCollar, CollarRollType decides between a straight outer edge (1 and 2) and a
        ' shallow arc (3 and 4). Other values draw none.
        Select Case udtStyle.CollarRollType
            Case 1, 2

                AddLineBP(CbStylePt, dpP1)


            Case 3, 4


                Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
                LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)

                AddArcBP(CbStylePt, dpP0, dpP1)


        End Select


        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25 + (BustAdj * 2)
        dpP2.x = P10.x
        dpP2.y = P10.y + (BustAdj * 2)

        ' This is the same front arc as the collar piece: CfNeckPt, a middle point offset 0.05 in
        ' x and 0.25 in y, and the lifted P10.
        AddArcBP(CfNeckPt, dpP1, dpP2)

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25

        Distance = Math.Abs(((dpP1.y - dpP0.y) / 2) - 2)

        LocatePtArc(P10, dpP1, dpP0, Distance, P0)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 3)

        LocatePtArc(P10, dpP1, dpP0, Distance, P3)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 2.5)

        LocatePtArc(P10, dpP1, dpP0, Distance, P4)

        LocatePtArc(P0, P4, P3, 2.5, P2)

        Distance = LINELENGTH(P4, P2)

        LinePt(P4, P2, Distance, gdRAngle, P2)

        'Draw the miter
        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The miter guide points P1 and P2 lie 3 and 6 from gdpFNeckPt toward the unlifted front
        ' neck, exactly as on the collar piece.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)

        'Draw the markings
        dpP1.x = P1.x + 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = P1.x - 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = gdpFShldPt.x
        dpP1.y = gdpFShldPt.y + (BustAdj * 2)
        ' P0 is FacingWidth from gdpFNeckPt toward the shoulder point raised by 2 * BustAdj,
        ' giving the shoulder end of the facing. The next line joins P0 to (-FacingWidth, Cf -
        ' FNeckDepth), the top of the inner edge, which has no BustAdj lift.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)

        dpP1.x = -udtSetting.FacingWidth
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth

        AddLineBP(dpP1, P0)

        ' HemShape 6 draws a V-shaped lower front. The front edge runs from CfNeckPt down to
        ' FacingFinLength + 3 at FExtension, an arc turns through (-2.75, FacingFinLength) to x
        ' -3, and the hem continues to -FHip. For FacingFinLength -20 the V starts at y -17. Every
        ' other HemShape gets a straight hem with front lines chosen by closure.
        Select Case udtStyle.HemShape
            Case 6

                'draw a V notch in the hem
                dpP0.x = 0
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = 0
                dpP1.y = FacingFinLength + 3
                DrawCF(dpP0, dpP1)

                dpP1.x = FExtension
                dpP1.y = FacingFinLength + 3
                AddLineBP(CfNeckPt, dpP1)


                dpP0.x = FExtension
                dpP0.y = FacingFinLength + 3
                dpP1.x = -2.75
                dpP1.y = FacingFinLength
                dpP2.x = -3
                dpP2.y = FacingFinLength
                AddArcBP(dpP0, dpP1, dpP2)

                dpP0.x = -3
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength
                AddLineBP(dpP0, dpP1)

                'Add the facing
                dpP0.x = -udtSetting.FacingWidth
                ' In the V branch the facing's lower edge is the line at FacingFinLength + 3 from
                ' -FacingWidth to -FHip. The two vertical lines below close the piece at x
                ' -FacingWidth and x -FHip.
                dpP0.y = FacingFinLength + 3
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                '************ Second part of facing ************
                'Add the line for the seam
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.x = -FHip
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

            Case Else
                ' UClosure 1, 2 and 7 draw a DrawCF guide along x = 0 plus a separate edge at x =
                ' FExtension. Closures 3 and 15 draw one line at x = 0. Closures 4, 5 and 6, and
                ' any other value, draw no front edge in this block.
                Select Case udtStyle.UClosure
                    Case 1, 2, 7
                        dpP0.x = 0
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        DrawCF(dpP0, dpP1)

                        dpP0.x = FExtension
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                        dpP1.x = FExtension
                        dpP1.y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                    Case 3, 15 'Zipper closure
                        dpP0.x = 0
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                    Case 4
                    Case 5
                    Case 6
                End Select

                ' With SeamAll above zero, four DrawHemlineSeam lines frame the hem allowance: x
                ' from FExtension + SeamAll to -FacingWidth - SeamAll, and y from FacingFinLength
                ' down by HemAllowance. FExtension 1, SeamAll 0.625, FacingWidth 3,
                ' FacingFinLength -20 and HemAllowance 1.5 give x 1.625 to -3.625 and y -20 to
                ' -21.5.
                If udtSetting.SeamAll > 0 Then
                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = FExtension
                    dpP1.y = FacingFinLength
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength - HemAllowance
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = FExtension + udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                ' The finished hem runs at FacingFinLength from FExtension to -FacingWidth. The
                ' next line takes the inner edge back up to the unlifted neck height, meeting the
                ' shoulder line drawn earlier.
                dpP0.x = FExtension
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength
                DrawHemline(dpP0, dpP1)

                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)
        End Select

        ' The label is placed 0.5 inside the inner edge at y = CollarWidth. gsPieceName is
        ' assigned just before DrawText, which receives only the position and the layer.
        dpP0.x = -udtSetting.FacingWidth + 0.5
        dpP0.y = udtSetting.CollarWidth
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, iLayerNumFacing)

        If udtSetting.SeamAll > 0 Then
            AddSeams(iLayerNumFacing, colFacingFront, True)
        End If

        ' BackNecklineFacings runs last, after this front piece is labelled and, when SeamAll is
        ' above zero, seamed.
        BackNecklineFacings()
    End Sub
    ''' <summary>
    ''' Draws a shawl collar whose outer edge is one shallow arc and whose front edge is split at
    ''' its midpoint into two shallow arcs. Setup up to CbStylePt matches ShawlCollar, but here
    ''' CollarRollType affects only dRollAmount, not the shape of the outer edge.
    ''' </summary>
    Friend Sub ScallopedShawlCollar(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'Call subroutine calculate dart legs for a shawl collar
        'Then set the angle with no dart
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)

        'Change degrees to a value
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        'Set neckline point
        CfNeckPt.x = FExtension
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        ' The neck marking uses CfNeckPt directly, so it carries the same 2 * BustAdj lift.
        DrawMarkings(gdpFNeckPt, CfNeckPt)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = CbNeckPt.x
        dpP1.y = CbNeckPt.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        ' Back neck, CollarWidth step and back closure are built exactly as in ShawlCollar.
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        'The point on the end of the collar
        dpP0.x = CbStylePt.x
        dpP0.y = CbStylePt.y + (BustAdj * 2)
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)

        ' Every shallow arc in this routine gets its middle point the same way: 0.25 from one end
        ' toward the other, then moved +0.25 in x. Here the arc runs from CbStylePt to the lifted
        ' P10, with its middle point 0.25 from the P10 end.
        Locate(dpP1, CbStylePt, 0.25, P0)
        P0.x = P0.x + 0.25
        AddArcBP(CbStylePt, P0, dpP1)

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25 + (BustAdj * 2)
        dpP2.x = P10.x
        dpP2.y = P10.y + (BustAdj * 2)
        ' LocateMidArc splits the plain shawl front arc (CfNeckPt, the 0.05/0.25 offset point, the
        ' lifted P10) at P1. The two AddArcBP calls then draw it as an arc from the lifted P10 to
        ' P1 and an arc from CfNeckPt to P1, each bowed by the 0.25 rule.
        LocateMidArc(CfNeckPt, dpP1, dpP2, P1)
        Locate(P1, dpP2, 0.25, P0)
        P0.x = P0.x + 0.25
        AddArcBP(dpP2, P0, P1)

        Locate(P1, CfNeckPt, 0.25, P0)
        P0.x = P0.x + 0.25
        AddArcBP(CfNeckPt, P0, P1)

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25

        Distance = Math.Abs(((dpP1.y - dpP0.y) / 2) - 2)

        LocatePtArc(P10, dpP1, dpP0, Distance, P0)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 3)

        LocatePtArc(P10, dpP1, dpP0, Distance, P3)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 2.5)

        LocatePtArc(P10, dpP1, dpP0, Distance, P4)

        LocatePtArc(P0, P4, P3, 2.5, P2)

        Distance = LINELENGTH(P4, P2)

        LinePt(P4, P2, Distance, gdRAngle, P2)

        'Draw the miter
        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The miter guide and the paired markings match ShawlCollar: 3 and 6 from gdpFNeckPt, with
        ' middle points 0.25 apart in x.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)

        'Draw the markings
        dpP1.x = P1.x + 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = P1.x - 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
    End Sub

    ''' <summary>
    ''' Draws the scalloped shawl facing on layer 129. It uses the same BustAdj, hem y and hem
    ''' allowance rules as ShawlFacing, draws the scalloped outline in place of the plain one, and
    ''' adds the same shoulder, inner, front and hem edges, label and BackNecklineFacings call.
    ''' </summary>
    Friend Sub ScallopedShawlFacing()


        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)


        GetExtensions(FExtension, BExtension)

        'Get bust cup adjustment
        If udtStyle.FDarts = 0 Then
            ' As in ShawlFacing, only FDarts 0 or BodyType 0 assigns BustAdj here; otherwise the
            ' stored module value is used.
            BustAdj = 0
        Else
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
        End If

        'Hip length
        GetHip(FHip, BHip)


        ' Same garment-type table as ShawlFacing. Unlisted garment types keep the previous
        ' FacingFinLength and HemAllowance.
        Select Case giGarmentType
            Case 2, 4, 7
                FacingFinLength = -udtSetting.FinLength
                HemAllowance = udtSetting.HemWidth
            Case 5
                HemAllowance = udtSetting.HemWidth
                Select Case udtStyle.ULength
                    Case 1, 2
                        FacingFinLength = -udtSetting.Blousing
                    Case 3
                        FacingFinLength = udtSetting.RaiseWaist
                    Case Else

                        FacingFinLength = -(udtSetting.HipDepth / 2)

                End Select

            Case 3

                Select Case udtStyle.ULength
                    Case 3
                        FacingFinLength = udtSetting.RaiseWaist
                    Case 1, 2
                        FacingFinLength = -udtSetting.Blousing
                    Case 4
                        FacingFinLength = -udtSetting.HipDepth
                End Select
                HemAllowance = udtSetting.HemWidth

        End Select

        '******************** Draw The Front Facing ********************

        'Set neckline point
        CfNeckPt.x = FExtension
        ' CfNeckPt is set before dRollAmount here, but neither step reads the other's result, so
        ' the order makes no difference.
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'Change degrees to a value
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        DrawMarkings(gdpFNeckPt, CfNeckPt)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = CbNeckPt.x
        dpP1.y = CbNeckPt.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        'The point on the end of the collar
        dpP0.x = CbStylePt.x
        dpP0.y = CbStylePt.y + (BustAdj * 2)
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)

        ' Same scalloped outer edge as ScallopedShawlCollar: an arc from CbStylePt to the lifted
        ' P10, bowed through a point 0.25 from P10 and moved +0.25 in x.
        Locate(dpP1, CbStylePt, 0.25, P0)
        P0.x = P0.x + 0.25
        AddArcBP(CbStylePt, P0, dpP1)

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25 + (BustAdj * 2)
        dpP2.x = P10.x
        dpP2.y = P10.y + (BustAdj * 2)
        ' The front edge is split at the midpoint of the plain front arc and drawn as two bowed
        ' arcs, so the facing's front matches the collar piece.
        LocateMidArc(CfNeckPt, dpP1, dpP2, P1)
        Locate(P1, dpP2, 0.25, P0)
        P0.x = P0.x + 0.25
        AddArcBP(dpP2, P0, P1)

        Locate(P1, CfNeckPt, 0.25, P0)
        P0.x = P0.x + 0.25
        AddArcBP(CfNeckPt, P0, P1)

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25

        Distance = Math.Abs(((dpP1.y - dpP0.y) / 2) - 2)

        LocatePtArc(P10, dpP1, dpP0, Distance, P0)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 3)

        LocatePtArc(P10, dpP1, dpP0, Distance, P3)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 2.5)

        LocatePtArc(P10, dpP1, dpP0, Distance, P4)

        LocatePtArc(P0, P4, P3, 2.5, P2)

        Distance = LINELENGTH(P4, P2)

        LinePt(P4, P2, Distance, gdRAngle, P2)

        'Draw the miter
        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)

        'Draw the markings
        dpP1.x = P1.x + 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = P1.x - 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = gdpFShldPt.x
        dpP1.y = gdpFShldPt.y + (BustAdj * 2)
        ' The facing shoulder end is FacingWidth from gdpFNeckPt toward the lifted shoulder. The
        ' inner edge then drops from there to the unlifted (-FacingWidth, Cf - FNeckDepth).
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)

        dpP1.x = -udtSetting.FacingWidth
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth

        AddLineBP(dpP1, P0)

        ' HemShape 6 gives the V-shaped lower front described in ShawlFacing. Every other shape
        ' gives a straight hem whose front lines depend on UClosure.
        Select Case udtStyle.HemShape
            Case 6

                'draw a V notch in the hem
                dpP0.x = 0
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = 0
                dpP1.y = FacingFinLength + 3
                DrawCF(dpP0, dpP1)

                dpP1.x = FExtension
                dpP1.y = FacingFinLength + 3
                AddLineBP(CfNeckPt, dpP1)


                dpP0.x = FExtension
                dpP0.y = FacingFinLength + 3
                dpP1.x = -2.75
                dpP1.y = FacingFinLength
                dpP2.x = -3
                dpP2.y = FacingFinLength
                AddArcBP(dpP0, dpP1, dpP2)

                dpP0.x = -3
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength
                AddLineBP(dpP0, dpP1)

                'Add the facing
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength + 3
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                '************ Second part of facing ************
                'Add the line for the seam
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.x = -FHip
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

            Case Else
                Select Case udtStyle.UClosure
                    Case 1, 2, 7
                        dpP0.x = 0
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        DrawCF(dpP0, dpP1)

                        dpP0.x = FExtension
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                        dpP1.x = FExtension
                        dpP1.y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                    Case 3, 15 'Zipper closure
                        dpP0.x = 0
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                    Case 4
                    Case 5
                    Case 6
                End Select

                ' The hem allowance frame spans FExtension + SeamAll to -FacingWidth - SeamAll and
                ' goes down HemAllowance from FacingFinLength. It is drawn only when SeamAll is
                ' above zero.
                If udtSetting.SeamAll > 0 Then
                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = FExtension
                    dpP1.y = FacingFinLength
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength - HemAllowance
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = FExtension + udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.x = FExtension
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength
                DrawHemline(dpP0, dpP1)

                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.x = -udtSetting.FacingWidth + 0.5
        dpP0.y = udtSetting.CollarWidth
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, iLayerNumFacing)

        If udtSetting.SeamAll > 0 Then
            AddSeams(iLayerNumFacing, colFacingFront, True)
        End If

        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a shawl collar with a notch in its front edge. The outer edge is always straight, the
    ''' front arc is rebuilt through a point 0.25 from P10, and NotchDepth, NotchWidth and
    ''' NotchShape decide the outline of the notch.
    ''' </summary>
    Friend Sub NotchedShawlCollar(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'Call subroutine calculate dart legs for a shawl collar
        'Then set the angle with no dart
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)

        'Change degrees to a value
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        ' The marking point carries the 2*BustAdj lift and is copied into CfNeckPt.
        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        DrawMarkings(gdpFNeckPt, dpP1)
        CfNeckPt.x = FExtension
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        ' CfNeckPt is the same lifted point used for the markings above.
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = CbNeckPt.x
        dpP1.y = CbNeckPt.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            ' For back closures 3 and 4, BExtension is again replaced with ButtonWidth / 2 + 0.5
            ' before the extension corners are built.
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        'The point on the end of the collar
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        ' The outer edge is one straight line to the lifted P10 for every CollarRollType.
        AddLineBP(CbStylePt, dpP1)

        dpP0.x = P10.x
        dpP0.y = P10.y + (BustAdj * 2)

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25 + (BustAdj * 2)
        dpP2.x = FExtension
        dpP2.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        ' The notch arc runs from the lifted P10 (dpP0) to the lifted front neck (dpP2). Its
        ' middle point is 0.25 from dpP0 toward dpP2, then moved 0.1 in x. All notch points below
        ' are measured along this arc.
        Locate(dpP0, dpP2, 0.25, dpP1)
        dpP1.x = dpP1.x + 0.1

        ' The four distances along the arc bracket the notch. With NotchDepth 2 and NotchWidth 1,
        ' P0 is at 1.75, TopNotch at 2, BotNotch at 3 and P1 at 3.25, so P0 and P1 lie 0.25
        ' outside the notch and serve as middle points for the edge arcs.
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth, TopNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth - 0.25, P0)

        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth, BotNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth + 0.25, P1)

        ' A NotchShape of 0 is written back into udtStyle as 1. The style itself changes, and
        ' every later reader, including NotchedShawlFacing, sees shape 1.
        If udtStyle.NotchShape = 0 Then
            udtStyle.NotchShape = 1
        End If

        ' Shape 1 is a V with its tip at NotchPt, shape 2 has three straight sides, and shape 3 is
        ' drawn with arcs from the tip. A NotchShape above 3 or below 0 draws neither the notch
        ' nor the front arcs on either side of it.
        Select Case udtStyle.NotchShape
            Case 1
                ' With NotchDepth 2 and NotchWidth 1, MidNotch is 2.5 along the arc. With
                ' CollarWidth 3, NotchPt is 2.75 from MidNotch, placed with -gdRAngle from the
                ' MidNotch-BotNotch line.
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + (udtSetting.NotchWidth / 2), MidNotch)
                Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)

                AddLineBP(TopNotch, NotchPt)
                AddLineBP(BotNotch, NotchPt)

                ' These two arcs finish the front edge outside the notch: dpP0 through P0 to
                ' TopNotch, and dpP2 through P1 to BotNotch.
                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)
            Case 2
                ' P2 and P3 lie CollarWidth / 2 from TopNotch and BotNotch, placed with opposite
                ' signs of gdRAngle from the arc points P0 and P1. CollarWidth 3 makes both sides
                ' 1.5 long, and P2-P3 closes the notch.
                LocatePtArc(TopNotch, P0, dpP0, udtSetting.CollarWidth / 2, P2)
                LinePt(TopNotch, P2, udtSetting.CollarWidth / 2, gdRAngle, P2)

                LocatePtArc(BotNotch, P1, dpP2, udtSetting.CollarWidth / 2, P3)
                LinePt(BotNotch, P3, udtSetting.CollarWidth / 2, -gdRAngle, P3)

                AddLineBP(TopNotch, P2)
                AddLineBP(BotNotch, P3)
                AddLineBP(P2, P3)

                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)
            Case 3
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + (udtSetting.NotchWidth / 2), MidNotch)
                Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)

                ' Shape 3 draws an arc from NotchPt through a point 0.25 toward TopNotch all the
                ' way to dpP0. A second arc runs from NotchPt through a point 0.25 toward BotNotch
                ' to P3, which is 1 along the arc from BotNotch.
                Locate(NotchPt, TopNotch, 0.25, P2)
                AddArcBP(NotchPt, P2, dpP0)

                Locate(NotchPt, BotNotch, 0.25, P2)
                LocatePtArc(BotNotch, P1, dpP2, 1, P3)
                AddArcBP(NotchPt, P2, P3)

                ' P1 is replaced here by the point 1.25 along the arc from BotNotch and becomes
                ' the middle of the last arc, from dpP2 to P3.
                LocatePtArc(BotNotch, P1, dpP2, 1.25, P1)
                AddArcBP(dpP2, P1, P3)
        End Select

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.x = P10.x
        dpP2.y = P10.y

        Locate(dpP2, dpP0, 0.25, dpP1)
        dpP1.x = dpP1.x + 0.1

        Distance = Math.Abs(((dpP1.y - dpP0.y) / 2) - 2)

        LocatePtArc(P10, dpP1, dpP0, Distance, P0)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 3)

        LocatePtArc(P10, dpP1, dpP0, Distance, P3)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 2.5)

        LocatePtArc(P10, dpP1, dpP0, Distance, P4)

        LocatePtArc(P0, P4, P3, 2.5, P2)

        Distance = LINELENGTH(P4, P2)

        LinePt(P4, P2, Distance, gdRAngle, P2)

        'Draw the miter
        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The miter guide again uses points 3 and 6 from gdpFNeckPt toward the unlifted front
        ' neck, with the paired markings 0.25 apart.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)

        'Draw the markings
        dpP1.x = P1.x + 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = P1.x - 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)

        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

    End Sub

    ''' <summary>
    ''' Facing version of NotchedShawlCollar. BustAdj is set here the same way as in the other
    ''' facings.
    ''' </summary>
    Friend Sub NotchedShawlFacing()


        ' This facing draws on layer 129 and repeats the notch steps of NotchedShawlCollar,
        ' including writing NotchShape 0 back as 1.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)

        'Get bust cup adjustment
        If udtStyle.FDarts = 0 Then
            ' BustAdj follows the same FDarts and BodyType rule as the other facings; other body
            ' types reuse the stored value.
            BustAdj = 0
        Else
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
        End If

        'Change degrees to a value
        Select Case udtStyle.CollarRollType
            ' CollarRollType outside 1 to 4 leaves dRollAmount as the last routine set it.
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        'Hip length
        GetHip(FHip, BHip)

        ' Garment types and lengths give FacingFinLength and HemAllowance exactly as in
        ' ShawlFacing.
        Select Case giGarmentType
            Case 2, 4, 7
                FacingFinLength = -udtSetting.FinLength
                HemAllowance = udtSetting.HemWidth
            Case 5
                HemAllowance = udtSetting.HemWidth
                Select Case udtStyle.ULength
                    Case 1, 2
                        FacingFinLength = -udtSetting.Blousing
                    Case 3
                        FacingFinLength = udtSetting.RaiseWaist
                    Case Else

                        FacingFinLength = -(udtSetting.HipDepth / 2)

                End Select

            Case 3

                Select Case udtStyle.ULength
                    Case 3
                        FacingFinLength = udtSetting.RaiseWaist
                    Case 1, 2
                        FacingFinLength = -udtSetting.Blousing
                    Case 4
                        FacingFinLength = -udtSetting.HipDepth
                End Select
                HemAllowance = udtSetting.HemWidth

        End Select

        '******************** Draw The Front Facing ********************

        'Set neckline point
        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        DrawMarkings(gdpFNeckPt, dpP1)
        CfNeckPt.x = FExtension
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        ' CfNeckPt is the same lifted point used for the markings above.
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = CbNeckPt.x
        dpP1.y = CbNeckPt.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        'The point on the end of the collar
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        AddLineBP(CbStylePt, dpP1)

        dpP0.x = P10.x
        dpP0.y = P10.y + (BustAdj * 2)

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25 + (BustAdj * 2)
        dpP2.x = FExtension
        dpP2.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        ' The notch arc is rebuilt with the same 0.25 Locate and 0.1 x shift as in the collar, so
        ' TopNotch and BotNotch land at the same places on both pieces.
        Locate(dpP0, dpP2, 0.25, dpP1)
        dpP1.x = dpP1.x + 0.1

        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth, TopNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth - 0.25, P0)

        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth, BotNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth + 0.25, P1)

        If udtStyle.NotchShape = 0 Then
            udtStyle.NotchShape = 1
        End If

        ' NotchShape here is at least 1 when it started at 0, because of the write-back just
        ' above.
        Select Case udtStyle.NotchShape
            Case 1
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + (udtSetting.NotchWidth / 2), MidNotch)
                Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)

                AddLineBP(TopNotch, NotchPt)
                AddLineBP(BotNotch, NotchPt)

                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)
            Case 2
                LocatePtArc(TopNotch, P0, dpP0, udtSetting.CollarWidth / 2, P2)
                LinePt(TopNotch, P2, udtSetting.CollarWidth / 2, gdRAngle, P2)

                LocatePtArc(BotNotch, P1, dpP2, udtSetting.CollarWidth / 2, P3)
                LinePt(BotNotch, P3, udtSetting.CollarWidth / 2, -gdRAngle, P3)

                AddLineBP(TopNotch, P2)
                AddLineBP(BotNotch, P3)
                AddLineBP(P2, P3)

                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)
            Case 3
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + (udtSetting.NotchWidth / 2), MidNotch)
                Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)

                Locate(NotchPt, TopNotch, 0.25, P2)
                AddArcBP(NotchPt, P2, dpP0)

                Locate(NotchPt, BotNotch, 0.25, P2)
                LocatePtArc(BotNotch, P1, dpP2, 1, P3)
                AddArcBP(NotchPt, P2, P3)

                LocatePtArc(BotNotch, P1, dpP2, 1.25, P1)
                AddArcBP(dpP2, P1, P3)
        End Select

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth

        dpP1.x = FExtension + 0.05
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.x = P10.x
        dpP2.y = P10.y

        Locate(dpP2, dpP0, 0.25, dpP1)
        dpP1.x = dpP1.x + 0.1

        Distance = Math.Abs(((dpP1.y - dpP0.y) / 2) - 2)

        LocatePtArc(P10, dpP1, dpP0, Distance, P0)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 3)

        LocatePtArc(P10, dpP1, dpP0, Distance, P3)

        Distance = Math.Abs(((P10.y - dpP0.y) / 2) - 2.5)

        LocatePtArc(P10, dpP1, dpP0, Distance, P4)

        LocatePtArc(P0, P4, P3, 2.5, P2)

        Distance = LINELENGTH(P4, P2)

        LinePt(P4, P2, Distance, gdRAngle, P2)

        'Draw the miter
        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)

        'Draw the markings
        dpP1.x = P1.x + 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = P1.x - 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)

        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = gdpFShldPt.x
        dpP1.y = gdpFShldPt.y + (BustAdj * 2)
        ' P0 is rebuilt here as the facing shoulder end, FacingWidth from gdpFNeckPt toward the
        ' lifted shoulder point.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)

        dpP1.x = -udtSetting.FacingWidth
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth

        AddLineBP(dpP1, P0)

        ' HemShape 6 gives the V-shaped lower front that ends at -FHip. Other shapes give front
        ' lines chosen by closure plus a straight hem.
        Select Case udtStyle.HemShape
            Case 6

                'draw a V notch in the hem
                dpP0.x = 0
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = 0
                dpP1.y = FacingFinLength + 3
                DrawCF(dpP0, dpP1)

                dpP1.x = FExtension
                dpP1.y = FacingFinLength + 3
                AddLineBP(CfNeckPt, dpP1)


                dpP0.x = FExtension
                dpP0.y = FacingFinLength + 3
                dpP1.x = -2.75
                dpP1.y = FacingFinLength
                dpP2.x = -3
                dpP2.y = FacingFinLength
                AddArcBP(dpP0, dpP1, dpP2)

                dpP0.x = -3
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength
                AddLineBP(dpP0, dpP1)

                'Add the facing
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength + 3
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                '************ Second part of facing ************
                'Add the line for the seam
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.x = -FHip
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

            Case Else
                Select Case udtStyle.UClosure
                    Case 1, 2, 7
                        dpP0.x = 0
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        DrawCF(dpP0, dpP1)

                        dpP0.x = FExtension
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                        dpP1.x = FExtension
                        dpP1.y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                    Case 3, 15 'Zipper closure
                        dpP0.x = 0
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                    Case 4
                    Case 5
                    Case 6
                End Select

                ' The allowance frame is drawn only with SeamAll above zero. Its corners come from
                ' FExtension, FacingWidth, SeamAll, FacingFinLength and HemAllowance, as in
                ' ShawlFacing.
                If udtSetting.SeamAll > 0 Then
                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = FExtension
                    dpP1.y = FacingFinLength
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength - HemAllowance
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = FExtension + udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.x = FExtension
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength
                DrawHemline(dpP0, dpP1)

                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.x = -udtSetting.FacingWidth + 0.5
        dpP0.y = udtSetting.CollarWidth
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, iLayerNumFacing)

        ' Seams are added when SeamAll is above zero, before BackNecklineFacings runs.
        If udtSetting.SeamAll > 0 Then
            AddSeams(iLayerNumFacing, colFacingFront, True)
        End If

        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a shawl collar whose front ends in a wing. Two straight lines meet at a point set from
    ''' NotchWidth and NotchDepth, one coming from the lifted P10 and one from the lifted front
    ''' neck. Setup matches NotchedShawlCollar, and the outer edge is straight.
    ''' </summary>
    Friend Sub WingShawlCollar(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'Call subroutine calculate dart legs for a shawl collar
        'Then set the angle with no dart
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetExtensions(FExtension, BExtension)

        'Change degrees to a value
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        ' The neck marking uses a separate point with the same lifted coordinates as CfNeckPt.
        DrawMarkings(gdpFNeckPt, dpP1)
        CfNeckPt.x = FExtension
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        ' CfNeckPt is the same lifted point used for the markings above.
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = CbNeckPt.x
        dpP1.y = CbNeckPt.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        'The point on the end of the collar
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        ' The outer edge is one straight line for every CollarRollType.
        AddLineBP(CbStylePt, dpP1)

        ' The wing point is at x = CollarWidth + FExtension + NotchWidth and y = Cf - FNeckDepth /
        ' 2 - 2 + 2 * BustAdj + NotchDepth. CollarWidth 3, FExtension 1, NotchWidth 1, Cf 16,
        ' FNeckDepth 6, BustAdj 0.25 and NotchDepth 1 give (5, 12.5).
        dpP0.x = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP0.y = udtMeas.Cf - (udtSetting.FNeckDepth / 2) - 2 + (BustAdj * 2) + udtSetting.NotchDepth
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        dpP1.x = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP1.y = udtMeas.Cf - (udtSetting.FNeckDepth / 2) - 2 + (BustAdj * 2) + udtSetting.NotchDepth
        ' The second wing line runs from the lifted front neck to the same wing point. With the
        ' numbers above, that is from (1, 10.5) to (5, 12.5).
        AddLineBP(dpP0, dpP1)

        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The wing has no front arc, but the miter guide and markings are still built 3 and 6 from
        ' gdpFNeckPt toward the unlifted front neck.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)

        'Draw the markings
        dpP1.x = P1.x + 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = P1.x - 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

    End Sub

    Friend Sub WingShawlFacing()

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        ' Draws the wing shawl facing on layer 129, with GetExtensions called first as in every
        ' routine.
        GetExtensions(FExtension, BExtension)

        'Get bust cup adjustment
        If udtStyle.FDarts = 0 Then
            ' BustAdj is 0 without front darts; otherwise only BodyType 0 recomputes it.
            BustAdj = 0
        Else
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
        End If

        'Hip length
        GetHip(FHip, BHip)


        ' This garment-type table is identical to ShawlFacing's, including the unchanged values
        ' for unlisted types.
        Select Case giGarmentType
            Case 2, 4, 7
                FacingFinLength = -udtSetting.FinLength
                HemAllowance = udtSetting.HemWidth
            Case 5
                HemAllowance = udtSetting.HemWidth
                Select Case udtStyle.ULength
                    Case 1, 2
                        FacingFinLength = -udtSetting.Blousing
                    Case 3
                        FacingFinLength = udtSetting.RaiseWaist
                    Case Else

                        FacingFinLength = -(udtSetting.HipDepth / 2)

                End Select

            Case 3

                Select Case udtStyle.ULength
                    Case 3
                        FacingFinLength = udtSetting.RaiseWaist
                    Case 1, 2
                        FacingFinLength = -udtSetting.Blousing
                    Case 4
                        FacingFinLength = -udtSetting.HipDepth
                End Select
                HemAllowance = udtSetting.HemWidth

        End Select

        '******************** Draw The Front Facing ********************

        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        DrawMarkings(gdpFNeckPt, dpP1)
        CfNeckPt.x = FExtension
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        ' CfNeckPt is the same lifted point used for the markings above.
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = CbNeckPt.x
        dpP1.y = CbNeckPt.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        'The point on the end of the collar
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        AddLineBP(CbStylePt, dpP1)

        ' The wing point is computed exactly as in WingShawlCollar, so the two pieces meet at the
        ' same corner.
        dpP0.x = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP0.y = udtMeas.Cf - (udtSetting.FNeckDepth / 2) - 2 + (BustAdj * 2) + udtSetting.NotchDepth
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        dpP1.x = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP1.y = udtMeas.Cf - (udtSetting.FNeckDepth / 2) - 2 + (BustAdj * 2) + udtSetting.NotchDepth
        AddLineBP(dpP0, dpP1)

        ' The miter base here is a copy of gdpFNeckPt, so the 3 and 6 distances are measured from
        ' the same point as in the collar piece.
        dpP0.x = gdpFNeckPt.x
        dpP0.y = gdpFNeckPt.y
        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        Locate(dpP0, dpP1, 3, P1)
        Locate(dpP0, dpP1, 6, P2)

        'Draw the markings
        dpP1.x = P1.x + 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = P1.x - 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = gdpFShldPt.x
        dpP1.y = gdpFShldPt.y + (BustAdj * 2)
        ' The facing shoulder end is FacingWidth from gdpFNeckPt toward the lifted shoulder.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)

        dpP1.x = -udtSetting.FacingWidth
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth

        AddLineBP(dpP1, P0)

        Select Case udtStyle.HemShape
            Case 6

                'draw a V notch in the hem
                dpP0.x = 0
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = 0
                dpP1.y = FacingFinLength + 3
                DrawCF(dpP0, dpP1)

                dpP1.x = FExtension
                dpP1.y = FacingFinLength + 3
                AddLineBP(CfNeckPt, dpP1)


                dpP0.x = FExtension
                dpP0.y = FacingFinLength + 3
                dpP1.x = -2.75
                dpP1.y = FacingFinLength
                dpP2.x = -3
                dpP2.y = FacingFinLength
                AddArcBP(dpP0, dpP1, dpP2)

                dpP0.x = -3
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength
                AddLineBP(dpP0, dpP1)

                'Add the facing
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength + 3
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                '************ Second part of facing ************
                'Add the line for the seam
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.x = -FHip
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

            Case Else

                Select Case udtStyle.UClosure
                    Case 1, 2, 7
                        dpP0.x = 0
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        DrawCF(dpP0, dpP1)

                        dpP0.x = FExtension
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                        dpP1.x = FExtension
                        dpP1.y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                    Case 3, 15 'Zipper closure
                        dpP0.x = 0
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                    Case 4
                    Case 5
                    Case 6
                End Select

                ' The allowance frame under the hem is drawn only when SeamAll is above zero.
                If udtSetting.SeamAll > 0 Then
                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = FExtension
                    dpP1.y = FacingFinLength
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength - HemAllowance
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = FExtension + udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.x = FExtension
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength
                DrawHemline(dpP0, dpP1)

                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.x = -udtSetting.FacingWidth + 0.5
        dpP0.y = udtSetting.CollarWidth
        ' All shawl-style facings use this same piece name, so the label does not distinguish the
        ' plain, scalloped, notched, wing or shaped wing variants.
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, iLayerNumFacing)

        If udtSetting.SeamAll > 0 Then
            AddSeams(iLayerNumFacing, colFacingFront, True)
        End If

        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws the band neckline on the front layer iLayerNumFront. The back neck is built with no
    ''' roll, the band is straight-sided and CollarWidth wide, the front edge runs straight from the
    ''' lifted neck down to the FinLength argument, and a hem line finishes the piece.
    ''' </summary>
    Friend Sub BandNeckline(ByVal FinLength As Double, ByVal BustAdj As Double)

        gActiveCAD.SetLayer(-1, iLayerNumFront)
        gActiveCAD.SetColor(-1, colUFront)

        GetExtensions(FExtension, BExtension)

        'Set hem allowance
        Select Case giGarmentType
            ' Garment types 5 and 3 get SeamAll as HemAllowance. For other types, HemShape 1 with
            ' HemlineTreatment "None" takes HemWidth unless StyleName is "Peplum" or "Tail Coat",
            ' and every other shape or treatment takes SeamAll.
            Case 5
                HemAllowance = udtSetting.SeamAll
            Case 3
                HemAllowance = udtSetting.SeamAll
            Case Else

                Select Case udtStyle.HemShape
                    Case 1

                        Select Case udtStyleText.HemlineTreatment
                            Case "None"
                                Select Case udtStyle.StyleName
                                    Case "Peplum", "Tail Coat"
                                        HemAllowance = udtSetting.SeamAll
                                    Case Else
                                        HemAllowance = udtSetting.HemWidth
                                End Select

                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select


                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select

        Select Case udtStyle.StyleName
            Case "Weskit"
                ' The "Weskit" style overrides the table above with SeamAll, whatever the garment
                ' type or hem shape.
                HemAllowance = udtSetting.SeamAll
        End Select

        'Make backneck markings
        dpP1.x = 0
        ' The marking line goes to x = 0 here rather than to FExtension as in the shawl routines.
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        DrawMarkings(gdpFNeckPt, dpP1)

        dpP0.x = FExtension
        ' This front neck point carries no BustAdj lift, unlike the point passed to DrawMarkings
        ' above.
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth

        'Adjust the backneck cut if there are back darts
        LegLength = LINELENGTH(dpP0, gdpFNeckPt)

        'Locate the BAC point before the dart
        Locate(dpP0, gdpFNeckPt, LegLength + gdBNeckLength + 0.125, P6)

        ' P6 and LegLength both add 0.125 to gdBNeckLength, but the Locate below measures CbNeckPt
        ' back to gdBNeckLength itself. With gdBNeckLength 3.5, LinePt is given 3.625 and Locate
        ' is given 3.5.
        LegLength = gdBNeckLength + 0.125

        ' A band has no roll, whatever an earlier collar routine left in dRollAmount.
        dRollAmount = 0
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)


        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        ' The back neck line has no 2 * BustAdj pivot here, unlike the shawl routines, so the lift
        ' affects only the front points.
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            ' For BClosure 3 and 4, BExtension is ButtonWidth / 2 + 0.5, and the extension is
            ' built as in the shawl routines.
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If


        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        ' The band's outer edge runs from CbStylePt to an unlifted P10, while the front end of the
        ' band starts at the lifted neck point.
        AddLineBP(CbStylePt, P10)

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        AddLineBP(dpP0, P10)


        'Add the front seam
        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        dpP1.x = FExtension
        dpP1.y = FinLength
        ' FinLength is the hem y supplied by the caller. The front edge runs at x = FExtension
        ' from the lifted neck down to it, and the hem then runs back to x = 0.
        AddLineBP(dpP0, dpP1)

        dpP0.x = FExtension
        dpP0.y = FinLength
        dpP1.x = 0
        dpP1.y = FinLength

        ' Only HemlineTreatment "None" combined with HemShape 1 gets DrawHemline. Every other
        ' combination gets a plain line along the hem.
        Select Case udtStyleText.HemlineTreatment
            Case "None"
                Select Case udtStyle.HemShape
                    Case 1
                        DrawHemline(dpP0, dpP1)
                    Case Else

                        AddLineBP(dpP0, dpP1)
                End Select
            Case Else
                AddLineBP(dpP0, dpP1)
        End Select

        ' The hem allowance is drawn only when SeamAll is above zero, HemShape is 1 and
        ' HemlineTreatment is "None". It consists of a vertical at FExtension + SeamAll down by
        ' HemAllowance and a line from its foot back to x = 0; FinLength -18 and HemAllowance 1.5
        ' put that line at -19.5.
        If udtSetting.SeamAll > 0 And udtStyle.HemShape = 1 Then
            Select Case udtStyleText.HemlineTreatment
                Case "None"
                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FinLength
                    dpP1.x = FExtension + udtSetting.SeamAll
                    dpP1.y = FinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FinLength - HemAllowance
                    dpP1.x = 0
                    dpP1.y = FinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Draws the band facing on iLayerNumFacing, not the fixed layer 129 used by the shawl facings.
    ''' It repeats BandNeckline's outline, with FacingFinLength standing in for the caller's
    ''' FinLength as the hem y.
    ''' </summary>
    Friend Sub BandNeckFacing()

        gActiveCAD.SetLayer(-1, iLayerNumFacing)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)

        ' FacingFinLength is always -FinLength here, whatever the garment type; FinLength 18 puts
        ' the hem at -18.
        FacingFinLength = -udtSetting.FinLength

        'Get bust cup adjustment
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
        End If

        'Set hem allowance
        Select Case giGarmentType
            ' Same allowance table as BandNeckline but without the style-name cases, so HemShape 1
            ' with treatment "None" always takes HemWidth.
            Case 5
                HemAllowance = udtSetting.SeamAll
            Case 3
                HemAllowance = udtSetting.SeamAll
            Case Else

                Select Case udtStyle.HemShape
                    Case 1

                        Select Case udtStyleText.HemlineTreatment
                            Case "None"
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select


                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select

        'Hip length
        GetHip(FHip, BHip)


        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth + udtSetting.SeamAll, P0)
        AddLineBP(gdpFNeckPt, P0)

        'Make backneck markings
        dpP1.x = 0
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        ' As in BandNeckline, the marking runs to x = 0 at the lifted neck height.
        DrawMarkings(gdpFNeckPt, dpP1)

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth

        'Adjust the backneck cut if there are back darts
        LegLength = LINELENGTH(dpP0, gdpFNeckPt)

        'Locate the BAC point before the dart
        Locate(dpP0, gdpFNeckPt, LegLength + gdBNeckLength + 0.125, P6)

        LegLength = gdBNeckLength + 0.125

        ' dRollAmount is forced to 0, as in BandNeckline, so CollarRollType has no effect on the
        ' band facing.
        dRollAmount = 0
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        ' CbStylePt is measured back to CollarWidth from CbNeckPt before the back closure check
        ' uses it.
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If


        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        AddLineBP(CbStylePt, P10)

        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        ' The front neck line joins the lifted neck point to an unlifted P10, matching
        ' BandNeckline.
        AddLineBP(dpP0, P10)


        'Add the front seam
        dpP0.x = FExtension
        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        dpP1.x = FExtension
        dpP1.y = FacingFinLength
        ' This front edge at x = FExtension is drawn for every HemShape, before the hem branches.
        AddLineBP(dpP0, dpP1)

        dpP1.x = -udtSetting.FacingWidth
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The inner edge starts at (-FacingWidth, Cf - FNeckDepth) and goes to P0, the shoulder
        ' end set near the start.
        AddLineBP(dpP1, P0)

        Select Case udtStyle.HemShape
            Case 6

                'draw a V notch in the hem
                dpP0.x = 0
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = 0
                dpP1.y = FacingFinLength + 3
                DrawCF(dpP0, dpP1)

                dpP1.x = FExtension
                dpP1.y = FacingFinLength + 3
                ' The V hem front line starts from the lifted centre-front neck at the front
                ' extension.
                CfNeckPt.x = FExtension
                CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                AddLineBP(CfNeckPt, dpP1)

                dpP0.x = FExtension
                dpP0.y = FacingFinLength + 3
                ' The V arc turns from FacingFinLength + 3 at FExtension through (-2.75,
                ' FacingFinLength) to x -3 on the hem line.
                dpP1.x = -2.75
                dpP1.y = FacingFinLength
                dpP2.x = -3
                dpP2.y = FacingFinLength
                AddArcBP(dpP0, dpP1, dpP2)

                dpP0.x = -3
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength
                AddLineBP(dpP0, dpP1)

                'Add the facing
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength + 3
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                '************ Second part of facing ************
                'Add the line for the seam
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.x = -FHip
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

            Case Else

                dpP0.x = 0
                dpP0.y = FacingFinLength
                dpP1.x = 0
                dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                ' For every shape other than 6, a DrawMarkings line along x = 0 runs from the hem
                ' up to the lifted neck.
                DrawMarkings(dpP0, dpP1)

                ' The allowance frame in this routine starts at x = CollarWidth rather than
                ' FExtension. With CollarWidth 3, SeamAll 0.625 and FacingWidth 3 it spans x 3.625
                ' to -3.625.
                If udtSetting.SeamAll > 0 Then
                    dpP0.x = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = udtSetting.CollarWidth
                    dpP1.y = FacingFinLength
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP0.y = FacingFinLength - HemAllowance
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                ' The hem line likewise runs from x = CollarWidth to -FacingWidth at
                ' FacingFinLength.
                dpP0.x = udtSetting.CollarWidth
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength
                DrawHemline(dpP0, dpP1)

                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)


        End Select

        ' The label is placed at the fixed x -2.5 and at y = CollarWidth.
        dpP0.x = -2.5
        dpP0.y = udtSetting.CollarWidth
        gsPieceName = "Band Collar Facing"
        DrawText(dpP0, iLayerNumFacing)

        If udtSetting.SeamAll > 0 Then
            ' Seams go on iLayerNumFacing, the same layer this routine draws on.
            AddSeams(iLayerNumFacing, colFacingFront, True)
        End If


        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Back roll is fixed at -0.5 rather than taken from CollarRollType. That value stays in the
    ''' module field, so a later routine that reads it without setting it uses it too.
    ''' </summary>
    Friend Sub ShelleyNeckline(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        ' Draws the Shelley neckline on iLayerNum. The back neck and the CollarWidth step follow
        ' the shawl routines but use the fixed -0.5 roll and put CfNeckPt at x = 0, and the
        ' neckline itself is one straight line from CbStylePt to CfNeckPt.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        'Extend the roll line on the back so that it has a bit of roll
        dRollAmount = -0.5

        '***** Draw front of jacket *****
        GetExtensions(FExtension, BExtension)

        'Set neckline point
        CfNeckPt.x = 0
        ' x = 0 puts the front neck on the line where other routines call DrawCF, rather than at
        ' FExtension.
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        ' P6 is placed at the neck-line length plus gdBNeckLength from CfNeckPt, as in the shawl
        ' routines, but measured from x = 0.
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = CbNeckPt.x
        dpP1.y = CbNeckPt.y + (BustAdj * 2)
        ' Raising the point by 2 * BustAdj before the final Locate keeps the back neck in step
        ' with the lifted front neck.
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            ' For BClosure 3 and 4, BExtension is ButtonWidth / 2 + 0.5, and the back extension is
            ' drawn as in the shawl routines.
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
        LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)

        ' UClosure 0 and 5 draw the neckline from CbStylePt to CfNeckPt with DrawCF, or as a plain
        ' line when giGarmentType is 5. Every other closure draws it as a plain line.
        Select Case udtStyle.UClosure
            Case 0, 5

                If giGarmentType = 5 Then
                    AddLineBP(CbStylePt, CfNeckPt)
                Else
                    DrawCF(CbStylePt, CfNeckPt)
                End If

                ' The seam block offsets CfNeckPt and CbStylePt by SeamAll, using -gdRAngle and
                ' gdRAngle respectively, to get P0 and P1. FindInt then intersects the line
                ' through P0 and P1 with the line from CfNeckPt to (FExtension, 0), giving
                ' dpIntPt.
                If udtSetting.SeamAll > 0 And giGarmentType <> 5 Then
                    Locate(CfNeckPt, CbStylePt, udtSetting.SeamAll, P0)
                    LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, P0)

                    Locate(CbStylePt, CfNeckPt, udtSetting.SeamAll, P1)
                    LinePt(CbStylePt, P1, udtSetting.SeamAll, gdRAngle, P1)

                    dpP1.x = FExtension
                    dpP1.y = 0
                    Dim dpIntPt As Point2d
                    FindInt(P0, P1, CfNeckPt, dpP1, dpIntPt)

                    ' A seam line runs from P1 to dpIntPt and DrawCF from CfNeckPt to dpIntPt. P0
                    ' is then re-placed from P1 with the length -SeamAll, and a last short seam
                    ' turns off it by -gdRAngle.
                    DrawHemlineSeam(P1, dpIntPt)
                    DrawCF(CfNeckPt, dpIntPt)

                    Locate(P1, P0, -udtSetting.SeamAll, P0)
                    DrawHemlineSeam(P1, P0)

                    LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                    DrawHemlineSeam(P0, P1)
                End If

            Case Else
                AddLineBP(CbStylePt, CfNeckPt)

        End Select


    End Sub

    Friend Sub ShelleyNecklineFacing()


        ' Draws the Shelley neckline facing on layer 129. It rebuilds the Shelley outline with the
        ' same -0.5 roll, adds the shoulder and inner edges, and hands the front edge to
        ' DrawFrontNoClosure, DrawSingleBreastedClosure or DrawFrontZipperClosure according to
        ' UClosure.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)

        'Hip length
        GetHip(FHip, BHip)

        'Get bust cup adjustment
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            If udtGlobal.BodyType = 0 Then
                ' BustAdj is set by the same FDarts and BodyType rule as the other facings, after
                ' GetHip has run.
                BustCupAdjustment(BustAdj)
            End If
        End If

        'Length of back may differ from front
        Select Case giGarmentType
            ' Closures 1, 2, 3 and 15 run the facing to the hem: half the hip depth for garment
            ' type 5, the finished length otherwise. All other closures use a short facing of
            ' FacingWidth.
            Case 5 'Waistcoast
                Select Case udtStyle.UClosure
                    Case 1, 2, 3, 15
                        FacingFinLength = -(udtSetting.HipDepth / 2)
                    Case Else
                        FacingFinLength = udtSetting.FacingWidth
                End Select

            Case Else
                Select Case udtStyle.UClosure
                    Case 1, 2, 3, 15
                        FacingFinLength = -udtSetting.FinLength
                    Case Else
                        FacingFinLength = udtSetting.FacingWidth
                End Select
        End Select

        'Set seam width
        HemAllowance = udtSetting.SeamAll

        'Extend the roll line on the back so that it has a bit of roll
        dRollAmount = -0.5

        '***** Draw front of jacket *****

        'Set neckline point
        CfNeckPt.x = 0
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        ' dRollAmount is -0.5 here as well, so the facing's back neck matches ShelleyNeckline.
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = CbNeckPt.x
        dpP1.y = CbNeckPt.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        AddLineBP(gdpFNeckPt, CbNeckPt)

        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
        LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)

        dpP1.x = gdpFShldPt.x
        dpP1.y = gdpFShldPt.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        ' P0 is the facing shoulder end, FacingWidth from gdpFNeckPt toward the lifted shoulder,
        ' and is joined to the top of the inner edge.
        AddLineBP(gdpFNeckPt, P0)

        dpP1.x = -udtSetting.FacingWidth
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth

        AddLineBP(dpP1, P0)

        Select Case udtStyle.UClosure
            Case 0, 5
                ' For closures 0 and 5 the neckline is passed to DrawMarkings rather than drawn as
                ' a cut line.
                DrawMarkings(CbStylePt, CfNeckPt)


                If udtSetting.SeamAll > 0 Then
                    Locate(CfNeckPt, CbStylePt, udtSetting.SeamAll, P0)
                    LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, P0)

                    Locate(CbStylePt, CfNeckPt, udtSetting.SeamAll, P1)
                    LinePt(CbStylePt, P1, udtSetting.SeamAll, gdRAngle, P1)

                    dpP1.x = FExtension
                    dpP1.y = 0
                    Dim dpIntPt As Point2d
                    ' The offset points and intersection are built as in ShelleyNeckline, so the
                    ' seam lines match the collar piece.
                    FindInt(P0, P1, CfNeckPt, dpP1, dpIntPt)

                    DrawHemlineSeam(P1, dpIntPt)
                    DrawCF(CfNeckPt, dpIntPt)

                    Locate(P1, P0, -udtSetting.SeamAll, P0)
                    DrawHemlineSeam(P1, P0)

                    LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                    DrawHemlineSeam(P0, P1)

                    ' The extra DrawHemline is a vertical at FExtension running from CfNeckPt.y -
                    ' FacingFinLength down by HemAllowance. With CfNeckPt.y 10, FacingFinLength 3
                    ' and SeamAll 0.625 it runs from 7 to 6.375.
                    dpP0.x = FExtension
                    dpP0.y = CfNeckPt.y - FacingFinLength
                    dpP1.x = FExtension
                    dpP1.y = CfNeckPt.y - FacingFinLength - HemAllowance
                    DrawHemline(dpP0, dpP1)

                End If

            Case Else
                AddLineBP(CbStylePt, CfNeckPt)
        End Select

        'Bottom of the facing at centre front
        Dim dpHemPt As Point2d
        ' dpHemPt is the bottom of the facing at x = 0. Closures 0 and 5 measure FacingFinLength
        ' (which is FacingWidth) down from the neck, so CfNeckPt.y 10 and FacingWidth 3 give 7.
        ' Every other closure uses FacingFinLength as an absolute y, so UClosure 14 ends at y 3
        ' while 1, 2, 3 and 15 end at -FinLength or -HipDepth / 2.
        Select Case udtStyle.UClosure
            Case 0, 5
                dpHemPt.x = 0
                dpHemPt.y = CfNeckPt.y - FacingFinLength
            Case Else
                dpHemPt.x = 0
                dpHemPt.y = FacingFinLength
        End Select

        ' UClosure 4, and any closure not listed, calls no front-edge routine, so no front edge is
        ' drawn from here.
        Select Case udtStyle.UClosure
            Case 0, 5, 14
                ' The no-closure and zipper routines receive an extra 0 argument that the
                ' single-breasted call does not; all three get FExtension, CfNeckPt, dpHemPt,
                ' HemAllowance, the facing layer and the facing colour.
                Call DrawFrontNoClosure(FExtension, CfNeckPt, dpHemPt, HemAllowance, 0, iLayerNumFacing, colFacingFront)

            Case 1, 2
                Call DrawSingleBreastedClosure(FExtension, CfNeckPt, dpHemPt, HemAllowance, iLayerNumFacing, colFacingFront)

            Case 3, 15 'Zipper closure
                Call DrawFrontZipperClosure(FExtension, CfNeckPt, dpHemPt, HemAllowance, 0, iLayerNumFacing, colFacingFront)

            Case 4 'Button closure

        End Select


        ' The inner edge at x -FacingWidth and the bottom line from FExtension both use dpHemPt.y,
        ' so they meet the front edge at the same height.
        dpP0.x = -udtSetting.FacingWidth
        dpP0.y = dpHemPt.y
        dpP1.x = -udtSetting.FacingWidth
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        AddLineBP(dpP0, dpP1)

        dpP0.x = FExtension
        dpP0.y = dpHemPt.y
        dpP1.x = -udtSetting.FacingWidth
        dpP1.y = dpHemPt.y
        AddLineBP(dpP0, dpP1)

        ' The label is placed 0.25 inside the inner edge and 1 below the front neck.
        dpP0.x = -(udtSetting.FacingWidth - 0.25)
        dpP0.y = CfNeckPt.y - 1
        gsPieceName = "Shelley Neck Facing"
        DrawText(dpP0, iLayerNumFacing)

        If udtSetting.SeamAll > 0 Then
            AddSeams(iLayerNumFacing, colFacingFront, True)
        End If

        BackNecklineFacings()

    End Sub

    Friend Sub ShawlVestCollar()

        ' Draws a separate collar piece for the shawl vest. The neck line goes once on the front
        ' layer and again on the collar layer, the collar is lifted by the angle COLA at
        ' gdpFNeckPt, its front corner is rounded, and the piece is labelled, seamed and moved by
        ' SeparatePieces. No BustAdj enters any point.
        gActiveCAD.SetLayer(-1, iLayerNumFront)
        gActiveCAD.SetColor(-1, colUFront)

        'The back collar is cut from the front piece so the xtended
        'shoulder point becomes the point on the back of the collar

        'Calc extension
        GetExtensions(FExtension, BExtension)

        'Get the angle from the shoulder point through the center front
        '  to get the angle to lift the collar with

        CfNeckPt.x = FExtension
        ' CfNeckPt carries no BustAdj lift in this routine.
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth

        ' FNeckPt is a copy of gdpFNeckPt and is set and read only in this routine.
        FNeckPt.x = gdpFNeckPt.x
        FNeckPt.y = gdpFNeckPt.y

        AddLineBP(gdpFNeckPt, CfNeckPt)

        ' After this layer switch, the same neck line drawn above on iLayerNumFront is drawn again
        ' on iLayerNumCollar, so both pieces have an edge along it.
        gActiveCAD.SetLayer(-1, iLayerNumCollar)
        gActiveCAD.SetColor(-1, colUCollar)

        AddLineBP(FNeckPt, CfNeckPt)

        'Find the angle from the center back to the front using
        'the shoulder point as zero
        Dim COLA As Double
        ' COLA is what CalcAngle returns for FNeckPt, CfNeckPt and gdpFShldPt. Its negation is the
        ' angle LinePt uses to turn the CollarWidth step at FNeckPt into P10.
        COLA = CalcAngle( _
                        FNeckPt, CfNeckPt, gdpFShldPt _
                        )

        'Lift the corner of the collar by collar width
        Locate(FNeckPt, CfNeckPt, udtSetting.CollarWidth, P0)
        LinePt(FNeckPt, P0, udtSetting.CollarWidth, -COLA, P10)
        AddLineBP(FNeckPt, P10)

        'Round the corner
        LegLength = LINELENGTH(FNeckPt, CfNeckPt)
        ' The corner is rounded from a point one third of the neck line back from CfNeckPt; a neck
        ' line of 6 puts P0 2 from CfNeckPt. P1 is stepped off P0 at gdRAngle and then set
        ' CollarWidth from P0.
        Locate(CfNeckPt, FNeckPt, LegLength / 3, P0)
        LinePt(P0, CfNeckPt, LegLength / 3, gdRAngle, P1)
        Locate(P0, P1, udtSetting.CollarWidth, P1)
        AddLineBP(P10, P1)
        ' P2 comes from Locate with the length -0.25 and becomes the middle point of the arc from
        ' CfNeckPt to P1.
        Locate(P1, P10, -0.25, P2)
        AddArcBP(CfNeckPt, P2, P1)

        ' The label is placed at FNeckPt offset by 1 in x and -1 in y.
        dpP0.x = FNeckPt.x + 1
        dpP0.y = FNeckPt.y - 1
        gsPieceName = "Collar"
        DrawText(dpP0, iLayerNumCollar)


        If udtSetting.SeamAll > 0 Then
            AddSeams(iLayerNumCollar, colUCollar, True)
        End If

        ' SeparatePieces receives iLayerNumCollar and an offset of (5, 0).
        dpP0.x = 5
        dpP0.y = 0
        SeparatePieces(iLayerNumCollar, dpP0)

    End Sub

    Friend Sub SallyNeckline(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        ' Draws the Sally neckline using straight lines only: a back neck gdBNeckLength above
        ' gdpFNeckPt, a back strip CollarWidth wide, and a front from CfNeckPt to P4 set by
        ' FNeckWidth and FNeckHeight. There is no roll and no arc, and the routine may set the
        ' global gdpCfPleatAtNeck.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)


        GetExtensions(FExtension, BExtension)

        ' UClosure 7 puts CfNeckPt at x 0; every other closure puts it at FExtension.
        If udtStyle.UClosure = 7 Then
            CfNeckPt.x = 0
        Else
            CfNeckPt.x = FExtension
        End If
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        CbNeckPt.x = gdpFNeckPt.x
        ' CbNeckPt sits directly above gdpFNeckPt by gdBNeckLength, with no roll angle: gdpFNeckPt
        ' (3, 14) and gdBNeckLength 3.5 give (3, 17.5).
        CbNeckPt.y = gdpFNeckPt.y + gdBNeckLength

        AddLineBP(gdpFNeckPt, CbNeckPt)

        ' CbStylePt is CollarWidth further in x at the same height, so CollarWidth 3 gives (6,
        ' 17.5).
        CbStylePt.x = CbNeckPt.x + udtSetting.CollarWidth
        CbStylePt.y = CbNeckPt.y
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        ' P3 is gdpFNeckPt moved CollarWidth in x, (6, 14) with the numbers above. Together with
        ' the two lines already drawn, this gives three sides of the back strip.
        P3.x = gdpFNeckPt.x + udtSetting.CollarWidth
        P3.y = gdpFNeckPt.y
        AddLineBP(CbStylePt, P3)

        ' P4 = (gdpFNeckPt.x + FNeckWidth, CfNeckPt.y + FNeckHeight). Lines from CfNeckPt and from
        ' P3 meet at P4 and close the front of the neckline.
        P4.x = gdpFNeckPt.x + udtSetting.FNeckWidth
        P4.y = CfNeckPt.y + udtSetting.FNeckHeight
        AddLineBP(CfNeckPt, P4)
        AddLineBP(P3, P4)

        'If only two pieces to sew together add the
        'pleat seam to the bottom line of the back to save
        'generating companion pieces
        If udtStyle.CFBoxPleat = True Then
            ' When CFBoxPleat is set and giComponentFlag is not 2, gdpCfPleatAtNeck, a global not
            ' declared in this module, is set to (PleatWidth / 2, CfNeckPt.y) and a line joins
            ' CfNeckPt to it; PleatWidth 4 gives x 2.
            If giComponentFlag <> 2 Then
                gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                gdpCfPleatAtNeck.Y = CfNeckPt.y

                AddLineBP(CfNeckPt, gdpCfPleatAtNeck)

            End If
        End If

    End Sub
    Friend Sub SallyNecklineFacing()

        ' Draws the Sally neckline facing on layer 129. It repeats SallyNeckline's straight
        ' outline, then reuses CbStylePt as the inner facing corner offset FacingWidth from P4,
        ' and adds the shoulder, inner and hem edges according to hem shape and closure.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)

        'Hip length
        GetHip(FHip, BHip)

        'Get bust cup adjustment
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
        End If

        'Length of back may differ from front
        Select Case giGarmentType
            ' Garment types 2, 4 and 7 give -FinLength. Types 3 and 5 set FacingFinLength only for
            ' ULength 1 and 4, so ULength 2 or 3 keeps the previous value. Other garment types
            ' leave both fields unchanged.
            Case 2, 4, 7
                FacingFinLength = -udtSetting.FinLength
                HemAllowance = udtSetting.HemWidth
            Case 3, 5
                Select Case udtStyle.ULength
                    Case 1
                        FacingFinLength = -udtSetting.Blousing
                    Case 4
                        FacingFinLength = -udtSetting.HipDepth
                End Select
                HemAllowance = udtSetting.HemWidth
        End Select

        'Set neckline point
        CfNeckPt.x = FExtension
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        GetExtensions(FExtension, BExtension)
        CfNeckPt.x = FExtension
        CfNeckPt.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        CbNeckPt.x = gdpFNeckPt.x
        CbNeckPt.y = gdpFNeckPt.y + gdBNeckLength

        ' The back neck here is the same vertical line as in SallyNeckline, gdBNeckLength above
        ' gdpFNeckPt.
        AddLineBP(gdpFNeckPt, CbNeckPt)

        CbStylePt.x = CbNeckPt.x + udtSetting.CollarWidth
        CbStylePt.y = CbNeckPt.y
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = udtSetting.ButtonWidth / 2 + 0.5

            'Draw back closure
            DrawCB(CbStylePt, CbNeckPt)
            'Top point
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)

            'Bottom point
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)

            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        P3.x = gdpFNeckPt.x + udtSetting.CollarWidth
        P3.y = gdpFNeckPt.y
        AddLineBP(CbStylePt, P3)

        P4.x = gdpFNeckPt.x + udtSetting.FNeckWidth
        P4.y = CfNeckPt.y + udtSetting.FNeckHeight
        AddLineBP(CfNeckPt, P4)
        AddLineBP(P3, P4)

        dpP1.x = gdpFShldPt.x
        dpP1.y = gdpFShldPt.y + (BustAdj * 2)
        ' P0 is the facing shoulder end, FacingWidth from gdpFNeckPt toward the lifted shoulder.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)

        ' CbStylePt now becomes the inner corner, FacingWidth less than P4 in both x and y: P4 (6,
        ' 12) and FacingWidth 3 give (3, 9). The shoulder end P0 is joined to it.
        CbStylePt.X = P4.X - udtSetting.FacingWidth
        CbStylePt.y = P4.y - udtSetting.FacingWidth

        AddLineBP(CbStylePt, P0)

        Select Case udtStyle.HemShape
            Case 6
                'draw a V notch in the hem
                dpP0.x = 0
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = 0
                dpP1.y = FacingFinLength + 3
                DrawCF(dpP0, dpP1)

                dpP1.x = FExtension
                dpP1.y = FacingFinLength + 3
                AddLineBP(CfNeckPt, dpP1)

                dpP0.x = FExtension
                dpP0.y = FacingFinLength + 3
                dpP1.x = -2.75
                dpP1.y = FacingFinLength
                dpP2.x = -3
                dpP2.y = FacingFinLength
                AddArcBP(dpP0, dpP1, dpP2)

                dpP0.x = -3
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength
                AddLineBP(dpP0, dpP1)

                'Add the facing
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength + 3
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                '************ Second part of facing ************
                'Add the line for the seam
                dpP0.x = -udtSetting.FacingWidth
                ' In the V branch the inner edge starts at CbStylePt.y rather than at the neck
                ' height, and a final line joins CbStylePt across to x -FacingWidth.
                dpP0.y = CbStylePt.y
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.x = -FHip
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = CbStylePt.y
                AddLineBP(CbStylePt, dpP1)
            Case Else
                Select Case udtStyle.UClosure
                    ' Closures 1, 2, 7 and 8 draw DrawCF at x = 0, an edge at FExtension, and the
                    ' full four-line allowance frame. Closures 3 and 15 draw a line from CfNeckPt
                    ' to the hem at x = 0 and a frame without the short line along
                    ' FacingFinLength. Any other closure draws DrawCF from CfNeckPt, a SeamAll
                    ' tick up from CfNeckPt, and a frame starting at FExtension rather than
                    ' FExtension + SeamAll.
                    Case 1, 2, 7, 8
                        dpP0.x = 0
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

                        dpP1.x = 0
                        dpP1.y = FacingFinLength

                        DrawCF(dpP0, dpP1)

                        dpP0.x = FExtension
                        dpP0.y = CfNeckPt.y
                        dpP1.x = FExtension
                        dpP1.y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                        If udtSetting.SeamAll > 0 Then
                            dpP0.x = FExtension + udtSetting.SeamAll
                            dpP0.y = FacingFinLength
                            dpP1.x = FExtension
                            dpP1.y = FacingFinLength
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.x = FExtension + udtSetting.SeamAll
                            dpP0.y = FacingFinLength - HemAllowance
                            dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                            dpP1.y = FacingFinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.x = FExtension + udtSetting.SeamAll
                            dpP0.y = FacingFinLength
                            dpP1.x = FExtension + udtSetting.SeamAll
                            dpP1.y = FacingFinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)


                            dpP0.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                            dpP0.y = FacingFinLength
                            dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                            dpP1.y = FacingFinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                    Case 3, 15 'Zipper closure
                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        AddLineBP(CfNeckPt, dpP1)

                        If udtSetting.SeamAll > 0 Then
                            dpP0.x = FExtension + udtSetting.SeamAll
                            dpP0.y = FacingFinLength - HemAllowance
                            dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                            dpP1.y = FacingFinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.x = FExtension + udtSetting.SeamAll
                            dpP0.y = FacingFinLength
                            dpP1.x = FExtension + udtSetting.SeamAll
                            dpP1.y = FacingFinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                            dpP0.y = FacingFinLength
                            dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                            dpP1.y = FacingFinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                    Case Else

                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        DrawCF(CfNeckPt, dpP1)

                        If udtSetting.SeamAll > 0 Then

                            dpP1.x = CfNeckPt.x
                            dpP1.y = CfNeckPt.y + udtSetting.SeamAll
                            DrawHemlineSeam(CfNeckPt, dpP1)

                            dpP0.x = FExtension
                            dpP0.y = FacingFinLength - HemAllowance
                            dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                            dpP1.y = FacingFinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.x = FExtension
                            dpP0.y = FacingFinLength
                            dpP1.x = FExtension
                            dpP1.y = FacingFinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                            dpP0.y = FacingFinLength
                            dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                            dpP1.y = FacingFinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                End Select

                ' For every closure, these lines join CbStylePt to the inner edge at x
                ' -FacingWidth, drop that edge to the hem, and run the hem from FExtension to
                ' -FacingWidth.
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = CbStylePt.y
                AddLineBP(CbStylePt, dpP1)

                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = CbStylePt.y
                AddLineBP(dpP0, dpP1)

                dpP0.x = FExtension
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength
                DrawHemline(dpP0, dpP1)

        End Select

        ' The label is placed 0.25 inside the inner edge and 1 below CfNeckPt.
        dpP0.x = -(udtSetting.FacingWidth - 0.25)
        dpP0.y = CfNeckPt.y - 1
        gsPieceName = "Sally Neck Facing"
        DrawText(dpP0, iLayerNumFacing)

        If udtSetting.SeamAll > 0 Then
            AddSeams(iLayerNumFacing, colFacingFront, True)
        End If

        BackNecklineFacings()


    End Sub
    ''' <summary>
    ''' Unlike the other collar routines, this one keeps its back neck and band points in P7 and P8
    ''' and leaves CbNeckPt and CbStylePt untouched. It takes CfNeckPt from GetCfNeckPoint and
    ''' chooses the facing or front layer from giComponentFlag instead of taking a layer argument.
    ''' </summary>
    Friend Sub ShapedWingShawlCollar(ByVal BustAdj As Double)

        'This collar used a small upright collar band between the back of
        'the collar and the back neck in order to improve the fit at the base
        'of the neck on an upright neck.  The shawl collar is dropped at the
        'back and because of the configuration, will have more ease added to its
        'drop.

        'It calculates points to create the shape.


        If gdBNeckLength = 0 Then gdBNeckLength = 3.5

        ' Just before this, a zero gdBNeckLength is replaced by 3.5 in the global itself, so every
        ' later routine sees 3.5 as well. A giComponentFlag of 2 draws on the facing layer; any
        ' other value draws on the front layer.
        Select Case giComponentFlag
            Case 2
                gActiveCAD.SetLayer(-1, iLayerNumFacing)
                gActiveCAD.SetColor(-1, colFacingFront)
            Case Else
                gActiveCAD.SetLayer(-1, iLayerNumFront)
                gActiveCAD.SetColor(-1, colUFront)

        End Select


        ' CfNeckPt comes from GetCfNeckPoint, and this routine adds no 2 * BustAdj to it; the
        ' marking point below uses its y unchanged.
        GetCfNeckPoint(CfNeckPt)
        GetExtensions(FExtension, BExtension)

        'Change degrees to a value
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select


        dpP1.x = FExtension
        dpP1.y = CfNeckPt.y
        DrawMarkings(gdpFNeckPt, dpP1)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        ' The roll angle is built as in the shawl routines, but the result goes into P7 instead of
        ' CbNeckPt.
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, P7)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, P7, gdBNeckLength, P7)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = P7.x
        dpP1.y = P7.y + (BustAdj * 2)
        ' P7 is raised by 2 * BustAdj and measured back to gdBNeckLength from gdpFNeckPt, the same
        ' pivot the shawl routines apply to CbNeckPt.
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, P7)

        AddLineBP(gdpFNeckPt, P7)

        'Make this a small upright band with 4 pts
        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        ' P8 is CollarWidth from P7 at gdRAngle. The line P7-P8 is the end of the small upright
        ' band, and the band's outer edge runs from P8 to the lifted P10.
        LinePt(P7, gdpFNeckPt, LegLength, gdRAngle, P8)

        Locate(P7, P8, udtSetting.CollarWidth, P8)
        AddLineBP(P7, P8)


        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        'The point on the end of the collar
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        AddLineBP(P8, dpP1)

        ' The wing point here is (CollarWidth + 1 + FExtension, Cf - FNeckDepth / 2 + 2 *
        ' BustAdj), with no NotchWidth or NotchDepth. CollarWidth 3, FExtension 1, Cf 16,
        ' FNeckDepth 6 and BustAdj 0.25 give (5, 13.5).
        dpP0.x = udtSetting.CollarWidth + 1 + FExtension
        dpP0.y = udtMeas.Cf - (udtSetting.FNeckDepth / 2) + (BustAdj * 2)
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.x = FExtension
        dpP0.y = CfNeckPt.y
        dpP1.x = udtSetting.CollarWidth + 1 + FExtension
        dpP1.y = udtMeas.Cf - (udtSetting.FNeckDepth / 2) + (BustAdj * 2)
        ' LocateMid writes the midpoint of the front neck and the wing point back into dpP0. It is
        ' then moved 1 less in x and given the wing point's y, so a level line runs to the wing
        ' point and a second line drops back to (FExtension, CfNeckPt.y). If CfNeckPt.y is 10.5,
        ' the midpoint is (3, 12) and the corner is (2, 13.5).
        LocateMid(dpP0, dpP1, dpP0)
        dpP0.x = dpP0.x - 1
        dpP0.y = dpP1.y

        AddLineBP(dpP0, dpP1)

        dpP1.x = FExtension
        dpP1.y = CfNeckPt.y
        AddLineBP(dpP0, dpP1)


        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The miter guide again uses points 3 and 6 from gdpFNeckPt toward the unlifted front
        ' neck.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)

        'Draw the markings
        dpP1.x = P1.x + 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = P1.x - 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

    End Sub

    Friend Sub ShapedWingShawlFacing()

        ' Draws the shaped wing facing on layer 129. It builds the same P7/P8 band and wing as
        ' ShapedWingShawlCollar before adding the facing edges, but unlike that routine it does
        ' not default a zero gdBNeckLength.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)


        GetExtensions(FExtension, BExtension)
        ' GetCfNeckPoint runs after GetExtensions here, the reverse of the collar routine's order.
        GetCfNeckPoint(CfNeckPt)

        'Hip length
        GetHip(FHip, BHip)

        'Get bust cup adjustment
        If udtStyle.FDarts = 0 Then
            ' BustAdj follows the shared FDarts and BodyType rule; it is set before any point
            ' below reads it.
            BustAdj = 0
        Else
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
        End If

        'Length of back may differ from front
        Select Case giGarmentType
            ' Same garment-type table as SallyNecklineFacing: types 3 and 5 set FacingFinLength
            ' only for ULength 1 and 4.
            Case 2, 4, 7
                FacingFinLength = -udtSetting.FinLength
                HemAllowance = udtSetting.HemWidth
            Case 3, 5
                Select Case udtStyle.ULength
                    Case 1
                        FacingFinLength = -udtSetting.Blousing
                    Case 4
                        FacingFinLength = -udtSetting.HipDepth
                End Select
                HemAllowance = udtSetting.HemWidth
        End Select


        '******************** Draw The Front Facing ********************

        'Change degrees to a value
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        'Set neckline point

        dpP1.x = FExtension
        dpP1.y = CfNeckPt.y
        ' The neck marking uses CfNeckPt.y directly, with no lift added here.
        DrawMarkings(gdpFNeckPt, dpP1)

        'Draw the darts that measure length only
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)

        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, P7)

        'Mark the other side to get the radius right
        Locate(gdpFNeckPt, P7, gdBNeckLength, P7)

        'Pivot about this point to make sure it stays the same length
        dpP1.x = P7.x
        dpP1.y = P7.y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, P7)

        ' The back neck line goes to P7, and CbNeckPt is not changed, as in the collar routine.
        AddLineBP(gdpFNeckPt, P7)

        'Make this a small upright band with 4 pts
        'CollarWidth from the back neck to the edge
        LegLength = udtSetting.CollarWidth
        LinePt(P7, gdpFNeckPt, LegLength, gdRAngle, P8)

        Locate(P7, P8, udtSetting.CollarWidth, P8)

        AddLineBP(P7, P8)


        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        'The point on the end of the collar
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)
        AddLineBP(P8, dpP1)

        dpP0.x = udtSetting.CollarWidth + 1 + FExtension
        dpP0.y = udtMeas.Cf - (udtSetting.FNeckDepth / 2) + (BustAdj * 2)
        dpP1.x = P10.x
        dpP1.y = P10.y + (BustAdj * 2)

        AddLineBP(dpP0, dpP1)

        dpP0.x = FExtension
        dpP0.y = CfNeckPt.y
        dpP1.x = udtSetting.CollarWidth + 1 + FExtension
        dpP1.y = udtMeas.Cf - (udtSetting.FNeckDepth / 2) + (BustAdj * 2)
        LocateMid(dpP0, dpP1, dpP0)
        dpP0.x = dpP0.x - 1
        dpP0.y = dpP1.y

        AddLineBP(dpP0, dpP1)

        dpP1.x = FExtension
        dpP1.y = CfNeckPt.y
        AddLineBP(dpP0, dpP1)


        dpP0.x = gdpFNeckPt.x
        dpP0.y = gdpFNeckPt.y
        dpP1.x = FExtension
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
        Locate(dpP0, dpP1, 3, P1)
        Locate(dpP0, dpP1, 6, P2)

        'Draw the markings
        dpP1.x = P1.x + 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        dpP1.x = P1.x - 0.125
        dpP1.y = P1.y + (BustAdj * 2)
        dpP2.x = P2.x
        dpP2.y = P2.y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        'Add the facing
        dpP1.x = gdpFShldPt.x
        dpP1.y = gdpFShldPt.y + (BustAdj * 2)
        ' The facing shoulder end is FacingWidth from gdpFNeckPt toward the lifted shoulder, then
        ' joined to the top of the inner edge.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)

        dpP1.x = -udtSetting.FacingWidth
        dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth

        AddLineBP(dpP1, P0)

        ' HemShape 6 gives the V-shaped lower front ending at -FHip. Any other shape draws front
        ' lines by closure and then, for every closure, the allowance frame and hem.
        Select Case udtStyle.HemShape
            Case 6
                'draw a V notch in the hem
                dpP0.x = 0
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = 0
                dpP1.y = FacingFinLength + 3
                DrawCF(dpP0, dpP1)

                dpP1.x = FExtension
                dpP1.y = FacingFinLength + 3
                AddLineBP(CfNeckPt, dpP1)


                dpP0.x = FExtension
                dpP0.y = FacingFinLength + 3
                dpP1.x = -2.75
                dpP1.y = FacingFinLength
                dpP2.x = -3
                dpP2.y = FacingFinLength
                AddArcBP(dpP0, dpP1, dpP2)

                dpP0.x = -3
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength
                AddLineBP(dpP0, dpP1)

                'Add the facing
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength + 3
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                '************ Second part of facing ************
                'Add the line for the seam
                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.x = -FHip
                dpP0.y = FacingFinLength
                dpP1.x = -FHip
                dpP1.y = FacingFinLength + 3
                AddLineBP(dpP0, dpP1)

            Case Else
                Select Case udtStyle.UClosure
                    Case 1, 2, 7
                        dpP0.x = 0
                        dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth

                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        DrawCF(dpP0, dpP1)

                        ' The FExtension edge starts at CfNeckPt.y from GetCfNeckPoint rather than
                        ' at a y computed from Cf, FNeckDepth and BustAdj.
                        dpP0.x = FExtension
                        dpP0.y = CfNeckPt.y
                        dpP1.x = FExtension
                        dpP1.y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                    ' Closures 3 and 15 get the zipper edge here, as in the other facings.
                    Case 3, 15 'Zipper closure
                        dpP1.x = 0
                        dpP1.y = FacingFinLength
                        AddLineBP(CfNeckPt, dpP1)
                End Select

                ' The allowance frame is drawn for every closure in this branch whenever SeamAll
                ' is above zero, including closures that drew no front line above.
                If udtSetting.SeamAll > 0 Then

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = FExtension
                    dpP1.y = FacingFinLength
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength - HemAllowance
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = FExtension + udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = FExtension + udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP0.y = FacingFinLength
                    dpP1.x = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.x = FExtension
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = FacingFinLength
                DrawHemline(dpP0, dpP1)

                dpP0.x = -udtSetting.FacingWidth
                dpP0.y = FacingFinLength
                dpP1.x = -udtSetting.FacingWidth
                dpP1.y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)
        End Select

        ' The label uses the shared "Shawl Collar Facing" name at 0.5 inside the inner edge, at y
        ' = CollarWidth.
        dpP0.x = -udtSetting.FacingWidth + 0.5
        dpP0.y = udtSetting.CollarWidth
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, iLayerNumFacing)

        If udtSetting.SeamAll > 0 Then
            AddSeams(iLayerNumFacing, colFacingFront, True)
        End If

        ' BackNecklineFacings is called last, as in every facing routine in this module.
        BackNecklineFacings()

    End Sub

End Module
