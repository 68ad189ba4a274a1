''' <summary>
''' Draws the hem edges of shirt and vest front and back pattern pieces into the active CAD drawing,
''' with one routine for each mix of piece, plain or gored (dart-split) body, and straight, flared,
''' shirt-tail or weskit cut. Each routine reloads the finished length, hem allowance and hip widths
''' into module fields, picks a layer and colour, branches on the style's hem shape, and emits
''' lines, arcs and markers through shared drawing helpers. The module-level points are scratch
''' state reused within and across routines. Several routines store hem lengths in gdFHemline,
''' gdBHemline or gdHemLength.
''' </summary>
Module modHemlines
    ''' <summary>
    ''' Int1 and Int2 hold the hem-allowance corner points built in the two DrawMenFlaredGored
    ''' routines; StraightHemlineFront and StraightHemlineBack declare locals with these names,
    ''' which hide the fields inside those routines.
    ''' </summary>
    Private Int1 As Point2d
    Private Int2 As Point2d
    ''' <summary>
    ''' Waist ends of the two gore dart legs, placed dDartWidth either side of the dart position, so
    ''' the legs start 2 × dDartWidth apart at the waist and meet at LDartPoint on the hem.
    ''' </summary>
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private dDartWidth As Double
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are rebuilt just before each drawing call, but several calls reuse a
    ''' coordinate left by an earlier step, so moving an assignment can silently change a later
    ''' shape.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' LDartPoint is the one hem-level point where both dart legs end; it splits the hem into the
    ''' center-panel segment and the side-panel segment.
    ''' </summary>
    Private LDartPoint As Point2d
    ''' <summary>
    ''' Set by GetShirtFinLength at the start of every Friend routine; only the allowance lines read
    ''' it.
    ''' </summary>
    Private HemAllowance As Double
    ''' <summary>
    ''' Temporary distance, mostly the current side-seam length, passed to LinePt so a rotated hem
    ''' corner stays the same distance from its pivot.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Center-back hem point used only by GoredStraightHemlineBack, where its Y also becomes the
    ''' dart's hem level.
    ''' </summary>
    Private CbHem As Point2d
    ''' <summary>
    ''' Flare angle from INCHtoRAD; front routines rotate by -dAngle and back routines by +dAngle,
    ''' because the front side seam lies at negative X from CF while the back side seam lies at
    ''' positive offset from CB.
    ''' </summary>
    Private dAngle As Double
    ''' <summary>
    ''' Side-seam hem corners; they start at the hip width and FinLength and may then be rotated for
    ''' flare or tummy adjustment before the hem is drawn to them.
    ''' </summary>
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    ''' <summary>
    ''' Center hem end used by the flared routines as the CF or CB end of the hem curve.
    ''' </summary>
    Private CenterHem As Point2d
    ''' <summary>
    ''' Filled only by the GetChest call in FlaredHemlineFront; FlaredHemlineBack reads BChest
    ''' without calling GetChest, so it sees the value left by that call, or 0 if none has run.
    ''' </summary>
    Private FChest As Double
    Private BChest As Double
    ''' <summary>
    ''' Side-waist reference points, placed half a unit off the arm-depth X by the gored flared
    ''' routines to build the shirt-tail curve.
    ''' </summary>
    Private BSideWaist As Point2d
    Private FSideWaist As Point2d
    ''' <summary>
    ''' P0, P1 and P2 receive results from Locate, LocateMid and LinePt: midpoints, points along a
    ''' line, and offset points used as arc ends.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    ''' <summary>
    ''' Reloaded by GetShirtFinLength in each Friend routine; the shirt-tail routines then subtract
    ''' the center extension, and that reduced value lasts only until the next routine reloads it.
    ''' </summary>
    Private FinLength As Double
    Private FHip As Double
    Private BHip As Double

    ''' <summary>
    ''' Draws the plain (non-gored) front hem on the front layer: the side corner starts at the
    ''' front hip width and FinLength, and the hem-shape text then selects a rounded front, a
    ''' rounded side, or the default straight or curved hem with optional allowance lines.
    ''' ArmscyeTop only serves as the pivot for a tummy adjustment.
    ''' </summary>
    Friend Sub StraightHemlineFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)
        Dim FWaist, BWaist As Double
        Dim Int1, Int2 As Point2d

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Every coordinate below is measured from FinLength and HemAllowance, so this reload must
        ' come before any point is built.
        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        If udtStyle.WaistFit = 3 Then
            Int1.X = FArmDepth.X
            Int1.Y = -udtSetting.HipDepth
        Else
            Int1.X = -FHip
            Int1.Y = -udtSetting.HipDepth
        End If
        Int2.X = Int1.X
        Int2.Y = Int1.Y + 0.25

        FSideWaist.X = -FWaist
        FSideWaist.Y = 0

        ' Matched by literal text, so any hem-shape name other than the two given falls to the
        ' default branch.
        Select Case udtStyleText.HemShape
            Case "Round Front"
                ' Create the CF front edge.
                FSideHem.X = -FHip
                FSideHem.Y = FinLength
                ' With a tummy adjustment the side corner is swung about ArmscyeTop by
                ' -gdBellyAdjAngle at the same distance, then placed gdFSideseamLength from
                ' FArmDepth along the line to the swung point, so the side seam keeps its set
                ' length.
                If udtSetting.TummyAdj > 0 Then
                    LegLength = LINELENGTH(ArmscyeTop, FSideHem)
                    Call LinePt(ArmscyeTop, FSideHem, LegLength, -gdBellyAdjAngle, FSideHem)
                    Call Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
                End If
                ' Only WaistFit 3 makes this routine draw the side seam from the arm-depth point
                ' to the hem corner; other fits leave the side seam to other code.
                If udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideHem)
                ' An extension or tummy adjustment makes the hem uneven, so it is drawn as an arc
                ' whose center end sits 3 units in from CF and is offset by CfExtension from
                ' FinLength; dpP1 lies a quarter unit beyond that end at the same height.
                If udtSetting.CfExtension > 0 Or udtSetting.TummyAdj > 0 Then
                    dpP0.X = -3
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -3.25
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call AddArcBP(dpP0, dpP1, FSideHem)
                Else
                    dpP1.X = -3
                    dpP1.Y = FinLength
                    Call AddLineBP(FSideHem, dpP1)
                End If
            ' Round Side sets the side corner 3 units beyond FinLength and curves the last 3 units
            ' of hem into it; e.g. FHip 11 gives an arc from X -8 at FinLength to the corner at X
            ' -11, with the straight hem from CF to X -8.
            Case "Round Side"
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3
                If udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideHem)
                dpP0.X = FSideHem.X + 3
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength
                Call AddArcBP(dpP0, dpP1, FSideHem)
                dpP0.X = 0
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 3
                dpP1.Y = FinLength
                Call AddLineBP(dpP0, dpP1)
                ' The rectangle marker sits on the side corner at FinLength + 3, the same level
                ' StraightHemlineBack uses for its Round Side marker.
                Call RectangleMarking(FSideHem)
            ' Default shape: the side corner is placed as for Round Front, but the hem runs all
            ' the way to CF at X 0 and goes through the hem drawing helpers.
            Case Else
                ' Create the CF front edge.
                FSideHem.X = -FHip
                FSideHem.Y = FinLength
                If udtSetting.TummyAdj > 0 Then
                    LegLength = LINELENGTH(ArmscyeTop, FSideHem)
                    Call LinePt(ArmscyeTop, FSideHem, LegLength, -gdBellyAdjAngle, FSideHem)
                    Call Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
                End If
                If udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideHem)
                If udtSetting.CfExtension > 0 Or udtSetting.TummyAdj > 0 Then
                    dpP0.X = 0
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -0.25
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    ' With treatment 0 or 6 the curve helper is used; any other treatment draws a
                    ' plain boundary arc through the same three points.
                    If udtStyle.HemlineTreatment = 0 Or udtStyle.HemlineTreatment = 6 Then
                        ' Do not apply pattern allowance for a curved hemline based off of a lined hemline.
                        DrawHemlineCurve(dpP0, dpP1, FSideHem)
                    Else
                        Call AddArcBP(dpP0, dpP1, FSideHem)
                    End If
                    ' LENGTHOFARC gets the arc's three points in reverse order and stores the
                    ' curve's length in the shared gdFHemline; the Round Front and Round Side
                    ' branches above leave gdFHemline unchanged.
                    gdFHemline = LENGTHOFARC(FSideHem, dpP1, dpP0)
                Else
                    dpP1.X = 0
                    dpP1.Y = FinLength
                    DrawHemline(FSideHem, dpP1)
                    ' Level hem: the stored length is the straight distance from the side corner
                    ' to CF.
                    gdFHemline = LINELENGTH(FSideHem, dpP1)
                End If
                ' Allowance lines are drawn only when the style is not T1100-M and SeamAll is
                ' above 0.
                If udtStyle.StyleName <> "T1100-M" Then
                    If udtSetting.SeamAll > 0 Then
                        ' Uneven hem: a parallel curve HemAllowance from the hem runs from SeamAll
                        ' outside the side corner to CF, and a short line at the seam-allowance X
                        ' joins it to the side corner's level.
                        If udtSetting.CfExtension > 0 Or udtSetting.TummyAdj > 0 Then
                            dpP0.X = FSideHem.X - udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y - HemAllowance
                            dpP1.X = -0.25
                            dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                            dpP2.X = 0
                            dpP2.Y = FinLength - udtSetting.CfExtension - HemAllowance
                            DrawHemlineCurve(dpP0, dpP1, dpP2)
                            dpP0.X = FSideHem.X - udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y
                            dpP1.X = FSideHem.X - udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - HemAllowance
                            DrawHemline(dpP0, dpP1)
                        Else
                            ' Level hem, e.g. FHip 11, SeamAll 0.5, HemAllowance 1, FinLength 30:
                            ' lines (-11.5,30)–(-11.5,29) then (-11.5,29)–(0,29); CfExtension is 0
                            ' on this path unless only TummyAdj was zero.
                            dpP0.X = FSideHem.X - udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = FSideHem.X - udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemline(dpP0, dpP1)
                            dpP0.X = FSideHem.X - udtSetting.SeamAll
                            dpP0.Y = FinLength - HemAllowance
                            dpP1.X = 0
                            dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                            DrawHemline(dpP0, dpP1)
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws the plain back hem on the back layer between the side corner and the CB point at X
    ''' -gdBodyWidth, following the same shape branches as StraightHemlineFront, and adds a kick
    ''' pleat when the style asks for one.
    ''' </summary>
    Friend Sub StraightHemlineBack(ByVal BArmDepth As Point2d)
        Dim CbPoint, Int1 As Point2d

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetHip(FHip, BHip)

        ' CB lies at X -gdBodyWidth, so BHip is measured from CB: gdBodyWidth 22 and BHip 10 put
        ' the side corner at X -12.
        CbPoint.X = -gdBodyWidth
        CbPoint.Y = FinLength

        If udtStyle.WaistFit = 3 Then
            Int1.X = BArmDepth.X
            Int1.Y = -udtSetting.HipDepth
        Else
            Int1.X = -(gdBodyWidth - BHip)
            Int1.Y = -udtSetting.HipDepth
        End If

        Select Case udtStyleText.HemShape
            ' Round Front on the back is a straight line from side corner to CB, with no allowance
            ' lines.
            Case "Round Front"
                BSideHem.X = -(gdBodyWidth - BHip)
                BSideHem.Y = FinLength

                If udtStyle.WaistFit = 3 Then Call AddLineBP(BArmDepth, BSideHem)
                Call AddLineBP(BSideHem, CbPoint)

                gdBHemline = LINELENGTH(CbPoint, BSideHem)
            ' Round Side keeps the side corner at FinLength and moves the CB end 3 units short of
            ' it; the arc covers the last 3 units before the side, and the marker at FinLength + 3
            ' matches the front's Round Side marker level.
            Case "Round Side"
                ' Create the CB front edge.
                BSideHem.X = -(gdBodyWidth - BHip)
                BSideHem.Y = FinLength
                CbPoint.Y = FinLength - 3

                If udtStyle.WaistFit = 3 Then Call AddLineBP(BArmDepth, BSideHem)

                dpP0.X = BSideHem.X - 3
                dpP0.Y = FinLength - 3
                dpP1.X = BSideHem.X - 2.75
                dpP1.Y = FinLength - 3
                Call AddArcBP(dpP0, dpP1, BSideHem)

                dpP1.X = BSideHem.X - 3
                dpP1.Y = FinLength - 3
                Call AddLineBP(CbPoint, dpP1)
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 3
                Call RectangleMarking(dpP0)
            Case Else
                ' Create the CB front edge.
                BSideHem.X = -(gdBodyWidth - BHip)
                BSideHem.Y = FinLength

                If udtStyle.WaistFit = 3 Then Call AddLineBP(BArmDepth, BSideHem)
                ' A CB extension moves the CB end by CbExtension, so the hem becomes a curve with
                ' its second point a quarter unit inside CB; treatment 0 uses the curve helper,
                ' any other value a plain arc.
                If udtSetting.CbExtension > 0 Then
                    CbPoint.Y = FinLength - udtSetting.CbExtension
                    dpP1.X = CbPoint.X + 0.25
                    dpP1.Y = CbPoint.Y
                    If udtStyle.HemlineTreatment = 0 Then ' Do not apply pattern allowance for a curved hemline based off of a lined hemline.
                        Call DrawHemlineCurve(CbPoint, dpP1, BSideHem)
                    Else
                        Call AddArcBP(CbPoint, dpP1, BSideHem)
                    End If
                    ' Arc length from side corner through dpP1 to CB, stored in the shared
                    ' gdBHemline.
                    gdBHemline = LENGTHOFARC(BSideHem, dpP1, CbPoint)
                Else
                    Call DrawHemline(BSideHem, CbPoint)
                    gdBHemline = LINELENGTH(CbPoint, BSideHem)
                End If
                ' Back allowance lines use + SeamAll, since the back side seam lies toward
                ' positive X from CB.
                If udtStyle.StyleName <> "T1100-M" Then
                    If udtSetting.SeamAll > 0 Then
                        If udtSetting.CbExtension > 0 Then
                            dpP0.X = BSideHem.X + udtSetting.SeamAll
                            dpP0.Y = BSideHem.Y - HemAllowance
                            dpP1.X = -(gdBodyWidth - 0.25)
                            dpP1.Y = FinLength - udtSetting.CbExtension - HemAllowance
                            dpP2.X = -gdBodyWidth
                            dpP2.Y = FinLength - udtSetting.CbExtension - HemAllowance
                            Call DrawHemlineCurve(dpP0, dpP1, dpP2)
                            dpP0.X = BSideHem.X + udtSetting.SeamAll
                            dpP0.Y = BSideHem.Y
                            dpP1.X = BSideHem.X + udtSetting.SeamAll
                            dpP1.Y = BSideHem.Y - HemAllowance
                            Call DrawHemline(dpP0, dpP1)
                        Else
                            dpP0.X = BSideHem.X + udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = BSideHem.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemline(dpP0, dpP1)
                            ' Level back hem: the horizontal allowance line runs from CB at X
                            ' -gdBodyWidth to the seam-allowance X, HemAllowance from FinLength.
                            dpP0.X = -gdBodyWidth
                            dpP0.Y = FinLength - HemAllowance
                            dpP1.X = BSideHem.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemline(dpP0, dpP1)
                        End If
                    End If
                End If
        End Select

        ' Drawn after the hem, while the back layer and colour are still active.
        If udtStyle.BKickPleat Then Call DrawBackKickPleat(FinLength)
    End Sub

    ''' <summary>
    ''' Draws the flared plain front hem: the side corner starts directly below FArmDepth at
    ''' FinLength and is rotated about FArmDepth by the flare angle, then the numeric hem shape
    ''' picks a shirt-tail, weskit, offset-straight or curved hem.
    ''' </summary>
    Friend Sub FlaredHemlineFront(ByVal FArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Call GetShirtFinLength(FinLength, HemAllowance)
        ' Fills FChest for the shirt-tail case here and BChest, which FlaredHemlineBack reads
        ' later.
        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)

        FSideHem.X = FArmDepth.X
        FSideHem.Y = FinLength

        ' INCHtoRAD is given a reference segment from the origin along Y with length udtMeas.Cf
        ' and the flare amount HemFlare, and yields the rotation angle dAngle.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        ' Rotating by the current side-seam length swings the corner without changing the seam
        ' length.
        LegLength = LINELENGTH(FArmDepth, FSideHem)
        Call LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

        Select Case udtStyle.HemShape
            ' Shirt-tail: straight hem from CF across FChest / 3, then two arcs meeting at P0, the
            ' midpoint between that point and a point 0.5 inside FChest lying 2 past the flared
            ' corner's Y; e.g. FChest 12 gives the straight part to X -4 and P0 at X -7.75.
            Case 2
                dpP0.X = 0
                dpP0.Y = FinLength
                dpP1.X = -(FChest / 3)
                dpP1.Y = FinLength
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = -(FChest / 3)
                dpP0.Y = FSideHem.Y
                dpP1.X = -(FChest - 0.5)
                dpP1.Y = FSideHem.Y + 2
                Call LocateMid(dpP0, dpP1, P0)
                dpP1.X = -(FChest / 3 + 0.25)
                dpP1.Y = FinLength
                dpP2.X = -(FChest / 3)
                dpP2.Y = FinLength
                Call AddArcBP(P0, dpP1, dpP2)
                dpP1.X = FArmDepth.X + 0.5
                dpP1.Y = FSideHem.Y + 2
                dpP2.X = FArmDepth.X
                dpP2.Y = FSideHem.Y + 2
                Call AddArcBP(P0, dpP1, dpP2)
                ' P0 is reused: it becomes the point 2 units from the flared corner toward
                ' FArmDepth, where the side seam stops, and a short line joins it to the top of
                ' the tail curve.
                Call Locate(FSideHem, FArmDepth, 2, P0)
                Call AddLineBP(FArmDepth, P0)
                dpP2.X = FArmDepth.X
                dpP2.Y = FSideHem.Y + 2
                Call AddLineBP(dpP2, P0)
            ' Weskit-style hem: a point at the dart position 1.5 short of FinLength feeds a
            ' straight line to CF and an arc to the flared side corner.
            Case 4
                Call AddLineBP(FArmDepth, FSideHem)

                ' CF
                dpP0.X = -udtSetting.FTorsoDartPosition
                dpP0.Y = FinLength - 1.5
                dpP1.X = 0
                dpP1.Y = FinLength
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = -udtSetting.FTorsoDartPosition
                dpP0.Y = FinLength - 1.5
                dpP1.X = -(udtSetting.FTorsoDartPosition + 0.25)
                dpP1.Y = FinLength - 1.375
                Call AddArcBP(dpP0, dpP1, FSideHem)
            ' Straight hem from 3 units inside CF to the flared corner, at the Y given by
            ' udtSetting.FinLength plus CfExtension, negated.
            Case 6
                Call AddLineBP(FArmDepth, FSideHem)
                CenterHem.X = -3
                CenterHem.Y = -(udtSetting.FinLength + udtSetting.CfExtension)
                Call AddLineBP(CenterHem, FSideHem)
            ' Default: a curve from the flared corner to CF through a point 3 units inside CF; its
            ' length goes to gdFHemline, and DrawFlaredFrontHemline adds allowance when SeamAll is
            ' above 0.
            Case Else
                Call AddLineBP(FArmDepth, FSideHem)
                CenterHem.X = 0
                CenterHem.Y = -(udtSetting.FinLength + udtSetting.CfExtension)
                dpP1.X = -3
                dpP1.Y = -(udtSetting.FinLength + udtSetting.CfExtension)
                Call DrawHemlineCurve(FSideHem, dpP1, CenterHem)
                gdFHemline = LENGTHOFARC(FSideHem, dpP1, CenterHem)
                If udtSetting.SeamAll > 0 Then Call DrawFlaredFrontHemline(FArmDepth, FSideHem, CenterHem)

        End Select
    End Sub

    ''' <summary>
    ''' Draws the flared plain back hem: the side corner below BArmDepth is rotated by +dAngle, then
    ''' the numeric hem shape picks a shirt-tail, plain arc or curved hem, followed by an optional
    ''' kick pleat.
    ''' </summary>
    Friend Sub FlaredHemlineBack(ByVal BArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetShirtFinLength(FinLength, HemAllowance)

        ' BSideHem starts at BArmDepth.X rather than the hip width; the flare rotation then moves
        ' it.
        BSideHem.X = BArmDepth.X
        BSideHem.Y = FinLength

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        LegLength = LINELENGTH(BArmDepth, BSideHem)
        Call LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)

        ' Cases 4, 6 and the default draw through this dpP1, 3 units inside CB, while case 2
        ' overwrites it, so these assignments must stay ahead of the Select.
        CenterHem.X = -gdBodyWidth
        CenterHem.Y = FinLength
        dpP1.X = -(gdBodyWidth - 3)
        dpP1.Y = FinLength

        Select Case udtStyle.HemShape
            ' Shirt-tail back: CB end at FinLength - gdShirtTailExt, the side at FinLength +
            ' gdShirtTailExt; a straight CB stretch across BChest / 3, then DrawCB joins the tail
            ' end to FinLength on the CB line.
            Case 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - gdShirtTailExt
                dpP1.X = -(gdBodyWidth - BChest / 3)
                dpP1.Y = FinLength - gdShirtTailExt
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - gdShirtTailExt
                dpP1.X = -gdBodyWidth
                dpP1.Y = FinLength
                Call DrawCB(dpP0, dpP1)
                dpP0.X = BArmDepth.X - 0.5
                dpP0.Y = FinLength + gdShirtTailExt
                dpP1.X = -(gdBodyWidth - BChest / 3)
                dpP1.Y = FinLength - gdShirtTailExt
                ' P0 is the midpoint between a point 0.5 inside the arm-depth X at the side tail
                ' level and the inner end of the straight CB stretch; the two arcs meet there.
                Call LocateMid(dpP0, dpP1, P0)
                dpP0.X = BArmDepth.X
                dpP0.Y = FinLength + gdShirtTailExt
                dpP1.X = BArmDepth.X - 0.5
                dpP1.Y = FinLength + gdShirtTailExt
                Call AddArcBP(dpP0, dpP1, P0)
                dpP0.X = -(gdBodyWidth - BChest / 3)
                dpP0.Y = FinLength - gdShirtTailExt
                dpP1.X = -(gdBodyWidth - (BChest / 3 + 0.25))
                dpP1.Y = FinLength - gdShirtTailExt
                Call AddArcBP(dpP0, dpP1, P0)
                ' P1 is 2 units from the flared corner toward BArmDepth; the side seam stops there
                ' and a short line joins the top of the tail arc.
                Call Locate(BSideHem, BArmDepth, 2, P1)
                Call AddLineBP(BArmDepth, P1)
                dpP0.X = BArmDepth.X
                dpP0.Y = FinLength + gdShirtTailExt
                Call AddLineBP(dpP0, P1)
                ' The CB line is continued SeamAll past the tail end as the allowance.
                If udtSetting.SeamAll > 0 Then ' Shirt Tail Line.
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = FinLength - gdShirtTailExt
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = FinLength - gdShirtTailExt - udtSetting.SeamAll
                    Call DrawCB(dpP0, dpP1)
                End If
            ' Cases 4 and 6 draw a plain arc and record no hem length.
            Case 4, 6
                Call AddLineBP(BArmDepth, BSideHem)
                Call AddArcBP(CenterHem, dpP1, BSideHem)
            ' Default: curve from CB through dpP1 to the flared side corner; its length goes to
            ' gdBHemline, and DrawFlaredBackHemline adds allowance when SeamAll is above 0.
            Case Else
                Call AddLineBP(BArmDepth, BSideHem)
                Call DrawHemlineCurve(CenterHem, dpP1, BSideHem)
                gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)
                If udtSetting.SeamAll > 0 Then Call DrawFlaredBackHemline(BArmDepth, BSideHem, CenterHem)
        End Select

        If udtStyle.BKickPleat Then Call DrawBackKickPleat(FinLength)
    End Sub


    ''' <summary>
    ''' Draws a gored straight front hem split by a dart into a center panel on layer 100 and a side
    ''' panel on layer 102. Both dart legs run from their waist points to the single hem point
    ''' LDartPoint, so each panel gets its own leg, hem segment and optional allowance.
    ''' </summary>
    Friend Sub GoredStraightHemlineFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)

        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetHip(FHip, BHip)

        FSideHem.X = -FHip
        FSideHem.Y = FinLength

        ' E.g. dart position 8 and width 0.5 give waist legs at X -7.5 (center panel) and -8.5
        ' (side panel), both meeting the hem at X -8.
        dDartWidth = GetMenFrontDartWidth()
        WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
        WaistRightDart.Y = 0

        WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
        WaistLeftDart.Y = 0

        LDartPoint.X = -udtSetting.FTorsoDartPosition
        ' The dart's hem point is offset by CfExtension, so the center-panel hem lies level at
        ' FinLength - CfExtension.
        LDartPoint.Y = FinLength - udtSetting.CfExtension

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Create the Right Waist Dart
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                Call AddLineBP(WaistRightDart, LDartPoint)
            Case Else
                Call AddArcBP(WaistRightDart, dpP1, LDartPoint)
        End Select
        Call FilledRectangleMarking(WaistRightDart)

        ' Center-panel hem: Round Front starts 3 units inside CF, any other shape starts at CF;
        ' only the latter adds allowance lines.
        Select Case udtStyleText.HemShape
            Case "Round Front"
                ' Create the CF front edge.
                dpP0.X = -3
                dpP0.Y = FinLength - udtSetting.CfExtension
                Call AddLineBP(dpP0, LDartPoint)
            Case Else
                ' Create the CF front edge.
                dpP0.X = 0
                dpP0.Y = FinLength - udtSetting.CfExtension
                Call DrawHemline(dpP0, LDartPoint)
                If udtSetting.SeamAll > 0 Then
                    ' Center-panel allowance: a line SeamAll outside the dart edge, HemAllowance
                    ' long, then across to CF.
                    dpP0.X = LDartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    Call DrawHemline(dpP0, dpP1)
                    dpP0.X = LDartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    Call DrawHemline(dpP0, dpP1)
                End If
        End Select

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Create the Left Waist Dart
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                Call AddLineBP(WaistLeftDart, LDartPoint)
            Case Else
                Call AddArcBP(WaistLeftDart, dpP1, LDartPoint)
        End Select
        Call FilledRectangleMarking(WaistLeftDart)

        ' Side-panel hem; FSideHem still holds the hip-width corner set at the start unless a
        ' branch resets it.
        Select Case udtStyleText.HemShape
            ' Round Side resets the side corner to FinLength + 3 and joins LDartPoint straight to
            ' the start of the 3-unit arc into it.
            Case "Round Side"
                ' Create the CF front edge.
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3

                If udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideHem)

                dpP0.X = FSideHem.X + 3
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength
                Call AddArcBP(dpP0, dpP1, FSideHem)

                dpP1.X = FSideHem.X + 3
                dpP1.Y = FinLength
                Call AddLineBP(LDartPoint, dpP1)

                Call RectangleMarking(FSideHem)
            Case "Round Front"
                ' Create the CF front edge.
                If udtSetting.TummyAdj > 0 Then
                    LegLength = LINELENGTH(ArmscyeTop, FSideHem)
                    Call LinePt(ArmscyeTop, FSideHem, LegLength, -gdBellyAdjAngle, FSideHem)
                    Call Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
                End If
                If udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideHem)
                If udtSetting.CfExtension > 0 Or udtSetting.TummyAdj > 0 Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call AddArcBP(FSideHem, dpP1, dpP0)
                    ' Recorded length = side corner to dpP1 as a straight chord, plus
                    ' -LDartPoint.X, the flat distance from CF to the dart point; e.g. chord 3.2
                    ' and dart position 8 give 11.2.
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + (-LDartPoint.X)
                Else
                    dpP1.X = LDartPoint.X
                    dpP1.Y = FinLength
                    Call AddLineBP(FSideHem, dpP1)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + (-LDartPoint.X)
                End If
            Case Else
                ' Create the CF front edge.
                If udtSetting.TummyAdj > 0 Then
                    LegLength = LINELENGTH(ArmscyeTop, FSideHem)
                    Call LinePt(ArmscyeTop, FSideHem, LegLength, -gdBellyAdjAngle, FSideHem)
                    Call Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
                End If
                If udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideHem)
                ' An extension or tummy adjustment makes the side-panel hem a curve from the side
                ' corner to the dart's hem level, with dpP1 a quarter unit beyond the dart point.
                If udtSetting.CfExtension > 0 Or udtSetting.TummyAdj > 0 Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call DrawHemlineCurve(FSideHem, dpP1, dpP0)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + (-LDartPoint.X)
                Else
                    Call DrawHemline(FSideHem, LDartPoint)
                    gdFHemline = LINELENGTH(FSideHem, LDartPoint) + (-LDartPoint.X)
                End If
                ' Side-panel allowance: a vertical line outside the side corner, a hem-parallel
                ' line or curve HemAllowance away, and a vertical line SeamAll toward CF from the
                ' dart edge.
                If udtSetting.SeamAll > 0 Then
                    If udtSetting.CfExtension > 0 Or udtSetting.TummyAdj > 0 Then
                        dpP0.X = FSideHem.X - udtSetting.SeamAll
                        dpP0.Y = FSideHem.Y
                        dpP1.X = FSideHem.X - udtSetting.SeamAll
                        dpP1.Y = FSideHem.Y - HemAllowance
                        Call DrawHemline(dpP0, dpP1)
                        dpP0.X = FSideHem.X - udtSetting.SeamAll
                        dpP0.Y = FSideHem.Y - HemAllowance
                        dpP1.X = LDartPoint.X
                        dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                        dpP2.X = LDartPoint.X + udtSetting.SeamAll
                        dpP2.Y = FinLength - udtSetting.CfExtension - HemAllowance
                        Call DrawHemlineCurve(dpP0, dpP1, dpP2)
                        dpP0.X = LDartPoint.X + udtSetting.SeamAll
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = LDartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                        Call DrawHemline(dpP0, dpP1)
                    Else
                        dpP0.X = FSideHem.X - udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = FSideHem.X - udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        Call DrawHemline(dpP0, dpP1)
                        dpP0.X = FSideHem.X - udtSetting.SeamAll
                        dpP0.Y = FinLength - HemAllowance
                        dpP1.X = LDartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        Call DrawHemline(dpP0, dpP1)
                        dpP0.X = LDartPoint.X + udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = LDartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        Call DrawHemline(dpP0, dpP1)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws a gored straight back hem: a center-back panel on layer 104 with the CB hem and kick
    ''' pleat, then a side-back panel on layer 105 with the side hem, each bounded by its own dart
    ''' leg.
    ''' </summary>
    Friend Sub GoredStraightHemlineBack(ByVal BArmDepth As Point2d)

        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetHip(FHip, BHip)

        ' Create the Right Side Back Hemline.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength

        ' Create the Left Side Back Hemline.
        CbHem.X = -gdBodyWidth
        ' Numeric hem shape 5 moves the CB hem 3 units short of FinLength; LDartPoint copies
        ' CbHem.Y, so the dart meets the hem at that level too.
        Select Case udtStyle.HemShape
            Case 5
                CbHem.Y = FinLength - 3
            Case Else
                CbHem.Y = FinLength
        End Select

        ' Back dart measured from CB: gdBodyWidth 22, position 6, width 0.5 give waist legs at X
        ' -15.5 (side panel) and -16.5 (center panel) meeting the hem at X -16.
        dDartWidth = GetMenBackDartWidth()
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0
        LDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        LDartPoint.Y = CbHem.Y

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Create the Left Waist Dart
        dpP1.X = LDartPoint.X
        dpP1.Y = CbHem.Y + 0.25

        Select Case udtStyle.NumBTorsoDarts
            Case 0
                Call AddLineBP(WaistLeftDart, LDartPoint)
            Case Else
                Call AddArcBP(WaistLeftDart, dpP1, LDartPoint)
        End Select
        Call FilledRectangleMarking(WaistLeftDart)

        ' Round Side draws the CB hem as a plain straight line with no allowance.
        Select Case udtStyleText.HemShape
            Case "Round Side"
                ' Create the Straight CB Hemline
                Call AddLineBP(CbHem, LDartPoint)
            Case Else
                ' Create the CB Hemline
                Call DrawHemline(CbHem, LDartPoint)
                ' gdHemLength keeps the CB segment length; the side-panel branch below adds it
                ' into gdBHemline, so this panel must be drawn first.
                gdHemLength = LINELENGTH(CbHem, LDartPoint)
                If udtSetting.SeamAll > 0 Then ' Shirt Tail Line.
                    ' Center-back allowance: a line SeamAll beyond the dart edge toward the side,
                    ' then across to CB HemAllowance from FinLength.
                    dpP0.X = LDartPoint.X + udtSetting.SeamAll
                    dpP0.Y = FinLength
                    dpP1.X = LDartPoint.X + udtSetting.SeamAll
                    dpP1.Y = FinLength - HemAllowance
                    Call DrawHemline(dpP0, dpP1)
                    dpP0.X = LDartPoint.X + udtSetting.SeamAll
                    dpP0.Y = FinLength - HemAllowance
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = FinLength - HemAllowance
                    Call DrawHemline(dpP0, dpP1)
                End If
        End Select

        ' Drawn on the center-back layer, before the switch to the side-back layer.
        If udtStyle.BKickPleat Then Call DrawBackKickPleat(FinLength)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Create the Right Waist Dart
        dpP1.X = LDartPoint.X
        dpP1.Y = CbHem.Y + 0.25
        Select Case udtStyle.NumBTorsoDarts
            Case 0
                Call AddLineBP(WaistRightDart, LDartPoint)
            Case Else
                Call AddArcBP(WaistRightDart, dpP1, LDartPoint)
        End Select
        Call FilledRectangleMarking(WaistRightDart)

        Select Case udtStyleText.HemShape
            ' Round Side matches StraightHemlineBack: arc into the side over the last 3 units,
            ' straight from the dart point, marker at FinLength + 3.
            Case "Round Side"
                BSideHem.X = -(gdBodyWidth - BHip)
                BSideHem.Y = FinLength
                If udtStyle.WaistFit = 3 Then Call AddLineBP(BArmDepth, BSideHem)
                dpP0.X = BSideHem.X - 3
                dpP0.Y = FinLength - 3
                dpP1.X = BSideHem.X - 2.75
                dpP1.Y = FinLength - 3
                Call AddArcBP(dpP0, dpP1, BSideHem)
                dpP1.X = BSideHem.X - 3
                dpP1.Y = FinLength - 3
                Call AddLineBP(LDartPoint, dpP1)
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 3
                Call RectangleMarking(dpP0)
            Case Else
                If udtStyle.WaistFit = 3 Then Call AddLineBP(BArmDepth, BSideHem)
                Call DrawHemline(LDartPoint, BSideHem)
                ' Both branches test the same hem-shape text, so gdHemLength was set above
                ' whenever this line runs; the total is side segment plus CB segment.
                gdBHemline = LINELENGTH(LDartPoint, BSideHem) + gdHemLength
                If udtSetting.SeamAll > 0 Then ' Shirt Tail Line.
                    ' Side-back allowance: vertical lines SeamAll outside the dart edge and
                    ' outside the side corner, joined HemAllowance from FinLength.
                    dpP0.X = LDartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength
                    dpP1.X = LDartPoint.X - udtSetting.SeamAll
                    dpP1.Y = FinLength - HemAllowance
                    Call DrawHemline(dpP0, dpP1)
                    dpP0.X = LDartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - HemAllowance
                    dpP1.X = BSideHem.X + udtSetting.SeamAll
                    dpP1.Y = FinLength - HemAllowance
                    Call DrawHemline(dpP0, dpP1)
                    dpP0.X = BSideHem.X + udtSetting.SeamAll
                    dpP0.Y = FinLength
                    dpP1.X = BSideHem.X + udtSetting.SeamAll
                    dpP1.Y = FinLength - HemAllowance
                    Call DrawHemline(dpP0, dpP1)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws a gored flared front: center panel first on the front layer, then the side panel on
    ''' layer 102, where the side corner is rotated by the flare angle before the text hem shape
    ''' selects shirt-tail, weskit, rounded or curved hems.
    ''' </summary>
    Friend Sub GoredFlaredHemlineFront(ByVal FArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetHip(FHip, BHip)

        ' Half a unit from the arm-depth X toward CF; only the shirt-tail construction uses this
        ' point.
        FSideWaist.X = FArmDepth.X + 0.5
        FSideWaist.Y = 0

        dDartWidth = GetMenFrontDartWidth()

        WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
        WaistRightDart.Y = 0

        WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
        WaistLeftDart.Y = 0

        LDartPoint.X = -udtSetting.FTorsoDartPosition
        LDartPoint.Y = FinLength - udtSetting.CfExtension

        ' Left Side Front Hemline [CF] - Shaped.
        FSideHem.X = -FHip
        FSideHem.Y = FinLength

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf
        ' Computed before the panels but applied only after the center panel is drawn.
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        ' Right Waist Dart.
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                Call AddLineBP(WaistRightDart, LDartPoint)
            Case Else
                Call AddArcBP(WaistRightDart, dpP1, LDartPoint)
        End Select
        Call FilledRectangleMarking(WaistRightDart)

        Select Case udtStyleText.HemShape
            ' Center-panel shirt-tail: a straight line from CF at FinLength - CfExtension to the
            ' dart X at FinLength.
            Case "Shirt Tail"
                dpP0.X = 0
                dpP0.Y = FinLength - udtSetting.CfExtension
                dpP1.X = LDartPoint.X
                dpP1.Y = FinLength
                Call AddLineBP(dpP0, dpP1)
            ' Weskit: a point at the dart position 1.5 short of FinLength, joined to CF and to the
            ' dart's hem point.
            Case "Weskit"
                ' Weskit with Darts
                dpP0.X = -udtSetting.FTorsoDartPosition
                dpP0.Y = FinLength - 1.5
                dpP1.X = 0
                dpP1.Y = FinLength
                Call AddLineBP(dpP0, dpP1)
                Call AddLineBP(dpP0, LDartPoint)
            Case "Round Front"
                ' Create the CF front edge.
                dpP0.X = -3
                dpP0.Y = FinLength - udtSetting.CfExtension
                Call AddLineBP(dpP0, LDartPoint)
            Case Else
                ' Create the CF front edge.
                dpP0.X = 0
                dpP0.Y = FinLength - udtSetting.CfExtension
                Call DrawHemline(dpP0, LDartPoint)
                ' Kept for the side panel's default branch, which adds it into gdFHemline; both
                ' Selects test the same text, so it is set whenever it is read.
                gdHemLength = LINELENGTH(dpP0, LDartPoint)
        End Select

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Left Waist Dart.
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                Call AddLineBP(WaistLeftDart, LDartPoint)
            Case Else
                Call AddArcBP(WaistLeftDart, dpP1, LDartPoint)
        End Select
        Call FilledRectangleMarking(WaistLeftDart)

        ' Left Side Front Hemline [SF] - Shaped.
        LegLength = LINELENGTH(FSideHem, FArmDepth)
        Call LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
        Select Case udtStyleText.HemShape
            ' Shirt-tail: with FinLength 30, P0 lies at Y 20 on the arm-depth X (a third of the
            ' way toward the waist), P1 about halfway from the hem to P0, and P2 midway between
            ' the dart X and FSideWaist.X.
            Case "Shirt Tail"
                ' Create the SF front edge.
                dpP1.X = FSideWaist.X
                dpP1.Y = FinLength
                LegLength = LINELENGTH(FSideWaist, dpP1)
                Call Locate(dpP1, FSideWaist, LegLength / 3, P0)
                P0.X = FArmDepth.X
                LegLength = LINELENGTH(dpP1, P0)
                Call Locate(dpP1, FSideWaist, LegLength / 2, P1)

                dpP0.X = LDartPoint.X
                dpP0.Y = FinLength
                dpP1.X = FSideWaist.X
                dpP1.Y = FinLength
                LegLength = LINELENGTH(dpP0, dpP1)
                Call Locate(dpP0, dpP1, LegLength / 2, P2)

                ' dpP2 combines P2's X with P1's Y; the two arcs meet there, one going to the dart
                ' point and one to P0.
                dpP2.X = P2.X
                dpP2.Y = P1.Y
                dpP1.X = LDartPoint.X - 0.25
                dpP1.Y = FinLength
                Call AddArcBP(dpP2, dpP1, LDartPoint)

                dpP0.X = P0.X + 0.25
                dpP0.Y = P0.Y
                Call AddArcBP(P0, dpP0, dpP2)

                ' P1 is reused as the point 2 units from the flared corner toward FArmDepth,
                ' forced to P0's height; the side seam runs through it to P0.
                Call Locate(FSideHem, FArmDepth, 2, P1)
                P1.Y = P0.Y
                Call AddLineBP(FArmDepth, P1)
                Call AddLineBP(P1, P0)
            ' Weskit side: an arc from the weskit point to the flared corner and a line back to
            ' the dart's hem point.
            Case "Weskit"
                ' Create the SF front edge.
                Call AddLineBP(FArmDepth, FSideHem)
                dpP0.X = -udtSetting.FTorsoDartPosition
                dpP0.Y = FinLength - 1.5
                dpP1.X = -(udtSetting.FTorsoDartPosition + 0.25)
                dpP1.Y = FinLength - 1.375
                Call AddArcBP(dpP0, dpP1, FSideHem)
                Call AddLineBP(dpP0, LDartPoint)
            Case "Round Side"
                ' Create the CF side hemline.
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3
                Call AddLineBP(FSideHem, FArmDepth)

                dpP0.X = FSideHem.X + 3
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength
                Call AddArcBP(dpP0, dpP1, FSideHem)

                dpP1.X = FSideHem.X + 3
                dpP1.Y = FinLength
                Call AddLineBP(LDartPoint, dpP1)

                Call RectangleMarking(FSideHem)
            ' Round Front: like GoredStraightHemlineFront, the recorded length is the chord to
            ' dpP1 plus the flat CF-to-dart distance.
            Case "Round Front"
                ' Create the SF front edge.
                Call AddLineBP(FSideHem, FArmDepth)
                If udtSetting.CfExtension > 0 Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call AddArcBP(FSideHem, dpP1, dpP0)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + (-LDartPoint.X)
                Else
                    dpP1.X = LDartPoint.X
                    dpP1.Y = FinLength
                    Call AddLineBP(FSideHem, dpP1)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + (-LDartPoint.X)
                End If
            ' Default: a curve from the flared corner through a point a quarter unit outside the
            ' dart point; the total is arc length plus the center segment in gdHemLength.
            Case Else
                ' Create the CF front edge.
                Call AddLineBP(FArmDepth, FSideHem)
                dpP1.X = LDartPoint.X - 0.25
                dpP1.Y = LDartPoint.Y
                Call DrawHemlineCurve(FSideHem, dpP1, LDartPoint)
                gdFHemline = LENGTHOFARC(FSideHem, dpP1, LDartPoint) + gdHemLength
                If udtSetting.SeamAll > 0 Then
                    ' The dart's hem point is passed as both the center and side-front hem ends,
                    ' with the right and left dart waist points as the hip ends of those edges.
                    DrawMenFlaredGoredFrontHemline(WaistRightDart, WaistLeftDart, FArmDepth, LDartPoint, LDartPoint, FSideHem, FinLength)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Draws a gored flared back: center-back panel with CB hem and optional kick pleat on layer
    ''' 104, then the side-back panel on layer 105 with the flared side corner and a shirt-tail or
    ''' curved hem.
    ''' </summary>
    Friend Sub GoredFlaredHemlineBack(ByVal BArmDepth As Point2d)

        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetHip(FHip, BHip)

        dDartWidth = GetMenBackDartWidth()
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0
        LDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        ' The dart's hem point is offset by CbExtension, so the CB segment lies level at FinLength
        ' - CbExtension.
        LDartPoint.Y = FinLength - udtSetting.CbExtension

        ' Right Side Back Hemline - Shaped.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength

        BSideWaist.X = BArmDepth.X - 0.5
        BSideWaist.Y = 0

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Left Waist Dart.
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        Select Case udtStyle.NumBTorsoDarts
            Case 0
                Call AddLineBP(WaistLeftDart, LDartPoint)
            Case Else
                Call AddArcBP(WaistLeftDart, dpP1, LDartPoint)
        End Select
        Call FilledRectangleMarking(WaistLeftDart)

        ' Numeric shapes 2 and 3 draw the CB segment as a plain line, others through the hem
        ' helper; its length is stored in gdHemLength either way.
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength - udtSetting.CbExtension
        Select Case udtStyle.HemShape
            Case 2, 3
                Call AddLineBP(dpP0, LDartPoint)
            Case Else
                Call DrawHemline(dpP0, LDartPoint)
        End Select
        gdHemLength = LINELENGTH(dpP0, LDartPoint)

        If udtStyle.BKickPleat Then Call DrawBackKickPleat(FinLength)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Right Waist Dart.
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        Select Case udtStyle.NumBTorsoDarts
            Case 0
                Call AddLineBP(WaistRightDart, LDartPoint)
            Case Else
                Call AddArcBP(WaistRightDart, dpP1, LDartPoint)
        End Select
        Call FilledRectangleMarking(WaistRightDart)

        ' +dAngle, opposite to the front, for the mirrored side seam.
        LegLength = LINELENGTH(BSideHem, BArmDepth)
        Call LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        Select Case udtStyleText.HemShape
            ' Shirt-tail back: like the front construction, but P1 is located toward BArmDepth and
            ' P2 sits two-thirds of the way from CB to BSideWaist.
            Case "Shirt Tail"
                ' Create the SB back edge.
                dpP1.X = BSideWaist.X
                dpP1.Y = FinLength
                LegLength = LINELENGTH(BSideWaist, dpP1)
                Call Locate(dpP1, BSideWaist, LegLength / 3, P0)
                P0.X = BArmDepth.X
                LegLength = LINELENGTH(dpP1, P0)
                Call Locate(dpP1, BArmDepth, LegLength / 2, P1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength
                dpP1.X = BSideWaist.X
                dpP1.Y = FinLength
                LegLength = LINELENGTH(dpP0, dpP1)
                Call Locate(dpP0, dpP1, LegLength / 3 * 2, P2)

                dpP2.X = P2.X
                dpP2.Y = P1.Y
                dpP1.X = LDartPoint.X + 0.25
                dpP1.Y = FinLength
                Call AddArcBP(LDartPoint, dpP1, dpP2)

                dpP0.X = P0.X - 0.25
                dpP0.Y = P0.Y
                Call AddArcBP(P0, dpP0, dpP2)

                Call Locate(BSideHem, BArmDepth, 2, P1)
                P1.Y = P0.Y
                Call AddLineBP(BArmDepth, P1)
                Call AddLineBP(P1, P0)
            Case Else
                Call AddLineBP(BArmDepth, BSideHem)
                dpP1.X = LDartPoint.X + 0.25
                dpP1.Y = FinLength - udtSetting.CbExtension
                ' Shape 3 gets a plain arc with no allowance; others use the curve helper and,
                ' with SeamAll above 0, the gored allowance routine.
                Select Case udtStyle.HemShape
                    Case 3
                        Call AddArcBP(BSideHem, dpP1, LDartPoint)
                    Case Else
                        Call DrawHemlineCurve(BSideHem, dpP1, LDartPoint)
                        If udtSetting.SeamAll > 0 Then
                            DrawMenFlaredGoredBackHemline(WaistLeftDart, WaistRightDart, BArmDepth, LDartPoint, LDartPoint, BSideHem, FinLength)
                        End If
                End Select
                ' Arc from the dart point through dpP1 to the side corner, plus the CB segment,
                ' gives the back hem length.
                gdBHemline = LENGTHOFARC(LDartPoint, dpP1, BSideHem) + gdHemLength
        End Select
    End Sub

    ''' <summary>
    ''' Draws a plain shirt-tail front: straight hem from CF across a third of the chest, then two
    ''' arcs through a midpoint out to a side corner gdShirtTailExt past the hem level. The FChest
    ''' parameter hides the module field of the same name.
    ''' </summary>
    Friend Sub ShirtTailFront(ByVal FArmDepth As Point2d, ByVal FChest As Double, ByVal ArmscyeTop As Point2d)

        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetHip(FHip, BHip)

        ' The whole front hem is shifted by CfExtension through this one change to FinLength.
        FinLength = FinLength - udtSetting.CfExtension

        FSideHem.X = -FHip
        FSideHem.Y = FinLength + gdShirtTailExt
        If udtSetting.TummyAdj > 0 Then
            LegLength = LINELENGTH(ArmscyeTop, FSideHem)
            Call LinePt(ArmscyeTop, FSideHem, LegLength, -gdBellyAdjAngle, FSideHem)
            ' The seam length used here is gdFSideseamLength - 2, unlike the 2 used in the
            ' straight routines.
            Call Locate(FArmDepth, FSideHem, gdFSideseamLength - 2, FSideHem)
        End If
        If udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideHem)

        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = -(FChest / 3)
        dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)

        ' E.g. FChest 12 gives the straight hem to X -4 and P0 midway to (-11.5, FinLength +
        ' gdShirtTailExt), at X -7.75.
        dpP0.X = -(FChest / 3)
        dpP0.Y = FinLength
        dpP1.X = -(FChest - 0.5)
        dpP1.Y = FinLength + gdShirtTailExt
        Call LocateMid(dpP0, dpP1, P0)

        dpP1.X = -(FChest / 3 + 0.25)
        dpP1.Y = FinLength
        dpP2.X = -(FChest / 3)
        dpP2.Y = FinLength
        Call AddArcBP(P0, dpP1, dpP2)

        ' The side arc's second point is a quarter unit from the side corner at the same height.
        dpP1.X = FSideHem.X + 0.25
        dpP1.Y = FSideHem.Y
        Call AddArcBP(P0, dpP1, FSideHem)
    End Sub

    ''' <summary>
    ''' Draws a plain shirt-tail back: a short straight CB stretch at the tail level, a CB line up
    ''' to FinLength, and two arcs through a midpoint out to the side at FinLength + gdShirtTailExt.
    ''' The BChest parameter hides the module field.
    ''' </summary>
    Friend Sub ShirtTailBack(ByVal BArmDepth As Point2d, ByVal BChest As Double)

        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetHip(FHip, BHip)

        FinLength = FinLength - udtSetting.CbExtension

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength - gdShirtTailExt

        dpP1.X = BArmDepth.X
        dpP1.Y = FinLength + gdShirtTailExt
        ' With WaistFit 3 the side seam ends at the arm-depth X at the side tail level.
        If udtStyle.WaistFit = 3 Then Call AddLineBP(BArmDepth, dpP1)

        ' CB Shirt Tail
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength - gdShirtTailExt
        dpP1.X = -(gdBodyWidth - BChest / 3)
        dpP1.Y = FinLength - gdShirtTailExt
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength - gdShirtTailExt
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        ' DrawCB joins the CB tail end to FinLength along the CB line.
        Call DrawCB(dpP0, dpP1)

        ' Create the CB Hemline
        dpP0.X = BSideHem.X - 0.5
        dpP0.Y = FinLength + gdShirtTailExt
        dpP1.X = -(gdBodyWidth - BChest / 3)
        dpP1.Y = FinLength - gdShirtTailExt
        Call LocateMid(dpP0, dpP1, P0)

        dpP0.X = BSideHem.X
        dpP0.Y = FinLength + gdShirtTailExt
        dpP1.X = BSideHem.X - 0.5
        dpP1.Y = FinLength + gdShirtTailExt
        Call AddArcBP(dpP0, dpP1, P0)

        dpP0.X = -(gdBodyWidth - BChest / 3)
        dpP0.Y = FinLength - gdShirtTailExt
        dpP1.X = -(gdBodyWidth - (BChest / 3 + 0.25))
        dpP1.Y = FinLength - gdShirtTailExt
        Call AddArcBP(dpP0, dpP1, P0)

        ' The CB line is continued SeamAll past the tail end.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = FinLength - gdShirtTailExt
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - gdShirtTailExt - udtSetting.SeamAll
            Call DrawCB(dpP0, dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Draws a gored shirt-tail front: straight dart legs to a hem point at the shortened
    ''' FinLength, a flat center-panel hem, and on the side panel two arcs meeting at the midpoint
    ''' between the dart point and the side corner.
    ''' </summary>
    Friend Sub GoredShirtTailFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)

        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetHip(FHip, BHip)

        FinLength = FinLength - udtSetting.CfExtension

        dDartWidth = GetMenFrontDartWidth()

        WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
        WaistRightDart.Y = 0

        WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
        WaistLeftDart.Y = 0

        LDartPoint.X = -udtSetting.FTorsoDartPosition
        LDartPoint.Y = FinLength

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Dart legs here are always straight; the dart count is not consulted.
        Call AddLineBP(LDartPoint, WaistRightDart)
        Call FilledRectangleMarking(WaistRightDart)

        ' CF Shirt Tail [No Dart]
        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        Call AddLineBP(LDartPoint, WaistLeftDart)
        Call FilledRectangleMarking(WaistLeftDart)

        ' Left Side Front Hemline [Shirt Tail]
        FSideHem.X = -FHip
        FSideHem.Y = FinLength + gdShirtTailExt
        If udtSetting.TummyAdj > 0 Then
            LegLength = LINELENGTH(ArmscyeTop, FSideHem)
            Call LinePt(ArmscyeTop, FSideHem, LegLength, -gdBellyAdjAngle, FSideHem)
            Call Locate(FArmDepth, FSideHem, gdFSideseamLength - 2, FSideHem)
        End If
        If udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideHem)
        ' Create the SF front edge.
        dpP0.X = LDartPoint.X
        dpP0.Y = FinLength

        ' P2 is the midpoint of the line from the dart's hem point to the side tail corner; one
        ' arc ends at the dart point and one at the side corner.
        Call LocateMid(dpP0, FSideHem, P2)
        dpP1.X = LDartPoint.X - 0.25
        dpP1.Y = FinLength

        Call AddArcBP(P2, dpP1, LDartPoint)
        dpP0.X = FSideHem.X + 0.25
        dpP0.Y = FSideHem.Y

        Call AddArcBP(FSideHem, dpP0, P2)
    End Sub

    ''' <summary>
    ''' Draws a gored shirt-tail back, mirroring GoredShirtTailFront about CB with quarter-unit
    ''' offsets of the opposite sign; it uses the full FinLength, as no CB extension is subtracted.
    ''' </summary>
    Friend Sub GoredShirtTailBack(ByVal BArmDepth As Point2d)

        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetHip(FHip, BHip)

        dDartWidth = GetMenBackDartWidth()
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0
        LDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        LDartPoint.Y = FinLength

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Create the Left Waist Dart
        Call AddLineBP(WaistLeftDart, LDartPoint)
        Call FilledRectangleMarking(WaistLeftDart)

        ' CB Shirt Tail [No Dart]
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        Call AddLineBP(dpP0, LDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Create the Right Waist Dart
        Call AddLineBP(WaistRightDart, LDartPoint)
        Call FilledRectangleMarking(WaistRightDart)

        ' Create the Right Side Back Hemline - Shaped.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength + gdShirtTailExt
        If udtStyle.WaistFit = 3 Then Call AddLineBP(BArmDepth, BSideHem)
        ' Create the SB Shirt_Tail edge.
        dpP0.X = LDartPoint.X
        dpP0.Y = FinLength

        Call LocateMid(dpP0, BSideHem, P2)
        dpP1.X = LDartPoint.X + 0.25
        dpP1.Y = FinLength

        Call AddArcBP(P2, dpP1, LDartPoint)
        dpP0.X = BSideHem.X - 0.25
        dpP0.Y = BSideHem.Y

        Call AddArcBP(BSideHem, dpP0, P2)
    End Sub

    ''' <summary>
    ''' Draws a plain weskit front: a point at the dart position 1.5 short of FinLength, with a
    ''' straight line to CF and an arc to the side corner, which may first be moved for a tummy
    ''' adjustment.
    ''' </summary>
    Friend Sub MenWeskitHemlineFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)

        Call GetShirtFinLength(FinLength, HemAllowance)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Call GetHip(FHip, BHip)

        FSideHem.X = -FHip
        FSideHem.Y = FinLength
        If udtSetting.TummyAdj > 0 Then
            LegLength = LINELENGTH(ArmscyeTop, FSideHem)
            Call LinePt(ArmscyeTop, FSideHem, LegLength, -gdBellyAdjAngle, FSideHem)
            Call Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
        End If
        If udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideHem)

        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5
        dpP1.X = 0
        dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5
        dpP1.X = -(udtSetting.FTorsoDartPosition + 0.25)
        dpP1.Y = FinLength - 1.375
        Call AddArcBP(dpP0, dpP1, FSideHem)

    End Sub

    ''' <summary>
    ''' Draws a gored weskit front: both dart legs end at the weskit point, 1.5 short of FinLength
    ''' at the dart position, instead of a hem point; the center panel joins that point to CF and
    ''' the side panel arcs from it to the side corner.
    ''' </summary>
    Friend Sub WeskitGoredHemlineFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)

        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetHip(FHip, BHip)

        HemAllowance = udtSetting.SeamAll

        FSideHem.X = -FHip
        FSideHem.Y = FinLength

        dDartWidth = GetMenFrontDartWidth()

        WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
        WaistRightDart.Y = 0

        WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
        WaistLeftDart.Y = 0

        LDartPoint.X = -udtSetting.FTorsoDartPosition
        LDartPoint.Y = FinLength - udtSetting.CfExtension

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Create the Right Waist Dart
        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5
        Call AddLineBP(dpP0, WaistRightDart)
        Call FilledRectangleMarking(WaistRightDart)

        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5
        dpP1.X = 0
        dpP1.Y = FinLength - udtSetting.CfExtension
        ' The CF end is offset by CfExtension while the weskit point is not.
        Call AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Create the Left Waist Dart.
        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5
        Call AddLineBP(dpP0, WaistLeftDart)
        Call FilledRectangleMarking(WaistLeftDart)

        If udtSetting.TummyAdj > 0 Then
            LegLength = LINELENGTH(ArmscyeTop, FSideHem)
            Call LinePt(ArmscyeTop, FSideHem, LegLength, -gdBellyAdjAngle, FSideHem)
            Call Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
        End If
        If udtStyle.WaistFit = 3 Then Call AddLineBP(FArmDepth, FSideHem)
        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5
        dpP1.X = -(udtSetting.FTorsoDartPosition + 0.25)
        dpP1.Y = FinLength - 1.375
        Call AddArcBP(dpP0, dpP1, FSideHem)
    End Sub

    ''' <summary>
    ''' Draws hem-allowance lines for a gored flared front: for each edge ending at the hem (center
    ''' dart edge, side-front dart edge, side seam) it builds two points SeamAll off the edge near
    ''' each end and extends their line by HemWidth to a corner, then joins the corners across the
    ''' hem.
    ''' </summary>
    Public Sub DrawMenFlaredGoredFrontHemline(ByRef CenterHip As Point2d, ByRef SideFrontHip As Point2d, ByRef SideHip As Point2d, _
        ByRef CenterHem As Point2d, ByRef SideFrontHem As Point2d, ByRef SideHem As Point2d, ByRef FinLength As Double)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' P0 is SeamAll up the edge from the hem end, then swung by gdRAngle about the hem end,
        ' giving a point SeamAll away from the hem end off the edge's line.
        Call Locate(CenterHem, CenterHip, udtSetting.SeamAll, P0)
        Call LinePt(CenterHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        ' P1 is built the same way from the hip end with the opposite rotation, so P0 and P1 lie
        ' on the same side of the edge.
        Call Locate(CenterHip, CenterHem, udtSetting.SeamAll, P1)
        Call LinePt(CenterHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        ' Int1 lies on the P0–P1 line at distance -HemWidth from P0; the allowance line runs from
        ' P0 to it.
        Call Locate(P0, P1, -udtSetting.HemWidth, Int1)
        Call DrawHemline(P0, Int1)
        ' The center panel's allowance line runs from CF at FinLength - HemWidth to Int1.
        dpP0.X = 0
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = -0.25
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call DrawHemline(dpP0, Int1)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Left Side Front Hemline - Goreded.
        Call Locate(SideFrontHem, SideFrontHip, udtSetting.SeamAll, P0)
        Call LinePt(SideFrontHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Call Locate(SideFrontHip, SideFrontHem, udtSetting.SeamAll, P1)
        Call LinePt(SideFrontHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Call Locate(P0, P1, -udtSetting.HemWidth, Int1)
        Call DrawHemline(P0, Int1)

        ' Side-seam offset; Int2 is its allowance corner.
        Call Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        Call LinePt(SideHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Call Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        Call LinePt(SideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        Call Locate(P0, P1, -udtSetting.HemWidth, Int2)
        Call DrawHemline(P0, Int2)

        ' The hem allowance curve joins the two side-panel corners through a point 4 units in from
        ' CF.
        dpP1.X = -4
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call DrawHemlineCurve(Int1, dpP1, Int2)
    End Sub

    ''' <summary>
    ''' Back version of the gored flared allowance: the same offset construction with rotation signs
    ''' mirrored, the center line ending at CB, and the side-panel curve passing 2 units in from
    ''' SideHip.X.
    ''' </summary>
    Public Sub DrawMenFlaredGoredBackHemline(ByRef CenterHip As Point2d, ByRef SideBackHip As Point2d, ByRef SideHip As Point2d, _
        ByRef CenterHem As Point2d, ByRef SideBackHem As Point2d, ByRef SideHem As Point2d, ByRef FinLength As Double)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call Locate(CenterHem, CenterHip, udtSetting.SeamAll, P0)
        Call LinePt(CenterHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Call Locate(CenterHip, CenterHem, udtSetting.SeamAll, P1)
        Call LinePt(CenterHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Call Locate(P0, P1, -udtSetting.HemWidth, Int1)
        Call DrawHemline(P0, Int1)

        ' The center-back allowance line runs from CB at FinLength - HemWidth to Int1.
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength - udtSetting.HemWidth
        Call DrawHemline(dpP0, Int1)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        Call Locate(SideBackHem, SideBackHip, udtSetting.SeamAll, P0)
        Call LinePt(SideBackHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Call Locate(SideBackHip, SideBackHem, udtSetting.SeamAll, P1)
        Call LinePt(SideBackHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        Call Locate(P0, P1, -udtSetting.HemWidth, Int1)
        Call DrawHemline(P0, Int1)

        Call Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        Call LinePt(SideHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Call Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        Call LinePt(SideHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Call Locate(P0, P1, -udtSetting.HemWidth, Int2)
        Call DrawHemline(P0, Int2)

        ' Control point for the side-back allowance curve, 2 units toward CB from the side hip X.
        dpP1.X = SideHip.X - 2
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call DrawHemlineCurve(Int1, dpP1, Int2)
    End Sub
End Module
