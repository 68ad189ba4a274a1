' Draws armhole facing pattern pieces on the active CAD: a straight bound facing strip, and a pair
' of shaped sheath facings, the front on layer 119 and the back on layer 120, traced along the
' bodice armhole. The module-level points are shared scratch space. Each sub overwrites them, and
' SheathArmholeFacingFront ends by calling SheathArmholeFacingBack, which reuses the same NeckPt,
' ShoulderPt, UarmMid, ArmscyeTop and LArmMid fields. Each piece follows the same order: set layer
' and colour, draw the outline, add the mark and grainline, add seams when SeamAll is positive,
' then write the piece name.
Option Strict Off
Option Explicit On

Module modArmholeFacings
    'DDBonVCRoundArmhole

    Dim BArmDepth As modStructures.Point2d, NeckPt As modStructures.Point2d, ShoulderPt As modStructures.Point2d, UarmMid As modStructures.Point2d
    Dim ArmscyeTop As modStructures.Point2d, LArmMid As modStructures.Point2d, FArmDepth As modStructures.Point2d, BSideWaist As modStructures.Point2d
    Dim dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d, FSideWaist As modStructures.Point2d, P0 As modStructures.Point2d, P1 As modStructures.Point2d, P2 As modStructures.Point2d
    ''' <summary>
    ''' The strip is 1 unit wide and as tall as the front and back armhole lengths combined, so
    ''' lengths of 9 and 8 give a 1 by 17 rectangle drawn as four lines from (0,0).
    ''' </summary>
    Friend Sub BoundArmholeFacing()

        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        dpP0.X = 0                                     'draw rectangle of armhole facing piece
        dpP0.Y = 0

        dpP1.X = 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = gdFArmLength + gdBArmLength
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = gdFArmLength + gdBArmLength
        dpP1.X = 1
        dpP1.Y = gdFArmLength + gdBArmLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = gdFArmLength + gdBArmLength
        dpP1.X = 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.25
        dpP0.Y = gdFArmLength + gdBArmLength
        dpP1.X = 0.25
        dpP1.Y = 0

        dpP0.X = 1
        dpP0.Y = gdFArmLength + gdBArmLength
        dpP1.X = 1
        dpP1.Y = 0

        dpP0.X = 0.75
        dpP0.Y = 2
        dpP1.X = 0.75
        dpP1.Y = 3.25

        ' The bias grainline runs from y 2 to y 3.25 at x 0.75, inside the strip near its right
        ' edge.
        DrawBiasGrainline(dpP0, dpP1, gdRAngle)

        dpP0.X = 0.25                                 'insert pattern piece name
        dpP0.Y = 1
        gsPieceName = "Armhole Facing"
        DrawTextToAngle(dpP0, 0)

        If udtSetting.SeamAll > 0 Then AddSeams(119, colFacingFront, (False))
    End Sub
    Friend Sub SheathArmholeFacingFront()

        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)                     'draw armhole facing
        ' Front geometry sits on the negative X side, so these lines force the global front arm
        ' depth and side waist X values to be non-positive, and the change stays in those globals
        ' for any later caller.
        If gdpFArmDepth.X > 0 Then gdpFArmDepth.X = -gdpFArmDepth.X
        If gdpFSideWaist.X > 0 Then gdpFSideWaist.X = -gdpFSideWaist.X

        FArmDepth.X = gdpFArmDepth.X                             ' Assign FArmDepth & FSideWaist
        FArmDepth.Y = gdpFArmDepth.Y
        If udtStyle.WaistFit = 3 Then                               ' None
            ' With WaistFit 3, the side waist takes the arm depth X, so the facing side edge is
            ' vertical.
            FSideWaist.X = gdpFArmDepth.X
        Else
            FSideWaist.X = gdpFSideWaist.X
        End If
        FSideWaist.Y = 0
        Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)         'locate facing width from FDepth

        NeckPt.X = gdpFNeckPt.X                                     'assign variables for front shoulder point calculation
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        CalcFrontShoulderPt(NeckPt, ShoulderPt)

        ' The arcs below pass through the points this call leaves in UarmMid, ArmscyeTop and
        ' LArmMid, so it must run before them.
        CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)

        ' The front shoulder edge is capped at the shoulder length: a shoulder of 4 with facing
        ' width 2 gives 2, while a shoulder of 1.5 gives 1.5.
        If gdFShLth < udtSetting.FacingWidth Then                                 'draw front shoulder
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        AddLineBP(NeckPt, ShoulderPt)

        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)                    'draw armscye
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

        ' A rectangle at ArmscyeTop marks the front piece, and the back uses a circle at the same
        ' point.
        FilledRectangleMarking(ArmscyeTop)

        AddLineBP(FArmDepth, FSideWaist)

        ' The inner edge is offset toward positive X. P1 sits 0.25 below P0, so the arc from the
        ' side waist point up to P0 bends slightly.
        P0.X = ArmscyeTop.X + udtSetting.FacingWidth                             'locate Front Facing side line
        P0.Y = ArmscyeTop.Y

        P1.X = P0.X
        P1.Y = P0.Y - 0.25

        AddLineBP(P0, NeckPt)

        AddArcBP(FSideWaist, P1, P0)

        'draw grainline

        dpP0.X = ArmscyeTop.X + udtSetting.FacingWidth / 2
        dpP0.Y = ArmscyeTop.Y + 2
        dpP1.X = ArmscyeTop.X + udtSetting.FacingWidth / 2
        dpP1.Y = ArmscyeTop.Y - 1
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)         'add seams

        'insert pattern piece name

        dpP0.X = ShoulderPt.X + 0.5
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Front"
        DrawText(dpP0, 119)

        ' The back is always drawn straight after the front, reusing the shared points.
        SheathArmholeFacingBack()

    End Sub
    Friend Sub SheathArmholeFacingBack()

        gActiveCAD.SetLayer(-1, 120)
        gActiveCAD.SetColor(-1, colUSleeve)                     'draw armhole facing

        BArmDepth.X = gdpBArmDepth.X                                  ' Assign BArmDepth & gdpBSideWaist into Locate calculation
        BArmDepth.Y = gdpBArmDepth.Y
        If udtStyle.WaistFit = 3 Then                                 ' None
            BSideWaist.X = BArmDepth.X
        Else
            BSideWaist.X = gdpBSideWaist.X
        End If
        BSideWaist.Y = 0
        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)

        ShoulderPt.X = gdpBShldPt.X                                     'back shoulder line
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' The back shoulder length is measured here as the straight-line distance from neck to
        ' shoulder point, with the same cap as the front.
        If Math.Sqrt((NeckPt.X - ShoulderPt.X) ^ 2 + (NeckPt.Y - ShoulderPt.Y) ^ 2) < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, Math.Sqrt((NeckPt.X - ShoulderPt.X) ^ 2 + (NeckPt.Y - ShoulderPt.Y) ^ 2), NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If


        AddLineBP(NeckPt, ShoulderPt)

        'calculations for armhole facing

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        LinePt(UarmMid, ShoulderPt, 0.25, gdRAngle, P2)
        Locate(UarmMid, P2, udtSetting.FacingWidth, P2)
        AddLineBP(NeckPt, P2)

        ' The back inner edge is offset toward negative X, mirroring the front's positive offset.
        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth                           'draws line to locate back side
        dpP1.Y = ArmscyeTop.Y
        AddLineBP(P2, dpP1)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        FilledCircleMarking(ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = ArmscyeTop.X - udtSetting.FacingWidth           'draws back side line
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(dpP0, dpP1, BSideWaist)

        'grainline

        dpP0.X = ArmscyeTop.X - 1
        dpP0.Y = ArmscyeTop.Y + 1
        dpP1.X = ArmscyeTop.X - 1
        dpP1.Y = ArmscyeTop.Y - 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)                                 'add seams

        'insert pattern piece name

        dpP0.X = UarmMid.X - (udtSetting.FacingWidth - 0.25)
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Back"
        DrawText(dpP0, 120)
        ' SeparatePieces receives layer 120 and the point (-4, 0) only after every back element is
        ' on that layer, so this call must stay last.
        dpP0.X = -4
        dpP0.Y = 0
        SeparatePieces(120, dpP0)

    End Sub
End Module
